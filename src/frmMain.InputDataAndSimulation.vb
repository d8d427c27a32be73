' Turns the input data page of the form into files and drives the hydraulic run. On the simulate
' button, the text boxes are checked and the grid cells are validated while the .Inp file is
' rewritten in the project folder, with a _Copy.Inp backup taken first. The file is then read back
' through InputData, and only if that read reports no error is a label-free .Dat file written, the
' backup removed and HydrSimLaterals.exe run and awaited before its output is loaded into the next
' tab. On a validation or read failure the backup is copied back over the .Inp. Files are opened
' by relative name, so the current directory set with ChDir decides where they go, and the form's
' shared fields carry values between the steps.
Imports System.IO
Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' Rewrites InputData_LinLat.Inp from the form's fields and the grid, and reports through its
    ''' ByRef flags: blnTabDataNumFormatValid_Eis drops to False at the first grid cell that will
    ''' not convert, and blnIsInpDatFileExists_Eis drops to False when the backup copy or any file
    ''' step throws. The caller must first make the project folder the current directory, because
    ''' the output file is created by relative name. intNumOfTabDataRows_Eis is the last row index,
    ''' not a count.
    ''' </summary>
    Private Sub ExtractInputDataFromDgvAndSave(ByVal intNumOfNonTabDataItems_Eis As Integer, ByVal intNumOfTabDataRows_Eis As Integer, _
                                               ByRef blnTabDataNumFormatValid_Eis As Boolean, ByRef blnIsInpDatFileExists_Eis As Boolean, _
                                               ByRef intTextBoxDataID_Eis As Integer)

        ' The text box check runs first, and the file is rewritten only when intTextBoxDataID_Eis
        ' is 0 after this call, so any nonzero value leaves the .Inp untouched.
        EvalNumericFormatError(intTextBoxDataID_Eis)

        Try

            ' The backup is taken before the .Inp is truncated below, overwriting any earlier
            ' copy; if the .Inp is missing this throws into the outer Catch, so nothing is written
            ' and the caller is told the file does not exist.
            My.Computer.FileSystem.CopyFile(strCurrentProjectPath & "\InputData_LinLat.Inp", strCurrentProjectPath _
                                            & "\InputData_LinLat_Copy.Inp", True)

            If intTextBoxDataID_Eis = 0 Then

                ' The caller passes this flag in as True, and it is only turned False inside the
                ' cell loop below.
                If blnTabDataNumFormatValid_Eis Then

                    ' CreateText truncates the existing file at once, so from here on the old
                    ' content survives only in the _Copy.Inp backup. If a cell fails below, the
                    ' header block is written and closed without the table, which is why the
                    ' caller restores the backup on that path.
                    Dim fl_InputDat_Output As StreamWriter = File.CreateText("InputData_LinLat.Inp")

                    Dim intLastColumnIndex, nNdTbRw, nClmn As Integer

                    ' The title line names the configuration; a value matching none of the three
                    ' cases writes no title line.
                    Select Case strSystemConfigOption

                        Case "Droptube-Prv-Emitter"

                            fl_InputDat_Output.WriteLine("// INPUT    DATA        OF         LINEAR    MOVE    OR     CENTER   PIVOT    LATERAL,    Prv-EMITTER    ASSEMBLY     PLACED    ON      DROPTUBE ")
                        Case "Droptube-Emitter"

                            fl_InputDat_Output.WriteLine("// INPUT    DATA        Of         LINEAR    MOVE    OR     CENTER   PIVOT   LATERAL,     EMITTER    PLACED    ON    DROPTUBE, NO Prvs")
                        Case "Emitter-On-Lateral"

                            fl_InputDat_Output.WriteLine("// INPUT     DATA       Of         LINEAR    MOVE    OR     CENTER   PIVOT   LATERAL,     EMITTER    PLACED  DIRECTLY   ON      LATERAL, NO Prvs")
                    End Select

                    fl_InputDat_Output.WriteLine("//*****************************************************************************************************************")
                    fl_InputDat_Output.WriteLine("")
                    ' Each labelled line is written as a label with Write and then its value with
                    ' WriteLine, so label and value share one line; the values use default
                    ' formatting.
                    fl_InputDat_Output.Write("Total      head        at                 the        lateral    inlet     (m)  =   ")
                    fl_InputDat_Output.WriteLine(dblTotalHeadLateralInlet)
                    ' The three PRV lines appear only for the Prv configuration, so every later
                    ' label sits three lines further down in that configuration.
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then

                        fl_InputDat_Output.Write("Set        pressure    head,               Prv                            (m)  =   ")
                        fl_InputDat_Output.WriteLine(dblSetPressureHeadPRV)
                        fl_InputDat_Output.Write("Minimum    required      pressure    head        margin,    Prv               (m)  =   ")
                        fl_InputDat_Output.WriteLine(dblMinPreHeadMarginPRV)
                        fl_InputDat_Output.Write("Maximum    inlet    pressure    head,               Prv                   (m)  =   ")
                        fl_InputDat_Output.WriteLine(dblMaxPressureHeadPRV)
                    End If
                    fl_InputDat_Output.Write("Water      temperature                                                   (oC)  =   ")
                    fl_InputDat_Output.WriteLine(dblWatTemperature)
                    fl_InputDat_Output.Write("Lateral      length                                                      (m)   =   ")
                    fl_InputDat_Output.WriteLine(dblLateralLength)
                    fl_InputDat_Output.Write("Lateral      diameter,       typical                                     (mm)  =   ")
                    fl_InputDat_Output.WriteLine(dblLateralDiameter)
                    fl_InputDat_Output.Write("Span      length,       typical                                          (m)   =   ")
                    fl_InputDat_Output.WriteLine(dblSpanLength)
                    fl_InputDat_Output.Write("Span      altitude,       typical                                        (m)   =   ")
                    fl_InputDat_Output.WriteLine(dblSpanAlt)
                    fl_InputDat_Output.Write("Support      tower       height,      typical                            (m)   =   ")
                    fl_InputDat_Output.WriteLine(dblSuppTowrHeight)
                    ' The droptube lines are written for both droptube configurations but not for
                    ' Emitter-On-Lateral.
                    If strSystemConfigOption = "Droptube-Prv-Emitter" OrElse strSystemConfigOption = "Droptube-Emitter" Then
                        fl_InputDat_Output.Write("Droptube      length,      average                                       (m)   =   ")
                        fl_InputDat_Output.WriteLine(dblAvDrptubLength)
                        fl_InputDat_Output.Write("Emitter      above       ground       clearance                          (m)   =   ")
                        fl_InputDat_Output.WriteLine(dblEmitrAbgrClearance)
                    End If

                    fl_InputDat_Output.Write("Number     of          spans                                              ()   =   ")
                    fl_InputDat_Output.WriteLine(intNumberOfSpans)
                    fl_InputDat_Output.Write("Number     of          links                                              ()   =   ")
                    fl_InputDat_Output.WriteLine(intNumberOfLinks)
                    fl_InputDat_Output.Write("Number     Of          nodes                                              ()   =   ")
                    fl_InputDat_Output.WriteLine(intNumberOfNodes)
                    fl_InputDat_Output.Write("Number     Of          lateral            pipe       segments             ()   =   ")
                    fl_InputDat_Output.WriteLine(intNumberOfLatPipeSegments)
                    fl_InputDat_Output.Write("Number     Of          emitters                                           ()   =   ")
                    fl_InputDat_Output.WriteLine(intNumberOfEmittersOnLat)
                    fl_InputDat_Output.WriteLine("")

                    fl_InputDat_Output.WriteLine("//*****************************************************************************************************************************************************************************************")
                    ' The four header lines name the 24 table columns in the same order as grid
                    ' columns 0 to 23 written below.
                    fl_InputDat_Output.WriteLine("   Node        Node       Link         Lat        Node      Node      Node     Node    Lat       Lrel       Drop-    Drop-   Droptube   Emitter    Emitter     -       -       -     Local     head    loss   Coeffs.   -      -  ")
                    fl_InputDat_Output.WriteLine("   Index       Index      index        seg        dist      dist      Elv      Elv     seg       rough      tube     tube      rel      qhFunc     qhFunc     Kbr    Kbend    Kprv    Klf      Kcpl     Kct     Kexp   Kval   Keq ")
                    fl_InputDat_Output.WriteLine("   UpStr       DnStr        -          leng       UpStr     DnStr     UpStr    DnStr   diam        -        leng     diam     rough     coeff      exp(b)      -       -       -       -        -        -       -      -      -  ")


                    fl_InputDat_Output.WriteLine("    ()          ()         ()           (m)        (m)        (m)      (m)     (m)     (mm)        ()        (m)      (mm)      ()     L/s(1/m^b)   ()         ()      ()      ()      ()       ()       ()      ()     ()     () ")

                    ' The last column index 23 gives 24 columns, 0 to 23, matching the 24 header
                    ' columns above. VB array bounds are inclusive, so strTabData holds rows + 1 by
                    ' 24 entries.
                    intLastColumnIndex = 23
                    Dim strTabData(intNumOfTabDataRows_Eis, intLastColumnIndex) As String

                    ' Cells are read row by row into dblTabularDataArray at the same indices, so
                    ' the shared array is overwritten up to the first failing cell.
                    For nNdTbRw = 0 To intNumOfTabDataRows_Eis
                        For nClmn = 0 To intLastColumnIndex
                            Try
                                ' CDbl throws on text that is not a number, which routes to the
                                ' Catch and its message with 1-based row and column numbers.
                                dblTabularDataArray(nNdTbRw, nClmn) = CDbl(dgvInputDataTable.Rows(nNdTbRw).Cells(nClmn).Value)
                            Catch ex As Exception
                                MessageBox.Show("Invalid numeric format or empty cell at: Row # '" _
                                                & (nNdTbRw + 1).ToString & "' Column # '" & (nClmn + 1).ToString & vbNewLine _
                                                & "of the input data table. New data edit not accepted!", " Input data validation",
                                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                                blnTabDataNumFormatValid_Eis = False
                                ' Setting both loop counters to their last values makes both Next
                                ' statements step past their bounds, so both loops end after this
                                ' pass; the validity check below skips the store for this cell.
                                nNdTbRw = intNumOfTabDataRows_Eis
                                nClmn = intLastColumnIndex
                            End Try

                            If blnTabDataNumFormatValid_Eis Then
                                Select Case nClmn

                                    ' Case Is < 9, 10, 11 covers columns 0 to 8, 10 and 11,
                                    ' written with default formatting; columns 9 and 12 get nine
                                    ' fixed decimals, for example 0.0015 becomes 0.001500000, and
                                    ' columns 13 to 23 get six.
                                    Case Is < 9, 10, 11
                                        strTabData(nNdTbRw, nClmn) = dblTabularDataArray(nNdTbRw, nClmn).ToString
                                    Case 9, 12
                                        strTabData(nNdTbRw, nClmn) = dblTabularDataArray(nNdTbRw, nClmn).ToString("F9")
                                    Case Is >= 13
                                        strTabData(nNdTbRw, nClmn) = dblTabularDataArray(nNdTbRw, nClmn).ToString("F6")
                                End Select
                            End If

                        Next

                    Next

                    ' The table is written only after every cell has converted, so a failure never
                    ' leaves a partial table in the file.
                    If blnTabDataNumFormatValid_Eis Then
                        For nNdTbRw = 0 To intNumOfTabDataRows_Eis
                            For nClmn = 0 To intLastColumnIndex
                                ' Every cell, the last included, is followed by four spaces, and
                                ' WriteLine then ends the row.
                                fl_InputDat_Output.Write(strTabData(nNdTbRw, nClmn) + "    ")
                            Next
                            fl_InputDat_Output.WriteLine()
                        Next
                    End If

                    ' Close flushes the writer; on the path where a cell failed it still runs,
                    ' leaving the header-only file.
                    fl_InputDat_Output.Close()

                End If

            End If

        Catch ex As Exception

            ' Any exception from the copy, from CreateText or from writing lands here, and each is
            ' reported as a missing file.
            MessageBox.Show("   Cannot find the input data file: 'InputData_LinLat.Inp'" & vbNewLine _
                            & "   in the currrent project folder:  '" & strCurrentProjectName & "'." & vbNewLine _
                            & "   It may have been deleted, renamed, openned by another " & vbNewLine _
                            & "   application, or moved to another folder." & vbNewLine & vbNewLine _
                            & "   Please check! ", "File Not found",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' The caller reads this False as having no backup to restore and goes to the systems
            ' and projects page instead.
            blnIsInpDatFileExists_Eis = False

        End Try

    End Sub

    ''' <summary>
    ''' Writes InputData_LinLat.Dat, a label-free form of the same data: one value per line with
    ''' three leading spaces, then the table. Unlike the .Inp it leaves out the lengths, diameter,
    ''' heights, span count and droptube values, and table columns 13 to 23 use five decimals
    ''' instead of six. It is created by relative name in the current directory, and its CDbl calls
    ''' have no Try, so it must run only after ExtractInputDataFromDgvAndSave has validated the same
    ''' grid. intNumOfTabDataRows_Ctdf is the last row index.
    ''' </summary>
    Sub CreateTemporInputDataFile(ByVal intNumOfTabDataRows_Ctdf As Integer)

        Dim intLastColumnIndex, nNdTbRw, nClmn As Integer

        Dim fl_InpDataDotDat_Output As StreamWriter = File.CreateText("InputData_LinLat.Dat")
        ' The & operator turns each value into text with the current culture's default formatting
        ' before the three-space prefix is added.
        fl_InpDataDotDat_Output.WriteLine("   " & dblTotalHeadLateralInlet)

        ' The PRV values appear only for the Prv configuration, so every later value shifts three
        ' lines further down depending on the configuration.
        If strSystemConfigOption = "Droptube-Prv-Emitter" Then

            fl_InpDataDotDat_Output.WriteLine("   " & dblSetPressureHeadPRV)
            fl_InpDataDotDat_Output.WriteLine("   " & dblMinPreHeadMarginPRV)
            fl_InpDataDotDat_Output.WriteLine("   " & dblMaxPressureHeadPRV)
        End If
        fl_InpDataDotDat_Output.WriteLine("   " & dblWatTemperature)
        fl_InpDataDotDat_Output.WriteLine("   " & intNumberOfLinks)
        fl_InpDataDotDat_Output.WriteLine("   " & intNumberOfNodes)
        fl_InpDataDotDat_Output.WriteLine("   " & intNumberOfLatPipeSegments)
        fl_InpDataDotDat_Output.WriteLine("   " & intNumberOfEmittersOnLat)

        intLastColumnIndex = 23
        Dim strTabData(intNumOfTabDataRows_Ctdf, intLastColumnIndex) As String

        For nNdTbRw = 0 To intNumOfTabDataRows_Ctdf
            For nClmn = 0 To intLastColumnIndex
                ' Each grid value is converted again and stored into dblTabularDataArray; the grid
                ' was validated before this call, so no cell is expected to throw here.
                dblTabularDataArray(nNdTbRw, nClmn) = CDbl(dgvInputDataTable.Rows(nNdTbRw).Cells(nClmn).Value)

                Select Case nClmn

                    Case Is < 9, 10, 11
                        strTabData(nNdTbRw, nClmn) = dblTabularDataArray(nNdTbRw, nClmn).ToString
                    Case 9, 12
                        ' Fixed-point formats, as in the .Inp file, so no group separator enters
                        ' the values.
                        strTabData(nNdTbRw, nClmn) = dblTabularDataArray(nNdTbRw, nClmn).ToString("F9")
                    ' Columns 13 to 23 use F5 here against F6 in the .Inp; for example 0.1234567
                    ' becomes 0.12346 here and 0.123457 there.
                    Case Is >= 13
                        strTabData(nNdTbRw, nClmn) = dblTabularDataArray(nNdTbRw, nClmn).ToString("F5")
                End Select

            Next

        Next

        For nNdTbRw = 0 To intNumOfTabDataRows_Ctdf
            For nClmn = 0 To intLastColumnIndex
                ' Each table line starts with three spaces, like the scalar lines above, and every
                ' cell, the last included, is followed by four spaces.
                If nClmn = 0 Then
                    fl_InpDataDotDat_Output.Write("   ")
                End If
                fl_InpDataDotDat_Output.Write(strTabData(nNdTbRw, nClmn) + "    ")
            Next
            fl_InpDataDotDat_Output.WriteLine()
        Next

        fl_InpDataDotDat_Output.Close()

    End Sub

    ''' <summary>
    ''' Starts the program at ProcessPath and blocks the calling thread until it exits, so the form
    ''' does not respond while the run lasts and the caller can read the output right afterwards. No
    ''' WorkingDirectory is set, so the process starts in the current directory, which is why
    ''' callers use ChDir first. Any exception from starting or waiting is caught and shown together
    ''' with the path.
    ''' </summary>
    Public Sub ComputationalModule(ByVal ProcessPath As String)

        Try
            Dim newProcess As New Process
            newProcess.StartInfo.FileName = ProcessPath
            newProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
            newProcess.Start()

            ' Waiting before Close means the run has finished by the time control returns to the
            ' caller.
            newProcess.WaitForExit()
            newProcess.Close()

        Catch
            MessageBox.Show("Could Not start process " & ProcessPath, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Runs the external simulation and, on success, loads its results into the output tab.
    ''' blnIsHydrSimRunTimeErr_Rsm is the flag handed to GetHydrModRunTimErrStatRep, and it decides
    ''' whether output is read; blnIsHydrSimRunTimErrUnknown_Rsm is set True only in the Catch
    ''' around the run.
    ''' </summary>
    Private Sub RunSimulation(ByRef blnIsHydrSimRunTimeErr_Rsm As Boolean, ByRef blnIsHydrSimRunTimErrUnknown_Rsm As Boolean)

        Dim intCurrentTab As Integer

        ' The project config file is updated before the run, while the current directory is still
        ' whatever the caller left.
        UpdateLatHydrProjectConfigFile()

        ' The executable runs with this folder as its current directory, since ComputationalModule
        ' sets no working directory.
        ChDir(strExecutablePath)

        Try

            ComputationalModule(strExecutablePath & "\HydrSimLaterals.exe")

        Catch
            MessageBox.Show("   Run-time error occured during the hydraulic simulation. " & vbNewLine _
                            & "   The source of the error Is Not known.  " & vbNewLine _
                            & vbNewLine _
                            & "   May help further improve the program by sending the input" & vbNewLine _
                            & "   data file: 'InputData_LinLat.Inp', of the current project" & vbNewLine _
                            & "   '" & strCurrentProjectName & "to the program developers.", "Error - Run time error",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)

            blnIsHydrSimRunTimErrUnknown_Rsm = True

        End Try

        ' The run's error status is gathered after the process has exited, and the flag passed
        ' here decides the branches below.
        GetHydrModRunTimErrStatRep(blnIsHydrSimRunTimeErr_Rsm)

        If Not (blnIsHydrSimRunTimeErr_Rsm) Then

            ' Output is read only when InCompleteProjects_OutputDat returns False; True leads to
            ' the incomplete-project message.
            If Not (InCompleteProjects_OutputDat()) Then

                ' This flag is set before SetEnableAttributesTabPages so that the call sees the
                ' output tab as open.
                blnTabControl2Open = True
                SetEnableAttributesTabPages()
                intCurrentTab = TabControl1.SelectedIndex
                ' Moves to the next tab unless the last one is already selected; for example, with
                ' intMaxTab 3 and tab 1 selected tab 2 is shown, while on tab 3 the selection
                ' stays.
                If intCurrentTab <> intMaxTab Then
                    intCurrentTab = intCurrentTab + 1
                    TabControl1.SelectedIndex = intCurrentTab
                End If

                ' Both counters are reset before they are handed to GetOutputDataFromFile, and
                ' their values after that call size the display; for example, if
                ' intNonTabDataIndex ends at 12 the display is given 11.
                intNonTabDataIndex = 0
                intTabDataRowIndex = 0

                GetOutputDataFromFile(dblTabularDataArray_Output, intNonTabDataIndex, intTabDataRowIndex)

                DisplayOutputData(dblTabularDataArray_Output, intNonTabDataIndex - 1, intTabDataRowIndex)

                ' The directory is set back to the executable folder after the output is read.
                ChDir(strExecutablePath)

            Else
                ' Output file does not exist.

                If Not (blnIsHydrSimRunTimeErr_Rsm) Then
                    MessageBox.Show("   Current project '" & strCurrentProjectName & "' is incomplete.  " & vbNewLine _
                                    & vbNewLine _
                                    & "   The output data file: 'OutputData_LinLat.Out' cannot be found " & vbNewLine _
                                    & "   in the current project folder. Output data file may have" & vbNewLine _
                                    & "   been moved to a different folder, or deleted, or it may" & vbNewLine _
                                    & "   be opened by another application.",
                                    "Error - Incomplete project", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Validates and saves the input page, then runs the simulation. If everything is valid, the
    ''' saved file is read back and then either run or restored from the backup. If a text box or
    ''' cell fails while the backup exists, the backup is restored and the input page reopened. If
    ''' the .Inp is missing or unreadable, control goes to the systems and projects page.
    ''' </summary>
    Private Sub BtnSimulation_Click(sender As System.Object, e As System.EventArgs) Handles btnSimulation.Click
        ' Project InputData_LinLat.Inp in Input Data tab page must first be saved (and validated)
        ' before hydraulic simulation can begin.

        Dim intNonTDIdx As Integer = intNonTabDataIndex
        ' The grid loops run 0 To this value, so subtracting 1 makes them cover exactly
        ' intTabDataRowIndex rows; for example 5 gives rows 0 to 4.
        Dim intTDRwIdx As Integer = intTabDataRowIndex - 1
        Dim intTextBoxDataID As Integer
        ' Both flags start True because the called method only ever clears them; intTextBoxDataID
        ' starts at 0.
        Dim blnTabDataNumFormatValid As Boolean = True
        Dim blnIsInpDatFExists As Boolean = True
        Dim blnIsHydrSimRunTimeError As Boolean
        Dim blnIsHydrSimRunTimErrUnknown As Boolean

        ' Makes the project folder current, because ExtractInputDataFromDgvAndSave creates the
        ' .Inp by relative name.
        ChDir(strCurrentProjectPath & "\")

        Call ExtractInputDataFromDgvAndSave(intNonTDIdx, intTDRwIdx, blnTabDataNumFormatValid, blnIsInpDatFExists, intTextBoxDataID)

        If blnTabDataNumFormatValid AndAlso intTextBoxDataID = 0 AndAlso blnIsInpDatFExists Then ' Tab data numerically correct and 
            ' all other non-table text box input data numeric format correct
            blnIsSimulation = True
            GetInputDataFromFile()
            blnIsSimulation = False

            ' blnIsInpDatErrStatReport is checked right after the read above, and only when it is
            ' False is the data handed to the simulation.
            If Not blnIsInpDatErrStatReport Then

                ' Writes the .Dat with the same last row index, then removes the backup, since the
                ' saved .Inp is now accepted.
                CreateTemporInputDataFile(intTDRwIdx)
                My.Computer.FileSystem.DeleteFile(strCurrentProjectPath & "\InputData_LinLat_Copy.Inp")

                ChDir(strExecutablePath)
                RunSimulation(blnIsHydrSimRunTimeError, blnIsHydrSimRunTimErrUnknown)
            ElseIf blnIsInpDatErrStatReport Then
                ' The flag is cleared so that a later click does not start with a stale error
                ' report.
                blnIsInpDatErrStatReport = False
                ChDir(strCurrentProjectPath)
                Try
                    ' The pre-edit .Inp is restored from the backup and the backup removed, so the
                    ' rejected edit is not kept on disk; btnInpData_SystemsProjects_Click then
                    ' runs.
                    My.Computer.FileSystem.DeleteFile(strCurrentProjectPath & "\InputData_LinLat.Inp")
                    My.Computer.FileSystem.CopyFile(strCurrentProjectPath & "\InputData_LinLat_Copy.Inp", strCurrentProjectPath _
                                                    & "\InputData_LinLat.Inp", True)
                    My.Computer.FileSystem.DeleteFile(strCurrentProjectPath & "\InputData_LinLat_Copy.Inp")
                    Call btnInpData_SystemsProjects_Click()
                Catch ex As Exception
                    ' A failure in any of the three file steps lands here and sends the user to
                    ' BtnSystemsProjects_Inp_Click instead.
                    MessageBox.Show("   Cannot find the input data file: 'InputData_LinLat.Inp' in the " & vbNewLine _
                                    & "   current project folder'" & strCurrentProjectPath & "' " & vbNewLine _
                                    & vbNewLine _
                                    & "   The input data file may have been moved to a different folder," & vbNewLine _
                                    & "   deleted, or opened by another application. ",
                                    "Error - Creating a copy of the input data file failed", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Call BtnSystemsProjects_Inp_Click()
                End Try
            End If
        ElseIf blnIsInpDatFExists AndAlso (intTextBoxDataID <> 0 OrElse Not (blnTabDataNumFormatValid)) Then
            ' Reached when a text box value or a table cell failed and the backup was made. When
            ' only a text box failed, the .Inp was never rewritten, so this step just puts back
            ' identical content and removes the backup.
            My.Computer.FileSystem.DeleteFile(strCurrentProjectPath & "\InputData_LinLat.Inp")
            My.Computer.FileSystem.CopyFile(strCurrentProjectPath & "\InputData_LinLat_Copy.Inp", strCurrentProjectPath _
                                            & "\InputData_LinLat.Inp", True)
            My.Computer.FileSystem.DeleteFile(strCurrentProjectPath & "\InputData_LinLat_Copy.Inp")
            Call btnInpData_SystemsProjects_Click()
        Else
            ' Reached when blnIsInpDatFExists is False, meaning the backup copy or the file
            ' writing threw, so there is no backup to restore.
            Call BtnSystemsProjects_Inp_Click()
        End If

    End Sub

    ''' <summary>
    ''' Fills the input page from the form's fields and a data array. The text box that an index
    ''' fills depends on the configuration: the Prv configuration has three PRV items at indices 1
    ''' to 3, so every later item sits three indices further on; for example, index 4 is water
    ''' temperature with Prv and span length otherwise. The other configurations put "-" in the PRV
    ''' boxes, and Emitter-On-Lateral also in the droptube boxes. Both integer arguments are last
    ''' indices, not counts.
    ''' </summary>
    Private Sub DisplayEditInputData(ByVal dblTabularDataArray_Dei As Double(,), ByVal intNumOfNonTabDataItems_Dei As Integer, _
                                     ByVal intNumOfTabDataRows_Dei As Integer)

        Dim intDisplayRowIdx, intDisplayColIdx As Integer

        For intDisplayRowIdx = 0 To intNumOfNonTabDataItems_Dei
            Select Case intDisplayRowIdx

                Case 0
                    ' N1 gives one decimal plus the current culture's group separator; for example
                    ' 1234.56 shows as 1,234.6 under an English culture.
                    txtTotalH.Text = dblTotalHeadLateralInlet.ToString("N1")

                Case 1
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        txtPrvSetPressure.Text = dblSetPressureHeadPRV.ToString("N1")
                    ElseIf strSystemConfigOption = "Droptube-Emitter" OrElse strSystemConfigOption = "Emitter-On-Lateral" Then

                        ' Water temperature uses default formatting here, unlike the N1 used for
                        ' it in the Prv case at index 4.
                        txtWatTemp.Text = dblWatTemperature.ToString
                        txtPrvSetPressure.Text = "-"
                    End If

                Case 2
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        txtPrvMinPresMargin.Text = dblMinPreHeadMarginPRV.ToString("N1")
                    ElseIf strSystemConfigOption = "Droptube-Emitter" OrElse strSystemConfigOption = "Emitter-On-Lateral" Then

                        txtLateralLength.Text = dblLateralLength.ToString("N1")
                        txtPrvMinPresMargin.Text = "-"
                    End If

                Case 3
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        txtPrvMaxInletPres.Text = dblMaxPressureHeadPRV.ToString("N1")
                    ElseIf strSystemConfigOption = "Droptube-Emitter" OrElse strSystemConfigOption = "Emitter-On-Lateral" Then

                        txtLateralDiameter.Text = dblLateralDiameter.ToString("N1")
                        txtPrvMaxInletPres.Text = "-"
                    End If

                Case 4
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        txtWatTemp.Text = dblWatTemperature.ToString("N1")
                    ElseIf strSystemConfigOption = "Droptube-Emitter" OrElse strSystemConfigOption = "Emitter-On-Lateral" Then

                        txtSpanLength.Text = dblSpanLength.ToString("N1")
                    End If

                Case 5
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        txtLateralLength.Text = dblLateralLength.ToString("N1")
                    ElseIf strSystemConfigOption = "Droptube-Emitter" OrElse strSystemConfigOption = "Emitter-On-Lateral" Then

                        txtSpanAlt.Text = dblSpanAlt.ToString("N2")
                    End If

                Case 6
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        txtLateralDiameter.Text = dblLateralDiameter.ToString("N1")
                    ElseIf strSystemConfigOption = "Droptube-Emitter" OrElse strSystemConfigOption = "Emitter-On-Lateral" Then

                        txtSuppTowrHeight.Text = dblSuppTowrHeight.ToString("N2")
                    End If

                Case 7
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        txtSpanLength.Text = dblSpanLength.ToString("N1")
                    ElseIf strSystemConfigOption = "Droptube-Emitter" Then

                        txtAvDrptubLength.Text = dblAvDrptubLength.ToString("N2")
                    ElseIf strSystemConfigOption = "Emitter-On-Lateral" Then

                        txtNumberOfSpans.Text = intNumberOfSpans.ToString
                        txtAvDrptubLength.Text = "-"
                    End If

                Case 8
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        txtSpanAlt.Text = dblSpanAlt.ToString("N2")
                    ElseIf strSystemConfigOption = "Droptube-Emitter" Then

                        txtEmitrAbgrClearance.Text = dblEmitrAbgrClearance.ToString("N2")
                    ElseIf strSystemConfigOption = "Emitter-On-Lateral" Then

                        txtNumLinks.Text = intNumberOfLinks.ToString
                        txtEmitrAbgrClearance.Text = "-"
                    End If

                Case 9
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        txtSuppTowrHeight.Text = dblSuppTowrHeight.ToString("N2")
                    ElseIf strSystemConfigOption = "Droptube-Emitter" Then
                        txtNumberOfSpans.Text = intNumberOfSpans.ToString
                    ElseIf strSystemConfigOption = "Emitter-On-Lateral" Then

                        txtNumNodes.Text = intNumberOfNodes.ToString
                    End If

                Case 10
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        txtAvDrptubLength.Text = dblAvDrptubLength.ToString("N2")
                    ElseIf strSystemConfigOption = "Droptube-Emitter" Then

                        txtNumLinks.Text = intNumberOfLinks.ToString
                    ElseIf strSystemConfigOption = "Emitter-On-Lateral" Then

                        txtNumPipeSeg.Text = intNumberOfLatPipeSegments.ToString
                    End If

                Case 11
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        txtEmitrAbgrClearance.Text = dblEmitrAbgrClearance.ToString("N2")
                    ElseIf strSystemConfigOption = "Droptube-Emitter" Then

                        txtNumNodes.Text = intNumberOfNodes.ToString
                    ElseIf strSystemConfigOption = "Emitter-On-Lateral" Then

                        txtNumEmitters.Text = intNumberOfEmittersOnLat.ToString
                    End If

                Case 12
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        txtNumberOfSpans.Text = intNumberOfSpans.ToString
                    ElseIf strSystemConfigOption = "Droptube-Emitter" Then

                        txtNumPipeSeg.Text = intNumberOfLatPipeSegments.ToString
                    Else
                        ' Emitter-On-Lateral has no items at indices 12 and 13, so these indices
                        ' fill nothing.
                        Continue For
                    End If

                Case 13
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        txtNumLinks.Text = intNumberOfLinks.ToString
                    ElseIf strSystemConfigOption = "Droptube-Emitter" Then

                        txtNumEmitters.Text = intNumberOfEmittersOnLat.ToString
                    Else
                        Continue For
                    End If

                ' Indices 14 to 16 fill the node, segment and emitter boxes in every
                ' configuration, repeating what the non-Prv branches set at lower indices whenever
                ' the loop reaches this far.
                Case 14
                    txtNumNodes.Text = intNumberOfNodes.ToString

                Case 15
                    txtNumPipeSeg.Text = intNumberOfLatPipeSegments.ToString

                Case 16
                    txtNumEmitters.Text = intNumberOfEmittersOnLat.ToString

            End Select

        Next

        ' Clearing first keeps repeated calls from appending to the rows already shown.
        dgvInputDataTable.Rows.Clear()
        Dim intDisplayTabDataRow As Integer

        ' Array rows 1 to n + 1 go into grid rows 0 to n, so array row 0 is not shown; for example
        ' n = 2 shows array rows 1, 2 and 3.
        For intDisplayTabDataRow = 1 To intNumOfTabDataRows_Dei + 1 ' Insert tabulated data row by row in the data GridView table.

            dgvInputDataTable.Rows.Add(dblTabularDataArray_Dei(intDisplayTabDataRow, 0), dblTabularDataArray_Dei(intDisplayTabDataRow, 1),
                                       dblTabularDataArray_Dei(intDisplayTabDataRow, 2), dblTabularDataArray_Dei(intDisplayTabDataRow, 3),
                                       dblTabularDataArray_Dei(intDisplayTabDataRow, 4), dblTabularDataArray_Dei(intDisplayTabDataRow, 5),
                                       dblTabularDataArray_Dei(intDisplayTabDataRow, 6), dblTabularDataArray_Dei(intDisplayTabDataRow, 7),
                                       dblTabularDataArray_Dei(intDisplayTabDataRow, 8), dblTabularDataArray_Dei(intDisplayTabDataRow, 9),
                                       dblTabularDataArray_Dei(intDisplayTabDataRow, 10), dblTabularDataArray_Dei(intDisplayTabDataRow, 11),
                                       dblTabularDataArray_Dei(intDisplayTabDataRow, 12), dblTabularDataArray_Dei(intDisplayTabDataRow, 13),
                                       dblTabularDataArray_Dei(intDisplayTabDataRow, 14), dblTabularDataArray_Dei(intDisplayTabDataRow, 15),
                                       dblTabularDataArray_Dei(intDisplayTabDataRow, 16), dblTabularDataArray_Dei(intDisplayTabDataRow, 17),
                                       dblTabularDataArray_Dei(intDisplayTabDataRow, 18), dblTabularDataArray_Dei(intDisplayTabDataRow, 19),
                                       dblTabularDataArray_Dei(intDisplayTabDataRow, 20), dblTabularDataArray_Dei(intDisplayTabDataRow, 21),
                                       dblTabularDataArray_Dei(intDisplayTabDataRow, 22), dblTabularDataArray_Dei(intDisplayTabDataRow, 23))
        Next

        ' Sorting is turned off so that the grid row order stays the array's row order, which the
        ' save loops rely on when they read rows by index.
        For intDisplayColIdx = 0 To dgvInputDataTable.Columns.Count - 1
            dgvInputDataTable.Columns(intDisplayColIdx).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Row headers start at 1, matching the 1-based row numbers in the save method's error
        ' message.
        For intDisplayTabDataRow = 0 To dgvInputDataTable.Rows.Count - 1
            ' Provides row numbers to the table.

            dgvInputDataTable.Rows(intDisplayTabDataRow).HeaderCell.Value = (intDisplayTabDataRow + 1).ToString
        Next

    End Sub

    ''' <summary>
    ''' Builds a new InputData reader for every read, carrying the current configuration and the
    ''' blnIsSimulation flag, and passes it the form's fields in a fixed order that must match
    ''' GetInputData's parameters; blnIsInpDatErrStatReport, last in that list, is the field
    ''' BtnSimulation_Click checks after this call.
    ''' </summary>
    Private Sub GetInputDataFromFile()

        InpDatReadEval = New InputData(strSystemConfigOption, blnIsSimulation)

        InpDatReadEval.GetInputData(dblTotalHeadLateralInlet, dblSetPressureHeadPRV, dblMinPreHeadMarginPRV, dblMaxPressureHeadPRV, dblWatTemperature, dblLateralLength,
                                    dblLateralDiameter, dblSpanLength, dblSpanAlt, dblSuppTowrHeight, dblAvDrptubLength, dblEmitrAbgrClearance,
                                    intNumberOfSpans, intNumberOfLinks, intNumberOfNodes, intNumberOfLatPipeSegments, intNumberOfEmittersOnLat, dblTabularDataArray,
                                    intNonTabDataIndex, intTabDataRowIndex, blnIsInpDatErrStatReport)

    End Sub

End Class
