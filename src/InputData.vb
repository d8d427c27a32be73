Option Strict On

Imports System.IO
''' <summary>
''' Parses the fixed-layout input file line by line. It range-checks each value through
''' InputDataValidation, stores it, and tests it against earlier values, and it stops at the first
''' error. All parse state lives in fields, so the methods depend on being called in the order
''' ReadInputData uses.
''' </summary>
Public Class InputData


    Property strSystemConfigOption_InpPub As String = String.Empty
    Property blnIsSimulation_InpPub As Boolean = False
    ''' <summary>
    ''' These four bounds are filled by the range lookup, compared in VerCurrNumericDat and passed
    ''' to the error report.
    ''' </summary>
    Dim intMinValInt_InpDat As Integer
    Dim intMaxValInt_InpDat As Integer
    Dim dblMinValDoub_InpDat As Double
    Dim dblMaxValDoub_InpDat As Double
    Dim intRowIndex_InpDat As Integer
    Dim intColumnIndex_InpDat As Integer
    Dim intCharIndex_InpDat As Integer
    ''' <summary>
    ''' Position of the first digit of the value being read. ReadInputData cuts the line there.
    ''' </summary>
    Dim intCharTrimIndex_inpDat As Integer
    ''' <summary>
    ''' Non-tabular row: file line minus 3. Tabular row: file line minus (non-tabular rows + 9). For
    ''' tabular rows it is also the first index into dblTabularDataArray, and its parity separates
    ''' pipe segment rows (odd) from emitter rows (even).
    ''' </summary>
    Dim intVarIndex_InpDat As Integer
    ''' <summary>
    ''' Code handed to InputDataErrorsFunction. Each site sets it just before calling
    ''' InpDatErrFuncsAccess.
    ''' </summary>
    Dim intInpDataErrIndex_InpDat As Integer
    ''' <summary>
    ''' Non-tabular value lines for the chosen layout: 17, 14 or 12, set in SetRowNumbersAndIndices.
    ''' </summary>
    Dim intNumberOfNonTabularDataRows_InpDat As Integer
    Dim intNumberOfNonDataRows_InpDat As Integer
    ''' <summary>
    ''' The first three lines are headers. They go to the caption check and are never read as
    ''' numbers.
    ''' </summary>
    Const intNumberOfFirstNonDataRows_InpDat As Integer = 3
    ''' <summary>
    ''' The highest column index of a table row.
    ''' VerCurrNumericDat wants more text while the column index is below 23 and ends the row at 23.
    ''' Every tabular row therefore carries 24 values in columns 0 through 23, and
    ''' dblTabularDataArray needs a second-dimension upper bound of at least 23.
    ''' </summary>
    Const intLastColumnIndexInDataTable_InpDat As Integer = 23
    ''' <summary>
    ''' Holds one past the last line read until intCalcActualNumberOfDatarows replaces it with the
    ''' last line that contains a digit.
    ''' </summary>
    Dim intNumberOfRowsInDataTable_InpDat As Integer

    ''' <summary>
    ''' Holds the text of one value. It is cleared only after the value is stored, so on an error it
    ''' still holds the offending text for the report.
    ''' </summary>
    Dim strDigitString_InpDat As String = String.Empty ' A string of digits read from a character-based line string.
    ''' <summary>
    ''' True: look up the type and range of the next value. False: store the value just read.
    ''' </summary>
    Dim blnIsRangeCheckingOrVarAssignment_Inpdat As Boolean = True
    ''' <summary>
    ''' Set by the range lookup. It selects integer or double bounds and the decimal-point rule in
    ''' CharBasedDataValidation.
    ''' </summary>
    Dim blnIsVarInt_InpDat As Boolean = False
    ''' <summary>
    ''' Set True at the start of every row in ReadInputData; cleared in
    ''' InpDataConsitencyLhlTestFunction.
    ''' </summary>
    Dim blnIsLhlCofZeroThruJuncNode_InpDat As Boolean = True
    ''' <summary>
    ''' Every loop in this class stops once this is True. Nothing in this class sets it back to
    ''' False.
    ''' </summary>
    Dim blnIsInpDatError_InpDat As Boolean
    ''' <summary>
    ''' Upper bound 2000 gives slots 0 to 2000; lines go in from slot 1 and slot 0 stays unused. A
    ''' file of more than 2000 lines throws inside the Try in GetInputData and is reported as error
    ''' 34.
    ''' </summary>
    Dim strArray_InpDat(2000) As String
    ''' <summary>
    ''' Range lookup, value storage and the error report all go through this instance.
    ''' </summary>
    Dim InpDatVal As New InputDataValidation
    Dim NonNumericDatInpDatCap As New NonDataRowsInpDataCaptionsEval


    ''' <summary>
    ''' Leaves the config string empty, so SetRowNumbersAndIndices matches none of the three
    ''' layouts.
    ''' </summary>
    Public Sub New()
        ' Nothing yet
    End Sub
    ''' <summary>
    ''' strSystemConfigOption_Inp has to be "Droptube-Prv-Emitter", "Droptube-Emitter" or
    ''' "Emitter-On-Lateral"; no other string sets a row layout.
    ''' </summary>
    Public Sub New(ByVal strSystemConfigOption_Inp As String,
                   ByVal blnIsSimulation_Inp As Boolean)

        Me.strSystemConfigOption_InpPub = strSystemConfigOption_Inp
        Me.blnIsSimulation_InpPub = blnIsSimulation_Inp
    End Sub

    ''' <summary>
    ''' Reads InputData_LinLat.Inp, checks every value, and returns the values through the ByRef
    ''' arguments. dblTabularDataArray is passed ByVal, but arrays are reference types, so values
    ''' stored into its cells reach the caller. The caller sizes it to cover the var indexes of all
    ''' tabular rows and columns 0 to 23.
    ''' </summary>
    Public Sub GetInputData(ByRef dblTotalHeadLateralInlet_Inp As Double,
                           ByRef dblSetPressureHeadPRV_Inp As Double,
                           ByRef dblMinPreHeadMarginPRV_Inp As Double,
                           ByRef dblMaxPressureHeadPRV_Inp As Double,
                           ByRef dblWatTemperature_Inp As Double,
                           ByRef dblLateralLength_Inp As Double,
                           ByRef dblLateralDiameter_Inp As Double,
                           ByRef dblSpanLength_Inp As Double,
                           ByRef dblSpanAlt_Inp As Double,
                           ByRef dblSuppTowrHeight_Inp As Double,
                           ByRef dblAvDrptublength_Inp As Double,
                           ByRef dblEmitrAbgrClearance_Inp As Double,
                           ByRef intNumberOfSpans_Inp As Integer,
                           ByRef intNumberOfLinks_Inp As Integer,
                           ByRef intNumberOfNodes_Inp As Integer,
                           ByRef intNumberOfLatPipeSegments_Inp As Integer,
                           ByRef intNumberOfEmittersOnLat_Inp As Integer,
                           ByVal dblTabularDataArray_Inp As Double(,),
                           ByRef intNumberNonTabData_Inp As Integer,
                           ByRef inTNumberOfTabData_Inp As Integer,
                           ByRef blnIsInpDatErrStatReport_Inp As Boolean)

        ' Lines are stored from slot 1, and this counter runs one ahead of the last line stored.
        intNumberOfRowsInDataTable_InpDat = 1
        Dim objFileStreamReader_InpDat As StreamReader = Nothing
        Dim objException_InpDat As Exception

        Dim intNumberOfLatPipeSegReNonTabData_InpDat As Integer, intNumberOfEmittersOnLatReNonTabData_InpDat As Integer
        Dim intLatPipeSegAccumReNonTabData_InpDat As Integer, intEmittersOnLatAccumReNonTabData_InpDat As Integer


        ' A relative path, so it resolves against the process's current working directory.
        If File.Exists("InputData_LinLat.Inp") = True Then

            Try

                objFileStreamReader_InpDat = File.OpenText("InputData_LinLat.Inp")
                While objFileStreamReader_InpDat.Peek <> -1
                    strArray_InpDat(intNumberOfRowsInDataTable_InpDat) = objFileStreamReader_InpDat.ReadLine()
                    intNumberOfRowsInDataTable_InpDat += 1
                End While

                objFileStreamReader_InpDat.Close()


            Catch objException_InpDat
                ' Any exception while reading, including a file longer than strArray_InpDat holds,
                ' is reported as error 34.
                If objFileStreamReader_InpDat IsNot Nothing Then objFileStreamReader_InpDat.Close()
                intInpDataErrIndex_InpDat = 34
                InpDatErrFuncsAccess(dblTotalHeadLateralInlet_Inp, dblSetPressureHeadPRV_Inp,
                 dblMinPreHeadMarginPRV_Inp, dblMaxPressureHeadPRV_Inp, dblWatTemperature_Inp, dblLateralLength_Inp,
                 intNumberOfLatPipeSegments_Inp, intNumberOfEmittersOnLat_Inp, intNumberOfLinks_Inp,
                 intNumberOfNodes_Inp, intNumberOfLatPipeSegReNonTabData_InpDat, intNumberOfEmittersOnLatReNonTabData_InpDat, dblTabularDataArray_Inp)
            End Try

        Else
            ' Error 1: no file by that name in the current directory. Nothing is read.
            intInpDataErrIndex_InpDat = 1
            InpDatErrFuncsAccess(dblTotalHeadLateralInlet_Inp, dblSetPressureHeadPRV_Inp,
                 dblMinPreHeadMarginPRV_Inp, dblMaxPressureHeadPRV_Inp, dblWatTemperature_Inp, dblLateralLength_Inp,
                 intNumberOfLatPipeSegments_Inp, intNumberOfEmittersOnLat_Inp, intNumberOfLinks_Inp,
                 intNumberOfNodes_Inp, intLatPipeSegAccumReNonTabData_InpDat, intEmittersOnLatAccumReNonTabData_InpDat, dblTabularDataArray_Inp)

        End If

        ' Parsing goes ahead only while blnIsInpDatError_InpDat is False. The error calls above
        ' pass that flag on to InputDataErrorsFunction.
        If blnIsInpDatError_InpDat = False Then

            intNumberOfRowsInDataTable_InpDat = intCalcActualNumberOfDatarows(strArray_InpDat)
            ' This value, intNumberOfRowsInDataTable_InpDat, differs from when read from Excel,
            ' since the valis in this case includes the last data row !
            SetRowNumbersAndIndices()
            intNumberNonTabData_Inp = intNumberOfNonTabularDataRows_InpDat
            ' Example: Droptube-Emitter (14 non-tabular rows) with its last data line at 33 gives
            ' 33 - (14 + 9) = 10 tabular rows.
            inTNumberOfTabData_Inp = intNumberOfRowsInDataTable_InpDat - (intNumberOfNonTabularDataRows_InpDat + intNumberOfNonDataRows_InpDat)

            ReadInputData(dblTotalHeadLateralInlet_Inp, dblSetPressureHeadPRV_Inp, dblMinPreHeadMarginPRV_Inp, dblMaxPressureHeadPRV_Inp, dblWatTemperature_Inp,
                                  dblLateralLength_Inp, dblLateralDiameter_Inp, dblSpanLength_Inp, dblSpanAlt_Inp,
                                  dblSuppTowrHeight_Inp, dblAvDrptublength_Inp, dblEmitrAbgrClearance_Inp, intNumberOfSpans_Inp, intNumberOfLinks_Inp,
                                  intNumberOfNodes_Inp, intNumberOfLatPipeSegments_Inp, intNumberOfEmittersOnLat_Inp,
                                 dblTabularDataArray_Inp, blnIsInpDatErrStatReport_Inp)
        End If

        ' The class flag overwrites whatever ReadInputData left in this ByRef argument.
        blnIsInpDatErrStatReport_Inp = blnIsInpDatError_InpDat
    End Sub

    Public Sub SetRowNumbersAndIndices()

        Select Case strSystemConfigOption_InpPub
            Case "Droptube-Prv-Emitter"
                intNumberOfNonTabularDataRows_InpDat = 17
            Case "Droptube-Emitter"
                intNumberOfNonTabularDataRows_InpDat = 14
            Case "Emitter-On-Lateral"
                intNumberOfNonTabularDataRows_InpDat = 12
        End Select

        ' 9 = the 3 header lines plus the 6 caption lines between the non-tabular values and the
        ' table.
        intNumberOfNonDataRows_InpDat = 9

    End Sub


    ''' <summary>
    ''' True as soon as any ASCII digit appears anywhere in the line. An empty line gives False.
    ''' </summary>
    Private Function blnIsBottomRowContainsData(ByVal strCurrentLine_Bcd As String) As Boolean
        Dim intCharIndex_Bcd As Integer
        Dim blnStopBottomRowScan_Bcd As Boolean = False

        While intCharIndex_Bcd <= strCurrentLine_Bcd.Length - 1 AndAlso blnStopBottomRowScan_Bcd = False

            If blnIsDigit(strCurrentLine_Bcd.Chars(intCharIndex_Bcd)) = True Then
                blnStopBottomRowScan_Bcd = True
            End If
            intCharIndex_Bcd += 1
        End While

        blnIsBottomRowContainsData = blnStopBottomRowScan_Bcd
    End Function
    ''' <summary>
    ''' Walks back from the slot after the last line read until a line with a digit is found. Blank
    ''' lines and text-only lines at the end drop out of the row count. A file with no digit gives 0.
    ''' </summary>
    Private Function intCalcActualNumberOfDatarows(ByVal strArray_InpDat As String()) As Integer
        Dim intRowIndex_Can As Integer = intNumberOfRowsInDataTable_InpDat
        ' A VB string comparison treats Nothing as equal to "", so the unfilled slot after the
        ' last line read is stepped over. OrElse then keeps blnIsBottomRowContainsData from being
        ' called on it.
        While intRowIndex_Can > 0 AndAlso (strArray_InpDat(intRowIndex_Can) = "" OrElse blnIsBottomRowContainsData(strArray_InpDat(intRowIndex_Can)) = False)

            intRowIndex_Can -= 1
        End While
        Return intRowIndex_Can
    End Function

    ''' <summary>
    ''' For each numeric value the steps are: scan to its start, read its characters while looking
    ''' up its type and range, then check what follows, range-check, store, and test consistency.
    ''' Each row is trimmed as values are used. The closing call tests the totals against the
    ''' declared counts.
    ''' </summary>
    Public Sub ReadInputData(ByRef dblTotalHeadLateralInlet_Inp_Rdt As Double,
                          ByRef dblSetPressureHeadPRV_Inp_Rdt As Double,
                          ByRef dblMinPreHeadMarginPRV_Inp_Rdt As Double,
                          ByRef dblMaxPressureHeadPRV_Inp_Rdt As Double,
                          ByRef dblWatTemperature_Inp_Rdt As Double,
                          ByRef dblLateralLength_Inp_Rdt As Double,
                          ByRef dblLateralDiameter_Inp_Rdt As Double,
                          ByRef dblSpanLength_Inp_Rdt As Double,
                          ByRef dblSpanAlt_Inp_Rdt As Double,
                          ByRef dblSuppTowrHeight_Inp_Rdt As Double,
                          ByRef dblAvDrptublength_Inp_Rdt As Double,
                          ByRef dblEmitrAbgrClearance_Inp_Rdt As Double,
                          ByRef intNumberOfSpans_Inp_Rdt As Integer,
                          ByRef intNumberOfLinks_Inp_Rdt As Integer,
                          ByRef intNumberOfNodes_Inp_Rdt As Integer,
                          ByRef intNumberOfLatPipeSegments_Inp_Rdt As Integer,
                          ByRef intNumberOfEmittersOnLat_Inp_Rdt As Integer,
                           ByVal dblTabularDataArray_Inp_Rdt As Double(,),
                           ByRef blnIsInpDatErrStatReport_Inp_Rdt As Boolean)


        ' Called from SubRoutine GetInputData 

        Dim intNumberOfEmittersOnLatAccum_Rdt As Integer, intNumberOfLatPipeSegmentAccum_Rdt As Integer
        Dim blnIsRowContainsNumber_Rdt As Boolean = True
        Dim blnIsDataRowCompleted_Rdt As Boolean = False
        Dim blnIsReadFirstDecimal_Rdt As Boolean = False
        Dim blnIsReadFirstDigit_Rdt As Boolean = False
        Dim blnIsNewInputData_Rdt As Boolean = False, intDecimalIndex_Rdt As Integer, intAlgebraicSignIndex_Rdt As Integer
        Dim intDigitIndex_Rdt As Integer


        ' Line numbers here match the file, starting at 1 as stored by GetInputData.
        intRowIndex_InpDat = 1
        While intRowIndex_InpDat <= intNumberOfRowsInDataTable_InpDat AndAlso blnIsInpDatError_InpDat = False
            blnIsLhlCofZeroThruJuncNode_InpDat = True
            intColumnIndex_InpDat = 0
            Dim strArrCurrentLine_Rdt As String = strArray_InpDat(intRowIndex_InpDat)

            If intRowIndex_InpDat > intNumberOfFirstNonDataRows_InpDat Then  ' Main input data test procedure

                While blnIsDataRowCompleted_Rdt = False AndAlso blnIsInpDatError_InpDat = False
                    If intRowIndex_InpDat <= (intNumberOfNonTabularDataRows_InpDat + intNumberOfFirstNonDataRows_InpDat) OrElse
                        intRowIndex_InpDat > (intNumberOfNonTabularDataRows_InpDat + intNumberOfNonDataRows_InpDat) Then

                        If intRowIndex_InpDat <= (intNumberOfNonTabularDataRows_InpDat + intNumberOfFirstNonDataRows_InpDat) Then
                            ' On non-tabular rows the caption check runs before the value is read.
                            NonNumericDatInpDatCap.CheckNonDataRowsInDataFile(strArrCurrentLine_Rdt, strSystemConfigOption_InpPub, intRowIndex_InpDat,
                              intNumberOfFirstNonDataRows_InpDat, intNumberOfNonDataRows_InpDat, intNumberOfNonTabularDataRows_InpDat, blnIsInpDatError_InpDat)
                        End If

                        If blnIsInpDatError_InpDat = False Then
                            ' The scan restarts at 0 for every value, because the line is cut
                            ' after each stored value.
                            intCharIndex_InpDat = 0
                            ' Block 1:  Procedure re above:  If datarow input line is blank after "end of numeric/non-numeric data"
                            ScanNonDataContentOfString(strArrCurrentLine_Rdt, blnIsRowContainsNumber_Rdt, blnIsDataRowCompleted_Rdt,
                                blnIsReadFirstDecimal_Rdt, blnIsReadFirstDigit_Rdt, blnIsNewInputData_Rdt, intNumberOfLatPipeSegments_Inp_Rdt,
                                intNumberOfEmittersOnLat_Inp_Rdt, intNumberOfLinks_Inp_Rdt, intNumberOfNodes_Inp_Rdt, intNumberOfLatPipeSegmentAccum_Rdt, intNumberOfEmittersOnLatAccum_Rdt, dblTotalHeadLateralInlet_Inp_Rdt,
                                dblSetPressureHeadPRV_Inp_Rdt, dblMinPreHeadMarginPRV_Inp_Rdt,
                                dblMaxPressureHeadPRV_Inp_Rdt, dblWatTemperature_Inp_Rdt, dblLateralLength_Inp_Rdt, dblTabularDataArray_Inp_Rdt)


                        End If

                        ' The line is cut at the first digit so that CharBasedDataValidation
                        ' starts on it. Any label text in front is dropped with it.
                        If blnIsRowContainsNumber_Rdt = True AndAlso blnIsReadFirstDecimal_Rdt = False AndAlso blnIsInpDatError_InpDat = False Then
                            ' Most time, so far the main input data condition is TRUE, i.e.
                            ' a data row starts with a number !

                            strArrCurrentLine_Rdt = strArrCurrentLine_Rdt.Substring(intCharTrimIndex_inpDat)

                            intCharIndex_InpDat = 0
                            CharBasedDataValidation(strArrCurrentLine_Rdt, intDigitIndex_Rdt, intDecimalIndex_Rdt, intAlgebraicSignIndex_Rdt,
                                    blnIsNewInputData_Rdt, blnIsRowContainsNumber_Rdt, blnIsReadFirstDigit_Rdt, blnIsReadFirstDecimal_Rdt,
                                    dblTotalHeadLateralInlet_Inp_Rdt, dblSetPressureHeadPRV_Inp_Rdt, dblMinPreHeadMarginPRV_Inp_Rdt,
                                    dblMaxPressureHeadPRV_Inp_Rdt, dblWatTemperature_Inp_Rdt, dblLateralLength_Inp_Rdt, dblLateralDiameter_Inp_Rdt,
                                    dblSpanLength_Inp_Rdt, dblSpanAlt_Inp_Rdt, dblSuppTowrHeight_Inp_Rdt, dblAvDrptublength_Inp_Rdt,
                                    dblEmitrAbgrClearance_Inp_Rdt, intNumberOfSpans_Inp_Rdt, intNumberOfLinks_Inp_Rdt, intNumberOfNodes_Inp_Rdt,
                                    intNumberOfLatPipeSegments_Inp_Rdt, intNumberOfEmittersOnLat_Inp_Rdt, intNumberOfLatPipeSegmentAccum_Rdt,
                                    intNumberOfEmittersOnLatAccum_Rdt, dblTabularDataArray_Inp_Rdt)

                            If blnIsInpDatError_InpDat = False Then
                                VerCurrNumericDat(strArrCurrentLine_Rdt, blnIsReadFirstDecimal_Rdt, blnIsRowContainsNumber_Rdt,
                                    blnIsReadFirstDigit_Rdt, blnIsDataRowCompleted_Rdt, intDigitIndex_Rdt,
                                    intDecimalIndex_Rdt, intAlgebraicSignIndex_Rdt, dblTotalHeadLateralInlet_Inp_Rdt, dblSetPressureHeadPRV_Inp_Rdt,
                                    dblMinPreHeadMarginPRV_Inp_Rdt, dblMaxPressureHeadPRV_Inp_Rdt, dblWatTemperature_Inp_Rdt, dblLateralLength_Inp_Rdt,
                                    dblLateralDiameter_Inp_Rdt, dblSpanLength_Inp_Rdt, dblSpanAlt_Inp_Rdt, dblSuppTowrHeight_Inp_Rdt,
                                    dblAvDrptublength_Inp_Rdt, dblEmitrAbgrClearance_Inp_Rdt, intNumberOfSpans_Inp_Rdt, intNumberOfLinks_Inp_Rdt,
                                    intNumberOfNodes_Inp_Rdt, intNumberOfLatPipeSegments_Inp_Rdt, intNumberOfEmittersOnLat_Inp_Rdt,
                                    intNumberOfLatPipeSegmentAccum_Rdt, intNumberOfEmittersOnLatAccum_Rdt, dblTabularDataArray_Inp_Rdt)
                            End If

                        ElseIf (blnIsRowContainsNumber_Rdt = False OrElse blnIsReadFirstDecimal_Rdt = True) AndAlso blnIsInpDatError_InpDat = False Then
                            ' Tests problems re a new datarow input line or a number decimal error re legal first charcater
                            ' in a data row, a decimal
                            InpDataConsistencyTestFunction(dblTotalHeadLateralInlet_Inp_Rdt, dblSetPressureHeadPRV_Inp_Rdt, dblMinPreHeadMarginPRV_Inp_Rdt,
                             dblMaxPressureHeadPRV_Inp_Rdt, dblWatTemperature_Inp_Rdt, dblLateralLength_Inp_Rdt, intNumberOfLatPipeSegments_Inp_Rdt,
                             intNumberOfEmittersOnLat_Inp_Rdt, intNumberOfLinks_Inp_Rdt, intNumberOfNodes_Inp_Rdt, intNumberOfLatPipeSegmentAccum_Rdt,
                             intNumberOfEmittersOnLatAccum_Rdt, blnIsReadFirstDecimal_Rdt, blnIsRowContainsNumber_Rdt, dblTabularDataArray_Inp_Rdt)
                        End If


                    ElseIf intRowIndex_InpDat <= intNumberOfNonTabularDataRows_InpDat + intNumberOfNonDataRows_InpDat Then
                        ' Caption rows are finished at once. They get no var index and no value.
                        blnIsDataRowCompleted_Rdt = True ' This statement trigger exiting the While-loop didDataRowCompleted_Rdt as True
                        NonNumericDatInpDatCap.CheckNonDataRowsInDataFile(strArrCurrentLine_Rdt, strSystemConfigOption_InpPub, intRowIndex_InpDat, intNumberOfFirstNonDataRows_InpDat, intNumberOfNonDataRows_InpDat, intNumberOfNonTabularDataRows_InpDat, blnIsInpDatError_InpDat)
                    End If

                End While
            Else
                NonNumericDatInpDatCap.CheckNonDataRowsInDataFile(strArrCurrentLine_Rdt, strSystemConfigOption_InpPub, intRowIndex_InpDat,
                                           intNumberOfFirstNonDataRows_InpDat, intNumberOfNonDataRows_InpDat, intNumberOfNonTabularDataRows_InpDat, blnIsInpDatError_InpDat)

            End If


            ' The row index moves on only while no error is pending, so after an error it still
            ' names the failing row given to the report. blnIsDataRowCompleted_Rdt is reset here
            ' because VerCurrNumericDat set it True to end the row.
            If intRowIndex_InpDat <= intNumberOfRowsInDataTable_InpDat AndAlso blnIsInpDatError_InpDat = False Then
                ' If R Ind is <= maximum amount of data lines to be read then the next statemnet will happen 
                blnIsDataRowCompleted_Rdt = False

                ' Runs once per finished tabular row, using the var index of that row. Odd rows
                ' count as lateral pipe segments. Even rows count as emitters when their column 13
                ' is positive. Example: five tabular rows with column 13 positive in rows 2 and 4
                ' give 3 segments and 2 emitters. The closing test compares these with the
                ' declared totals (errors 43 and 44).
                If intNumberOfNonTabularDataRows_InpDat + intNumberOfNonDataRows_InpDat < intRowIndex_InpDat Then
                    ' Test first if V Ind is 1 or can be divded by 2 ==> link and valve number counting before accumulation code lines following executed.

                    If intVarIndex_InpDat Mod 2 = 1 OrElse intVarIndex_InpDat = 1 Then
                        intNumberOfLatPipeSegmentAccum_Rdt += 1

                    ElseIf intVarIndex_InpDat Mod 2 = 0 AndAlso dblTabularDataArray_Inp_Rdt(intVarIndex_InpDat, 13) > 0.0000000001 Then
                        intNumberOfEmittersOnLatAccum_Rdt += 1
                    End If

                End If

                If intNumberOfFirstNonDataRows_InpDat < intRowIndex_InpDat AndAlso
                       intRowIndex_InpDat <= intNumberOfFirstNonDataRows_InpDat + intNumberOfNonTabularDataRows_InpDat Then

                    ' Non-tabular consistency tests run once per non-tabular row, after its value
                    ' is stored.
                    NonTabInpDatConsistencyEval(dblTotalHeadLateralInlet_Inp_Rdt, dblSetPressureHeadPRV_Inp_Rdt, dblMinPreHeadMarginPRV_Inp_Rdt,
                      dblMaxPressureHeadPRV_Inp_Rdt, dblWatTemperature_Inp_Rdt, dblLateralLength_Inp_Rdt,
                      intNumberOfLatPipeSegments_Inp_Rdt, intNumberOfEmittersOnLat_Inp_Rdt, intNumberOfLinks_Inp_Rdt,
                      intNumberOfNodes_Inp_Rdt, intNumberOfLatPipeSegmentAccum_Rdt, intNumberOfEmittersOnLatAccum_Rdt, dblTabularDataArray_Inp_Rdt)

                End If

                intRowIndex_InpDat += 1
            End If
        End While


        ' Closing call: the row index is now past the last data row, which routes it to the totals
        ' tests.
        If blnIsInpDatError_InpDat = False Then
            InpDataConsistencyTestFunction(dblTotalHeadLateralInlet_Inp_Rdt, dblSetPressureHeadPRV_Inp_Rdt, dblMinPreHeadMarginPRV_Inp_Rdt,
                             dblMaxPressureHeadPRV_Inp_Rdt, dblWatTemperature_Inp_Rdt, dblLateralLength_Inp_Rdt, intNumberOfLatPipeSegments_Inp_Rdt,
                             intNumberOfEmittersOnLat_Inp_Rdt, intNumberOfLinks_Inp_Rdt, intNumberOfNodes_Inp_Rdt, intNumberOfLatPipeSegmentAccum_Rdt,
                             intNumberOfEmittersOnLatAccum_Rdt, blnIsReadFirstDecimal_Rdt, blnIsRowContainsNumber_Rdt, dblTabularDataArray_Inp_Rdt)
        End If

    End Sub

    Public Sub SetVarIndex()
        If intRowIndex_InpDat <= intNumberOfNonTabularDataRows_InpDat + 3 Then

            intVarIndex_InpDat = intRowIndex_InpDat - 3

        ElseIf intNumberOfNonTabularDataRows_InpDat + intNumberOfNonDataRows_InpDat < intRowIndex_InpDat Then

            intVarIndex_InpDat = intRowIndex_InpDat - (intNumberOfNonTabularDataRows_InpDat + intNumberOfNonDataRows_InpDat)
        End If
    End Sub

    ''' <summary>
    ''' True for the ten ASCII digits alone. A longer or empty string never matches.
    ''' </summary>
    Private Function blnIsDigit(ByVal strChar As String) As Boolean
        Dim blnIsStrCharADigit_Chd As Boolean

        Dim strDigitArray_Chd() As String = {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"}
        Dim intDigitArrayInd_Chd As Integer
        While blnIsStrCharADigit_Chd = False AndAlso intDigitArrayInd_Chd <= 9
            If strChar = strDigitArray_Chd(intDigitArrayInd_Chd) Then
                blnIsStrCharADigit_Chd = True
            End If
            intDigitArrayInd_Chd += 1
        End While

        blnIsDigit = blnIsStrCharADigit_Chd

    End Function
    ''' <summary>
    ''' Finds where the next value starts in what is left of the line. It sets blnIsNewInputData so
    ''' that the first character of the value triggers the range lookup.
    ''' </summary>
    Private Sub ScanNonDataContentOfString(ByVal strArrCurrentLine_Scs As String,
                                           ByRef blnIsRowContainsNumber_Scs As Boolean,
                                           ByRef blnIsDataRowCompleted_Scs As Boolean,
                                           ByRef blnIsReadFirstDecimal_Scs As Boolean,
                                           ByRef blnIsReadFirstDigit_Scs As Boolean,
                                           ByRef blnIsNewInputData_Scs As Boolean,
                                           ByVal intNumberOfLatPipeSegments_Inp_Scs As Integer,
                                           ByVal intNumberOfEmittersOnLat_Inp_Scs As Integer,
                                           ByVal intNumberOfLinks_Inp_Scs As Integer,
                                           ByVal intNumberOfNodes_Inp_Scs As Integer,
                                           ByVal intLatPipeSegmentAccum_Scs As Integer,
                                           ByVal intEmittersOnLatAccum_Scs As Integer,
                                           ByVal dblTotalHeadLateralInlet_Inp_Scs As Double,
                                           ByVal dblSetPressureHeadPRV_Inp_Scs As Double,
                                           ByVal dblMinPreHeadMarginPRV_Inp_scs As Double,
                                           ByVal dblMaxPressureHeadPRV_Inp_Scs As Double,
                                           ByVal dblWatTemperature_Inp_Scs As Double,
                                           ByVal dblLateralLength_Inp_Scs As Double,
                                           ByVal dblTabularDataArray_Inp_Scs As Double(,))
        ' Is called from SubRoutine ReadInputData
        ' In code block one there is a While-Loop that increases intCharIndex_InpDat #columns After
        ' the last NON-digit character reading in a rowstring begins the while-loop
        ' search For a digit continues until either blnIsReadFirstDigit_Scs = True (default it's presumed
        ' that first character in a data row is a digit or intCharIndex_InpDat <= # of chars in row string (strArrCurrentLine_Scs)

        ' Code block two Is the While-Loop until the first digit character (strArrCurrentLine_Scs.chars(intCharIndex_InpDat =
        ' is found. If all characters are blank, the While-Loop is exited, blnIsDataRowCompleted_Scs = True and
        ' (blnIsRowContainsNumber_Scs = False.
        ' If a row string contains '-' (a negative number) or '.' (a decimal number) before the first digit
        ' then the While-Loop is exited with the character index pointing to the '-' or '.' character NOT to the 1st digit


        SetVarIndex()

        If intCharIndex_InpDat <= strArrCurrentLine_Scs.Length - 1 AndAlso
               blnIsDigit(strArrCurrentLine_Scs.Chars(intCharIndex_InpDat)) = True Then

            blnIsReadFirstDigit_Scs = True
        End If

        ' Anything that is not a digit, '-' or '.' is stepped over, so label text ahead of a value
        ' on a non-tabular row is passed by. A digit, '-' or '.' inside that text is taken as the
        ' start of the value. "PRV-1 5" stops at the '-' and gives error 52. "Link2 5" finds the
        ' '2' right after a letter and gives error 2.
        While intCharIndex_InpDat <= strArrCurrentLine_Scs.Length - 1 AndAlso blnIsReadFirstDigit_Scs = False _
                   AndAlso strArrCurrentLine_Scs.Chars(intCharIndex_InpDat) <> "-" AndAlso
                   strArrCurrentLine_Scs.Chars(intCharIndex_InpDat) <> "." AndAlso blnIsInpDatError_InpDat = False

            intCharIndex_InpDat += 1
            If intCharIndex_InpDat <= strArrCurrentLine_Scs.Length - 1 AndAlso blnIsDigit(strArrCurrentLine_Scs.Chars(intCharIndex_InpDat)) = True Then
                blnIsReadFirstDigit_Scs = True
            End If
            ' Reaching the end without a digit marks the row as having no number. Error 41 follows
            ' below, because no digit was read.
            If intCharIndex_InpDat = strArrCurrentLine_Scs.Length Then
                blnIsRowContainsNumber_Scs = False
                blnIsDataRowCompleted_Scs = True
            End If
        End While

        blnIsNewInputData_Scs = True
        ' A value starting with '.' is not reported here; ReadInputData turns it into error 42.
        If intCharIndex_InpDat <= strArrCurrentLine_Scs.Length - 1 AndAlso
            strArrCurrentLine_Scs.Chars(intCharIndex_InpDat) = "." Then
            blnIsReadFirstDecimal_Scs = True
        ElseIf blnIsReadFirstDigit_Scs = False OrElse (intCharIndex_InpDat > 0 AndAlso blnIsReadFirstDigit_Scs = True AndAlso
                                           strArrCurrentLine_Scs.Chars(intCharIndex_InpDat - 1) <> " ") Then

            ' The character before the first digit must be a space. A tab there also gives error
            ' 2, so values have to be separated by spaces.
            If intCharIndex_InpDat > 0 AndAlso blnIsReadFirstDigit_Scs = True AndAlso strArrCurrentLine_Scs.Chars(intCharIndex_InpDat - 1) <> " " Then
                intInpDataErrIndex_InpDat = 2

            ElseIf blnIsReadFirstDigit_Scs = False AndAlso intCharIndex_InpDat <= strArrCurrentLine_Scs.Length - 1 AndAlso strArrCurrentLine_Scs.Chars(intCharIndex_InpDat) = "-" Then
                intInpDataErrIndex_InpDat = 52
            ElseIf blnIsReadFirstDigit_Scs = False Then
                intInpDataErrIndex_InpDat = 41
            End If

            InpDatErrFuncsAccess(dblTotalHeadLateralInlet_Inp_Scs, dblSetPressureHeadPRV_Inp_Scs, dblMinPreHeadMarginPRV_Inp_scs, dblMaxPressureHeadPRV_Inp_Scs, dblWatTemperature_Inp_Scs, dblLateralLength_Inp_Scs,
                    intNumberOfLatPipeSegments_Inp_Scs, intNumberOfEmittersOnLat_Inp_Scs, intNumberOfLinks_Inp_Scs, intNumberOfNodes_Inp_Scs, intLatPipeSegmentAccum_Scs, intEmittersOnLatAccum_Scs, dblTabularDataArray_Inp_Scs)

        ElseIf blnIsReadFirstDigit_Scs = True Then
            ' Skipped on every error path, so the trim position is only taken from an accepted
            ' first digit.
            intCharTrimIndex_inpDat = intCharIndex_InpDat
        End If
    End Sub
    ''' <summary>
    ''' The digit, decimal and sign counts are ByVal, so counts made here do not survive the call.
    ''' The next call starts from the zeros VerCurrNumericDat puts into the caller's copies.
    ''' </summary>
    Private Sub CharBasedDataValidation(ByVal strArrCurrLineNumeric_Cdv As String,
                                         ByVal intDigitIndex_Cdv As Integer,
                                         ByVal intDecimalIndex_Cdv As Integer,
                                         ByVal intAlgebraicSignIndex_Cdv As Integer,
                                         ByRef blnIsNewInputData_CdV As Boolean,
                                         ByVal blnIsRowContainsNumber_Cdv As Boolean,
                                         ByVal blnIsReadFirstDigit_Cdv As Boolean,
                                         ByVal blnIsReadFirstDecimal_Cdv As Boolean,
                                         ByVal dblTotalHeadLateralInlet_Inp_Cdv As Double,
                                         ByVal dblSetPressureHeadPRV_Inp_Cdv As Double,
                                         ByVal dblMinPreHeadMarginPRV_Inp_Cdv As Double,
                                         ByVal dblMaxPressureHeadPRV_Inp_Cdv As Double,
                                         ByVal dblWatTemperature_Inp_Cdv As Double,
                                         ByVal dblLateralLength_Inp_Cdv As Double,
                                         ByVal dblLateralDiameter_Inp_Cdv As Double,
                                         ByVal dblSpanLength_Inp_Cdv As Double,
                                         ByVal dblSpanAlt_Inp_Cdv As Double,
                                         ByVal dblSuppTowrHeight_Inp_Cdv As Double,
                                         ByVal dblAvDrptublength_Inp_Cdv As Double,
                                         ByVal dblEmitrAbgrClearance_Inp_Cdv As Double,
                                         ByVal intNumberOfSpans_Inp_Cdv As Integer,
                                         ByVal intNumberOfLinks_Inp_Cdv As Integer,
                                         ByVal intNumberOfNodes_Inp_Cdv As Integer,
                                         ByVal intNumberOfLatPipeSegments_Inp_Cdv As Integer,
                                         ByVal intNumberOfEmittersOnLat_Inp_Cdv As Integer,
                                         ByVal intLatPipeSegmentAccum_Cdv As Integer,
                                         ByVal intEmittersOnLatAccum_Cdv As Integer,
                                         ByVal dblTabularDataArray_Inp_Cdv As Double(,))

        Const intMaxNumberOfDigitsInNumericString_Cdv As Integer = 20 ' Setting max # of digits in a numeric string
        ' A value ends at the next space or the end of the line. The index is left on that space
        ' for VerCurrNumericDat.
        While intCharIndex_InpDat < strArrCurrLineNumeric_Cdv.Length AndAlso
                   strArrCurrLineNumeric_Cdv.Chars(intCharIndex_InpDat) <> " " AndAlso blnIsInpDatError_InpDat = False

            If blnIsDigit(strArrCurrLineNumeric_Cdv.Chars(intCharIndex_InpDat)) = True OrElse
                strArrCurrLineNumeric_Cdv.Chars(intCharIndex_InpDat) = "." OrElse
                strArrCurrLineNumeric_Cdv.Chars(intCharIndex_InpDat) = "-" Then

                ' Once 20 digits and signs are held, further ones are neither appended nor
                ' counted, so a 25-digit value keeps its first 20. A '.' appended here does not
                ' count toward the 20.
                If intDigitIndex_Cdv < intMaxNumberOfDigitsInNumericString_Cdv Then
                    ' Pick up a number and read it into the datastring while checking to ensure given stringsize isn't exceeded.
                    ' Else a possible runtime error is the result. Robustness param.
                    strDigitString_InpDat = strDigitString_InpDat & strArrCurrLineNumeric_Cdv.Chars(intCharIndex_InpDat)
                    If strArrCurrLineNumeric_Cdv.Chars(intCharIndex_InpDat) = "." Then
                        intDecimalIndex_Cdv += 1
                    Else
                        If strArrCurrLineNumeric_Cdv.Chars(intCharIndex_InpDat) = "-" Then
                            intAlgebraicSignIndex_Cdv += 1
                        End If
                        intDigitIndex_Cdv += 1
                    End If
                End If
            End If
            ' Runs on the first character of each value, so blnIsVarInt_InpDat and the bounds are
            ' known before the decimal rules below use them.
            If blnIsNewInputData_CdV = True Then
                ' Checks to see if a variable is A lat pipe dia or if it's e.g. a lat pipe length !
                blnIsRangeCheckingOrVarAssignment_Inpdat = True

                GetVarRangeTypeOrAssignValue(dblTotalHeadLateralInlet_Inp_Cdv, dblSetPressureHeadPRV_Inp_Cdv, dblMinPreHeadMarginPRV_Inp_Cdv, dblMaxPressureHeadPRV_Inp_Cdv,
                                dblWatTemperature_Inp_Cdv, dblLateralLength_Inp_Cdv, dblLateralDiameter_Inp_Cdv, dblSpanLength_Inp_Cdv, dblSpanAlt_Inp_Cdv, dblSuppTowrHeight_Inp_Cdv, dblAvDrptublength_Inp_Cdv,
                                dblEmitrAbgrClearance_Inp_Cdv, intNumberOfSpans_Inp_Cdv, intNumberOfLinks_Inp_Cdv, intNumberOfNodes_Inp_Cdv,
                                intNumberOfLatPipeSegments_Inp_Cdv, intNumberOfEmittersOnLat_Inp_Cdv, intEmittersOnLatAccum_Cdv,
                                intLatPipeSegmentAccum_Cdv, blnIsReadFirstDecimal_Cdv, blnIsRowContainsNumber_Cdv, dblTabularDataArray_Inp_Cdv)
                blnIsNewInputData_CdV = False 'reset
            End If
            ' AndAlso binds tighter than OrElse, so the first four tests form one group: a
            ' character that is none of digit, '.', space or '-'. Examples that give error 2:
            ' "1.2.3" in a Double field, "3.5" in an Integer field, "12a", and a tab right after
            ' "12". A '-' after a digit also trips the sign test, because the count already holds
            ' that digit plus the '-' itself. A '-' ahead of every digit is error 52 in the scan
            ' instead. A '-' read after 20 digits and signs are held is neither appended nor
            ' counted.
            If blnIsDigit(strArrCurrLineNumeric_Cdv.Chars(intCharIndex_InpDat)) = False AndAlso
                strArrCurrLineNumeric_Cdv.Chars(intCharIndex_InpDat) <> "." AndAlso
                strArrCurrLineNumeric_Cdv.Chars(intCharIndex_InpDat) <> " " AndAlso strArrCurrLineNumeric_Cdv.Chars(intCharIndex_InpDat) <> "-" OrElse
                (blnIsVarInt_InpDat AndAlso intDecimalIndex_Cdv > 0) OrElse
                (blnIsVarInt_InpDat = False AndAlso intDecimalIndex_Cdv > 1) OrElse
                (blnIsReadFirstDigit_Cdv = True AndAlso intDigitIndex_Cdv > 1 AndAlso intAlgebraicSignIndex_Cdv = 1) OrElse
                intAlgebraicSignIndex_Cdv > 1 Then


                intInpDataErrIndex_InpDat = 2
                InpDatErrFuncsAccess(dblTotalHeadLateralInlet_Inp_Cdv, dblSetPressureHeadPRV_Inp_Cdv, dblMinPreHeadMarginPRV_Inp_Cdv, dblMaxPressureHeadPRV_Inp_Cdv, dblWatTemperature_Inp_Cdv,
                                 dblLateralLength_Inp_Cdv, intNumberOfLatPipeSegments_Inp_Cdv, intNumberOfEmittersOnLat_Inp_Cdv,
                                 intNumberOfLinks_Inp_Cdv, intNumberOfNodes_Inp_Cdv, intLatPipeSegmentAccum_Cdv, intEmittersOnLatAccum_Cdv, dblTabularDataArray_Inp_Cdv)

            End If
            If blnIsInpDatError_InpDat = False Then intCharIndex_InpDat += 1
        End While
    End Sub

    ''' <summary>
    ''' True when nothing but spaces remains from intCharIndex_Drc on. An empty remainder also gives
    ''' True.
    ''' </summary>
    Private Function blnIsDataReadingDataRowNowComplete(ByVal strArrCurrentLine_Drc As String, ByVal intCharIndex_Drc As Integer) As Boolean
        ' To ensure that there are no more data reading in the data line, e.g. where no data
        ' are found to follow the last data in the rwteeing i.e. at a specific DATA INPUTE SPECIFICATION TAB
        ' Called from VerCurrNumericDat

        blnIsDataReadingDataRowNowComplete = True
        ' Like "?" matches any single character, so the test amounts to "not a space"; a tab
        ' counts as data. The index is ByVal and the caller's position does not move.
        While intCharIndex_Drc <= strArrCurrentLine_Drc.Length - 1 AndAlso blnIsDataReadingDataRowNowComplete = True
            If strArrCurrentLine_Drc.Chars(intCharIndex_Drc) <> " " AndAlso
                strArrCurrentLine_Drc.Chars(intCharIndex_Drc) Like "?" Then blnIsDataReadingDataRowNowComplete = False
            intCharIndex_Drc += 1
        End While
    End Function

    ''' <summary>
    ''' Finishes one value: checks what follows it, range-checks, stores it, trims the line and
    ''' advances the column. The line is ByRef, so the trim reaches ReadInputData.
    ''' </summary>
    Private Sub VerCurrNumericDat(ByRef strArrCurrLineNumeric_Vcd As String,
                                  ByVal blnIsReadFirstDecimal_Vcd As Boolean,
                                  ByVal blnIsRowContainsNumber_Vcd As Boolean,
                                  ByRef blnIsReadFirstDigit_Vcd As Boolean,
                                 ByRef blnIsDataRowCompleted_Vcd As Boolean,
                                 ByRef intDigitIndex_Vcd As Integer,
                                 ByRef intDecimalIndex_Vcd As Integer,
                                 ByRef intAlgebraicSignIndex_Vcd As Integer,
                                 ByRef dblTotalHeadLateralInlet_Inp_Vcd As Double,
                                 ByRef dblSetPressureHeadPRV_Inp_Vcd As Double,
                                 ByRef dblMinPreHeadMarginPRV_Inp_Vcd As Double,
                                 ByRef dblMaxPressureHeadPRV_Inp_Vcd As Double,
                                 ByRef dblWatTemperature_Inp_Vcd As Double,
                                 ByRef dblLateralLength_Inp_Vcd As Double,
                                 ByRef dblLateralDiameter_Inp_Vcd As Double,
                                 ByRef dblSpanLength_Inp_Vcd As Double,
                                 ByRef dblSpanAlt_Inp_Vcd As Double,
                                 ByRef dblSuppTowrHeight_Inp_Vcd As Double,
                                 ByRef dblAvDrptublength_Inp_Vcd As Double,
                                 ByRef dblEmitrAbgrClearance_Inp_Vcd As Double,
                                 ByRef intNumberOfSpans_Inp_Vcd As Integer,
                                 ByRef intNumberOfLinks_Inp_Vcd As Integer,
                                 ByRef intNumberOfNodes_Inp_Vcd As Integer,
                                 ByRef intNumberOfLatPipeSegments_Inp_Vcd As Integer,
                                 ByRef intNumberOfEmittersOnLat_Inp_Vcd As Integer,
                                 ByVal intLatPipeSegmentAccum_Vcd As Integer,
                                 ByVal intEmittersOnLatAccum_Vcd As Integer,
                                 ByVal dblTabularDataArray_Inp_Vcd As Double(,)) ' This routine is called from SubRoutine ReadInputData 

        ' Cleared so that the next scan has to find a digit again.
        blnIsReadFirstDigit_Vcd = False ' It is here the flags value are first seen as False.

        If blnIsInpDatError_InpDat = False Then

            ' A tabular row that runs out after, say, 10 values gives error 3 here.
            If intRowIndex_InpDat > intNumberOfNonTabularDataRows_InpDat + intNumberOfNonDataRows_InpDat AndAlso
                       intColumnIndex_InpDat < intLastColumnIndexInDataTable_InpDat Then
                ' Tests if the data entry of a tabular data requiring field data has no entry
                ' Normally it should have and if blank => reject the input and send back a message to the user re required action
                Dim blnIsDataReadingDataNowComplete_Vcd As Boolean = True
                blnIsDataReadingDataNowComplete_Vcd = blnIsDataReadingDataRowNowComplete(strArrCurrLineNumeric_Vcd, intCharIndex_InpDat)
                If blnIsDataReadingDataNowComplete_Vcd = True Then
                    intInpDataErrIndex_InpDat = 3
                    InpDatErrFuncsAccess(dblTotalHeadLateralInlet_Inp_Vcd, dblSetPressureHeadPRV_Inp_Vcd, dblMinPreHeadMarginPRV_Inp_Vcd, dblMaxPressureHeadPRV_Inp_Vcd,
                             dblWatTemperature_Inp_Vcd, dblLateralLength_Inp_Vcd, intNumberOfLatPipeSegments_Inp_Vcd,
                             intNumberOfEmittersOnLat_Inp_Vcd, intNumberOfLinks_Inp_Vcd, intNumberOfNodes_Inp_Vcd,
                             intLatPipeSegmentAccum_Vcd, intEmittersOnLatAccum_Vcd, dblTabularDataArray_Inp_Vcd)
                End If

            ElseIf (intRowIndex_InpDat > intNumberOfNonTabularDataRows_InpDat + intNumberOfNonDataRows_InpDat AndAlso
                        intColumnIndex_InpDat = intLastColumnIndexInDataTable_InpDat) OrElse
                        intRowIndex_InpDat <= intNumberOfNonTabularDataRows_InpDat + intNumberOfFirstNonDataRows_InpDat Then

                ' Reached for every non-tabular value and for column 23 of a tabular row. Text
                ' after them is error 4, for example two values on a non-tabular line or a 25th
                ' value on a tabular line.
                If blnIsDataReadingDataRowNowComplete(strArrCurrLineNumeric_Vcd, intCharIndex_InpDat) = False Then
                    intInpDataErrIndex_InpDat = 4
                    InpDatErrFuncsAccess(dblTotalHeadLateralInlet_Inp_Vcd, dblSetPressureHeadPRV_Inp_Vcd, dblMinPreHeadMarginPRV_Inp_Vcd, dblMaxPressureHeadPRV_Inp_Vcd,
                            dblWatTemperature_Inp_Vcd, dblLateralLength_Inp_Vcd, intNumberOfLatPipeSegments_Inp_Vcd,
                           intNumberOfEmittersOnLat_Inp_Vcd, intNumberOfLinks_Inp_Vcd, intNumberOfNodes_Inp_Vcd,
                           intLatPipeSegmentAccum_Vcd, intEmittersOnLatAccum_Vcd, dblTabularDataArray_Inp_Vcd)
                Else
                    blnIsDataRowCompleted_Vcd = True

                End If
            End If

            If blnIsInpDatError_InpDat = False Then
                Dim dblCurrentDigitsString_Vcd As Double
                ' TryParse uses the current culture, which frmMain_Load sets to the invariant one.
                ' When the text does not parse, the result is 0, and that 0 is what the range
                ' check sees.
                Double.TryParse(strDigitString_InpDat, dblCurrentDigitsString_Vcd)
                If blnIsVarInt_InpDat = True Then

                    ' Integer fields reach here without a decimal point, so comparing the Double
                    ' against the integer bounds is exact.
                    If dblCurrentDigitsString_Vcd < intMinValInt_InpDat OrElse
                                  dblCurrentDigitsString_Vcd > intMaxValInt_InpDat Then
                        intInpDataErrIndex_InpDat = 5
                        InpDatErrFuncsAccess(dblTotalHeadLateralInlet_Inp_Vcd, dblSetPressureHeadPRV_Inp_Vcd, dblMinPreHeadMarginPRV_Inp_Vcd, dblMaxPressureHeadPRV_Inp_Vcd,
                               dblWatTemperature_Inp_Vcd, dblLateralLength_Inp_Vcd, intNumberOfLatPipeSegments_Inp_Vcd,
                                intNumberOfEmittersOnLat_Inp_Vcd, intNumberOfLinks_Inp_Vcd, intNumberOfNodes_Inp_Vcd,
                                intLatPipeSegmentAccum_Vcd, intEmittersOnLatAccum_Vcd, dblTabularDataArray_Inp_Vcd)

                    End If
                ElseIf blnIsVarInt_InpDat = False Then
                    ' Execute bounds testing re range variables of type double 
                    If dblCurrentDigitsString_Vcd < dblMinValDoub_InpDat OrElse
                                  dblCurrentDigitsString_Vcd > dblMaxValDoub_InpDat Then ' Then executes an error routine
                        intInpDataErrIndex_InpDat = 5
                        InpDatErrFuncsAccess(dblTotalHeadLateralInlet_Inp_Vcd, dblSetPressureHeadPRV_Inp_Vcd, dblMinPreHeadMarginPRV_Inp_Vcd, dblMaxPressureHeadPRV_Inp_Vcd,
                        dblWatTemperature_Inp_Vcd, dblLateralLength_Inp_Vcd, intNumberOfLatPipeSegments_Inp_Vcd,
                        intNumberOfEmittersOnLat_Inp_Vcd, intNumberOfLinks_Inp_Vcd, intNumberOfNodes_Inp_Vcd, intLatPipeSegmentAccum_Vcd, intEmittersOnLatAccum_Vcd, dblTabularDataArray_Inp_Vcd)

                    End If
                End If
            End If
            If blnIsInpDatError_InpDat = False Then
                ' These zeros are what the next CharBasedDataValidation call starts from, since it
                ' takes the counts ByVal.
                intDigitIndex_Vcd = 0 'This line command reset the digits hits counter and first digit indicator
                intDecimalIndex_Vcd = 0 'Similar command for decimal indicator
                intAlgebraicSignIndex_Vcd = 0
                blnIsRangeCheckingOrVarAssignment_Inpdat = False
                ' Store mode, because blnIsRangeCheckingOrVarAssignment_Inpdat was set False just
                ' above.
                GetVarRangeTypeOrAssignValue(dblTotalHeadLateralInlet_Inp_Vcd, dblSetPressureHeadPRV_Inp_Vcd, dblMinPreHeadMarginPRV_Inp_Vcd, dblMaxPressureHeadPRV_Inp_Vcd, dblWatTemperature_Inp_Vcd, dblLateralLength_Inp_Vcd, dblLateralDiameter_Inp_Vcd, dblSpanLength_Inp_Vcd,
                            dblSpanAlt_Inp_Vcd, dblSuppTowrHeight_Inp_Vcd, dblAvDrptublength_Inp_Vcd, dblEmitrAbgrClearance_Inp_Vcd, intNumberOfSpans_Inp_Vcd, intNumberOfLinks_Inp_Vcd, intNumberOfNodes_Inp_Vcd, intNumberOfLatPipeSegments_Inp_Vcd, intNumberOfEmittersOnLat_Inp_Vcd, intEmittersOnLatAccum_Vcd, intLatPipeSegmentAccum_Vcd,
                            blnIsReadFirstDecimal_Vcd, blnIsRowContainsNumber_Vcd, dblTabularDataArray_Inp_Vcd) ' This command assigns the number in the datastring
                If blnIsInpDatError_InpDat = False Then
                    If intNumberOfNonTabularDataRows_InpDat + intNumberOfNonDataRows_InpDat < intRowIndex_InpDat AndAlso intCharIndex_InpDat < strArrCurrLineNumeric_Vcd.Length Then
                        ' Cuts the stored value and the space after it. "12 7.5 3" with the index
                        ' on the space at 2 becomes "7.5 3". Non-tabular rows are not cut, since
                        ' they hold a single value.
                        strArrCurrLineNumeric_Vcd = strArrCurrLineNumeric_Vcd.Substring(intCharIndex_InpDat + 1) ' This block trims the input data line for digits that [at when scanned]
                    End If         ' e.g. - only have tab lines of data and no other type of input text contained in input data line.
                    ' Such non-text tab data lines seem to be the only excusive input data we receive from Excel or txt Datafiles !
                    intColumnIndex_InpDat += 1
                    ' Cleared only once the value is stored. On every error path the text stays
                    ' for the report.
                    strDigitString_InpDat = String.Empty
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Non-tabular rows go to GetVarRangeTypeNonTabularData by var index; tabular rows go to
    ''' GetVarRangeTypeTabularData by var and column. Caption rows match neither branch.
    ''' </summary>
    Private Sub GetVarRangeTypeOrAssignValue(ByRef dblTotalHeadLateralInlet_Inp_Vrta As Double,
                                             ByRef dblSetPressureHeadPRV_Inp_Vrta As Double,
                                             ByRef dblMinPreHeadMarginPRV_Inp_Vrta As Double,
                                             ByRef dblMaxPressureHeadPRV_Inp_Vrta As Double,
                                             ByRef dblWatTemperature_Inp_Vrta As Double,
                                             ByRef dblLateralLength_Inp_Vrta As Double,
                                             ByRef dblLateralDiameter_Inp_Vrta As Double,
                                             ByRef dblSpanLength_Inp_Vrta As Double,
                                             ByRef dblSpanAlt_Inp_Vrta As Double,
                                             ByRef dblSuppTowrHeight_Inp_Vrta As Double,
                                             ByRef dblAvDrptublength_Inp_Vrta As Double,
                                             ByRef dblEmitrAbgrClearance_Inp_Vrta As Double,
                                             ByRef intNumberOfSpans_Inp_Vrta As Integer,
                                             ByRef intNumberOfLinks_Inp_Vrta As Integer,
                                             ByRef intNumberOfNodes_Inp_Vrta As Integer,
                                             ByRef intNumberOfLatPipeSegments_Inp_Vrta As Integer,
                                             ByRef intNumberOfEmittersOnLat_Inp_Vrta As Integer,
                                             ByVal intEmittersOnLatAccum_Vrta As Integer,
                                             ByVal intLatPipeSegmentAccum_Vrta As Integer,
                                             ByVal blnIsReadFirstDecimal_Vrta As Boolean,
                                                ByVal blnIsRowContainsNumber_Vrta As Boolean,
                                             ByVal dblTabularDataArray_Inp_Vrta As Double(,))

        If intRowIndex_InpDat <= intNumberOfNonTabularDataRows_InpDat + intNumberOfFirstNonDataRows_InpDat Then
            ' These are the non-tab type of input Data: i.e. pertinent question posed is, what is the range or legal value of given NON-TAB input data

            InpDatVal.GetVarRangeTypeNonTabularData(intVarIndex_InpDat, strDigitString_InpDat, blnIsRangeCheckingOrVarAssignment_Inpdat,
                                        dblMinValDoub_InpDat, dblMaxValDoub_InpDat, intMinValInt_InpDat, intMaxValInt_InpDat,
                                         blnIsVarInt_InpDat, dblTotalHeadLateralInlet_Inp_Vrta, dblSetPressureHeadPRV_Inp_Vrta, dblMinPreHeadMarginPRV_Inp_Vrta, dblMaxPressureHeadPRV_Inp_Vrta, dblWatTemperature_Inp_Vrta,
                                        dblLateralLength_Inp_Vrta, dblLateralDiameter_Inp_Vrta, dblSpanLength_Inp_Vrta, dblSpanAlt_Inp_Vrta, dblSuppTowrHeight_Inp_Vrta, dblAvDrptublength_Inp_Vrta,
                                        dblEmitrAbgrClearance_Inp_Vrta, intNumberOfSpans_Inp_Vrta, intNumberOfLinks_Inp_Vrta,
                                        intNumberOfNodes_Inp_Vrta, intNumberOfLatPipeSegments_Inp_Vrta,
                                        intNumberOfEmittersOnLat_Inp_Vrta, strSystemConfigOption_InpPub)
        Else

            If intNumberOfNonTabularDataRows_InpDat + intNumberOfNonDataRows_InpDat < intRowIndex_InpDat Then
                ' A Tabular data input line is read and evaluated
                InpDatVal.GetVarRangeTypeTabularData(intVarIndex_InpDat, intColumnIndex_InpDat,
                                                     blnIsRangeCheckingOrVarAssignment_Inpdat, strDigitString_InpDat, dblTabularDataArray_Inp_Vrta,
                                                     intMinValInt_InpDat, intMaxValInt_InpDat, dblMinValDoub_InpDat, dblMaxValDoub_InpDat, blnIsVarInt_InpDat)

                ' In store mode each tabular value is tested as soon as it is stored. In lookup
                ' mode there is nothing stored to test yet.
                If blnIsRangeCheckingOrVarAssignment_Inpdat = False Then
                    InpDataConsistencyTestFunction(dblTotalHeadLateralInlet_Inp_Vrta, dblSetPressureHeadPRV_Inp_Vrta, dblMinPreHeadMarginPRV_Inp_Vrta, dblMaxPressureHeadPRV_Inp_Vrta,
                                             dblWatTemperature_Inp_Vrta, dblLateralLength_Inp_Vrta, intNumberOfLatPipeSegments_Inp_Vrta,
                                             intNumberOfEmittersOnLat_Inp_Vrta, intNumberOfLinks_Inp_Vrta, intNumberOfNodes_Inp_Vrta,
                                             intLatPipeSegmentAccum_Vrta, intEmittersOnLatAccum_Vrta, blnIsReadFirstDecimal_Vrta,
                                             blnIsRowContainsNumber_Vrta, dblTabularDataArray_Inp_Vrta)

                End If

            End If
        End If

    End Sub
    ''' <summary>
    ''' Runs after each non-tabular row is stored, so the test tied to a row sees that row's value
    ''' and those of earlier rows, never later ones. Row numbers here are file lines: row 7 is var
    ''' 4. Rows 18 to 20 are vars 15 to 17 in Droptube-Prv-Emitter, and rows 15 to 17 are vars 12 to
    ''' 14 in Droptube-Emitter.
    ''' </summary>
    Private Sub NonTabInpDatConsistencyEval(ByVal dblTotalHeadLateralInlet_Inp_Ide As Double,
                                            ByVal dblSetPressureHeadPRV_Inp_Ide As Double,
                                            ByVal dblMinPreHeadMarginPRV_Inp_Ide As Double,
                                            ByVal dblMaxPressureHeadPRV_Inp_Ide As Double,
                                            ByVal dblWatTemperature_Inp_Ide As Double,
                                            ByRef dblLateralLength_Inp_Ide As Double,
                                            ByVal intNumberOfLatPipeSegments_Inp_Ide As Integer,
                                            ByVal intNumberOfEmittersOnLat_Inp_Ide As Integer,
                                            ByVal intNumberOfLinks_Inp_Ide As Integer,
                                            ByVal intNumberOfNodes_Inp_Ide As Integer,
                                            ByVal intLatPipeSegmentAccum_Ide As Integer,
                                            ByVal intEmittersOnLatAccum_Ide As Integer,
                                            ByVal dblTabularDataArray_Inp_Ide As Double(,))

        Dim blnIsInpDatError_Ide As Boolean ' Determines if an input data error occurred, e.g. inconsistent data and must be ether logged an repaired,
        ' or defaulted to @ given value and logged.

        If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" AndAlso intRowIndex_InpDat = 7 Then
            ' Variable ... MaxPressureHeadPRV....
            If dblMaxPressureHeadPRV_Inp_Ide <= dblSetPressureHeadPRV_Inp_Ide Then
                ' A maximum equal to the set value fails as well (error 47). A maximum equal to
                ' the margin fails below (error 48).
                intInpDataErrIndex_InpDat = 47
                blnIsInpDatError_Ide = True
            End If
            If blnIsInpDatError_Ide = False AndAlso dblMaxPressureHeadPRV_Inp_Ide <= dblMinPreHeadMarginPRV_Inp_Ide Then
                intInpDataErrIndex_InpDat = 48
                blnIsInpDatError_Ide = True

            End If
        End If
        If blnIsInpDatError_Ide = False Then
            If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" AndAlso intRowIndex_InpDat = 18 Then
                ' Variable number of nodes
                If intNumberOfNodes_Inp_Ide <> intNumberOfLinks_Inp_Ide + 1 Then
                    ' Nodes must be links plus 1: 20 links need 21 nodes.
                    intInpDataErrIndex_InpDat = 49
                    blnIsInpDatError_Ide = True
                End If

            ElseIf (strSystemConfigOption_InpPub = "Droptube-Emitter" OrElse strSystemConfigOption_InpPub = "Emitter-On-Lateral") AndAlso intRowIndex_InpDat = 15 Then

                If intNumberOfNodes_Inp_Ide <> intNumberOfLinks_Inp_Ide + 1 Then
                    intInpDataErrIndex_InpDat = 49
                    blnIsInpDatError_Ide = True
                End If
            End If
        End If
        If blnIsInpDatError_Ide = False Then
            If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" AndAlso intRowIndex_InpDat = 19 Then
                ' Variable number of lateral pipe segments
                If intNumberOfLatPipeSegments_Inp_Ide <> intNumberOfLinks_Inp_Ide * 0.5 Then
                    ' Segments must be exactly half the links: 20 links need 10. An odd link count
                    ' such as 21 gives 10.5 and can never match.
                    intInpDataErrIndex_InpDat = 51
                    blnIsInpDatError_Ide = True
                End If

            ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" AndAlso intRowIndex_InpDat = 16 OrElse strSystemConfigOption_InpPub = "Emitter-On-Lateral" AndAlso intRowIndex_InpDat = 14 Then

                If intNumberOfLatPipeSegments_Inp_Ide <> intNumberOfLinks_Inp_Ide * 0.5 Then
                    intInpDataErrIndex_InpDat = 51
                    blnIsInpDatError_Ide = True
                End If
            End If
        End If
        If blnIsInpDatError_Ide = False Then
            If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" AndAlso intRowIndex_InpDat = 20 Then
                ' Variable number of emitters on the lateral

                If intNumberOfEmittersOnLat_Inp_Ide > intNumberOfLatPipeSegments_Inp_Ide Then
                    ' Emitters may equal the segment count but not exceed it.
                    intInpDataErrIndex_InpDat = 50
                    blnIsInpDatError_Ide = True
                End If

            ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" AndAlso intRowIndex_InpDat = 17 OrElse strSystemConfigOption_InpPub = "Emitter-On-Lateral" AndAlso intRowIndex_InpDat = 15 Then

                If intNumberOfEmittersOnLat_Inp_Ide > intNumberOfLatPipeSegments_Inp_Ide Then
                    intInpDataErrIndex_InpDat = 50
                    blnIsInpDatError_Ide = True
                End If
            End If
        End If

        If blnIsInpDatError_Ide = True Then
            InpDatErrFuncsAccess(dblTotalHeadLateralInlet_Inp_Ide, dblSetPressureHeadPRV_Inp_Ide, dblMinPreHeadMarginPRV_Inp_Ide, dblMaxPressureHeadPRV_Inp_Ide,
              dblWatTemperature_Inp_Ide, dblLateralLength_Inp_Ide, intNumberOfLatPipeSegments_Inp_Ide,
                                intNumberOfEmittersOnLat_Inp_Ide, intNumberOfLinks_Inp_Ide,
                                intNumberOfNodes_Inp_Ide, intLatPipeSegmentAccum_Ide, intEmittersOnLatAccum_Ide, dblTabularDataArray_Inp_Ide)
        End If
    End Sub

    Private Sub InpDataConsistencyTestFunction(ByVal dblTotalHeadLateralInlet_Inp_Idct As Double,
                                               ByVal dblSetPressureHeadPRV_Inp_Idct As Double,
                                               ByVal dblMinPreHeadMarginPRV_Inp_Idct As Double,
                                               ByVal dblMaxPressureHeadPRV_Inp_Idct As Double,
                                               ByVal dblWatTemperature_Inp_Idct As Double,
                                               ByVal dblLateralLength_Inp_Idct As Double,
                                               ByVal intNumberOfLatPipeSegments_Inp_Idct As Integer,
                                               ByVal intNumberOfEmittersOnLat_Inp_Idct As Integer,
                                               ByVal intNumberOfLinks_Inp_Idct As Integer,
                                               ByVal intNumberOfNodes_Inp_Idct As Integer,
                                               ByVal intLatPipeSegmentAccum_Idct As Integer,
                                               ByVal intEmittersOnLatAccum_Idct As Integer,
                                               ByVal blnIsReadFirstDecimal_Idct As Boolean,
                                               ByVal blnIsRowContainsNumber_Idct As Boolean,
                                               ByVal dblTabularDataArray_Inp_Idct As Double(,))


        ' These function test direction is top - down for the specific input data code lines ... From the top and down to the bottom

        Dim blnIsInpDatErrAlgorithmInvoke_Idct As Boolean
        ' Stays 0 for columns 3 and 8 through 12, which match no case below and get no per-value
        ' test.
        Dim intInpDatConstColInd_Idct As Integer

        ' Per-value tests read cells to the left in the same row or in earlier rows. Those are
        ' already stored, because values are stored left to right, row by row.
        If intRowIndex_InpDat <= intNumberOfRowsInDataTable_InpDat AndAlso
            blnIsRowContainsNumber_Idct = True AndAlso blnIsReadFirstDecimal_Idct = False Then

            Select Case intColumnIndex_InpDat
                Case 0, 1
                    intInpDatConstColInd_Idct = 1
                Case 2
                    'Pipe in series  ,
                    intInpDatConstColInd_Idct = 2
                Case 4, 5
                    intInpDatConstColInd_Idct = 3
                Case 6, 7
                    intInpDatConstColInd_Idct = 4
            End Select
            ' The following command is dependent on the array data not having been reordered 
            If intColumnIndex_InpDat = 13 OrElse intColumnIndex_InpDat = 14 Then
                intInpDatConstColInd_Idct = 5
            End If

            '9 Dec 2019 
            If intColumnIndex_InpDat >= 15 AndAlso intColumnIndex_InpDat <= intLastColumnIndexInDataTable_InpDat Then
                intInpDatConstColInd_Idct = 6
            End If

            Select Case intInpDatConstColInd_Idct
                ' Column 0 of row 1 must be 1 (error 6). Column 1 must be column 0 plus 1 on row 1
                ' and on even rows (error 7), and plus 2 on odd rows after the first (error 8).
                ' Example: row 3 with column 0 = 5 needs column 1 = 7.
                Case 1
                    'Links and Valve seq #
                    If intVarIndex_InpDat = 1 AndAlso intColumnIndex_InpDat = 0 AndAlso
                       Math.Abs(dblTabularDataArray_Inp_Idct(intVarIndex_InpDat, intColumnIndex_InpDat) - 1) > 0.0000000001 Then
                        ' If the first link # doesn't = 1 then send an error message!
                        intInpDataErrIndex_InpDat = 6
                        blnIsInpDatErrAlgorithmInvoke_Idct = True
                    End If
                    If intColumnIndex_InpDat = 1 Then
                        If intVarIndex_InpDat = 1 OrElse intVarIndex_InpDat Mod 2 = 0 Then
                            If Math.Abs(dblTabularDataArray_Inp_Idct(intVarIndex_InpDat, intColumnIndex_InpDat) -
                                      dblTabularDataArray_Inp_Idct(intVarIndex_InpDat, intColumnIndex_InpDat - 1) - 1) >
                                                                                                        0.0000000001 Then
                                intInpDataErrIndex_InpDat = 7
                                blnIsInpDatErrAlgorithmInvoke_Idct = True
                            End If
                        ElseIf intVarIndex_InpDat Mod 2 = 1 AndAlso Math.Abs(dblTabularDataArray_Inp_Idct(intVarIndex_InpDat, intColumnIndex_InpDat) -
                              dblTabularDataArray_Inp_Idct(intVarIndex_InpDat, intColumnIndex_InpDat - 1) - 2) > 0.0000000001 Then
                            intInpDataErrIndex_InpDat = 8
                            blnIsInpDatErrAlgorithmInvoke_Idct = True
                        End If
                    End If
                ' Column 2 counts up by exactly 1 per row: 1 on row 1 (error 9), then the previous
                ' row's value plus 1 (error 10).
                Case 2 'Start Link, End Link
                    If intVarIndex_InpDat = 1 Then
                        If Math.Abs(dblTabularDataArray_Inp_Idct(intVarIndex_InpDat, intColumnIndex_InpDat) - 1) > 0.0000000001 Then
                            intInpDataErrIndex_InpDat = 9
                            blnIsInpDatErrAlgorithmInvoke_Idct = True
                        End If
                    ElseIf intVarIndex_InpDat > 1 AndAlso Math.Abs(dblTabularDataArray_Inp_Idct(intVarIndex_InpDat,
                                intColumnIndex_InpDat) - dblTabularDataArray_Inp_Idct(intVarIndex_InpDat - 1, intColumnIndex_InpDat) - 1) >
                                                                                                           0.0000000001 Then
                        intInpDataErrIndex_InpDat = 10
                        blnIsInpDatErrAlgorithmInvoke_Idct = True

                    End If

                ' Column 4 of row 1 may not exceed 0.0000000001 (error 11). Column 5 of every row
                ' must equal column 3 plus column 4 (error 12). Columns 3 and 4 of 12.5 and 37.5
                ' need column 5 = 50.
                Case 3
                    ' Test if first : X Start m correct :  = 0 , can re evaluated but not need to test?
                    If intVarIndex_InpDat = 1 AndAlso intColumnIndex_InpDat = 4 Then
                        If dblTabularDataArray_Inp_Idct(intVarIndex_InpDat, intColumnIndex_InpDat) > 0.0000000001 Then
                            intInpDataErrIndex_InpDat = 11
                            blnIsInpDatErrAlgorithmInvoke_Idct = True


                        End If
                    End If

                    If blnIsInpDatErrAlgorithmInvoke_Idct = False AndAlso intColumnIndex_InpDat = 5 Then

                        If Math.Abs(dblTabularDataArray_Inp_Idct(intVarIndex_InpDat, intColumnIndex_InpDat) - (dblTabularDataArray_Inp_Idct(intVarIndex_InpDat,
                        intColumnIndex_InpDat - 1) + dblTabularDataArray_Inp_Idct(intVarIndex_InpDat, intColumnIndex_InpDat - 2))) >
                                                                                                                  0.0000000001 Then
                            intInpDataErrIndex_InpDat = 12
                            blnIsInpDatErrAlgorithmInvoke_Idct = True

                        End If
                    End If


                ' Column 6 on an odd row after the first must equal column 6 of the row before
                ' (error 13). When column 7 arrives on an even row, column 6 of that row is
                ' compared with column 7 of the row before (error 14). If row 3 has column 7 =
                ' 4.2, row 4 needs column 6 = 4.2.
                Case 4

                    'Test Side flow requirements re pipe in series
                    If intColumnIndex_InpDat = 6 AndAlso intVarIndex_InpDat > 1 AndAlso intVarIndex_InpDat Mod 2 = 1 AndAlso
                                       Math.Abs(dblTabularDataArray_Inp_Idct(intVarIndex_InpDat, intColumnIndex_InpDat) - dblTabularDataArray_Inp_Idct(intVarIndex_InpDat - 1, intColumnIndex_InpDat)) > 0.0000000001 Then
                        intInpDataErrIndex_InpDat = 13
                        blnIsInpDatErrAlgorithmInvoke_Idct = True
                    End If

                    If intColumnIndex_InpDat = 7 AndAlso intVarIndex_InpDat Mod 2 = 0 AndAlso
                        Math.Abs(dblTabularDataArray_Inp_Idct(intVarIndex_InpDat, intColumnIndex_InpDat - 1) - dblTabularDataArray_Inp_Idct(intVarIndex_InpDat - 1, intColumnIndex_InpDat)) > 0.0000000001 Then
                        intInpDataErrIndex_InpDat = 14
                        blnIsInpDatErrAlgorithmInvoke_Idct = True

                    End If


                Case 5
                    'Test Spear or Cof of Contraction v sk loss direction or Orifice Eqn Cof Contraction
                    InpDataConsistencySprCofTestFunction(blnIsInpDatErrAlgorithmInvoke_Idct, dblTabularDataArray_Inp_Idct)


                Case 6  ' 9 Dec 2019 
                    InpDataConsitencyLhlTestFunction(blnIsInpDatErrAlgorithmInvoke_Idct, dblTabularDataArray_Inp_Idct)
            End Select

        ElseIf intNumberOfRowsInDataTable_InpDat <= intRowIndex_InpDat OrElse
            blnIsRowContainsNumber_Idct = False OrElse blnIsReadFirstDecimal_Idct = True Then

            ' Besides a value-start error, this branch is reached once after the row loop, with
            ' intRowIndex_InpDat one past the last data row.
            If blnIsRowContainsNumber_Idct = False Then
                intInpDataErrIndex_InpDat = 41
                blnIsInpDatErrAlgorithmInvoke_Idct = True
            End If
            If blnIsInpDatErrAlgorithmInvoke_Idct = False Then
                ' A value that begins with '.', such as ".5", ends here as error 42; it has to be
                ' written "0.5".
                If blnIsReadFirstDecimal_Idct = True Then
                    intInpDataErrIndex_InpDat = 42
                    blnIsInpDatErrAlgorithmInvoke_Idct = True
                End If
            End If

            ' Last if -, then - statements Tests Last Input Data row entries Against an accumulated # of Variables
            If intRowIndex_InpDat > intNumberOfRowsInDataTable_InpDat Then

                ' These totals tests run on the closing call alone, when the row index is past the
                ' last data row.
                If intNumberOfLatPipeSegments_Inp_Idct <> intLatPipeSegmentAccum_Idct Then
                    ' Logs error if actual Lat Pipe Segments differ from what is input in Excel and read into app, here it's tested
                    intInpDataErrIndex_InpDat = 43
                    blnIsInpDatErrAlgorithmInvoke_Idct = True

                End If
                If blnIsInpDatErrAlgorithmInvoke_Idct = False AndAlso intNumberOfEmittersOnLat_Inp_Idct <> intEmittersOnLatAccum_Idct Then
                    ' Logs error if actual # Emitters differ from what is input in Excel and read into app, here it's tested
                    intInpDataErrIndex_InpDat = 44
                    blnIsInpDatErrAlgorithmInvoke_Idct = True

                End If

                ' Example: 20 tabular rows need 20 declared links and 21 declared nodes (error 46
                ' below).
                If blnIsInpDatErrAlgorithmInvoke_Idct = False AndAlso intNumberOfLinks_Inp_Idct <> intVarIndex_InpDat Then
                    ' Logs error if actual # Links differ from what is input in Excel and read into app, here it's tested
                    intInpDataErrIndex_InpDat = 45
                    blnIsInpDatErrAlgorithmInvoke_Idct = True

                End If

                If blnIsInpDatErrAlgorithmInvoke_Idct = False AndAlso intNumberOfNodes_Inp_Idct <> intVarIndex_InpDat + 1 Then

                    ' Logs error if actual # Nodes differ from what is input in Excel and read into app, here it's tested
                    intInpDataErrIndex_InpDat = 46
                    blnIsInpDatErrAlgorithmInvoke_Idct = True
                End If

                ' Declared lateral length against column 5 of the row numbered by the declared
                ' link count. The link count has just been required to equal the last var index
                ' (error 45), so that row is the last tabular row. With a tolerance of 0.1, a
                ' length of 400 accepts 399.95 but not 400.2.
                If blnIsInpDatErrAlgorithmInvoke_Idct = False AndAlso Math.Abs(dblLateralLength_Inp_Idct - dblTabularDataArray_Inp_Idct(intNumberOfLinks_Inp_Idct, 5)) > 0.1 Then
                    intInpDataErrIndex_InpDat = 54 ' Latpipe length read in against the end position of the last link read in
                    blnIsInpDatErrAlgorithmInvoke_Idct = True
                End If


            End If
        End If

        If blnIsInpDatErrAlgorithmInvoke_Idct = True Then
            InpDatErrFuncsAccess(dblTotalHeadLateralInlet_Inp_Idct, dblSetPressureHeadPRV_Inp_Idct, dblMinPreHeadMarginPRV_Inp_Idct, dblMaxPressureHeadPRV_Inp_Idct,
              dblWatTemperature_Inp_Idct, dblLateralLength_Inp_Idct, intNumberOfLatPipeSegments_Inp_Idct,
                           intNumberOfEmittersOnLat_Inp_Idct,
                           intNumberOfLinks_Inp_Idct, intNumberOfNodes_Inp_Idct, intLatPipeSegmentAccum_Idct, intEmittersOnLatAccum_Idct, dblTabularDataArray_Inp_Idct)
        End If
    End Sub
    ''' <summary>
    ''' Acts on even rows alone, and only at the moment column 13 or 14 is stored. The cells it
    ''' reads lie to the left in the same row.
    ''' </summary>
    Private Sub InpDataConsistencySprCofTestFunction(ByRef blnIsErrorMessage_Idst As Boolean,
                                              ByVal dblTabularDataArray_Inp_Idst As Double(,))

        'For Spear Cof tests - start first
        If intVarIndex_InpDat Mod 2 = 0 Then 'TypeOfContraction variable from col. ind 13.  If data available
            ' then data should reside in the spear folwo v contraction cofc

            If intColumnIndex_InpDat = 13 Then

                ' For droptube layouts, a positive column 13 on an even row requires all of the
                ' following:
                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" OrElse strSystemConfigOption_InpPub = "Droptube-Emitter" Then
                    ' If the contraction loss option = spears, then the following interprets the input data
                    'And runs a control test on it

                    If dblTabularDataArray_Inp_Idst(intVarIndex_InpDat, intColumnIndex_InpDat) > 0.0000000001 Then
                        'If Type Of Contraction, col. ind. 13 , Is given as "spears"
                        If blnIsErrorMessage_Idst = False AndAlso dblTabularDataArray_Inp_Idst(intVarIndex_InpDat, intColumnIndex_InpDat - 3) <= 0.0000000001 Then
                            intInpDataErrIndex_InpDat = 15
                            blnIsErrorMessage_Idst = True

                        End If
                        'Test if velocity >0 = col. ind. 11 for a given highspot 
                        If blnIsErrorMessage_Idst = False AndAlso dblTabularDataArray_Inp_Idst(intVarIndex_InpDat, intColumnIndex_InpDat - 2) <= 0.0000000001 Then
                            intInpDataErrIndex_InpDat = 16
                            blnIsErrorMessage_Idst = True

                        End If
                        'Test if correct parameter = col. ind. 12 for a given highspot
                        If blnIsErrorMessage_Idst = False AndAlso dblTabularDataArray_Inp_Idst(intVarIndex_InpDat, intColumnIndex_InpDat - 1) <= 0.0000000001 Then
                            intInpDataErrIndex_InpDat = 17
                            blnIsErrorMessage_Idst = True
                        End If
                        If blnIsErrorMessage_Idst = False AndAlso (dblTabularDataArray_Inp_Idst(intVarIndex_InpDat, intColumnIndex_InpDat - 7) <= dblTabularDataArray_Inp_Idst(intVarIndex_InpDat, intColumnIndex_InpDat - 6)) Then
                            'Test  U/s node > D/s Node, else flow will not work there.   Col Ind 13 minus 7  has to > Col Ind 13 minus 6
                            intInpDataErrIndex_InpDat = 18
                            blnIsErrorMessage_Idst = True
                        ElseIf blnIsErrorMessage_Idst = False AndAlso Math.Abs(dblTabularDataArray_Inp_Idst(intVarIndex_InpDat, intColumnIndex_InpDat - 3) - (dblTabularDataArray_Inp_Idst(intVarIndex_InpDat, intColumnIndex_InpDat - 7) - dblTabularDataArray_Inp_Idst(intVarIndex_InpDat, intColumnIndex_InpDat - 6))) > 0.0001 Then
                            'Test Tot Pressure Head = velocity head plus the vertical node elevation from some datum point
                            'Could be used to calculate one Of the three node Types OrElse Total Pressure Head
                            intInpDataErrIndex_InpDat = 19
                            blnIsErrorMessage_Idst = True

                        End If
                    End If
                End If

                ' In the following, the Is OrElse statement implements an "emitter on lateral" params key    
                ' where flow contraction loss OrElse pId User loss occurs

                If strSystemConfigOption_InpPub = "Emitter-On-Lateral" OrElse dblTabularDataArray_Inp_Idst(intVarIndex_InpDat, intColumnIndex_InpDat) <= 0.0000000001 Then
                    ' If col Ind 13 = "0"  this resets the cell contents of the related Cannot be edited data cells The editing
                    ' should happen during the initial reading of the write of the Datasets during read-write process.
                    ' Then new data here Is unneeded And data consistency/data definition reasons should apply.

                    'If data doesn't exist in the U/S and D/s node columns - col. ind. 6 OrElse 7 - then data doesn't exist for
                    'a given highspot.
                    If blnIsErrorMessage_Idst = False AndAlso Math.Abs(dblTabularDataArray_Inp_Idst(intVarIndex_InpDat, intColumnIndex_InpDat - 7) - dblTabularDataArray_Inp_Idst(intVarIndex_InpDat, intColumnIndex_InpDat - 6)) > 0.0000000001 Then
                        ' For Emitter-On-Lateral, or when column 13 is zero, columns 6 and 7 must
                        ' be equal (error 20), and columns 12, 11 and 10 must be zero (errors 21,
                        ' 22 and 23).
                        intInpDataErrIndex_InpDat = 20
                        blnIsErrorMessage_Idst = True

                    End If
                    'Check if correct param data inputs don't exist in Col. Inpd 12 i.e. cols bel 13 which = "0" i.e. no data val
                    If blnIsErrorMessage_Idst = False AndAlso dblTabularDataArray_Inp_Idst(intVarIndex_InpDat, intColumnIndex_InpDat - 1) > 0.0000000001 Then
                        intInpDataErrIndex_InpDat = 21
                        blnIsErrorMessage_Idst = True
                    End If

                    If blnIsErrorMessage_Idst = False AndAlso dblTabularDataArray_Inp_Idst(intVarIndex_InpDat, intColumnIndex_InpDat - 2) > 0.0000000001 Then
                        'Check if velocity input data doesn't exist in Col Ind 11 = 0 ! (not defined state)
                        intInpDataErrIndex_InpDat = 22
                        blnIsErrorMessage_Idst = True

                    End If
                    'Check if velocity input oData exists in Col ind 10 which = "0" i.e not defined state
                    If blnIsErrorMessage_Idst = False AndAlso dblTabularDataArray_Inp_Idst(intVarIndex_InpDat, intColumnIndex_InpDat - 3) > 0.0000000001 Then
                        ' The code here comes from intLastColumnIndexInDataTable_InpDat, so this
                        ' case is reported as error 23. Changing that constant renumbers the error
                        ' as well.
                        intInpDataErrIndex_InpDat = intLastColumnIndexInDataTable_InpDat
                        blnIsErrorMessage_Idst = True
                    End If
                End If


            ElseIf intColumnIndex_InpDat = 14 Then 'Cof of Contraction test section

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" OrElse strSystemConfigOption_InpPub = "Droptube-Emitter" Then
                    'Test if U/s param input values exist. These = sp ear contraction loss variables & contains a 0 if D/s param informs
                    'a cofof of contraction
                    If dblTabularDataArray_Inp_Idst(intVarIndex_InpDat, intColumnIndex_InpDat - 1) > 0.0000000001 Then
                        'Test If value of Cof of contraction exists. If not - DataErrorMessage Is triggered
                        If dblTabularDataArray_Inp_Idst(intVarIndex_InpDat, intColumnIndex_InpDat) <= 0.0000000001 Then
                            intInpDataErrIndex_InpDat = 24
                            blnIsErrorMessage_Idst = True

                        End If
                    End If
                End If


                ' Together with the check above, columns 13 and 14 of an even row are either both
                ' positive or both zero. Positive 13 with zero 14 is error 24 or 25. Zero 13 with
                ' positive 14 is error 26.
                If strSystemConfigOption_InpPub = "Emitter-On-Lateral" OrElse dblTabularDataArray_Inp_Idst(intVarIndex_InpDat, intColumnIndex_InpDat - 1) <= 0.0000000001 Then

                    If strSystemConfigOption_InpPub = "Emitter-On-Lateral" AndAlso dblTabularDataArray_Inp_Idst(intVarIndex_InpDat, intColumnIndex_InpDat - 1) > 0.0000000001 Then
                        'Test if U/s param " spear loss" is NOT blank even though D/s param contains flow relationship (flow contraction coefficient)
                        If dblTabularDataArray_Inp_Idst(intVarIndex_InpDat, intColumnIndex_InpDat) <= 0.0000000001 Then
                            intInpDataErrIndex_InpDat = 25
                            blnIsErrorMessage_Idst = True
                        End If
                    ElseIf dblTabularDataArray_Inp_Idst(intVarIndex_InpDat, intColumnIndex_InpDat - 1) <= 0.0000000001 Then 'resets cell contents of a Cannot be edited data cells

                        If dblTabularDataArray_Inp_Idst(intVarIndex_InpDat, intColumnIndex_InpDat) > 0.0000000001 Then
                            'Test if there is no valid contraction loss or cof contraction input data
                            'Check if both loss and flow coefficient data exists. This should never happen in data file !
                            intInpDataErrIndex_InpDat = 26
                            blnIsErrorMessage_Idst = True

                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub InpDataConsitencyLhlTestFunction(ByRef blnIsErrorMessage_Ilhf As Boolean,
                                          ByVal dblTabularDataArray_Inp_Ilhf As Double(,))
        ' Dec 8, 2019 

        If intVarIndex_InpDat Mod 2 = 1 Then
            ' Odd rows must leave columns 15 and 17 at zero (error 27).
            If intColumnIndex_InpDat = 15 OrElse intColumnIndex_InpDat = 17 Then
                If dblTabularDataArray_Inp_Ilhf(intVarIndex_InpDat, intColumnIndex_InpDat) > 0.0000000001 Then
                    intInpDataErrIndex_InpDat = 27
                    blnIsErrorMessage_Ilhf = True
                End If
            End If

            ' It is  only possible to have losses for the first pipe segment
            If blnIsErrorMessage_Ilhf = False AndAlso intVarIndex_InpDat = 1 AndAlso (15 <= intColumnIndex_InpDat AndAlso intColumnIndex_InpDat <= 18) Then
                ' Row 1 must leave columns 15 through 18 at zero (error 28). Columns 16 and 18 of
                ' odd rows are tested on row 1 alone here.
                If dblTabularDataArray_Inp_Ilhf(intVarIndex_InpDat, intColumnIndex_InpDat) > 0.0000000001 Then
                    ' Tests if the simulated flow problem has a Lateral input pipe diameter that's too large i.e. diameter >> Droptube diameter
                    ' If a L Pipe segment has a length = L and the lateral pipe has a slope = 0, then there exists a DeltaHeadMax from the first
                    ' to the last segment re entry to the first Droptube. DeltaHaedMax = frictional and minor losses in the lateral pipe
                    ' Implicitly if tehre is a deltaHeadMax > 0 and diameter is too large, then the next test should catch it -
                    ' Else the solution may conclude all DropTube heads = 0.  Then this could be a rejected answer
                    ' i.e. a simulation where given parameters > DeltaHeadMax wouldn't be excepted.
                    intInpDataErrIndex_InpDat = 28
                    blnIsErrorMessage_Ilhf = True
                End If
            End If
            ' In odd rows, columns 20 and 21 may not both be positive (error 29). The test runs
            ' when column 21 arrives, by which time column 20 is stored.
            If blnIsErrorMessage_Ilhf = False AndAlso intVarIndex_InpDat Mod 2 = 1 AndAlso intColumnIndex_InpDat = 21 AndAlso
              dblTabularDataArray_Inp_Ilhf(intVarIndex_InpDat, intColumnIndex_InpDat - 1) > 0.0000000001 AndAlso
              dblTabularDataArray_Inp_Ilhf(intVarIndex_InpDat, intColumnIndex_InpDat) > 0.0000000001 Then
                ' In a simulation with only one lateral pipe segment, a losloss = OK. In most simulations w/emittersonlat the # of 
                ' Lateral pipe segments will be more than onen. In a normal simulation scrutiny, one should detect that flow dynamics
                ' between the first lateral pipe & the 2nd =>                Loss coefficient Col Ind 16 with a zero in col ind 7.

                intInpDataErrIndex_InpDat = 29
                blnIsErrorMessage_Ilhf = True
            End If

            If blnIsErrorMessage_Ilhf = False AndAlso intVarIndex_InpDat > 1 AndAlso (15 <= intColumnIndex_InpDat AndAlso
                              dblTabularDataArray_Inp_Ilhf(intVarIndex_InpDat, intColumnIndex_InpDat) > 0.0000000001) AndAlso blnIsLhlCofZeroThruJuncNode_InpDat = True Then
                ' The first positive value from column 15 on in an odd row after the first clears
                ' the flag. ReadInputData sets it True again at the start of every row.
                blnIsLhlCofZeroThruJuncNode_InpDat = False
            End If

            ' If sum of all colind 15 - colind 17 (lhl cof columns = 0) => then loss cof must = 0 as those nodes 
            ' are conveyance nodes only, i.e. no lateral pipe flow - they're straight through conveyance. Then 
            ' all Dig col indes 18 - 21 should =0 !
            If blnIsErrorMessage_Ilhf = False AndAlso intVarIndex_InpDat > 1 AndAlso intColumnIndex_InpDat = intLastColumnIndexInDataTable_InpDat AndAlso blnIsLhlCofZeroThruJuncNode_InpDat = True AndAlso
               dblTabularDataArray_Inp_Ilhf(intVarIndex_InpDat - 1, intColumnIndex_InpDat - 10) > 0.0000000001 Then
                ' If bln flag = true ... then no lateral flow is occurring in a node that are conveyance
                ' then = > no cof loss is possible at those nodes !
                intInpDataErrIndex_InpDat = 30
                ' Column 23 is the last value of a row, so by now the flag has seen every column
                ' from 15 on. An odd row after the first with all of those at zero fails here when
                ' the even row before it has a positive column 13 (column index minus 10).
                blnIsErrorMessage_Ilhf = True
            End If
        ElseIf intVarIndex_InpDat Mod 2 = 0 Then
            ' For even rows the allowed columns from 15 on depend on column 13 and the layout.
            ' With column 13 positive:
            If dblTabularDataArray_Inp_Ilhf(intVarIndex_InpDat, 13) > 0.0000000001 Then
                Select Case strSystemConfigOption_InpPub
                    Case "Droptube-Prv-Emitter"
                        If (18 <= intColumnIndex_InpDat AndAlso intColumnIndex_InpDat <= 21) OrElse intColumnIndex_InpDat = intLastColumnIndexInDataTable_InpDat Then
                            If dblTabularDataArray_Inp_Ilhf(intVarIndex_InpDat, intColumnIndex_InpDat) > 0.0000000001 Then
                                intInpDataErrIndex_InpDat = 31
                                blnIsErrorMessage_Ilhf = True
                            End If
                        End If
                        Select Case intColumnIndex_InpDat
                            Case 15, 16, 17
                                If blnIsErrorMessage_Ilhf = False AndAlso dblTabularDataArray_Inp_Ilhf(intVarIndex_InpDat, intColumnIndex_InpDat) <= 0.0000000001 Then
                                    If intColumnIndex_InpDat = 15 Then
                                        intInpDataErrIndex_InpDat = 32
                                        blnIsErrorMessage_Ilhf = True
                                    End If
                                    If intColumnIndex_InpDat = 16 Then
                                        intInpDataErrIndex_InpDat = 33
                                        blnIsErrorMessage_Ilhf = True
                                    End If
                                End If
                                ' Tolerance 0.000001, so 1.0000005 passes and 1.00001 does not.
                                If blnIsErrorMessage_Ilhf = False AndAlso intColumnIndex_InpDat = 17 AndAlso
                                    Math.Abs(dblTabularDataArray_Inp_Ilhf(intVarIndex_InpDat, intColumnIndex_InpDat) - 1) > 0.000001 Then
                                    intInpDataErrIndex_InpDat = 53 ' Error traps if exit is not = 1
                                    blnIsErrorMessage_Ilhf = True
                                End If
                        End Select
                    Case "Droptube-Emitter"
                        If (17 <= intColumnIndex_InpDat AndAlso intColumnIndex_InpDat <= 21) OrElse intColumnIndex_InpDat = intLastColumnIndexInDataTable_InpDat Then
                            If dblTabularDataArray_Inp_Ilhf(intVarIndex_InpDat, intColumnIndex_InpDat) > 0.0000000001 Then
                                intInpDataErrIndex_InpDat = 35
                                blnIsErrorMessage_Ilhf = True
                            End If
                        End If
                        Select Case intColumnIndex_InpDat
                            Case 15, 16
                                If blnIsErrorMessage_Ilhf = False AndAlso dblTabularDataArray_Inp_Ilhf(intVarIndex_InpDat, intColumnIndex_InpDat) <= 0.0000000001 Then
                                    If intColumnIndex_InpDat = 15 Then
                                        intInpDataErrIndex_InpDat = 36
                                    End If
                                    If intColumnIndex_InpDat = 16 Then
                                        intInpDataErrIndex_InpDat = 37
                                    End If
                                    blnIsErrorMessage_Ilhf = True
                                End If
                        End Select
                    Case "Emitter-On-Lateral"
                        If 16 <= intColumnIndex_InpDat AndAlso intColumnIndex_InpDat <= intLastColumnIndexInDataTable_InpDat Then
                            If dblTabularDataArray_Inp_Ilhf(intVarIndex_InpDat, intColumnIndex_InpDat) > 0.0000000001 Then
                                intInpDataErrIndex_InpDat = 38
                                blnIsErrorMessage_Ilhf = True
                            End If
                        End If
                        If blnIsErrorMessage_Ilhf = False AndAlso intColumnIndex_InpDat = 15 AndAlso dblTabularDataArray_Inp_Ilhf(intVarIndex_InpDat, intColumnIndex_InpDat) <= 0.0000000001 Then
                            intInpDataErrIndex_InpDat = 39
                            blnIsErrorMessage_Ilhf = True
                        End If
                End Select
            ElseIf dblTabularDataArray_Inp_Ilhf(intVarIndex_InpDat, 13) <= 0.0000000001 AndAlso blnIsErrorMessage_Ilhf = False Then
                ' With column 13 at zero, every column from 15 through 23 of the even row must be
                ' zero (error 40).
                If 15 <= intColumnIndex_InpDat AndAlso intColumnIndex_InpDat <= intLastColumnIndexInDataTable_InpDat Then
                    If dblTabularDataArray_Inp_Ilhf(intVarIndex_InpDat, intColumnIndex_InpDat) > 0.0000000001 Then
                        intInpDataErrIndex_InpDat = 40
                        blnIsErrorMessage_Ilhf = True
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Every error in this class passes through here. It hands the current row, column, var index,
    ''' code, bounds, digit text and the class error flag to InputDataErrorsFunction. Scalars go
    ''' ByVal, so the report cannot change the caller's values.
    ''' </summary>
    Private Sub InpDatErrFuncsAccess(ByVal dblTotalHeadLateralInlet_Inp_Ida As Double,
                                     ByVal dblSetPressureHeadPRV_Inp_Ida As Double,
                                     ByVal dblMinPreHeadMarginPRV_Inp_Ida As Double,
                                    ByVal dblMaxPressureHeadPRV_Inp_Ida As Double,
                                     ByVal dblWatTemperature_Inp_Ida As Double,
                                     ByVal dblLateralLength_Inp_Ida As Double,
                                     ByVal intNumberOfLatPipeSegments_Inp_Ida As Integer,
                                     ByVal intNumberOfEmittersOnLat_Inp_Ida As Integer,
                                     ByVal intNumberOfLinks_Inp_Ida As Integer,
                                     ByVal intNumberOfNodes_Inp_Ida As Integer,
                                     ByVal intLatPipeSegmentAccum_Ida As Integer,
                                     ByVal intEmittersOnLatAccum_Ida As Integer,
                                     ByVal dblTabularDataArray_Inp_Ida As Double(,))

        InpDatVal.InputDataErrorsFunction(intRowIndex_InpDat, intColumnIndex_InpDat, intVarIndex_InpDat, intInpDataErrIndex_InpDat,
              intMinValInt_InpDat, intMaxValInt_InpDat, dblMinValDoub_InpDat, dblMaxValDoub_InpDat, dblTotalHeadLateralInlet_Inp_Ida,
              dblSetPressureHeadPRV_Inp_Ida, dblMinPreHeadMarginPRV_Inp_Ida, dblMaxPressureHeadPRV_Inp_Ida, dblWatTemperature_Inp_Ida, dblLateralLength_Inp_Ida,
              dblTabularDataArray_Inp_Ida, intNumberOfFirstNonDataRows_InpDat, intNumberOfNonTabularDataRows_InpDat,
              intNumberOfNonDataRows_InpDat, intNumberOfLatPipeSegments_Inp_Ida, intNumberOfEmittersOnLat_Inp_Ida,
              intNumberOfLinks_Inp_Ida, intNumberOfNodes_Inp_Ida, intLatPipeSegmentAccum_Ida, intEmittersOnLatAccum_Ida,
              strDigitString_InpDat, blnIsVarInt_InpDat, blnIsInpDatError_InpDat, strSystemConfigOption_InpPub, blnIsSimulation_InpPub)

    End Sub

End Class
