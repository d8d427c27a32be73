Imports System.IO

Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' This is captured once, when the form is created, before any ChDir in this class runs.
    ''' Every later ChDir(strExecutablePath) restores the working directory to this value.
    ''' </summary>
    Public strExecutablePath As String = CurDir()
    ''' <summary>
    ''' While True, the first listing of projects selects index 0.
    ''' </summary>
    Public blnIsJustStarted As Boolean = True
    Public strProjectsFolderName As String = "Projects"

    Public strSystemConfigOption As String = String.Empty         ' String variable for holding system config option (Drop-Tube, Emitter)
    ''' <summary>
    ''' These are the indices of the first and last tab pages: Systems and Projects is 0, Edit
    ''' Chart is 3.
    ''' </summary>
    Public intMaxTab As Integer = 3
    Public intMinTab As Integer = 0

    ''' <summary>
    ''' Visual Basic array bounds are upper indices, so (20) holds 21 values, indices 0 to 20.
    ''' </summary>
    Public dblNonTabularDataArray(20) As Double               ' DEFINE TEST DATA CONSTANTS ARRAY
    Public dblNonTabularDataArray_Output(20) As Double        ' DEFINE TEST DATA CONSTANTS ARRAY (Output Data)
    ''' <summary>
    ''' This holds 2001 rows by 24 columns, indices 0 to 2000 and 0 to 23.
    ''' </summary>
    Public dblTabularDataArray(2000, 23) As Double            ' DEFINE TEST RESULTS ARRAY
    Public dblTabularDataArray_Output(2000, 19) As Double     ' DEFINE TEST RESULTS ARRAY (Output Data)

    ' CREATE AN INSTANCE OF THE CLASS (USE TO ACCESS HYDRAULIC SIMULATION RUN TIME ERROR STATUS REPORTING CLASS)
    Public HydrSimRunTimErRep As New HydrSimulRunTimeErrStatusReport
    ' CREATE AN INSTANCE OF THE CLASS (USE TO ACCESS HELP DOCUMENT LITERATURE CLASS)
    Public HlpLitrature As New HelpDocLiterature
    ' DEFINE THE TOOLTIP FOR CONTROL BUTTONS
    Public toolTipContrlButtons As New ToolTip
    'DEFINE DATA ARRAYS TO HOLD CHART DATA
    Public dblChartDataArray_Ehe(2000, 4) As Double                 ' EHE : ELEVATION / HYD ELEV / ENERGY ELEV
    ''' <summary>
    ''' As above, each chart array holds 2001 rows; the second bound is the last column index.
    ''' </summary>
    Public dblChartDataArray_Spc(2000, 4) As Double                 ' SPC : SPRINKLER HEAD PRESSURE / PRV INLET PRESSURE / SET PRESSURE
    Public dblChartDataArray_Flv(2000, 7) As Double                 ' FLV : POSITION (FILLING AND FULL / LINE VELOCITY / HEAD LOSS}

    Public blnIsFileNotFound As Boolean = True
    Public intShowGraphIndex As Integer = 1
    Public intMaxChartIndex As Integer = 11
    Public dblMaxValDataHorizontalAxis(2) As Double
    Public dblMaxValDataVerticalAxis(10) As Double

    Public txtPrevDataItemDblCol As String = String.Empty
    Public txtCurrentDataItemDblCol As String = String.Empty

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The checked configuration's handler is called directly, so the project list loads
    ''' without waiting for a CheckedChanged event at startup.
    ''' </summary>
    Private Sub frmMain_Load() Handles MyBase.Load

        ' The data files, the .Dat file and the key filters all take a point as the decimal mark,
        ' so numbers are read and written in the invariant culture whatever the user's settings.
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture

        ' SET THE SHOWING TOOL TIPS PROPERTY TO FALSE
        TabControl1.ShowToolTips = False

        ' SET ALWAYS POP TO FALSE
        toolTipContrlButtons.ShowAlways = False

        ' CALL PROCEDURE: SET ENABLE ATTRIBUTES OF TABPAGES (Systems and Projects/Edit Input/Edit Output/ Edit Chart)
        ' PURPOSE: TO ENABLE ONLY THE TABPAGE CORRESPONDING TO SELECTED SYSTEM CONFIGURATION

        SetEnableAttributesTabPages()

        ' CALL THE PROCEDURE OF THE CHECKED SYSTEM CONFIGURATION RADIO BUTTON
        Select Case True
            ' Select Case True runs only the first branch whose test is True. If no button is
            ' checked, nothing is listed.
            Case radDrpPrvEmitter.Checked
                Call radDrpPrvEmitter_CheckedChanged()

            Case radDrpEmitter.Checked
                Call radDrpEmitter_CheckedChanged()

            Case radEmitterOnLat.Checked
                Call radEmitterOnLat_CheckedChanged()

        End Select
    End Sub

    Private Sub CreateNewProject(ByVal intNumberOfSpansOnLat As Integer, ByVal strCurrentProjectName_Cnp As String)

        Dim intCurrentNumberOfSpansOnLat As Integer
        intCurrentNumberOfSpansOnLat = intNumberOfSpansOnLat

        ' DEFINE / SET THE SYSTEM LEVEL PATH
        strSystemConfigLevelPath = strExecutablePath + "\" + strProjectsFolderName & "\" & strSystemConfigFolderName & "\"

        ' SET THE CURRENT DIRECTORY TO THE SYSTEM LEVEL PATH
        ChDir(strSystemConfigLevelPath)

        ' CREATE SELECTED PROJECT FOLDER UNDER THE SYSTEM LEVEL PATH
        MkDir(strSystemConfigLevelPath & strCurrentProjectName_Cnp)

        ' MkDir runs before the Try, so an existing folder of that name throws straight to the
        ' caller; dlgCreateProject checks for a duplicate name before calling here.
        Try
            ' COPY INPUT-DATA FILE FROM 'INPUTDATAFILES' FOLDER TO SELECTED PROJECT FOLDER
            Select Case (intCurrentNumberOfSpansOnLat)
                ' Span counts map to templates by clamping. For example, 3 spans uses
                ' InputData_LinLat_6.Inp and 15 spans uses InputData_LinLat_12.Inp. A count of
                ' 0, which is what non-numeric text parses to, also takes the 6-span template.
                Case Is <= 6
                    My.Computer.FileSystem().CopyFile(strProjectsLevelPath & "\Templates_InputDataFiles\" & strSystemConfigFolderName & "\InputData_LinLat_6.Inp", strSystemConfigLevelPath & strCurrentProjectName_Cnp & "\InputData_LinLat.Inp")
                Case 7
                    My.Computer.FileSystem().CopyFile(strProjectsLevelPath & "\Templates_InputDataFiles\" & strSystemConfigFolderName & "\InputData_LinLat_7.Inp", strSystemConfigLevelPath & strCurrentProjectName_Cnp & "\InputData_LinLat.Inp")
                Case 8
                    My.Computer.FileSystem().CopyFile(strProjectsLevelPath & "\Templates_InputDataFiles\" & strSystemConfigFolderName & "\InputData_LinLat_8.Inp", strSystemConfigLevelPath & strCurrentProjectName_Cnp & "\InputData_LinLat.Inp")
                Case 9
                    My.Computer.FileSystem().CopyFile(strProjectsLevelPath & "\Templates_InputDataFiles\" & strSystemConfigFolderName & "\InputData_LinLat_9.Inp", strSystemConfigLevelPath & strCurrentProjectName_Cnp & "\InputData_LinLat.Inp")
                Case 10
                    My.Computer.FileSystem().CopyFile(strProjectsLevelPath & "\Templates_InputDataFiles\" & strSystemConfigFolderName & "\InputData_LinLat_10.Inp", strSystemConfigLevelPath & strCurrentProjectName_Cnp & "\InputData_LinLat.Inp")
                Case 11
                    My.Computer.FileSystem().CopyFile(strProjectsLevelPath & "\Templates_InputDataFiles\" & strSystemConfigFolderName & "\InputData_LinLat_11.Inp", strSystemConfigLevelPath & strCurrentProjectName_Cnp & "\InputData_LinLat.Inp")
                Case Is >= 12
                    My.Computer.FileSystem().CopyFile(strProjectsLevelPath & "\Templates_InputDataFiles\" & strSystemConfigFolderName & "\InputData_LinLat_12.Inp", strSystemConfigLevelPath & strCurrentProjectName_Cnp & "\InputData_LinLat.Inp")
            End Select

            ' CREATE CHARTS FOLDER IN CURRENT PROJECT FOLDER
            MkDir(strSystemConfigLevelPath & strCurrentProjectName_Cnp & "\Charts")

            MessageBox.Show("New Project '" + strCurrentProjectName_Cnp + "' is succesfully created. ", "Current Project ", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' ENABLE (MAKE VISIBLE) PROCEDURE TWO AND FIVE FRAMES (SYSTEMS/PROJECTS AND NAVIGATION)
            lblProjectNames.Visible = True
            lstProjectNames.Visible = True
            GroupBox2.Visible = True
            btnInputData_SystemsProjects.Visible = True
            btnOutputData_SystemsProjects.Visible = True
            btnOutputChart_SystemsProjects.Visible = True
            btnExit.Visible = True

            ' ADD CURRENT PROJECT NAME TO THE LISTBOX:lstProjectNames

            lstProjectNames.Items.Add(strCurrentProjectName_Cnp)
            ' Setting SelectedItem raises SelectedIndexChanged, which refreshes
            ' strCurrentProjectName and the status bar for the new project.
            lstProjectNames.SelectedItem = strCurrentProjectName_Cnp

        Catch ex As Exception
            ' ChDir is used as an existence probe for the template folder. If it succeeds, the
            ' folder is there and the input file is reported missing; if it throws, the folder
            ' itself is reported missing.
            Try
                ' MESSAGEBOX: 'CANNOT FIND INPUT DATA FILE FOR CURRENT SPAN'
                ChDir(strProjectsLevelPath & "\Templates_InputDataFiles\" & strSystemConfigFolderName)
                MessageBox.Show("   Cannot find the input data file: 'InputData_LinLat_" & _
                                       intCurrentNumberOfSpansOnLat.ToString & _
                                       ".Inp' under the " & vbCrLf & _
                                       "   folder: 'Templates_InputDataFiles'", "Current project ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch exp As Exception
                ' MESSAGEBOX: 'CANNOT FIND FOLDER INPUT-DAT-FILES UNDER THE PROJECTS FOLDER'
                MessageBox.Show("   Cannot find the folder: '\Templates_InputDataFiles\" & strSystemConfigFolderName & "'" & vbCrLf & "   under the folder: 'Projects'", "Current project ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

            ' DELETE / REMOVE THE PROJECT FOLDER ABOVE CREATED (BECAUSE THERE IS NO INPUT DATA FILE)
            RmDir(strSystemConfigLevelPath & strCurrentProjectName_Cnp)

        End Try

        ' SET THE CURRENT DIRECTORY TO THE EXECUTABLE PATH
        ChDir(strExecutablePath)
    End Sub

    Private Sub dlgCreateProject()
        Dim strLocNewProjName As String = String.Empty
        Dim blnNewProjFound As Boolean
        strNumberOfSpansOnLateral = String.Empty

        ' CREATING PROJECT: THROW-UP FRMCREATEPROJECTDLGBOX
        Dim dlgCreateProjectBox As frmCreateProjectDlgBox = New frmCreateProjectDlgBox()
        dlgCreateProjectBox.ShowDialog()
        ' IF BLNISNEWPROJECT = TRUE (AFTER FRMCREATEPROJECTDLGBOX IS ACTED ON) THEN
        If frmCreateProjectDlgBox.blnIsNewProject = True Then

            ' ASSIGN STRNEWPROJECTNAME TEXTBOX ITEMS TO THE NEWPROJECTNAME VARIABLE
            strLocNewProjName = frmCreateProjectDlgBox.txtNewProjectName.Text
            ' ChDir is used as an existence probe. Success means a project folder with this
            ' name already exists in the current configuration. It relies on
            ' strSystemConfigLevelPath having been set by ListSystemsProjects.
            Try
                ' CHECK IF A PROJECT FOLDER WITH THE SAME NAME EXISTS IN THE SYSTEM CONFIGURATION LEVEL PATH
                ChDir(strSystemConfigLevelPath & strLocNewProjName)
                MessageBox.Show("  Project with the same name exists in the current system " & vbCrLf & _
                                "  configuration option folder. Specify a different project" & vbCrLf & _
                                "  name or delete the existing project!", "Project with the same name exists", _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                blnNewProjFound = True

            Catch ex As Exception
                ' CONDITION CONTINUES : NEW PROJECT DOESN'T EXIST (SAME NAME)
                '   SPECIFY THE NUMBER OF SPANS IN THE LATERAL  IN THE NEW PROJECT
                '       THROW-UP NUMBEROFSPANS DIALOG WINDOW FRMSPECLINMOVSPANNUMBERDLGBOX
            End Try
            If blnNewProjFound = False Then
                ' CREATING NEW PROJECT: ENTERING NUMBER OF SPANS ON LATERAL
                Dim dlgSpecLinMovSpanNumber As frmSpecLinMovSpanNumberDlgBox = New frmSpecLinMovSpanNumberDlgBox()
                Dim whileCtrl As Boolean = True
                If frmCreateProjectDlgBox.blnIsNewProject = True Then
                    ' whileCtrl is set to True before each pass that should end the loop. Only
                    ' an empty or failed entry sets it to False.
                    Do
                        ' CREATING PROJECT : ENTERING NUMBER OF SPANS ON LATERAL
                        dlgSpecLinMovSpanNumber.ShowDialog()
                        If frmSpecLinMovSpanNumberDlgBox.blnIsNewProject_Span = True Then
                            Try
                                strNumberOfSpansOnLateral = frmSpecLinMovSpanNumberDlgBox.txtEnteredNumberOfSpans.Text
                                If strNumberOfSpansOnLateral <> "" Then
                                    ' CONDITION CONTINUES:
                                    '   CONVERT NUMBER OF SPANS ON LATERAL TO AN INTEGER NUMBER
                                    Dim intNumberOfSpansOnLat As Integer
                                    ' The return value is ignored. Text that is not a number
                                    ' leaves intNumberOfSpansOnLat at 0, which selects the
                                    ' 6-span template.
                                    Integer.TryParse(strNumberOfSpansOnLateral, intNumberOfSpansOnLat)
                                    ' CREATE NEW PROJECT : CREATE PROJECT FUNCTION
                                    CreateNewProject(intNumberOfSpansOnLat, strLocNewProjName)
                                    ' ON COMPLETION:
                                    '   SET THE LOOP CONTROL TO TRUE TO FORCE EXIT OF LOOP
                                    whileCtrl = True
                                ElseIf strNumberOfSpansOnLateral = "" Then
                                    MessageBox.Show("  Please enter the number of spans in the lateral ", "Number of spans", _
                                                     MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    ' False repeats the loop and shows the span dialog again
                                    ' until a count is entered or the dialog is cancelled.
                                    whileCtrl = False
                                End If
                            Catch ex As Exception
                                whileCtrl = False
                                MessageBox.Show("  Please enter the number of spans in the lateral", "Number of spans", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End Try
                        Else
                            ' This branch runs only when the span dialog flag is False, so
                            ' whileCtrl becomes True and a cancelled dialog ends the loop.
                            whileCtrl = Not (frmSpecLinMovSpanNumberDlgBox.blnIsNewProject_Span)
                        End If
                    Loop While whileCtrl = False
                    Exit Sub
                End If
            End If
        End If
    End Sub

    Private Sub lstProjectNames_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstProjectNames.SelectedIndexChanged

        ' Clearing the list, and on Mono adding an item to a sorted list, raises this event with
        ' nothing selected; the current project name stays as it was.
        If lstProjectNames.SelectedItem Is Nothing Then Exit Sub
        ' ASSIGN PROJECTNAME LISTBOX SELECTEDITEM TO THE CURRENTPROJECTNAME VARIABLE
        strCurrentProjectName = lstProjectNames.SelectedItem.ToString

        txtStatusBar_SystemsProjects.Text = "Systems and Projects  |  " + strSystemConfigOption + "  |  " + strCurrentProjectName + _
                                            "   =======>   Alt: Highlight Access-Keys  |  Alt+Access-Key: Activate a Navigation Button"
    End Sub

    Private Sub ListSystemsProjects()

        ' GET CURRENT PROJECT NAME OR RECENT ENTRY TO PROJECT NAMES
        Dim strTempPrjName As String
        strTempPrjName = strCurrentProjectName

        ' ASSIGN SYSTEM CONFIGURATION LEVEL PATH + CURRENT SYSTEM CONFIGURATION FOLDER NAME
        strSystemConfigLevelPath = strExecutablePath + "\" + strProjectsFolderName & "\" & strSystemConfigFolderName & "\"

        Try
            ' SET THE CURRENT DIRECTORY TO THE SYSTEM CONFIGURATION LEVEL PATH
            ChDir(strSystemConfigLevelPath)
            ' DISPLAY THE SYSTEM CONFIGURATION LEVEL PATH IN THE STATUS BAR
            txtStatusBar_SystemsProjects.Text = strSystemConfigLevelPath
            ' CLEAR THE PROJECT NAMES LISTBOX
            ' RETRIEVE THE NAMES OF THE PROJECTS IN THE CHOSEN SYSTEM CONFIGURATION FOLDER AND
            ' ADD THEM TO THE PROJECT NAMES LISTBOX
            lstProjectNames.Items.Clear()
            Try
                ' Dir with FileAttribute.Directory returns plain files as well as folders, so
                ' each name is checked again with GetAttr before it is listed.
                strTempPrjName = Dir(strSystemConfigLevelPath, FileAttribute.Directory)
                ' RETRIEVE AND LIST NAMES OF SYSTEM CONFIGURATION OPTION PROJECTS
                Do Until strTempPrjName = ""
                    If (GetAttr(strSystemConfigLevelPath & strTempPrjName) And FileAttribute.Directory) = FileAttribute.Directory Then
                        lstProjectNames.Items.Add(strTempPrjName)
                    End If
                    ' Dir() with no argument continues the enumeration begun above, so no
                    ' other Dir call with a path may run inside this loop.
                    strTempPrjName = Dir()
                Loop

                ' ASSIGN SELECTED INDEX TO PROJECT INDEX
                If blnIsJustStarted = True Or blnIsJustDel = True Then
                    ' On an empty project folder the list has no items, so setting
                    ' SelectedIndex to 0 throws; that exception, not a count check, is what
                    ' reaches the "no project is found" branch below. An intProjectIndex
                    ' beyond the item count takes the same path.
                    blnIsJustDel = False
                    lstProjectNames.SelectedIndex = 0
                ElseIf blnIsJustCopy = True Or blnIsJustRename = True Then
                    lstProjectNames.SelectedItem = strCurrentProjectName
                    blnIsJustCopy = False
                    blnIsJustRename = False
                Else
                    lstProjectNames.SelectedIndex = intProjectIndex
                End If

                ' ENABLE (MAKE VISIBLE) PROCEDURE TWO AND FIVE FRAME (SYSTEMS / PROJECTS AND NAVIGATION)
                lblProjectNames.Visible = True
                lstProjectNames.Visible = True
                btnInputData_SystemsProjects.Visible = True
                btnOutputData_SystemsProjects.Visible = True
                btnOutputChart_SystemsProjects.Visible = True
                btnExit.Visible = True

            Catch ex As Exception
                ' DISABLE (MAKES NOT VISIBLE) PROCEDURE TWO AND FIVE FRAME (SYSTEMS / PROJECTS AND NAVIGATION)

                lblProjectNames.Visible = False
                lstProjectNames.Visible = False
                btnInputData_SystemsProjects.Visible = False
                btnOutputData_SystemsProjects.Visible = False
                btnOutputChart_SystemsProjects.Visible = False
                btnExit.Visible = False

                Dim usrResponse As DialogResult
                usrResponse = MessageBox.Show("    No project is found in the default system configuration folder " & vbCrLf & _
                                              "    '" & strSystemConfigFolderName & "'. Do you want to create a new project ? ", "Projects folder", _
                                              MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If usrResponse = DialogResult.Yes Then
                    dlgCreateProject()
                ElseIf usrResponse = DialogResult.No Then
                    usrResponse = MessageBox.Show("  Do you want to exit the application ?", "Project not found", _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If usrResponse = DialogResult.Yes Then
                        btnExit_Click()
                    End If
                End If
            End Try

        Catch ex As Exception
            MessageBox.Show("   Cannot find the system configuration folder. " & strSystemConfigOption & vbCrLf & _
                                   "   it might have been deleted or moved to another folder. Please check." & vbCrLf & vbCrLf & _
                                   "   Programs execution ends now!", "System Configuration folder", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' END PROGRAM EXECUTION
            btnExit_Click()
        End Try

        ' SET THE CURRENT DIRECTORY TO THE EXECUTABLE PATH
        ChDir(strExecutablePath)
    End Sub

    Private Sub UpdateLatHydrProjectConfigFile()
        Dim intCurrentOption As Integer = 0
        ' SET CURRENT DIRECTORY TO THE PROJECTS DIRECTORY
        ChDir(strProjectsLevelPath)
        ' OPEN LATERAL HYDRAULICS PROJECT CONFIGURATION FILE FOR WRITING
        Dim strPrjConfig As StreamWriter = File.CreateText("LatHydrProjectConfiguration.Dat")
        ' WRITE 01 DATA: SYSTEM PROJECT OPTION  (01 = DROPTUBE/PRESSREG/EMITTER, 02 = DROPTUBE/EMITTER, 03 = EMITTERONLAT)
        Select Case strSystemConfigFolderName
            Case "DrptubePrvEmitter"
                intCurrentOption = 1
            Case "DrptubeEmitter"
                intCurrentOption = 2
            Case "EmitterOnLat"
                intCurrentOption = 3
        End Select
        strPrjConfig.WriteLine(intCurrentOption)
        ' WRITE 02 DATA: CURRENT PROJECT NAME
        strPrjConfig.WriteLine(strCurrentProjectName)
        ' CLOSE THE FILE ACCESS (AFTER WRITING)
        strPrjConfig.Close()
        ' SET CURRENT DIRECTORY TO THE EXECUTABLE PATH
        ChDir(strExecutablePath)
    End Sub

    Private Sub SelectSystemConfiguration()
        ' SET ENABLE ATTRIBUTES OF TABPAGES (SYSTEMS AND PROJECTS / EDIT INPUT / EDIT OUTPUT/ EDIT GRAPH)
        Select Case True
            Case radDrpPrvEmitter.Checked
                ' DEFINE PROJECTS PATH / FOLDERS (PROJECTS > SYSTEM CONFIGURATION OPTIONS > PROJECTS PER SYSTEM CONFIGURATION OPTION
                strSystemConfigFolderName = "DrptubePrvEmitter"
                strSystemConfigOption = "Droptube-Prv-Emitter"
                ' RESET DRPEMITTER ATTRIBUTE
                If blnDrpEmitter = True Or blnEmitterOnLat = True Then
                    ' SetTabControlMode runs only when switching away from another
                    ' configuration. It clears the other two configuration flags and closes
                    ' all three data tabs, so just one configuration flag stays True.
                    SetTabControlMode()
                End If
                blnDrpPrvEmitter = True
                ' SET ENABLE ATTRIBUTES OF TABS PAGE
                SetEnableAttributesTabPages()

            Case radDrpEmitter.Checked
                ' DEFINE PROJECTS PATH / FOLDERS (PROJECTS > SYSTEM CONFIGURATION OPTIONS > PROJECTS PER SYSTEM CONFIGURATION OPTION
                strSystemConfigFolderName = "DrptubeEmitter"
                strSystemConfigOption = "Droptube-Emitter"
                ' RESET DRPPRVEMITER ATTRIBUTE
                If blnDrpPrvEmitter = True Or blnEmitterOnLat = True Then
                    SetTabControlMode()
                End If
                blnDrpEmitter = True
                ' SET ENABLE ATTRIBUTES OF TABS PAGE
                SetEnableAttributesTabPages()

            Case radEmitterOnLat.Checked
                ' DEFINE PROJECTS PATH / FOLDERS (PROJECTS > SYSTEM CONFIGURATION OPTIONS > PROJECTS PER SYSTEM CONFIGURATION OPTION
                strSystemConfigFolderName = "EmitterOnLat"
                strSystemConfigOption = "Emitter-On-Lateral"
                ' RESET DRPPRVEMITER AND DRPEMITER ATTRIBUTES
                If blnDrpPrvEmitter = True Or blnDrpEmitter = True Then
                    SetTabControlMode()
                End If
                blnEmitterOnLat = True
                ' SET ENABLE ATTRIBUTES OF TABS PAGE
                SetEnableAttributesTabPages()
        End Select

        ' SETS BLNISJUSTSTARTED = TRUE AND CALLS SUBROUTINE: LISTSYSTEMSPROJECTS
        blnIsJustStarted = True
        ' LIST PROCEDURE TWO CORRESPONDING SYSTEM / PROJECTS
        ListSystemsProjects()

        ' The selection is recorded here so later refreshes of the list, in the final Else
        ' branch of ListSystemsProjects, return to the same project.
        blnIsJustStarted = False
        ' ASSIGN SELECTED INDEX TO PROJECT INDEX
        intProjectIndex = lstProjectNames.SelectedIndex
    End Sub

    Public Sub radDrpPrvEmitter_CheckedChanged() Handles radDrpPrvEmitter.CheckedChanged
        ' This is assigned before the Checked test, so it is filled whenever this button's
        ' state changes, in either direction.
        strProjectsLevelPath = strExecutablePath + "\Projects"

        If radDrpPrvEmitter.Checked Then
            ' SET THE CURRENT DIRECTORY TO THE EXECUTABLE PATH
            ChDir(strExecutablePath)
            SelectSystemConfiguration()
        End If
    End Sub

    Public Sub radDrpEmitter_CheckedChanged() Handles radDrpEmitter.CheckedChanged
        If radDrpEmitter.Checked Then
            ' SET THE CURRENT DIRECTORY TO THE EXECUTABLE PATH
            ChDir(strExecutablePath)
            SelectSystemConfiguration()
        End If
    End Sub

    Public Sub radEmitterOnLat_CheckedChanged() Handles radEmitterOnLat.CheckedChanged
        If radEmitterOnLat.Checked Then
            ' SET THE CURRENT DIRECTORY TO THE EXECUTABLE PATH
            ChDir(strExecutablePath)
            SelectSystemConfiguration()
        End If
    End Sub

    Private Function InCompleteProjects_InpDat() As Boolean
        InCompleteProjects_InpDat = False
        ' SET THE CURRENT DIRECTORY TO THE SYSTEM CONFIGURATION LEVEL PATH
        ChDir(strSystemConfigLevelPath)

        ' ASSIGN: PROJECTNAME LISTBOX SELECTEDITEM TO A STRING CURRENTPROJECTNAME VARIABLE
        ' GET CURRENT PROJECT LEVEL PATH
        strCurrentProjectName = lstProjectNames.SelectedItem.ToString
        ' This sets the shared strCurrentProjectName and strCurrentProjectPath as a side
        ' effect; the input, output and chart handlers read them after this call. If nothing
        ' is selected, SelectedItem is Nothing and the ToString call throws.
        strCurrentProjectPath = strSystemConfigLevelPath & strCurrentProjectName

        ' SET CURRENT DIRECTORY TO THE CURRENT PROJECT PATH (LEVEL DOWN)
        ChDir(strCurrentProjectPath)

        ' CHECK IF INPUT-DATA FILE EXISTS WITHIN PROJECTS DIRECTORY
        If Not File.Exists("InputData_LinLat.Inp") Then
            InCompleteProjects_InpDat = True
        End If
    End Function

    Private Function InCompleteProjects_OutputDat() As Boolean
        ' GET THE NAME OF THE CURRENT PROJECT
        InCompleteProjects_OutputDat = False
        ChDir(strSystemConfigLevelPath)
        strCurrentProjectName = lstProjectNames.SelectedItem.ToString
        ' GET THE CURRENT PROJECT LEVEL PATH
        strCurrentProjectPath = strSystemConfigLevelPath & strCurrentProjectName
        ' SET THE CURRENT DIRECTORY TO THE CURRENT PROJECT LEVEL PATH
        ChDir(strCurrentProjectPath)
        ' CHECK IF OUPUT-DATA FILE EXISTS WITHIN PROJECTS DIRECTORY
        If Not File.Exists("OutputData_LinLat.Out") Then
            InCompleteProjects_OutputDat = True
        End If
    End Function

    Private Function InCompleteProjects_ChartDat() As Boolean
        InCompleteProjects_ChartDat = False
        ' GET THE NAME OF THE CURRENT PROJECT
        ChDir(strSystemConfigLevelPath)
        strCurrentProjectName = lstProjectNames.SelectedItem.ToString

        ' GET THE CURRENT PROJECT LEVEL PATH
        strCurrentProjectPath = strSystemConfigLevelPath & strCurrentProjectName
        ' SET THE CURRENT DIRECTORY TO THE CURRENT PROJECT LEVEL FOLDER
        ChDir(strCurrentProjectPath)

        ' CHECK IF CHART-DATA FILE EXISTS WITHIN PROJECTS DIRECTORY
        If File.Exists("Chart_ElvHglEgl.Dat") = True Then
            If File.Exists("Chart_EmitterPrvInletSetPres.Dat") = True Then
                If Not File.Exists("Chart_FhlLhlVelH.Dat") Then
                    InCompleteProjects_ChartDat = True
                End If
            Else
                InCompleteProjects_ChartDat = True
            End If
        Else
            InCompleteProjects_ChartDat = True
        End If
    End Function

    Private Sub GetHydrModRunTimErrStatRep(ByRef blnIsRunTimeErr_Ghmre As Boolean)

        ' CHECK IF FILE EXISTS
        ChDir(strProjectsLevelPath)
        ' The report file sits in the projects folder, not in the project folder. It holds
        ' three lines: report index, error report index and error location.
        If File.Exists("HydrSimRunTimeErrStatusReport.Dat") Then

            ' OPEN HYD RUN-TIME ERROR STATUS REPORT FILE TO READ THE RUN-TIME ERROR STATUS REPORT
            Dim reader As StreamReader = File.OpenText("HydrSimRunTimeErrStatusReport.Dat")
            ' DIM A STRING VARIABLE TO HOLD THE RUN-TIME ERROR STATUS REPORTING MESSAGES
            Dim strRunErrReportLine1, strRunErrReportLine2, strRunErrReportLine3 As String
            ' READ LINES (STATUS REPORT)
            strRunErrReportLine1 = reader.ReadLine
            strRunErrReportLine2 = reader.ReadLine
            strRunErrReportLine3 = reader.ReadLine
            ' close FILE
            reader.Close()
            ' delete run status report message after use
            My.Computer.FileSystem.DeleteFile(strProjectsLevelPath & "\HydrSimRunTimeErrStatusReport.Dat")

            ' CONVERT STRING REPORT INDEX TO INTEGER REPORT INDEX
            Dim intIndexRpt, intIndexErrRpt, intIndexErrLoc As Integer
            ' A missing line reads as Nothing and parses to 0. Any index outside 1 to 9 leaves
            ' blnIsRunTimeErr_Ghmre at whatever value the caller passed in.
            Integer.TryParse(strRunErrReportLine1, intIndexRpt)

            ' CHECK IF REPORT INDEX IS A RUN-TIME ERROR (1 TO 9)
            If intIndexRpt >= 1 And intIndexRpt <= 9 Then

                blnIsRunTimeErr_Ghmre = True
                ' GET / CONVERT STRING INDEX ERROR REPORT DATA TO INTEGER INDEX ERROR REPORT
                Integer.TryParse(strRunErrReportLine2, intIndexErrRpt)
                ' GET / CONVERT STRING INDEX ERROR LOCATION DATA TO INTEGER INDEX ERROR LOCATION
                Integer.TryParse(strRunErrReportLine3, intIndexErrLoc)

                ' CALL SUBROUTINE: HYDSIMRUNTIMERR_STATREP (HYDRAULIC SIMULATION RUN TIME ERROR STATUS REPORTING)
                HydrSimRunTimErRep.HydrSimulRunTimeErrorStatRep(intIndexRpt, strSystemConfigOption, dblTotalHeadLateralInlet, dblMaxPressureHeadPRV, intIndexErrRpt, intIndexErrLoc, blnIsRunTimeErr_Ghmre)
            End If

        Else
            ' MSGBOX:'CANNOT OPEN HYDRAULIC SIMULATION MODULE RUN TIME ERROR STATUS REPORT FILE'
            MessageBox.Show("    Cannot open hydraulic simulation module run-time error " & vbCrLf & _
                                    "    status report file: 'HydrSimRunTimeErrStatusReport.Dat'. " & vbCrLf & vbCrLf & _
                                    "    Check if file exists in the current project folder or if " & vbCrLf & _
                                    "    opened by another application!" & vbCrLf & vbCrLf & _
                                    "    Note: this error could also be reported when a run " & vbCrLf & _
                                    "          time error, the source of which is as yet un- " & vbCrLf & _
                                    "          known, is encountered in a hydraulic simulation" & vbCrLf & _
                                    "          module. May re" & vbCrLf & _
                                    "                    port the input data to authors. ", "Error - Opening run-time error status report file", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' A missing report file counts as a run-time error, so the caller treats the run
            ' as failed.
            blnIsRunTimeErr_Ghmre = True
        End If
    End Sub

    Private Sub SetTextBoxesAndInputDGVToNull()
        ' PURPOSE: SET ALL TEXT BOXES AND INPUT TABULATION DGV TO NULL IN VALUES BEFORE INPUT OF ACTUAL DATA

        txtTotalH.Text = Nothing
        txtPrvSetPressure.Text = Nothing
        txtPrvMinPresMargin.Text = Nothing
        txtPrvMaxInletPres.Text = Nothing
        txtWatTemp.Text = Nothing
        txtLateralLength.Text = Nothing
        txtLateralDiameter.Text = Nothing
        txtSuppTowrHeight.Text = Nothing
        txtSpanLength.Text = Nothing
        txtSpanAlt.Text = Nothing
        txtAvDrptubLength.Text = Nothing
        txtEmitrAbgrClearance.Text = Nothing
        txtNumberOfSpans.Text = Nothing
        txtNumLinks.Text = Nothing
        txtNumNodes.Text = Nothing
        txtNumPipeSeg.Text = Nothing
        txtNumEmitters.Text = Nothing
        dgvInputDataTable.Rows.Clear()

    End Sub

    Private Sub btnInpData_SystemsProjects_Click() Handles btnInputData_SystemsProjects.Click
        ' GET CURRENT PROJECT NAME FROM THE LIST
        strCurrentProjectName = lstProjectNames.SelectedItems.ToString
        blnIsJustStarted = False
        intProjectIndex = lstProjectNames.SelectedIndex
        ' CHECK IF PROJECT IS COMPLETE: INPUT DATA FILE EXISTS
        ' CALL FUNCTION: INCOMPLETEPROJECTS
        If Not InCompleteProjects_InpDat() Then

            ' This flag is set again only by the input button in this form. SetTabControlMode
            ' clears it when the system configuration changes.
            blnTabControl1Open = True

            ' CALL PRODECURE:SETENABLEATTRIBUTESTABPAGES
            SetEnableAttributesTabPages()

            SetAttributesSystemData()
            ' MAKE EDIT INPUT TAB PAGE CURRENT
            Dim IntCurrentTab As Integer = TabControl1.SelectedIndex
            ' CHECK THEN CHANGE TO NEXT TAB
            If Not IntCurrentTab = intMaxTab Then
                If Not IntCurrentTab = 1 Then
                    IntCurrentTab += 1
                    ' TAB EDIT INPUT PAGE
                    TabControl1.SelectedIndex = IntCurrentTab
                End If

            End If

            ' ASSIGN ZERO VALUE TO BEGIN DATA ARRAY COLLECTION
            intNonTabDataIndex = 0
            intTabDataRowIndex = 0

            ' ASSIGN CONTENT OF PROJECT LISTBOX SELECTED ITEM TO CURRENTPROJECTNAME
            strCurrentProjectName = lstProjectNames.SelectedItem.ToString

            ' SET ALL TEXT BOXES AND INPUT TABULATION DGV TO NULL FOR INPUT ACCEPTANCE OF ACTUAL DATA
            SetTextBoxesAndInputDGVToNull()
            ' CALL SUBROUTINE : GETINPUTDATAFILE
            GetInputDataFromFile()
            ' CHECK DATA FILE FOR HYDRAULIC SIMULATION RUN-TIME ERROR STATUS REPORT
            If blnIsInpDatErrStatReport = False Then
                ' After reading, the two indices are counts, so subtracting 1 gives the last
                ' filled row and the last filled non-tabular index. For example, 12 rows read
                ' gives intLastTabDataIndex 11.
                Dim intLastTabDataIndex As Integer = intTabDataRowIndex - 1
                Dim intLastNonTabDataIndex As Integer = intNonTabDataIndex - 1
                ' DISPLAY DATA IN DGV (DATAGRIDVIEW) FROM INPUT-DATA FILE : CALL SUBROUTINE: DISPLAYEDITINPUTDATA
                DisplayEditInputData(dblTabularDataArray, intLastNonTabDataIndex, intLastTabDataIndex)

                ' PUT FOCUS IN THE TOTAL HEAD TEXTBOX
                txtTotalH.Focus()
            Else
                ' TURN OFF(RESET) INPUTDATAFILE STATUS REPORT
                blnIsInpDatErrStatReport = False
                ' CALL SUBROUTINE: BTNSYSTEMSPROJECTS_INP_CLICK
                BtnSystemsProjects_Inp_Click()
            End If
        Else
            ' MESSAGE BOX: PROJECTINCOMPLETE (NO INPUT-DATA FILE)
            MessageBox.Show("Current project '" + strCurrentProjectName + "' is incomplete: Doesn't contain Input data file", "Incomplete project", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' ON COMPLETION SET THE CURRENT DIRECTORY TO THE EXECUTABLE PATH
        ChDir(strExecutablePath)
    End Sub

    Private Sub btnOutputData_SystemsProjects_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOutputData_SystemsProjects.Click
        ' GET CURRENT PROJECT NAME FROM THE LIST
        strCurrentProjectName = lstProjectNames.SelectedItems.ToString
        blnIsJustStarted = False
        intProjectIndex = lstProjectNames.SelectedIndex

        ' CHECK IF PROJECT IS COMPLETE: OUTPUT DATA FILE EXISTS
        ' CALL FUNCTION: INCOMPLETEPROJECTS
        If Not InCompleteProjects_OutputDat() Then
            blnTabControl2Open = True

            ' CALL PRODECURE:SETENABLEATTRIBUTESTABPAGES
            SetEnableAttributesTabPages()

            SetAttributesSystemData()
            ' MAKE EDIT OUTPUT TAB PAGE CURRENT (CHANGE TO NEXT TAB)
            Dim intCurrentTab As Integer = TabControl1.SelectedIndex
            If intCurrentTab = intMaxTab Then
            Else
                ' Pressed from tab 0, this lands on tab 2, Edit Output.
                intCurrentTab += 2
                TabControl1.SelectedIndex = intCurrentTab
            End If

            ' ASSIGN ZERO VALUE TO BEGIN DATA ARRAY COLLECTION
            intNonTabDataIndex = 0
            intTabDataRowIndex = 0

            ' ASSIGN CONTENT OF PROJECT LISTBOX SELECTED ITEM TO CURRENTPROJECTNAME
            strCurrentProjectName = lstProjectNames.SelectedItem.ToString
            ' CALL SUBROUTINE : GETOUTPUTDATAFILE
            GetOutputDataFromFile(dblTabularDataArray_Output, intNonTabDataIndex, intTabDataRowIndex)
            ' DEFINE NON-TABULAR ARRAY AND TABULAR ARRAY ROW INDEX VARIABLES TO HOLD COLLECTED OUTPUT DATA IN REF
            Dim intNonTabRIOutput As Integer = intNonTabDataIndex - 1
            Dim intTabRIOutput As Integer = intTabDataRowIndex
            ' CALL SUBROUTINE : DISPLAYOUTPUTTDATA
            DisplayOutputData(dblTabularDataArray_Output, intNonTabRIOutput, intTabRIOutput)

        Else
            ' MESSAGE BOX: PROJECTINCOMPLETE (NO OUTPUT-DATA FILE)
            MessageBox.Show("Current project '" + strCurrentProjectName + "' is incomplete: Doesn't contain output data file", "Incomplete project", _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub btnOutputChart_SystemsProjects_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOutputChart_SystemsProjects.Click
        ' GET CURRENT PROJECT NAME FROM THE LIST
        strCurrentProjectName = lstProjectNames.SelectedItems.ToString
        blnIsJustStarted = False
        intProjectIndex = lstProjectNames.SelectedIndex

        ' CHECK IF PROJECT IS COMPLETE: CHART DATA FILE EXISTS
        If Not InCompleteProjects_ChartDat() Then
            blnTabControl3Open = True

            ' CALL PRODECURE:SETENABLEATTRIBUTESTABPAGES
            SetEnableAttributesTabPages()

            SetAttributesSystemData()
            ' MAKE EDIT CHART TAB PAGE CURRENT (CHANGE TO NEXT TABBED PAGE)
            Dim intCurrentTab As Integer = TabControl1.SelectedIndex
            If Not intCurrentTab = intMaxTab Then

                ' Pressed from tab 0, this lands on tab 3, Edit Chart.
                intCurrentTab += 3
                TabControl1.SelectedIndex = intCurrentTab
            End If

            ' Chart display always starts from the first graph. intMaxChartIndex sets the last
            ' one, 11.
            intShowGraphIndex = 1

            CreateCharts()
        Else
            ' MESSAGE BOX: PROJECTINCOMPLETE (NO CHART_DATA – FILE)
            MessageBox.Show("Current project '" + strCurrentProjectName + "' is incomplete:  Doesn't contain chart data file", "Incomplete project", _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub btnExit_Click() Handles btnExit.Click
        ' CLOSE MAIN FORM
        Me.Close()
    End Sub

    Private Sub btnNewProject_Tool_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNewProject_Tool.Click

        ' CALL SUBROUTINE: DLGCREATEPROJECT
        dlgCreateProject()
    End Sub

    ' SET TAB CONTROL MODE ( BASED ON SYSTEM CONFIGURATION OPTION)
    Private Sub SetTabControlMode()
        Select Case True
            Case radDrpPrvEmitter.Checked
                ' RESET DRPEMITTER AND EMITTERONLAT ATTRIBUTES
                blnDrpEmitter = False
                blnEmitterOnLat = False

            Case radDrpEmitter.Checked
                ' RESET DRPPRVEMITER AND EMITTERONLAT ATTRIBUTES
                blnDrpPrvEmitter = False
                blnEmitterOnLat = False

            Case radEmitterOnLat.Checked
                ' RESET DRPPRVEMITER AND DRPEMITER ATTRIBUTES
                blnDrpPrvEmitter = False
                blnDrpEmitter = False

        End Select

        ' The data tabs must be reopened through the input, output or chart buttons after a
        ' configuration change.
        blnTabControl1Open = False
        blnTabControl2Open = False
        blnTabControl3Open = False

    End Sub

    ' TAB SELECTION VALIDATION: DISABLE SELECTION OF A DISABLED TAB
    Private Sub TabControl1_Selecting(ByVal sender As Object, ByVal e As TabControlCancelEventArgs) _
    Handles TabControl1.Selecting

        ' CHECK THAT THE TABPAGE SELECTED IS ENABLED OTHERWISE IGNORE
        ' SELECTED ACTION BY SETTING CANCEL PROPERTY TO TRUE
        If e.TabPage.Enabled = False Then
            e.Cancel = True
        Else
            e.Cancel = False
        End If

    End Sub

End Class
