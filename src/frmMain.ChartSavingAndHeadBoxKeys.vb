' Saves the chart on display as a PNG in the project's Charts folder, shows one of eleven charts
' with matching Previous and Next button states, and tidies numeric input in three text boxes.
' CreateCharts reads the chart data, makes visible the chart chosen by intShowGraphIndex (1 to 11)
' and plots it. btnSave_Click finds that chart by testing the same controls' Visible flags in the
' same order, so the two lists must stay in step. The three PreviewKeyDown handlers share one
' pattern: Tab or Shift+Tab tidies the text before focus leaves, and any other key updates
' intDecPtLoc and intNumberOfDecPt, which are assigned here but declared outside these handlers
' and shared by all three boxes. Both the save handler and CreateCharts change the working
' directory with ChDir.
Imports System.IO
Imports System.Drawing.Drawing2D

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' Classwide declarations

    ' Chart declarations
    ' subroutine; The variable values for CHARTINDEX are as follows:
    '1 = Chart 1 - showing H, H(SPR-INL), and H(SPR-SET) vs DISCHARGE
    '2 = Chart 2 - Showing H, H(SPR-INL), and H(SPR-SET) vs DISTANCEON
    '3 = Chart 3 - Showing HGL, EGL, and ELV vs DISTANCEON
    '4 = Chart 4 - Showing LATERAL PRESSURE HEAD vs DISTANCEON
    '5 = Chart 5 - Showing SPRINKLER PRESSURE HEAD vs DISTANCEON
    '6 = Chart 6 - Showing DISCHARGE vs DISTANCEON
    '7 = Chart 7 - Showing FHL/L vs DISTANCEON
    '8 = Chart 8 - Showing FHL vs DISTANCEON
    '9 = Chart 9 - Showing FRICTION FACTOR vs DISTANCEON
    '10 = Chart 10 - Showing PIPE FLOW VELOCITY vs DISTANCEON
    '11 = Chart 11 - Showing VELOCITY HEAD vs DISTANCEON

    ' Declare class-wide variables to save as tag values
    ' for text boxes such as the TOTH textbox.

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave_Chart.Click
        ' This subroutine saves the displayed chart

        Try

            ' Makes the project's Charts folder the working directory. The File.Exists calls below
            ' pass bare file names, so they look in this folder, while SaveImage always gets the
            ' full path. If the folder cannot be entered, ChDir throws and the Catch below reports
            ' it.
            ChDir(strCurrentProjectPath & "\Charts")
            ' Select Case True runs only the first Case whose test is True, so only the first
            ' visible chart in this order is saved. CreateCharts leaves at most one chart visible,
            ' in this same order. If no chart is visible, nothing is saved and no message appears.
            Select Case True
                ' The chart shown for intShowGraphIndex 1.
                Case chartEglHglElv.Visible = True
                    ' A file that does not exist yet is written at once with no prompt; an
                    ' existing one is replaced only after the user answers Yes.
                    If File.Exists("chartEglHglElv.Png") = False Then
                        ' Because the full path is built from strCurrentProjectPath, the write
                        ' does not depend on the working directory set above.
                        chartEglHglElv.SaveImage(strCurrentProjectPath & "\Charts\chartEglHglElv.Png", DataVisualization.Charting.ChartImageFormat.Png)
                        MessageBox.Show("   The EGL, HGL, and ELV profile chart is saved in the" & vbCrLf & "   file: 'chartEglHglElv.Png'", "Save chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        Dim ansr As DialogResult
                        ansr = MessageBox.Show("   The EGL, HGL, and ELV profile chart file: 'chartEglHglElv.Png'" & vbCrLf & "   exists in the charts folder of the current project folder. " & vbCrLf & "   Do you want to overwrite it?", "Save chart", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                        ' Any answer other than Yes leaves the existing file untouched and shows
                        ' no further message.
                        If ansr = DialogResult.Yes Then
                            chartEglHglElv.SaveImage(strCurrentProjectPath & "\Charts\chartEglHglElv.Png", DataVisualization.Charting.ChartImageFormat.Png)
                            MessageBox.Show("   The EGL, HGL, and ELV profile chart is saved in the" & vbCrLf & "   file: 'chartEglHglElv.Png'", "Save chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                ' The chart for intShowGraphIndex 2; it is handled the same way as the first case.
                Case chartLatPressure.Visible = True
                    If File.Exists("chartLatPressure.Png") = False Then
                        chartLatPressure.SaveImage(strCurrentProjectPath & "\Charts\chartLatPressure.Png", DataVisualization.Charting.ChartImageFormat.Png)
                        MessageBox.Show("   The lateral pressure profile chart is saved in the" & vbCrLf & "   file: 'chartLatPressure.Png'", "Save chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        Dim ansr As DialogResult
                        ansr = MessageBox.Show("   The lateral pressure profile chart file: 'chartLatPressure.Png'" & vbCrLf & "   exists in the charts folder of the current project folder. " & vbCrLf & "   Do you want to overwrite it?", "Save chart", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                        If ansr = DialogResult.Yes Then
                            chartLatPressure.SaveImage(strCurrentProjectPath & "\Charts\chartLatPressure.Png", DataVisualization.Charting.ChartImageFormat.Png)
                            MessageBox.Show("   The lateral pressure profile chart is saved in the" & vbCrLf & "   file: 'chartLatPressure.Png'", "Save chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                ' The chart for index 3 is saved as chartEmitPrvInletSetPres.Png, not under the
                ' control's name. The existence check and both saves use that same name, so all
                ' three must change together.
                Case chartSprPrvInletSetPres.Visible = True
                    If File.Exists("chartEmitPrvInletSetPres.Png") = False Then
                        chartSprPrvInletSetPres.SaveImage(strCurrentProjectPath & "\Charts\chartEmitPrvInletSetPres.Png", DataVisualization.Charting.ChartImageFormat.Png)
                        MessageBox.Show("   The head differential across emitters and the prv-inlet " & vbCrLf & "   and -set pressure chart is saved in the file: " & vbCrLf & "   'chartEmitPrvInletSetPres.Png'", "Save chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        Dim ansr As DialogResult
                        ansr = MessageBox.Show("   The head differential across emitters and the prv-inlet" & vbCrLf & "   and -set pressure chart file: 'chartEmitPrvInletSetPres.Png'" & vbCrLf & "   exists in the charts folder of the current project folder. " & vbCrLf & "   Do you want to overwrite it?", "Save chart", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                        If ansr = DialogResult.Yes Then
                            chartSprPrvInletSetPres.SaveImage(strCurrentProjectPath & "\Charts\chartEmitPrvInletSetPres.Png", DataVisualization.Charting.ChartImageFormat.Png)
                            MessageBox.Show("   The head differential across emitters and the prv-inlet " & vbCrLf & "   and -set pressure chart is saved in the file: " & vbCrLf & "   'chartEmitPrvInletSetPres.Png'", "Save chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                ' The chart for index 4 is saved as chartEmitDischarge.Png, and the check and the
                ' saves again share that name.
                Case chartSprDischarge.Visible = True
                    If File.Exists("chartEmitDischarge.Png") = False Then
                        chartSprDischarge.SaveImage(strCurrentProjectPath & "\Charts\chartEmitDischarge.Png", DataVisualization.Charting.ChartImageFormat.Png)
                        MessageBox.Show("   The emitter discharge profile chart is saved in the" & vbCrLf & "   file: 'chartEmitDischarge.Png'", "Save chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        Dim ansr As DialogResult
                        ansr = MessageBox.Show("   The emitter discharge profile chart file: 'chartEmitDischarge.Png'" & vbCrLf & "   exists in the charts folder of the current project folder. " & vbCrLf & "   Do you want to overwrite it?", "Save chart", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                        If ansr = DialogResult.Yes Then
                            chartSprDischarge.SaveImage(strCurrentProjectPath & "\Charts\chartEmitDischarge.Png", DataVisualization.Charting.ChartImageFormat.Png)
                            MessageBox.Show("   The emitter discharge profile chart is saved in the" & vbCrLf & "   file: 'chartEmitDischarge.Png'", "Save chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                ' The chart for intShowGraphIndex 5.
                Case chartLatDischarge.Visible = True
                    If File.Exists("chartLatDischarge.Png") = False Then
                        chartLatDischarge.SaveImage(strCurrentProjectPath & "\Charts\chartLatDischarge.Png", DataVisualization.Charting.ChartImageFormat.Png)
                        MessageBox.Show("   The lateral discharge profile chart is saved in the" & vbCrLf & "   file: 'chartLatDischarge.Png'", "Save chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        Dim ansr As DialogResult
                        ansr = MessageBox.Show("   The lateral discharge profile chart file: 'chartLatDischarge.Png'" & vbCrLf & "   exists in the charts folder of the current project folder. " & vbCrLf & "   Do you want to overwrite it?", "Save chart", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                        If ansr = DialogResult.Yes Then
                            chartLatDischarge.SaveImage(strCurrentProjectPath & "\Charts\chartLatDischarge.Png", DataVisualization.Charting.ChartImageFormat.Png)
                            MessageBox.Show("   The lateral discharge profile chart is saved in the" & vbCrLf & "   file: 'chartLatDischarge.Png'", "Save chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                ' The chart for intShowGraphIndex 6.
                Case chartFhlPipeSeg.Visible = True
                    If File.Exists("chartFhlPipeSeg.Png") = False Then
                        chartFhlPipeSeg.SaveImage(strCurrentProjectPath & "\Charts\chartFhlPipeSeg.Png", DataVisualization.Charting.ChartImageFormat.Png)
                        MessageBox.Show("   The lateral-segment friction head loss profile chart is " & vbCrLf & "   is saved in the file: 'chartFhlPipeSeg.Png'", "Save chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        Dim ansr As DialogResult
                        ansr = MessageBox.Show("   The lateral-segment friction head loss profile chart file:" & vbCrLf & "   'chartFhlPipeSeg.Png' exists in the charts folder of the " & vbCrLf & "   current project folder. Do you want to overwrite it?", "Save chart", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                        If ansr = DialogResult.Yes Then
                            chartFhlPipeSeg.SaveImage(strCurrentProjectPath & "\Charts\chartFhlPipeSeg.Png", DataVisualization.Charting.ChartImageFormat.Png)
                            MessageBox.Show("   The lateral-segment friction head loss profile chart is " & vbCrLf & "   is saved in the file: 'chartFhlPipeSeg.Png'", "Save chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                ' The chart for intShowGraphIndex 7.
                Case chartFhlCum.Visible = True
                    If File.Exists("chartFhlCum.Png") = False Then
                        chartFhlCum.SaveImage(strCurrentProjectPath & "\Charts\chartFhlCum.Png", DataVisualization.Charting.ChartImageFormat.Png)
                        MessageBox.Show("   The cumulative friction head loss profile chart is " & vbCrLf & "   is saved in the file: 'chartFhlCum.Png'", "Save chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        Dim ansr As DialogResult
                        ansr = MessageBox.Show("   The cumulative friction head loss profile chart file:" & vbCrLf & "   'chartFhlCum.Png' exists in the charts folder of the" & vbCrLf & "   current project folder. Do you want to overwrite it?", "Save chart", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                        If ansr = DialogResult.Yes Then
                            chartFhlCum.SaveImage(strCurrentProjectPath & "\Charts\chartFhlCum.Png", DataVisualization.Charting.ChartImageFormat.Png)
                            MessageBox.Show("   The cumulative friction head loss profile chart is " & vbCrLf & "   is saved in the file: 'chartFhlCum.Png'", "Save chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                ' The chart for intShowGraphIndex 8.
                Case chartFrictionFactor.Visible = True
                    If File.Exists("chartFrictionFactor.Png") = False Then
                        chartFrictionFactor.SaveImage(strCurrentProjectPath & "\Charts\chartFrictionFactor.Png", DataVisualization.Charting.ChartImageFormat.Png)
                        MessageBox.Show("   The fricition factor profile chart is saved in the file: " & vbCrLf & "   'chartFrictionFactor.Png'", "Save chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        Dim ansr As DialogResult
                        ansr = MessageBox.Show("   The friction factor profile chart file: 'chartFrictionFactor.Png'" & vbCrLf & "   exists in the charts folder of the current project folder. " & vbCrLf & "   Do you want to overwrite it?", "Save chart", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                        If ansr = DialogResult.Yes Then
                            chartFrictionFactor.SaveImage(strCurrentProjectPath & "\Charts\chartFrictionFactor.Png", DataVisualization.Charting.ChartImageFormat.Png)
                            MessageBox.Show("   The friction factor profile chart is saved in the file: " & vbCrLf & "   'chartFrictionFactor.Png'", "Save chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                ' The chart for index 9 is saved as chartLhlPipSeg.Png, without the "e" in the
                ' control's name, in both the check and the saves.
                Case chartLhlPipeSeg.Visible = True
                    If File.Exists("chartLhlPipSeg.Png") = False Then
                        chartLhlPipeSeg.SaveImage(strCurrentProjectPath & "\Charts\chartLhlPipSeg.Png", DataVisualization.Charting.ChartImageFormat.Png)
                        MessageBox.Show("   The chart depicting the profile of the local head loss  " & vbCrLf & "   in lateral pipe segments is saved in the file: " & vbCrLf & "   'chartLhlPipSeg.Png'", "Save chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        Dim ansr As DialogResult
                        ansr = MessageBox.Show("   The file for the chart depicting the profile of the local" & vbCrLf & "   head loss in lateral pipe segments : 'chartLhlPipSeg.Png'" & vbCrLf & "   exists in the charts folder of the current project folder. " & vbCrLf & "   Do you want to overwrite it?", "Save chart", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                        If ansr = DialogResult.Yes Then
                            chartLhlPipeSeg.SaveImage(strCurrentProjectPath & "\Charts\chartLhlPipSeg.Png", DataVisualization.Charting.ChartImageFormat.Png)
                            MessageBox.Show("   The chart depicting the profile of the local head loss" & vbCrLf & "   in lateral pipe segments is saved in the file: " & vbCrLf & "   'chartLhlPipSeg.Png'", "Save chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                ' The chart for intShowGraphIndex 10.
                Case chartLhlCum.Visible = True
                    If File.Exists("chartLhlCum.Png") = False Then
                        chartLhlCum.SaveImage(strCurrentProjectPath & "\Charts\chartLhlCum.Png", DataVisualization.Charting.ChartImageFormat.Png)
                        MessageBox.Show("   The cumulative local head loss profile chart is saved in the file: " & vbCrLf & "   'chartLhlCum.Png'", "Save chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        Dim ansr As DialogResult
                        ansr = MessageBox.Show("   The cumulative local head loss profile chart file: 'chartLhlCum.Png'" & vbCrLf & "   exists in the charts folder of the current project folder. Do you" & vbCrLf & "   want to overwrite it?", "Save chart", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                        If ansr = DialogResult.Yes Then
                            chartLhlCum.SaveImage(strCurrentProjectPath & "\Charts\chartLhlCum.Png", DataVisualization.Charting.ChartImageFormat.Png)
                            MessageBox.Show("   The cumulative local head loss profile chart is saved in the file: " & vbCrLf & "   'chartLhlCum.Png'", "Save chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                ' The chart for intShowGraphIndex 11, the last one in the order.
                Case chartVelHead.Visible = True
                    If File.Exists("chartVelHead.Png") = False Then
                        chartVelHead.SaveImage(strCurrentProjectPath & "\Charts\chartVelHead.Png", DataVisualization.Charting.ChartImageFormat.Png)
                        MessageBox.Show("   The velocity head profile chart is saved in the file: " & vbCrLf & "   'chartVelHead.Png'", "Save chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        Dim ansr As DialogResult
                        ansr = MessageBox.Show("   The velocity head profile chart file: 'chartVelHead.Png'" & vbCrLf & "   exists in the charts folder of the current project folder. " & vbCrLf & "   Do you want to overwrite it?", "Save chart", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                        If ansr = DialogResult.Yes Then
                            chartVelHead.SaveImage(strCurrentProjectPath & "\Charts\chartVelHead.Png", DataVisualization.Charting.ChartImageFormat.Png)
                            MessageBox.Show("   The velocity head profile chart is saved in the file: " & vbCrLf & "   'chartVelHead.Png'", "Save chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
            End Select

        Catch ex As Exception
            ' Every exception raised in the Try ends here with this one message, whatever failed.
            ' That includes an error from SaveImage, not only a missing Charts folder.
            MessageBox.Show("   Cannot save chart file! The 'Charts' folder cannot be found " & vbCrLf & "   in the current projects folder: '" & strCurrentProjectName & "'" & vbCrLf & "   It might have been deleted or moved to another folder.", "Save chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the chart data. When blnIsFileNotFound is True after the read, it shows and plots the
    ''' chart selected by intShowGraphIndex. Otherwise it clears chrCurrChartName, moves the tab
    ''' control back, relists the projects and sets the flag to True.
    ''' </summary>
    Private Sub CreateCharts()
        ' The branch below depends on blnIsFileNotFound as it stands after this call, so the read
        ' must come first.
        GetChartDataFromFile() ' Reads and parses data from CHARTDATA.TXT file
        If blnIsFileNotFound = True Then ' Gets maximum for each quantity
            GetMaximums() ' to be plotted on the clicked chart
            ' hide all charts;
            chartEglHglElv.Visible = False
            chartLatPressure.Visible = False
            chartSprPrvInletSetPres.Visible = False
            chartSprDischarge.Visible = False
            chartLatDischarge.Visible = False
            chartFhlPipeSeg.Visible = False
            chartFhlCum.Visible = False
            chartFrictionFactor.Visible = False
            chartLhlPipeSeg.Visible = False
            chartLhlCum.Visible = False
            chartVelHead.Visible = False
            btnPrevious.Enabled = False
            btnNext.Enabled = False

            ' Index 1 enables only Next, index 11 enables only Previous, and indexes 2 to 10
            ' enable both, so button stepping stays within 1 to 11. A value outside that range
            ' leaves every chart hidden and both buttons disabled, but saving is still enabled and
            ' PlotChart still runs.
            Select Case intShowGraphIndex ' Handles individual charts
                ' The first chart: Previous stays disabled.
                Case 1
                    chartEglHglElv.Visible = True
                    btnNext.Enabled = True
                Case 2
                    chartEglHglElv.Visible = False
                    chartLatPressure.Visible = True
                    btnPrevious.Enabled = True
                    btnNext.Enabled = True
                Case 3
                    chartLatPressure.Visible = False
                    chartSprPrvInletSetPres.Visible = True
                    btnPrevious.Enabled = True
                    btnNext.Enabled = True
                Case 4
                    chartSprPrvInletSetPres.Visible = False
                    chartSprDischarge.Visible = True
                    btnPrevious.Enabled = True
                    btnNext.Enabled = True
                Case 5
                    chartSprDischarge.Visible = False
                    chartLatDischarge.Visible = True
                    btnPrevious.Enabled = True
                    btnNext.Enabled = True
                Case 6
                    chartLatDischarge.Visible = False
                    chartFhlPipeSeg.Visible = True
                    btnPrevious.Enabled = True
                    btnNext.Enabled = True
                Case 7
                    chartFhlPipeSeg.Visible = False
                    chartFhlCum.Visible = True
                    btnPrevious.Enabled = True
                    btnNext.Enabled = True
                Case 8
                    chartFhlCum.Visible = False
                    chartFrictionFactor.Visible = True
                    btnPrevious.Enabled = True
                    btnNext.Enabled = True
                Case 9
                    chartFrictionFactor.Visible = False
                    chartLhlPipeSeg.Visible = True
                    btnPrevious.Enabled = True
                    btnNext.Enabled = True
                Case 10
                    chartLhlPipeSeg.Visible = False
                    chartLhlCum.Visible = True
                    btnPrevious.Enabled = True
                    btnNext.Enabled = True
                Case 11
                    chartLhlCum.Visible = False
                    chartVelHead.Visible = True
                    btnPrevious.Enabled = True
                    ' Next stays disabled here, so forward stepping stops at chart 11.
                    btnNext.Enabled = False
            End Select
            ' The save button is enabled only on this branch, after the visibility of the charts
            ' has been set.
            btnSave_Chart.Enabled = True
            ' Plotting happens after the visibility and button states are settled.
            PlotChart()
            ' Sets the working directory back to strExecutablePath. btnSave_Click moves it to the
            ' Charts folder and GetChartDataFromFile runs before this line.
            ChDir(strExecutablePath)
        Else
            ' Clear the chart
            chrCurrChartName.DataSource = Nothing
            ' Series and titles are removed along with the data source, so the next chart drawn
            ' into chrCurrChartName starts empty.
            chrCurrChartName.Series.Clear()
            chrCurrChartName.Titles.Clear()
            chrCurrChartName.ChartAreas.Clear() ' Clear chart areas so another
            ' one can be drawn
            Dim intSelectedTab As Integer = TabControl1.SelectedIndex
            ' Unless the selected tab is already intMinTab, the selection moves back three tabs;
            ' for example, index 5 becomes 2.
            If intSelectedTab <> intMinTab Then
                intSelectedTab = intSelectedTab - 3
                TabControl1.SelectedIndex = intSelectedTab
            End If

            ' The project list is refreshed before the flag is set.
            Call ListSystemsProjects()
            ' Leaves blnIsFileNotFound True when this branch ends, the same value that leads into
            ' the plotting branch.
            blnIsFileNotFound = True
        End If
    End Sub

    ''' <summary>
    ''' When focus leaves txtTotalH by Tab or Shift+Tab, this tidies its text, falling back to
    ''' strCurrentTxtBoxVal_H when the box is empty. For any other key it keeps the shared
    ''' decimal-point count in step with deletions and marks the key as input for the box.
    ''' </summary>
    Private Sub txtTotalH_PreviewKeyDown(ByVal sender As System.Object, ByVal e As PreviewKeyDownEventArgs) Handles txtTotalH.PreviewKeyDown
        ' In VB, AndAlso binds tighter than OrElse, so this reads as "KeyData is Tab, or KeyCode
        ' is Tab with Shift held". The first part catches a plain Tab and the second catches
        ' Shift+Tab; Ctrl+Tab matches neither.
        If e.KeyData = Keys.Tab OrElse e.KeyCode = Keys.Tab AndAlso e.Modifiers = Keys.Shift Then
            ' On a Tab or Shift-Tab key press,
            ' maintain text-box values; ensure that there's
            ' no decimal point at the end of the text;
            ' also, ensure that no leading zeros exist
            If txtTotalH.Text = String.Empty Then
                ' An emptied box gets back the value held in strCurrentTxtBoxVal_H instead of
                ' staying blank.
                txtTotalH.Text = strCurrentTxtBoxVal_H
            Else
                ' The text is not empty here, so the index of the last character is valid. One
                ' trailing point is dropped, so "12." becomes "12".
                If txtTotalH.Text(txtTotalH.Text.Length - 1) = "." Then
                    txtTotalH.Text = txtTotalH.Text.Remove(txtTotalH.Text.Length - 1, 1)
                End If
                ' The length check covers the case where the line above left nothing. A zero goes
                ' in front of a leading point, so ".5" becomes "0.5".
                If txtTotalH.Text.Length > 0 AndAlso txtTotalH.Text(0) = "." Then
                    txtTotalH.Text = txtTotalH.Text.Insert(0, "0")
                End If
                ' Leading zeros are removed one at a time. A zero right before the point stays,
                ' and a lone "0" stays because the length must exceed 1. For example, "007.5" goes
                ' to "07.5" then "7.5", "00.5" stops at "0.5", and "000" ends as "0".
                Do While txtTotalH.Text.Length > 1 AndAlso txtTotalH.Text(0) = "0"
                    If txtTotalH.Text(1) = "." Then
                        Exit Do
                    Else
                        txtTotalH.Text = txtTotalH.Text.Remove(0, 1)
                    End If
                Loop
            End If
            ' Returning without setting IsInputKey lets Tab and Shift+Tab move focus in the usual
            ' way once the text is tidied.
            Exit Sub

        Else

            ' Ensure that only one decimal-point character is entered
            Dim intSelIndex As Integer ' Caret-location index in text 
            Dim intSelLine As Integer ' Line-location index of caret;
            ' caret line location
            Dim intSelColumn As Integer ' Caret-position column index in 
            ' ine; caret column location

            ' Get caret location
            intSelIndex = txtTotalH.SelectionStart
            ' The caret's column is its index minus the index of the first character on its line;
            ' with a single line of text the column equals SelectionStart.
            intSelLine = txtTotalH.GetLineFromCharIndex(intSelIndex)
            ' intDecPtLoc below is an index into the whole text and is compared directly with this
            ' column.
            intSelColumn = intSelIndex - txtTotalH.GetFirstCharIndexFromLine(intSelLine)

            If txtTotalH.Text.Contains(".") = True Then
                ' Only the first point is located; it is the one the Delete and Backspace tests
                ' below look at.
                intDecPtLoc = txtTotalH.Text.IndexOf(".")
            Else
                ' With no point in the text, the location is set to 0 and the count to 0, since no
                ' point remains to be counted.
                intDecPtLoc = 0
                intNumberOfDecPt = 0
            End If

            ' Update number of decimal point
            ' occurences (0 or 1) for condition
            ' when the delete key is pressed
            If e.KeyData = Keys.Delete AndAlso intDecPtLoc = intSelColumn Then
                ' Delete removes the character after the caret, so when the caret column equals
                ' the point's index the point is what goes. For example, in "12.5" the point is at
                ' 2, and Delete with the caret at column 2 leaves "125", so the count drops to 0.
                ' KeyData includes modifiers, so only a plain Delete matches.
                intNumberOfDecPt = 0
            End If

            ' Update number of decimal point
            ' occurences (0 or 1) for condition
            ' when the backspace key is pressed
            If e.KeyData = Keys.Back AndAlso intDecPtLoc + 1 = intSelColumn Then
                ' Backspace removes the character before the caret, hence the + 1. In "12.5" the
                ' caret must be at column 3 for the point to go. With no point, intDecPtLoc is 0,
                ' so Backspace at column 1 also sets the count to 0, which it already is.
                intNumberOfDecPt = 0
            End If

            ' Traps the arrow keys
            e.IsInputKey = True
        End If
    End Sub
    ''' <summary>
    ''' Does for txtPrvSetPressure what the txtTotalH handler does, falling back to
    ''' strCurrentTxtBoxVal_hs. intDecPtLoc and intNumberOfDecPt are the same variables the other
    ''' two boxes use, so they describe whichever box last received a key.
    ''' </summary>
    Private Sub txtPrvSetPressure_PreviewKeyDown(ByVal sender As System.Object, ByVal e As PreviewKeyDownEventArgs) Handles txtPrvSetPressure.PreviewKeyDown
        ' This is the same Tab or Shift+Tab test as above: AndAlso is evaluated before OrElse.
        If e.KeyData = Keys.Tab OrElse e.KeyCode = Keys.Tab AndAlso e.Modifiers = Keys.Shift Then
            ' On a Tab or Shift-Tab key press,
            ' maintain text-box values; ensure that there's
            ' no decimal point at the end of the text;
            ' also, ensure that no leading zeros exist
            If txtPrvSetPressure.Text = String.Empty Then
                ' An empty box gets back strCurrentTxtBoxVal_hs.
                txtPrvSetPressure.Text = strCurrentTxtBoxVal_hs
            Else
                If txtPrvSetPressure.Text(txtPrvSetPressure.Text.Length - 1) = "." Then
                    ' The last character is removed only when it is a point; for example, "3."
                    ' becomes "3".
                    txtPrvSetPressure.Text = txtPrvSetPressure.Text.Remove(txtPrvSetPressure.Text.Length - 1, 1)
                End If
                ' A leading point gets a zero in front, so ".25" becomes "0.25". The length test
                ' guards index 0 when the text was only ".".
                If txtPrvSetPressure.Text.Length > 0 AndAlso txtPrvSetPressure.Text(0) = "." Then
                    txtPrvSetPressure.Text = txtPrvSetPressure.Text.Insert(0, "0")
                End If
                ' For example, "0012" goes to "012" and then "12", while "0.8" is left as it is.
                Do While txtPrvSetPressure.Text.Length > 1 AndAlso txtPrvSetPressure.Text(0) = "0"
                    If txtPrvSetPressure.Text(1) = "." Then
                        Exit Do
                    Else
                        txtPrvSetPressure.Text = txtPrvSetPressure.Text.Remove(0, 1)
                    End If
                Loop
            End If
            ' Tab keeps its normal focus movement because IsInputKey is not set on this path.
            Exit Sub

        Else

            ' Ensure that only one decimal-point character is entered
            Dim intSelIndex As Integer ' Caret-location index in text 
            Dim intSelLine As Integer ' Line-location index of caret;
            ' caret line location
            Dim intSelColumn As Integer ' Caret-position column index in 
            ' ine; caret column location

            ' Get caret location
            intSelIndex = txtPrvSetPressure.SelectionStart
            intSelLine = txtPrvSetPressure.GetLineFromCharIndex(intSelIndex)
            ' The column is measured from the start of the caret's line so that it can be compared
            ' with the point's index.
            intSelColumn = intSelIndex - txtPrvSetPressure.GetFirstCharIndexFromLine(intSelLine)

            If txtPrvSetPressure.Text.Contains(".") = True Then
                ' IndexOf returns the first point, and its position is kept for the Delete and
                ' Backspace tests.
                intDecPtLoc = txtPrvSetPressure.Text.IndexOf(".")
            Else
                intDecPtLoc = 0
                ' Without a point, both shared values start from 0 for this box.
                intNumberOfDecPt = 0
            End If

            ' Update number of decimal point
            ' occurences (0 or 1) for condition
            ' when the delete key is pressed
            If e.KeyData = Keys.Delete AndAlso intDecPtLoc = intSelColumn Then
                ' A plain Delete with the caret right before the point removes the point, so the
                ' count is cleared.
                intNumberOfDecPt = 0
            End If

            ' Update number of decimal point
            ' occurences (0 or 1) for condition
            ' when the backspace key is pressed
            If e.KeyData = Keys.Back AndAlso intDecPtLoc + 1 = intSelColumn Then
                ' A plain Backspace with the caret right after the point, at index + 1, removes
                ' the point, so the count is cleared.
                intNumberOfDecPt = 0
            End If

            ' Traps the arrow keys
            e.IsInputKey = True
        End If
    End Sub

    ''' <summary>
    ''' Does for txtPrvMinPresMargin what the other two handlers do, falling back to
    ''' strCurrentTxtBoxVal_hm, and it updates the same shared point location and count.
    ''' </summary>
    Private Sub txtPrvMinPresMargin_PreviewKeyDown(ByVal sender As System.Object, ByVal e As PreviewKeyDownEventArgs) Handles txtPrvMinPresMargin.PreviewKeyDown
        If e.KeyData = Keys.Tab OrElse e.KeyCode = Keys.Tab AndAlso e.Modifiers = Keys.Shift Then
            ' On a Tab or Shift-Tab key press,
            ' maintain text-box values; ensure that there's
            ' no decimal point at the end of the text;
            ' also, ensure that no leading zeros exist
            If txtPrvMinPresMargin.Text = String.Empty Then
                ' The saved value in strCurrentTxtBoxVal_hm replaces an emptied box.
                txtPrvMinPresMargin.Text = strCurrentTxtBoxVal_hm
            Else
                If txtPrvMinPresMargin.Text(txtPrvMinPresMargin.Text.Length - 1) = "." Then
                    ' Only one trailing point is removed; for example, "5." becomes "5".
                    txtPrvMinPresMargin.Text = txtPrvMinPresMargin.Text.Remove(txtPrvMinPresMargin.Text.Length - 1, 1)
                End If
                If txtPrvMinPresMargin.Text.Length > 0 AndAlso txtPrvMinPresMargin.Text(0) = "." Then
                    ' "0" is inserted at index 0 so that, for example, ".5" becomes "0.5"; the
                    ' length test covers the text that was only ".".
                    txtPrvMinPresMargin.Text = txtPrvMinPresMargin.Text.Insert(0, "0")
                End If
                ' For example, "05.5" becomes "5.5" and "0.5" stays, because the loop stops at a
                ' zero followed by a point.
                Do While txtPrvMinPresMargin.Text.Length > 1 AndAlso txtPrvMinPresMargin.Text(0) = "0"
                    If txtPrvMinPresMargin.Text(1) = "." Then
                        Exit Do
                    Else
                        txtPrvMinPresMargin.Text = txtPrvMinPresMargin.Text.Remove(0, 1)
                    End If
                Loop
            End If
            ' Focus moves on as usual because IsInputKey stays unset for Tab.
            Exit Sub

        Else

            ' Ensure that only one decimal-point character is entered
            Dim intSelIndex As Integer ' Caret-location index in text 
            Dim intSelLine As Integer ' Line-location index of caret;
            ' caret line location
            Dim intSelColumn As Integer ' Caret-position column index in 
            ' ine; caret column location

            ' Get caret location
            intSelIndex = txtPrvMinPresMargin.SelectionStart
            intSelLine = txtPrvMinPresMargin.GetLineFromCharIndex(intSelIndex)
            ' With one line of text, this column equals SelectionStart.
            intSelColumn = intSelIndex - txtPrvMinPresMargin.GetFirstCharIndexFromLine(intSelLine)

            If txtPrvMinPresMargin.Text.Contains(".") = True Then
                ' The index of the first point in txtPrvMinPresMargin overwrites any location left
                ' by another box.
                intDecPtLoc = txtPrvMinPresMargin.Text.IndexOf(".")
            Else
                intDecPtLoc = 0
                ' No point in the text means there is nothing to count, so the shared count is
                ' cleared.
                intNumberOfDecPt = 0
            End If

            ' Update number of decimal point
            ' occurences (0 or 1) for condition
            ' when the delete key is pressed
            If e.KeyData = Keys.Delete AndAlso intDecPtLoc = intSelColumn Then
                ' Delete at the point's own index deletes the point; for example, with "7.25" and
                ' the caret at column 1, the text becomes "725".
                intNumberOfDecPt = 0
            End If

            ' Update number of decimal point
            ' occurences (0 or 1) for condition
            ' when the backspace key is pressed
            If e.KeyData = Keys.Back AndAlso intDecPtLoc + 1 = intSelColumn Then
                ' Backspace one column past the point deletes the point; with "7.25" the caret
                ' must be at column 2.
                intNumberOfDecPt = 0
            End If

            ' Traps the arrow keys
            e.IsInputKey = True
        End If
    End Sub
End Class
