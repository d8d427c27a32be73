' Loads a project's solver results and chart data from text files in the project folder, shows
' them on the form, and works out axis maxima for the charts; the button handlers move TabControl1
' between pages. GetOutputDataFromFile reads the output file into a buffer. It sends header and
' footer lines through GetNonTabularOutputData into form-level summary fields, and body lines
' through GetTabularOutputData into a two-dimensional array. DisplayOutputData then copies those
' fields into labels and the array into dgvOutputDataTable. GetChartDataFromFile uses
' GetTabularOutputData to fill three chart arrays and their last-row indexes, which GetMaximums
' scans, so GetChartDataFromFile has to run first.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO
Imports System.Math

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Input list

    'Output Data table

    'Non tabularOutput data

    'Define variable All data table

    Private Sub BtnSystemsProjects_Inp_Click() Handles btnSystemsProjects_Inp.Click
        ' Steps TabControl1 back one page unless it already shows page intMinTab.
        Dim intInpDataTabSelectedIndex As Integer = TabControl1.SelectedIndex
        If intInpDataTabSelectedIndex <> intMinTab Then
            intInpDataTabSelectedIndex = intInpDataTabSelectedIndex - 1
            TabControl1.SelectedIndex = intInpDataTabSelectedIndex
        End If
        ListSystemsProjects()
        ' Cleared after the list refresh, so no values from the previously shown project stay in
        ' the input boxes or the output grid.
        txtTotalH.Text = String.Empty
        txtPrvSetPressure.Text = String.Empty
        txtPrvMinPresMargin.Text = String.Empty
        txtPrvMaxInletPres.Text = String.Empty
        txtWatTemp.Text = String.Empty
        txtNumLinks.Text = String.Empty
        txtNumNodes.Text = String.Empty
        txtNumPipeSeg.Text = String.Empty
        txtNumEmitters.Text = String.Empty
        dgvOutputDataTable.Rows.Clear()

    End Sub

    ''' <summary>
    ''' The labels are filled from the form-level fields set by GetNonTabularOutputData, not from
    ''' the array, so the file has to be read before this runs.
    ''' </summary>
    Private Sub DisplayOutputData(ByVal dblTabularDataArray_Output_Dis(,) As Double,
                               ByVal intNumOfNonTabDataItems_Dis As Integer,
                               ByVal intNumOfTabDataRows_Dis As Integer)

        Dim j As Integer = Nothing

        ' The bound is inclusive, so intNumOfNonTabDataItems_Dis is a last index, not a count.
        ' With 16 it visits 0 to 16, and indexes 12 to 14 match no Case. The PRV counts appear
        ' only for the "Droptube-Prv-Emitter" configuration; otherwise the labels show "-".
        For i As Integer = 0 To intNumOfNonTabDataItems_Dis Step 1
            Select Case i
                Case 0
                    lblMinEmitterDischarge.Text = dblMinEmitterDischarge.ToString("N4")
                Case 1
                    lblAvEmitterDischarge.Text = dblAvEmitterDischarge.ToString("N4")
                Case 2
                    lblMaxEmitterDischarge.Text = dblMaxEmitterDischarge.ToString("N4")
                Case 3
                    lblMinEmitterHeadDiff.Text = dblMinEmitterHeadDiff.ToString("N2")
                Case 4
                    lblAvEmitterHeadDiff.Text = dblAvEmitterHeadDiff.ToString("N2")
                Case 5
                    lblMaxEmitterHeadDiff.Text = dblMaxEmitterHeadDiff.ToString("N2")
                Case 6
                    lblEmitrDischargeUnifCoeff.Text = dblEmitrDischargeUnifCoeff.ToString("N3")
                Case 7
                    lblEmitrDischargeLwQurtDistUnif.Text = dblEmitrDischargeLwQuartDistUnif.ToString("N3")
                Case 8
                    lblEmitrHeadDiffUnifCoeff.Text = dblEmitrHeadDiffUnifCoeff.ToString("N3")
                Case 9
                    lblEmitrHeaDIffLwQurtDistUnif.Text = dblEmitrHeadDiffLwQuartDistUnif.ToString("N3")
                Case 10
                    lblErrInletH_Percent.Text = dblInletHeadEstErrPerct.ToString("N4")
                Case 11
                    lblErrInletHMeter.Text = dblInletHeadEstErrMeter.ToString("N4")
                Case 15
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        lblNumActivePrv.Text = intNumberActivePrvs.ToString
                    Else
                        lblNumActivePrv.Text = "-"
                    End If
                Case 16
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        lblNumPassivePrv.Text = intNumberPassivePrvs.ToString
                    Else
                        lblNumPassivePrv.Text = "-"
                    End If
            End Select
        Next

        ' Clearing first keeps a repeated display from adding rows below the old ones.
        dgvOutputDataTable.Rows.Clear()

        ' Unlike the first loop, this bound is exclusive, so intNumOfTabDataRows_Dis is a row
        ' count.
        For i As Integer = 0 To intNumOfTabDataRows_Dis - 1 Step 1

            ' Rounds in place by formatting to fixed decimals and parsing the text back into the
            ' same cell, e.g. 3.14159 in column 8 becomes 3.1416. Columns 7 and 8 are rounded only
            ' above 0.1, and columns 12 to 14 only above 0.01, so small values keep full
            ' precision. The array reference is passed ByVal, but its elements are still changed
            ' in the caller's array.
            If dblTabularDataArray_Output_Dis(i, 7) > 0.1 Then Double.TryParse(dblTabularDataArray_Output_Dis(i, 7).ToString("F2"), dblTabularDataArray_Output_Dis(i, 7))
            If dblTabularDataArray_Output_Dis(i, 8) > 0.1 Then Double.TryParse(dblTabularDataArray_Output_Dis(i, 8).ToString("F4"), dblTabularDataArray_Output_Dis(i, 8))
            ' Columns 9 to 11 and 15 to 18 are always rounded to three decimals; columns 0 to 6
            ' and 19 are left as read.
            Double.TryParse(dblTabularDataArray_Output_Dis(i, 9).ToString("F3"), dblTabularDataArray_Output_Dis(i, 9))
            Double.TryParse(dblTabularDataArray_Output_Dis(i, 10).ToString("F3"), dblTabularDataArray_Output_Dis(i, 10))
            Double.TryParse(dblTabularDataArray_Output_Dis(i, 11).ToString("F3"), dblTabularDataArray_Output_Dis(i, 11))
            If dblTabularDataArray_Output_Dis(i, 12) > 0.01 Then Double.TryParse(dblTabularDataArray_Output_Dis(i, 12).ToString("F4"), dblTabularDataArray_Output_Dis(i, 12))
            If dblTabularDataArray_Output_Dis(i, 13) > 0.01 Then Double.TryParse(dblTabularDataArray_Output_Dis(i, 13).ToString("F4"), dblTabularDataArray_Output_Dis(i, 13))
            If dblTabularDataArray_Output_Dis(i, 14) > 0.01 Then Double.TryParse(dblTabularDataArray_Output_Dis(i, 14).ToString("F4"), dblTabularDataArray_Output_Dis(i, 14))
            Double.TryParse(dblTabularDataArray_Output_Dis(i, 15).ToString("F3"), dblTabularDataArray_Output_Dis(i, 15))
            Double.TryParse(dblTabularDataArray_Output_Dis(i, 16).ToString("F3"), dblTabularDataArray_Output_Dis(i, 16))
            Double.TryParse(dblTabularDataArray_Output_Dis(i, 17).ToString("F3"), dblTabularDataArray_Output_Dis(i, 17))
            Double.TryParse(dblTabularDataArray_Output_Dis(i, 18).ToString("F3"), dblTabularDataArray_Output_Dis(i, 18))

            ' Adds twenty values, columns 0 to 19, so the grid must have at least twenty columns.
            dgvOutputDataTable.Rows.Add(dblTabularDataArray_Output_Dis(i, 0), dblTabularDataArray_Output_Dis(i, 1), dblTabularDataArray_Output_Dis(i, 2), dblTabularDataArray_Output_Dis(i, 3), dblTabularDataArray_Output_Dis(i, 4),
                                    dblTabularDataArray_Output_Dis(i, 5), dblTabularDataArray_Output_Dis(i, 6), dblTabularDataArray_Output_Dis(i, 7), dblTabularDataArray_Output_Dis(i, 8), dblTabularDataArray_Output_Dis(i, 9),
                                    dblTabularDataArray_Output_Dis(i, 10), dblTabularDataArray_Output_Dis(i, 11), dblTabularDataArray_Output_Dis(i, 12), dblTabularDataArray_Output_Dis(i, 13), dblTabularDataArray_Output_Dis(i, 14),
                                    dblTabularDataArray_Output_Dis(i, 15), dblTabularDataArray_Output_Dis(i, 16), dblTabularDataArray_Output_Dis(i, 17), dblTabularDataArray_Output_Dis(i, 18), dblTabularDataArray_Output_Dis(i, 19))
        Next

        ' Turning off sorting keeps rows in file order, which the numbered row headers below rely
        ' on.
        For j = 0 To dgvOutputDataTable.Columns.Count - 1 Step 1
            dgvOutputDataTable.Columns(j).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Row headers are numbered from 1.
        For i As Integer = 0 To dgvOutputDataTable.Rows.Count - 1 Step 1
            dgvOutputDataTable.Rows(i).HeaderCell.Value = (i + 1).ToString
        Next


    End Sub

    ''' <summary>
    ''' Returns True only when strChar equals one of the ten single-character digit strings. The
    ''' loop stops on the first match or after index 9, so an empty or longer string gives False.
    ''' Callers pass a Char, which VB widens to a one-character String.
    ''' </summary>
    Private Function blnIsDigit(ByVal strChar As String) As Boolean

        Dim blnDigit As Boolean = Nothing
        Dim arrChar As String() = New String(9) {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"}

        Dim intIndex As Integer = Nothing

        Do Until blnDigit = True Or intIndex > 9

            If strChar = arrChar(intIndex) Then
                blnDigit = True
            End If

            intIndex = intIndex + 1

        Loop

        Return blnDigit

    End Function

    ''' <summary>
    ''' Scans one line from left to right and splits it into runs of digits, '.' and '-'; every
    ''' other character acts as a separator. Each run is parsed into row intTabDataRowIndex_Tdr at
    ''' the ByRef column counter, which then advances. For example, "  12  -0.5 7" starting at
    ''' column 0 fills columns 0, 1 and 2 and leaves the counter at 3. The caller reads that counter
    ''' to check how many columns the line held.
    ''' </summary>
    Private Sub GetTabularOutputData(ByVal strCurrentLine_Tdr As String, ByVal intDataRowIndex_Tdr As Integer, ByVal intTabDataRowIndex_Tdr As Integer,
                                     ByRef intActualNumOfDataColumns_Tdr As Integer, ByVal intMaxColumnIndex_Tdr As Integer,
                                     ByRef dblTabularDataArray_Tdr(,) As Double, ByRef blnstrContainsNumericalVal_Tdr As Boolean)

        Dim intColCharCount As Integer = Nothing
        Dim strVal As String = String.Empty
        Dim blnValFound As Boolean = Nothing


        ' The column bound is inclusive: with a maximum of 19, at most twenty values (columns 0 to
        ' 19) are stored per line, and later runs on the line are ignored.
        Do While intColCharCount <= strCurrentLine_Tdr.Length - 1 And intActualNumOfDataColumns_Tdr <= intMaxColumnIndex_Tdr

            If blnIsDigit(strCurrentLine_Tdr(intColCharCount)) Or strCurrentLine_Tdr(intColCharCount) = "." Or strCurrentLine_Tdr(intColCharCount) = "-" Then

                blnValFound = True
                strVal += strCurrentLine_Tdr(intColCharCount)

                intColCharCount = intColCharCount + 1

                ' AndAlso stops the inner loop before indexing past the end when a run ends the
                ' line.
                Do While intColCharCount <= strCurrentLine_Tdr.Length - 1 AndAlso (blnIsDigit(strCurrentLine_Tdr(intColCharCount)) Or strCurrentLine_Tdr(intColCharCount) = "." Or strCurrentLine_Tdr(intColCharCount) = "-")

                    strVal += strCurrentLine_Tdr(intColCharCount)
                    intColCharCount = intColCharCount + 1

                Loop

            Else

                intColCharCount = intColCharCount + 1

            End If

            If blnValFound = True Then

                Try
                    ' TryParse does not throw on malformed text such as "1-2"; it stores 0 and the
                    ' column still advances. The Catch handles exceptions such as a row or column
                    ' index outside the array bounds.
                    Double.TryParse(strVal, dblTabularDataArray_Tdr(intTabDataRowIndex_Tdr, intActualNumOfDataColumns_Tdr))
                    strVal = String.Empty
                    blnValFound = False
                    intActualNumOfDataColumns_Tdr = intActualNumOfDataColumns_Tdr + 1

                Catch

                    MessageBox.Show("Invalid numeric format at row #" & intDataRowIndex_Tdr.ToString & " Column #" & intActualNumOfDataColumns_Tdr.ToString & " of the 'InpuData_LinLat' file ", "Error reading data from input file", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' This routine only ever sets the flag to False; the caller must start it as
                    ' True, and GetOutputDataFromFile ends its loop when it turns False.
                    blnstrContainsNumericalVal_Tdr = False
                    Exit Do

                End Try

            End If

        Loop

    End Sub

    ''' <summary>
    ''' Joins every digit, '.' and '-' found anywhere in the line into one string, with no splitting
    ''' on gaps. For example, "Min discharge: 1.234 l/h" gives "1.234". The row index then picks the
    ''' form field that receives the parsed value.
    ''' </summary>
    Private Sub GetNonTabularOutputData(ByVal strCurrentLine_Tid As String, ByVal intNonTabDataRowIndex_Tid As Integer)

        Dim intColCharCount As Integer = Nothing
        Dim strVal As String = String.Empty
        Dim blnValueFound As Boolean = Nothing


        Do While intColCharCount <= strCurrentLine_Tid.Length - 1

            If blnIsDigit(strCurrentLine_Tid(intColCharCount)) Or strCurrentLine_Tid(intColCharCount) = "." Or strCurrentLine_Tid(intColCharCount) = "-" Then

                blnValueFound = True
                strVal += strCurrentLine_Tid(intColCharCount)

            End If

            intColCharCount = intColCharCount + 1

        Loop

        ' A line with no such characters leaves the target field unchanged, so it keeps whatever
        ' value it held before.
        If blnValueFound = True Then

            Try
                ' Indexes 12 to 14 and anything above 16 are read but stored nowhere. The PRV
                ' counts at 15 and 16 are parsed as integers only for the "Droptube-Prv-Emitter"
                ' configuration.
                Select Case intNonTabDataRowIndex_Tid
                    Case 0
                        Double.TryParse(strVal, dblMinEmitterDischarge)
                    Case 1
                        Double.TryParse(strVal, dblAvEmitterDischarge)
                    Case 2
                        Double.TryParse(strVal, dblMaxEmitterDischarge)
                    Case 3
                        Double.TryParse(strVal, dblMinEmitterHeadDiff)
                    Case 4
                        Double.TryParse(strVal, dblAvEmitterHeadDiff)
                    Case 5
                        Double.TryParse(strVal, dblMaxEmitterHeadDiff)
                    Case 6
                        Double.TryParse(strVal, dblEmitrDischargeUnifCoeff)
                    Case 7
                        Double.TryParse(strVal, dblEmitrDischargeLwQuartDistUnif)
                    Case 8
                        Double.TryParse(strVal, dblEmitrHeadDiffUnifCoeff)
                    Case 9
                        Double.TryParse(strVal, dblEmitrHeadDiffLwQuartDistUnif)
                    Case 10
                        Double.TryParse(strVal, dblInletHeadEstErrPerct)
                    Case 11
                        Double.TryParse(strVal, dblInletHeadEstErrMeter)
                    Case 15
                        If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                            Integer.TryParse(strVal, intNumberActivePrvs)
                        End If
                    Case 16
                        If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                            Integer.TryParse(strVal, intNumberPassivePrvs)
                        End If
                End Select

            Catch
                MessageBox.Show("   Cannot read output data in row #" & intNonTabDataRowIndex_Tid.ToString & "   of the file:" & vbCrLf &
                                "   'OutputData_LinLat.Out'" & vbCrLf &
                                "   Either the row does not contain a numerical value Or an " & vbCrLf &
                                "   invalid numeric format error may have occured. ", "Error - Reading data from Output data file", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Both ByRef counters continue from the values the caller passes in; the line-to-field mapping
    ''' below assumes both start at 0. The tabular array is filled in place through its reference.
    ''' </summary>
    Private Sub GetOutputDataFromFile(ByVal dblTabularDataArray_Output_Gof(,) As Double, ByRef intNonTabDataIndex_Gof As Integer,
                                      ByRef intTabDataRowIndex_Gof As Integer)

        Dim strArrLines(2100) As String
        Dim intLinesAdded As Integer = Nothing
        Dim intNumberOfLinesRead As Integer
        Dim intTabDataColumnIndex As Integer = Nothing
        Dim intMaxColumnIndex As Integer = 19
        ' The last five lines (N-4 to N-1 for an N-line file) are treated as footer summary lines,
        ' where N is the number of lines read.
        Dim intNumNontabularData As Integer = 5
        Dim blnDatRowContainsNumericVal As Boolean = True
        Dim intNonTabDataStartRow As Integer = 19
        Dim intNonTabDataEndRowElev As Integer = 13

        ' Changes the process working directory, so the relative file name below resolves inside
        ' the project folder.
        ChDir(strSystemConfigLevelPath & "\" & strCurrentProjectName)

        If File.Exists("OutputData_LinLat.Out") Then

            Try

                Dim DataFile As StreamReader = File.OpenText("OutputData_LinLat.Out")

                Do While DataFile.Peek <> -1

                    strArrLines(intLinesAdded) = DataFile.ReadLine()
                    intLinesAdded = intLinesAdded + 1

                Loop

                DataFile.Close()
                intNumberOfLinesRead = intLinesAdded
                intLinesAdded = 0

                Do Until intLinesAdded > intNumberOfLinesRead - 1 Or intTabDataColumnIndex > intMaxColumnIndex Or blnDatRowContainsNumericVal = False

                    Select Case intLinesAdded

                        ' Select Case takes the first matching Case, so a line inside this range
                        ' is never treated as summary data, even if a later range also covers it.
                        Case intNonTabDataStartRow + 1 To intNumberOfLinesRead - intNumNontabularData
                            GetTabularOutputData(strArrLines(intLinesAdded), intLinesAdded, intTabDataRowIndex_Gof, intTabDataColumnIndex, intMaxColumnIndex, dblTabularDataArray_Output_Gof, blnDatRowContainsNumericVal)
                            intTabDataRowIndex_Gof = intTabDataRowIndex_Gof + 1
                            ' A row is accepted when the column counter ends at 20 (all columns 0
                            ' to 19 filled) or at 19, and the counter is then reset for the next
                            ' line. Otherwise the row index has already advanced, and the read
                            ' stops.
                            If intTabDataColumnIndex - 1 = intMaxColumnIndex Or intTabDataColumnIndex = intMaxColumnIndex Then
                                intTabDataColumnIndex = 0
                            Else
                                MessageBox.Show("   One or more column of the output data file in the project '" & strCurrentProjectName & "' is missing, Row # " & intLinesAdded.ToString, "Output data file", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                ' Setting the line index to N makes the loop end after the
                                ' increment at the bottom.
                                intLinesAdded = intNumberOfLinesRead
                            End If

                        Case 2 To intNonTabDataEndRowElev

                            ' Case ranges are re-evaluated on every pass. In a file short enough
                            ' that this block reaches the footer region, raising the end row also
                            ' sends the next line here as summary data.
                            If intLinesAdded > intNumberOfLinesRead - intNumNontabularData Then

                                intNonTabDataEndRowElev = intNonTabDataEndRowElev + 1

                            End If

                            GetNonTabularOutputData(strArrLines(intLinesAdded), intNonTabDataIndex_Gof)
                            intNonTabDataIndex_Gof = intNonTabDataIndex_Gof + 1


                        Case Is > intNumberOfLinesRead - intNumNontabularData

                            ' On the first footer line the summary index skips one value. After
                            ' index 11 it goes from 12 to 13, so the four footer lines land on 13
                            ' to 16, and the PRV counts are 15 and 16.
                            If intLinesAdded - 1 = intNumberOfLinesRead - intNumNontabularData Then
                                intNonTabDataIndex_Gof = intNonTabDataIndex_Gof + 1
                            End If

                            GetNonTabularOutputData(strArrLines(intLinesAdded), intNonTabDataIndex_Gof)
                            intNonTabDataIndex_Gof = intNonTabDataIndex_Gof + 1

                    End Select

                    intLinesAdded = intLinesAdded + 1

                Loop


            Catch
                MessageBox.Show("Cann't open output data file: 'OutputData_LinLat.Out'. " & vbCrLf & "Check if file exists or if openned by another application", "Error opening output data file", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End Try

        Else

            MessageBox.Show("   Cannot find the output data file: 'OutputData_LinLat.Out' " & vbCrLf & "   in the current project folder " & strCurrentProjectName & vbCrLf & "   The output data file may have been moved to a different" & vbCrLf & "   folder, deleted, or may be opened by anther application.", "Output data file", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' Steps TabControl1 back two pages unless it already shows page intMinTab, then refreshes the
    ''' project list.
    ''' </summary>
    Private Sub btnSystemsProjects_Output_Click() Handles btnSystemsProjects_Output.Click
        Dim intInpDataTabSelectedIndex As Integer = TabControl1.SelectedIndex
        If intInpDataTabSelectedIndex <> intMinTab Then
            intInpDataTabSelectedIndex = intInpDataTabSelectedIndex - 2
            TabControl1.SelectedIndex = intInpDataTabSelectedIndex
        End If
        ListSystemsProjects()
    End Sub

    ''' <summary>
    ''' Opens the selected project's input data for editing; this runs only when
    ''' InCompleteProjects_InpDat reports the project as complete.
    ''' </summary>
    Private Sub btnInputData_Output_Click(sender As Object, e As EventArgs) Handles btnInputData_Output.Click

        If InCompleteProjects_InpDat() = False Then

            blnTabControl1Open = True
            SetEnableAttributesTabPages()
            Dim intInpDataTabSelectedIndex As Integer = TabControl1.SelectedIndex

            If intInpDataTabSelectedIndex <> intMinTab Then
                intInpDataTabSelectedIndex = intInpDataTabSelectedIndex - 1
                TabControl1.SelectedIndex = intInpDataTabSelectedIndex
            End If

            ' Both counters start at 0 for the load and are read back afterwards as counts, so the
            ' last index passed on is one less than each.
            intNonTabDataIndex = 0
            intTabDataRowIndex = 0
            ' Needs an item selected in lstProjectNames; SelectedItem.ToString is called without a
            ' check.
            strCurrentProjectName = lstProjectNames.SelectedItem.ToString
            SetTextBoxesAndInputDGVToNull()

            GetInputDataFromFile()

            If blnIsInpDatErrStatReport = False Then
                Dim intLastTabDataIndex As Integer = intTabDataRowIndex - 1
                Dim intLastNonTabDataIndex As Integer = intNonTabDataIndex - 1
                DisplayEditInputData(dblTabularDataArray, intLastNonTabDataIndex, intLastTabDataIndex)

                txtTotalH.Focus()
            Else
                ' On a reported input-data error, goes back to the projects page through the same
                ' handler, then clears the flag so the next load starts clean.
                BtnSystemsProjects_Inp_Click()
                blnIsInpDatErrStatReport = False
            End If

        Else

            MessageBox.Show("Current project '" & strCurrentProjectName & "' is incomplete:  Input data file missing", "Incomplete project", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub

    ''' <summary>
    ''' Moves TabControl1 one page forward, sets intShowGraphIndex to 1 and draws the charts; this
    ''' runs only when InCompleteProjects_ChartDat reports the project as complete.
    ''' </summary>
    Private Sub btnOutputCharts_Output_Click(sender As Object, e As EventArgs) Handles btnOutputCharts_Output.Click


        If InCompleteProjects_ChartDat() = False Then

            blnTabControl3Open = True
            SetEnableAttributesTabPages()
            Dim intInpDataTabSelectedIndex As Integer = TabControl1.SelectedIndex
            If intInpDataTabSelectedIndex <> intMinTab Then
                intInpDataTabSelectedIndex = intInpDataTabSelectedIndex + 1
                TabControl1.SelectedIndex = intInpDataTabSelectedIndex
            End If

            intShowGraphIndex = 1

            CreateCharts()


        Else

            MessageBox.Show("Current project '" & strCurrentProjectName & "' is incomplete:  Doesn't contain chart data file", "Incomplete project", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' Reads three chart files in turn into dblChartDataArray_Ehe, _Spc and _Flv, and records each
    ''' last row index in intMaxNumOfPoints_*. The second and third files are read only while
    ''' blnIsFileNotFound is still True. This routine only sets that flag to False, on a failure, so
    ''' the caller must set it True beforehand.
    ''' </summary>
    Private Sub GetChartDataFromFile()

        strCurrentProjectName = lstProjectNames.SelectedItem.ToString
        ' The project name is appended with no separator, unlike the path built in
        ' GetOutputDataFromFile.
        strCurrentProjectPath = strSystemConfigLevelPath + strCurrentProjectName
        ChDir(strCurrentProjectPath)

        Dim strArrLines As String,
            intDataRowIndex As Integer,
            intNumColData As Integer = 4,
            blnstrContainsNumericalVal As Boolean,
            intVar As Integer


        If File.Exists("Chart_ElvHglEgl.Dat") Then

            Try

                Dim DataFile As StreamReader = File.OpenText("Chart_ElvHglEgl.Dat")
                ' Only data lines advance the row index. A file with 5 header lines and 10 data
                ' lines fills rows 0 to 9 and sets intMaxNumOfPoints_Ehe to 9.
                intArrRowIndex_Ehe = 0

                Do While DataFile.Peek <> -1

                    strArrLines = DataFile.ReadLine()
                    ' Skips the first five lines (line counter 0 to 4) as header; blank lines
                    ' after that still take up a row.
                    If 4 < intVar Then
                        ' A column limit of 4 stores at most five values per line, in columns 0 to
                        ' 4.
                        GetTabularOutputData(strArrLines, intDataRowIndex, intArrRowIndex_Ehe, intArrColumnIndex, intNumColData, dblChartDataArray_Ehe, blnstrContainsNumericalVal)
                        intArrRowIndex_Ehe += 1
                    End If
                    intVar += 1
                    ' GetTabularOutputData advances the shared column counter ByRef, so it is
                    ' reset after every line. Because header lines reset it too, the first data
                    ' line starts at column 0 even though the counter isn't cleared before this
                    ' loop.
                    intArrColumnIndex = 0

                Loop

                intMaxNumOfPoints_Ehe = intArrRowIndex_Ehe - 1

                DataFile.Close()

            Catch
                MessageBox.Show(" Cann't open the chart data file 'ElvHglEgl_Chart.Inp'. " & vbCrLf & " The file could be openned by another application." & vbCrLf & vbCrLf & " Please check! ", "Chart data", MessageBoxButtons.OK, MessageBoxIcon.Information)
                blnIsFileNotFound = False
            End Try

        Else

            MessageBox.Show(" Cann't find the chart data file 'ElvHglEgl_Chart.Inp'" & vbCrLf & " in the current project folder." & vbCrLf & vbCrLf & " Please check!", "Chart data", MessageBoxButtons.OK, MessageBoxIcon.Information)
            blnIsFileNotFound = False

        End If

        Dim blnstrContainsNumericalVal_Spc As Boolean,
            intVar_Spc As Integer,
            blnstrContainsNumericalVal_Flv As Boolean,
            intVar_Flv As Integer

        If blnIsFileNotFound = True Then

            ' The Droptube-Prv-Emitter file is read with five columns (0 to 4); other
            ' configurations use three (0 to 2). GetMaximums uses the same split.
            If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                intNumColData = 4
            Else
                intNumColData = 2
            End If

            If File.Exists("Chart_EmitterPrvInletSetPres.Dat") Then

                Try

                    Dim DataFile As StreamReader = File.OpenText("Chart_EmitterPrvInletSetPres.Dat")
                    intArrRowIndex_Spc = 0
                    intDataRowIndex = 0
                    intArrColumnIndex = 0

                    Do While DataFile.Peek <> -1

                        strArrLines = DataFile.ReadLine()

                        If 4 < intVar_Spc Then
                            GetTabularOutputData(strArrLines, intDataRowIndex, intArrRowIndex_Spc, intArrColumnIndex, intNumColData, dblChartDataArray_Spc, blnstrContainsNumericalVal_Spc)
                            intArrRowIndex_Spc += 1
                        End If
                        intVar_Spc += 1
                        intArrColumnIndex = 0

                    Loop
                    intMaxNumOfPoints_Spc = intArrRowIndex_Spc - 1

                    DataFile.Close()

                Catch
                    MessageBox.Show(" Cann't find the chart data file 'Chart_EmitterPrvInletSetPres.Dat'. " & vbCrLf & " The file could be openned by another application. " & vbCrLf & vbCrLf & " Please check!", " Chart data", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    blnIsFileNotFound = False
                End Try

            Else

                MessageBox.Show(" Cann't find the chart data file 'Chart_EmitterPrvInletSetPres.Dat'" & vbCrLf & " in the current project folder." & vbCrLf & vbCrLf & " Please check!", "Chart data", MessageBoxButtons.OK, MessageBoxIcon.Information)
                blnIsFileNotFound = False
            End If


            If blnIsFileNotFound = True Then

                ' Eight columns (0 to 7) per line for the third file.
                intNumColData = 7

                If File.Exists("Chart_FhlLhlVelH.Dat") Then

                    Try

                        Dim DataFile As StreamReader = File.OpenText("Chart_FhlLhlVelH.Dat")
                        intArrRowIndex_Flv = 0
                        intDataRowIndex = 0
                        intArrColumnIndex = 0

                        Do While DataFile.Peek <> -1

                            strArrLines = DataFile.ReadLine()

                            ' This file has six header lines (line counter 0 to 5) instead of
                            ' five.
                            If 5 < intVar_Flv Then
                                GetTabularOutputData(strArrLines, intDataRowIndex, intArrRowIndex_Flv, intArrColumnIndex, intNumColData, dblChartDataArray_Flv, blnstrContainsNumericalVal_Flv)
                                intArrRowIndex_Flv += 1
                            End If
                            intVar_Flv += 1
                            intArrColumnIndex = 0

                        Loop

                        intMaxNumOfPoints_Flv = intArrRowIndex_Flv - 1

                        DataFile.Close()

                    Catch

                        MessageBox.Show(" Cann't find the chart data file 'FhlLhlVelH_Chart.Inp'. " & vbCrLf & " The file could be openned by another application. " & vbCrLf & vbCrLf & " Please check!", " Chart data", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        blnIsFileNotFound = False
                    End Try

                Else

                    MessageBox.Show(" Cann't find the chart data file 'FhlLhlVelH_Chart.Inp'" & vbCrLf & " in the current project folder." & vbCrLf & vbCrLf & " Please check!", "Chart data", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    blnIsFileNotFound = False
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Takes per-column maxima of the three chart arrays and stores them in
    ''' dblMaxValDataHorizontalAxis and dblMaxValDataVerticalAxis. It needs the arrays and the
    ''' intMaxNumOfPoints_* indexes that GetChartDataFromFile sets. Each maximum starts at 0, so a
    ''' column with only negative values gives 0.
    ''' </summary>
    Private Sub GetMaximums()

        Dim dblMaxValVerticalUp(0 To 4) As Double,
            dblMaxValVerticalDown(0 To 4) As Double,
            dblMaxValHorizontal(0 To 7) As Double,
            intIndexCol As Integer = 4,
            dblMaximum As Double,
            intCHartColIndex As Integer,
            dblMaxVerticalAxi As Double


        ' For example, Ehe column maxima of 120, 35, 40, 38 and 2.1 give horizontal(0) = 120,
        ' vertical(0) = 40 (the largest of columns 1 to 3) and vertical(1) = 2.1.
        For intEheCol As Integer = 0 To intIndexCol

            dblMaximum = 0

            For intEheRows As Integer = 0 To intMaxNumOfPoints_Ehe

                If dblMaximum < dblChartDataArray_Ehe(intEheRows, intEheCol) Then
                    dblMaximum = dblChartDataArray_Ehe(intEheRows, intEheCol)
                End If

            Next

            dblMaxValVerticalUp(intEheCol) = dblMaximum
        Next


        dblMaxValDataHorizontalAxis(0) = dblMaxValVerticalUp(0)

        For intEheCol As Integer = 1 To intIndexCol - 1

            If dblMaxVerticalAxi < dblMaxValVerticalUp(intEheCol) Then
                dblMaxVerticalAxi = dblMaxValVerticalUp(intEheCol)
            End If
        Next

        dblMaxValDataVerticalAxis(0) = dblMaxVerticalAxi
        dblMaxValDataVerticalAxis(1) = dblMaxValVerticalUp(intIndexCol)


        ' Must match the column count GetChartDataFromFile used for this file. With 2, column 1
        ' alone feeds vertical(2) and column 2 feeds vertical(3).
        If strSystemConfigOption = "Droptube-Prv-Emitter" Then
            intIndexCol = 4
        Else
            intIndexCol = 2
        End If

        dblMaximum = 0

        For intSpcCol As Integer = 0 To intIndexCol

            dblMaximum = 0

            For intSpRows As Integer = 0 To intMaxNumOfPoints_Spc

                If dblMaximum < dblChartDataArray_Spc(intSpRows, intSpcCol) Then
                    dblMaximum = dblChartDataArray_Spc(intSpRows, intSpcCol)
                End If

            Next

            dblMaxValVerticalDown(intSpcCol) = dblMaximum
        Next

        dblMaxValDataHorizontalAxis(1) = dblMaxValVerticalDown(0)

        dblMaximum = 0

        ' The middle columns, 1 to intIndexCol - 1, are combined into one vertical maximum; the
        ' last column gets its own.
        For intSpcCol As Integer = 1 To intIndexCol - 1

            If dblMaximum < dblMaxValVerticalDown(intSpcCol) Then
                dblMaximum = dblMaxValVerticalDown(intSpcCol)
            End If
        Next

        dblMaxValDataVerticalAxis(2) = dblMaximum
        dblMaxValDataVerticalAxis(3) = dblMaxValVerticalDown(intIndexCol)

        intIndexCol = 7

        dblMaximum = 0

        For intFlvCol As Integer = 0 To intIndexCol

            dblMaximum = 0

            For intFlvRows As Integer = 0 To intMaxNumOfPoints_Flv

                If dblMaximum < dblChartDataArray_Flv(intFlvRows, intFlvCol) Then
                    dblMaximum = dblChartDataArray_Flv(intFlvRows, intFlvCol)
                End If

            Next

            dblMaxValHorizontal(intFlvCol) = dblMaximum
        Next

        ' The third horizontal axis reuses the maximum of Ehe column 0, not the maximum found for
        ' column 0 of the Flv data.
        dblMaxValDataHorizontalAxis(2) = dblMaxValDataHorizontalAxis(0)

        ' Flv columns 1 to 7 go one-to-one into vertical slots 4 to 10, so
        ' dblMaxValDataVerticalAxis must hold at least eleven elements.
        intCHartColIndex = 4
        For intFlvCol As Integer = 1 To intIndexCol
            dblMaxValDataVerticalAxis(intCHartColIndex) = dblMaxValHorizontal(intFlvCol)
            intCHartColIndex = intCHartColIndex + 1
        Next

    End Sub

End Class
