' Supplies the permissible ranges for the values of a lateral input data file, parses those
' values, and turns numbered error codes into message boxes. Each of the two Get routines runs in
' one of two modes chosen by a Boolean. Range mode writes a minimum, a maximum and an
' integer-or-double flag into ByRef outputs. Assignment mode parses the digit string into the
' matching ByRef variable or table cell. The nontabular routine maps a row index to a quantity
' according to the configuration string and takes its numbers from IntVarRanges and DoubVarRanges,
' while the tabular routine picks ranges by column and by row parity; InputDataErrorsFunction
' receives the same bounds and flag, uses GetUnitOfData and GetNonTabVarName to build its text,
' and raises the caller's error flag.
Option Strict Off
''' <summary>
''' Holds no fields. Every result goes back through ByRef parameters, so callers keep all parsed
''' values and bounds themselves, and one instance can serve any number of rows or cells.
''' </summary>
Public Class InputDataValidation

    'Local Variables of Sub IntVarRanges:
    'blnIsVarInt_Int = A boolean var to dtermine if the variable to be check is integer type or double type
    'intMaxValInt = The maximum value of the integer values of a variable
    'intMinValInt_Int = The minimum value of the integer values of a variable

    Private Sub IntVarRanges(IntVarID_Int As Integer, ByRef intMinValInt_Int As Integer, ByRef intMaxValInt_Int As Integer, ByRef blnIsVarInt_Int As Boolean)

        ' Fills integer bounds for one of four count quantities by id.
        ' GetVarRangeTypeNonTabularData passes id 1 for the number of links, 2 for nodes, 3 for
        ' lateral pipe segments and also for emitters, and 4 for spans. An id outside 1 to 4
        ' matches no case and leaves both bounds as the caller passed them, while the flag below
        ' is still set True.
        Select Case IntVarID_Int

            Case 1   'Total number of emitters in the system network

                intMinValInt_Int = 10
                intMaxValInt_Int = 2000

            Case 2   'Total number of nodes in the system network

                ' The node bounds are the link bounds plus one (10 links to 11 nodes, 2000 links
                ' to 2001 nodes), which agrees with the rule reported by error code 49 that nodes
                ' equal links plus 1.
                intMinValInt_Int = 11
                intMaxValInt_Int = 2001

            Case 3   'Total number of links in the system network

                ' Error code 51 requires links to be twice the segments, so 2000 links give 1000
                ' segments, inside this 5 to 2000 window; the emitter count is checked against the
                ' same window.
                intMinValInt_Int = 5
                intMaxValInt_Int = 2000

            Case 4   'Number of interior spans in SW-373 main line lateral.

                ' Spans are limited to 1 through 12 whichever row supplies them: index 13 in the
                ' prv configuration, 10 in Droptube-Emitter, 8 in Emitter-On-Lateral.
                intMinValInt_Int = 1
                intMaxValInt_Int = 12

        End Select

        ' Set after the Select, so the caller is told the value is an integer even when the id
        ' matched nothing; InputDataErrorsFunction then uses Integer.TryParse and the integer
        ' bounds for its out-of-range test.
        blnIsVarInt_Int = True  'The variables are integer types

    End Sub

    'Local Variables of Subroutine DoubVarRanges:
    'blnIsVarInt_Doub = Boolean var to determine if the Var is an integer or double type
    'dblMaxValDoub = Double variable which contains the maximum value of a double variable
    'dblMinValDoub = Double variable which contains the minimum value of a double variable

    Private Sub DoubVarRanges(DoubVarId_Doub As Integer, ByRef dblMinValDoub_Doub As Double, ByRef dblMaxValDoub_Doub As Double, ByRef blnIsVarInt_Doub As Boolean)

        ' Fills double bounds for twelve measured quantities, numbered in the order of the
        ' nontabular rows of the Droptube-Prv-Emitter configuration, so there a row index n uses
        ' id n directly, while the other two configurations remap their indices onto these ids. An
        ' id outside 1 to 12 leaves both bounds untouched, and the flag is still set False.
        Select Case DoubVarId_Doub

            Case 1   'Total head at lateral inlet

                ' Inlet head and the maximum prv-inlet pressure (id 4) share the 5 to 150 window.
                ' GetUnitOfData labels both in metres, so an inlet head of 160 is reported as out
                ' of range "between 5 and 150m".
                dblMinValDoub_Doub = 5.0
                dblMaxValDoub_Doub = 150.0

            Case 2   'prv-set pressure

                ' The set pressure may lie in 2.5 to 100, and error code 47 additionally requires
                ' it not to exceed the maximum prv-inlet pressure, whose own window is 5 to 150.
                dblMinValDoub_Doub = 2.5
                dblMaxValDoub_Doub = 100.0

            Case 3   'net pressure forced by the prv (= prv-set pressure - prv-inlet pressure above prv-outlet)

                ' The margin window of 0.1 to 15 is far below the pressure windows; error code 48
                ' separately compares the margin with the maximum prv-inlet pressure.
                dblMinValDoub_Doub = 0.1
                dblMaxValDoub_Doub = 15.0

            Case 4   'maximum prv-inlet pressure

                dblMinValDoub_Doub = 5.0
                dblMaxValDoub_Doub = 150.0

            Case 5   'water temperature

                ' GetUnitOfData labels water temperature "oC", so 5 to 50 is a window in degrees
                ' Celsius.
                dblMinValDoub_Doub = 5.0
                dblMaxValDoub_Doub = 50.0

            Case 6   'lateral length

                ' The lateral length window is in metres; error code 54 compares the nontabular
                ' lateral length with a length read from the data table.
                dblMinValDoub_Doub = 20.0
                dblMaxValDoub_Doub = 800.0

            Case 7   'lateral diameter

                ' The diameter is in millimetres ("mm" from GetUnitOfData), and the same 38.1 to
                ' 381 window is applied to odd rows of tabular column 8.
                dblMinValDoub_Doub = 38.1
                dblMaxValDoub_Doub = 381.0

            Case 8   'span length

                dblMinValDoub_Doub = 20.0
                dblMaxValDoub_Doub = 70.0


            ' Span altitude (0.75 to 2.25) and support tower height (1.75 to 6) are labelled in
            ' metres in every configuration that has them.
            Case 9   'span altitude

                dblMinValDoub_Doub = 0.75
                dblMaxValDoub_Doub = 2.25

            Case 10  'support tower height

                dblMinValDoub_Doub = 1.75
                dblMaxValDoub_Doub = 6.0


            ' Drop-tube length and emitter clearance exist only in the two configurations with
            ' drop tubes; Emitter-On-Lateral never asks for ids 11 or 12.
            Case 11   'average drop-tube length

                dblMinValDoub_Doub = 1.5
                dblMaxValDoub_Doub = 7.5

            Case 12   'emitter above ground clearance

                dblMinValDoub_Doub = 0.25
                dblMaxValDoub_Doub = 8.0


        End Select

        ' Set False unconditionally, so InputDataErrorsFunction takes its Double.TryParse branch
        ' and the double bounds for every id passed here.
        blnIsVarInt_Doub = False  'the var is double not interger type

    End Sub


    'Local Variables of Subroutine GetVarRangeTypeNonTabularData:
    'blnIsVarInt = Boolean variable to determine if the data type of the variable is integer type or double type
    'intVarindex = Integer value representing the index number of the no
    Public Sub GetVarRangeTypeNonTabularData(intVarIndex_InpDat As Integer, strDigitString_InpDat As String, blnIsRangeCheckingOrVarAssignment_InpDat As Boolean, ByRef dblMinValDoub_InpDat As Double, ByRef dblMaxValDoub_InpDat As Double, ByRef intMinValInt_InpDat As Integer, ByRef intMaxValInt_InpDat As Integer, ByRef blnIsVarInt_InpDat As Boolean, ByRef dblTotalHeadAtLateralInlet_Inp_Vrnd As Double,
                                             ByRef dblSetPressureHeadPRV_Inp_Vrnd As Double, ByRef dblMinPreHeadMarginPRV_Inp_Vrnd As Double, ByRef dblMaxPressureHeadPRV_Inp_Vrnd As Double, ByRef dblWatTemperature_Inp_Vrnd As Double, ByRef dblLateralLength_Inp_Vrnd As Double, ByRef dblLateralDiameter_Inp_Vrnd As Double,
                                             ByRef dblSpanLength_Inp_Vrnd As Double, ByRef dblSpanAlt_Inp_Vrnd As Double, ByRef dblSuppTowrHeight_Inp_Vrnd As Double, ByRef dblAvDrptublength_Inp_Vrnd As Double, ByRef dblEmitrAbgrClearance_Inp_Vrnd As Double, ByRef intNumberOfSpans_Inp_Vrnd As Integer, ByRef intNumberOfLinks_Inp_Vrnd As Integer, ByRef intNumberOfNodes_Inp_Vrnd As Integer,
                                             ByRef intNumberOfLatPipeSegments_Inp_Vrnd As Integer, ByRef intNumberOfEmittersOnLat_Inp_Vrnd As Integer, strSystemConfigOption_InpPub As String)

        ' Handles one nontabular row. In range mode it fills the bounds and integer flag for the
        ' quantity at intVarIndex; in assignment mode it parses the string into the one ByRef
        ' variable that quantity maps to, leaving every other output untouched.
        ' Droptube-Prv-Emitter uses the full 17-row order, Droptube-Emitter drops the three prv
        ' rows and ends at 14, and Emitter-On-Lateral also drops drop-tube length and clearance
        ' and ends at 12. An unmatched index writes nothing, and so does an unknown configuration
        ' string, except for indices 1 and 15 to 17, which ignore the configuration. DoubVarId
        ' holds the DoubVarRanges id, which differs from the row index outside the prv
        ' configuration.
        Dim DoubVarId As Integer

        ' Example: with Emitter-On-Lateral and index 9, range mode calls IntVarRanges with id 1
        ' and gets 10 to 2000 with the flag True, and assignment of "40" stores 40 in
        ' intNumberOfLinks. The same index 9 under Droptube-Prv-Emitter is span altitude, 0.75 to
        ' 2.25 with the flag False.
        Select Case intVarIndex_InpDat

            Case 1 'Total head at lateral inlet

                ' The ElseIf Not test below is the exact complement of this one, so each call
                ' takes exactly one of the two branches.
                If blnIsRangeCheckingOrVarAssignment_InpDat Then

                    DoubVarId = 1

                    DoubVarRanges(DoubVarId, dblMinValDoub_InpDat, dblMaxValDoub_InpDat, blnIsVarInt_InpDat)

                ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                    ' Double.TryParse follows the current culture's decimal separator and stores 0
                    ' when the text does not parse. Its Boolean result is not used here, so a
                    ' format check has to happen before assignment mode; InputDataErrorsFunction
                    ' has codes 2, 41 and 42 for such errors.
                    Double.TryParse(strDigitString_InpDat, dblTotalHeadAtLateralInlet_Inp_Vrnd)

                End If

            ' Index 2 is the first row that differs between configurations. The prv configuration
            ' reads its set pressure here, while the other two read water temperature, which the
            ' prv configuration reads at index 5.
            Case 2   'prv-set pressure

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then

                        DoubVarId = 2 'prv-set pressure,i.e., the nontabular variable no 2

                        DoubVarRanges(DoubVarId, dblMinValDoub_InpDat, dblMaxValDoub_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Double.TryParse(strDigitString_InpDat, dblSetPressureHeadPRV_Inp_Vrnd)

                    End If

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" OrElse strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then

                        DoubVarId = 5  'water temperature, i.e., the nontabular variable no 5 (the emitters do not drip if the wter temperatures below 279oK= 40oF


                        DoubVarRanges(DoubVarId, dblMinValDoub_InpDat, dblMaxValDoub_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Double.TryParse(strDigitString_InpDat, dblWatTemperature_Inp_Vrnd)

                    End If

                End If

            ' From here through index 7, the two configurations without a prv are shifted by
            ' three: their index n uses DoubVarRanges id n+3 (3 to 6 lateral length, 4 to 7, 5 to
            ' 8, 6 to 9, 7 to 10).
            Case 3   'margin of the prv inlet pressure above the prv-set pressure; i.e., net prv-inlet pressure

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then

                        DoubVarId = 3 'the nontabular variable no 3

                        DoubVarRanges(DoubVarId, dblMinValDoub_InpDat, dblMaxValDoub_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Double.TryParse(strDigitString_InpDat, dblMinPreHeadMarginPRV_Inp_Vrnd)

                    End If

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" OrElse strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then

                        DoubVarId = 6 'lateral length,i.e., the nontabular variable no 6

                        DoubVarRanges(DoubVarId, dblMinValDoub_InpDat, dblMaxValDoub_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Double.TryParse(strDigitString_InpDat, dblLateralLength_Inp_Vrnd)

                    End If

                End If

            Case 4   'maximum permissible inlet pressure of prv

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then

                        DoubVarId = 4 'the nontabular variable no 4

                        DoubVarRanges(DoubVarId, dblMinValDoub_InpDat, dblMaxValDoub_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Double.TryParse(strDigitString_InpDat, dblMaxPressureHeadPRV_Inp_Vrnd)

                    End If

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" OrElse strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then

                        DoubVarId = 7 'lateral diameter,i.e., the nontabular variable no 7

                        DoubVarRanges(DoubVarId, dblMinValDoub_InpDat, dblMaxValDoub_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Double.TryParse(strDigitString_InpDat, dblLateralDiameter_Inp_Vrnd)

                    End If

                End If

            Case 5  'water temperature

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then

                        DoubVarId = 5 'water temperature, i.e., the nontabular variable no 5 (the emitters do not drip if the wter temperatures below 279oK= 40oF

                        DoubVarRanges(DoubVarId, dblMinValDoub_InpDat, dblMaxValDoub_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Double.TryParse(strDigitString_InpDat, dblWatTemperature_Inp_Vrnd)

                    End If

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" OrElse strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then

                        DoubVarId = 8   'span length, i.e., the nontabular variable no 8

                        DoubVarRanges(DoubVarId, dblMinValDoub_InpDat, dblMaxValDoub_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Double.TryParse(strDigitString_InpDat, dblSpanLength_Inp_Vrnd)

                    End If

                End If

            Case 6  'lateral length

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then

                        DoubVarId = 6 'lateral length, i.e., the nontabular variable no 6

                        DoubVarRanges(DoubVarId, dblMinValDoub_InpDat, dblMaxValDoub_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Double.TryParse(strDigitString_InpDat, dblLateralLength_Inp_Vrnd)

                    End If

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" OrElse strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then

                        DoubVarId = 9   'span altitude, i.e., the nontabular variable no 9

                        DoubVarRanges(DoubVarId, dblMinValDoub_InpDat, dblMaxValDoub_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Double.TryParse(strDigitString_InpDat, dblSpanAlt_Inp_Vrnd)

                    End If

                End If


            ' Index 7 is the last row where Droptube-Emitter and Emitter-On-Lateral still share a
            ' quantity; from index 8 on they are handled in separate branches.
            Case 7  'lateral diameter

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then

                        DoubVarId = 7 'lateral diameter,i.e., the nontabular variable no 7

                        DoubVarRanges(DoubVarId, dblMinValDoub_InpDat, dblMaxValDoub_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Double.TryParse(strDigitString_InpDat, dblLateralDiameter_Inp_Vrnd)

                    End If

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" OrElse strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then

                        DoubVarId = 10   'support tower height, i.e., the nontabular variable no 10

                        DoubVarRanges(DoubVarId, dblMinValDoub_InpDat, dblMaxValDoub_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Double.TryParse(strDigitString_InpDat, dblSuppTowrHeight_Inp_Vrnd)

                    End If

                End If

            ' Index 8 splits three ways. The prv configuration continues with span length.
            ' Droptube-Emitter keeps the shift of three and uses id 11, drop-tube length.
            ' Emitter-On-Lateral has no drop-tube rows and switches to the integer counts,
            ' starting with the number of spans.
            Case 8  'span length

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then

                        DoubVarId = 8 'span length, i.e., the nontabular variable no 8

                        DoubVarRanges(DoubVarId, dblMinValDoub_InpDat, dblMaxValDoub_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Double.TryParse(strDigitString_InpDat, dblSpanLength_Inp_Vrnd)

                    End If

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then

                        DoubVarId = 11   'average drop-tube length, i.e., the nontabular variable no 11

                        DoubVarRanges(DoubVarId, dblMinValDoub_InpDat, dblMaxValDoub_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Double.TryParse(strDigitString_InpDat, dblAvDrptublength_Inp_Vrnd)

                    End If

                ElseIf strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then

                    ' Only the count branches call IntVarRanges, so there the integer bounds and
                    ' flag are filled while the double bounds keep whatever the caller passed in.
                    If blnIsRangeCheckingOrVarAssignment_InpDat Then  'number of interior spans

                        IntVarRanges(4, intMinValInt_InpDat, intMaxValInt_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        ' Integer.TryParse rejects text such as "12.0" and stores 0 for it, a
                        ' value that then falls below the span minimum of 1.
                        Integer.TryParse(strDigitString_InpDat, intNumberOfSpans_Inp_Vrnd)

                    End If

                End If

            Case 9  'span altitude

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then

                        DoubVarId = 9 'span altitude, i.e., the nontabular variable no 9

                        DoubVarRanges(DoubVarId, dblMinValDoub_InpDat, dblMaxValDoub_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Double.TryParse(strDigitString_InpDat, dblSpanAlt_Inp_Vrnd)

                    End If

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then

                        DoubVarId = 12   'emitter above ground clearance, i.e., the nontabular variable no 12

                        DoubVarRanges(DoubVarId, dblMinValDoub_InpDat, dblMaxValDoub_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Double.TryParse(strDigitString_InpDat, dblEmitrAbgrClearance_Inp_Vrnd)

                    End If

                ElseIf strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then  'number of links

                        IntVarRanges(1, intMinValInt_InpDat, intMaxValInt_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Integer.TryParse(strDigitString_InpDat, intNumberOfLinks_Inp_Vrnd)

                    End If

                End If

            ' Index 10 is a count in both configurations without a prv, but not the same count:
            ' spans for Droptube-Emitter (prv index 13 shifted by three) and nodes for
            ' Emitter-On-Lateral (prv index 15 shifted by five).
            Case 10  'support tower height

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then

                        DoubVarId = 10   'support tower height, i.e., the nontabular variable no 10

                        DoubVarRanges(DoubVarId, dblMinValDoub_InpDat, dblMaxValDoub_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Double.TryParse(strDigitString_InpDat, dblSuppTowrHeight_Inp_Vrnd)

                    End If

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then  'number of interior spans

                        IntVarRanges(4, intMinValInt_InpDat, intMaxValInt_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Integer.TryParse(strDigitString_InpDat, intNumberOfSpans_Inp_Vrnd)

                    End If

                ElseIf strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then  'number of nodes

                        IntVarRanges(2, intMinValInt_InpDat, intMaxValInt_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Integer.TryParse(strDigitString_InpDat, intNumberOfNodes_Inp_Vrnd)

                    End If

                End If


            ' Index 11 is links for Droptube-Emitter (prv index 14) and lateral pipe segments for
            ' Emitter-On-Lateral (prv index 16).
            Case 11  'average drop-tube length

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then

                        DoubVarId = 11   'average drop-tube length, i.e., the nontabular variable no 11

                        DoubVarRanges(DoubVarId, dblMinValDoub_InpDat, dblMaxValDoub_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Double.TryParse(strDigitString_InpDat, dblAvDrptublength_Inp_Vrnd)

                    End If

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then  'number of links

                        IntVarRanges(1, intMinValInt_InpDat, intMaxValInt_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Integer.TryParse(strDigitString_InpDat, intNumberOfLinks_Inp_Vrnd)

                    End If

                ElseIf strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then  'number of lateral ptpe segments

                        IntVarRanges(3, intMinValInt_InpDat, intMaxValInt_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Integer.TryParse(strDigitString_InpDat, intNumberOfLatPipeSegments_Inp_Vrnd)

                    End If

                End If

            ' Index 12 is the last row for Emitter-On-Lateral. Its emitter count uses IntVarRanges
            ' id 3, the same 5 to 2000 window as the segment count.
            Case 12  'emitter above ground clearance

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then

                        DoubVarId = 12   'emitter above ground clearance, i.e., the nontabular variable no 12

                        DoubVarRanges(DoubVarId, dblMinValDoub_InpDat, dblMaxValDoub_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Double.TryParse(strDigitString_InpDat, dblEmitrAbgrClearance_Inp_Vrnd)

                    End If

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then  'number of nodes

                        IntVarRanges(2, intMinValInt_InpDat, intMaxValInt_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Integer.TryParse(strDigitString_InpDat, intNumberOfNodes_Inp_Vrnd)

                    End If

                ElseIf strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then  'number of emitters

                        IntVarRanges(3, intMinValInt_InpDat, intMaxValInt_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Integer.TryParse(strDigitString_InpDat, intNumberOfEmittersOnLat_Inp_Vrnd)

                    End If

                End If

            ' Indices 13 and 14 have branches only for the prv configuration and Droptube-Emitter;
            ' an Emitter-On-Lateral call with either index matches no branch and writes nothing.
            Case 13 'number of spans

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then  'number of interior spans

                        IntVarRanges(4, intMinValInt_InpDat, intMaxValInt_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Integer.TryParse(strDigitString_InpDat, intNumberOfSpans_Inp_Vrnd)

                    End If

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then  'number number of lateral pipe segments

                        IntVarRanges(3, intMinValInt_InpDat, intMaxValInt_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Integer.TryParse(strDigitString_InpDat, intNumberOfLatPipeSegments_Inp_Vrnd)

                    End If

                End If

            Case 14  'number of links

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then  '  number of links

                        IntVarRanges(1, intMinValInt_InpDat, intMaxValInt_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Integer.TryParse(strDigitString_InpDat, intNumberOfLinks_Inp_Vrnd)

                    End If

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" Then

                    If blnIsRangeCheckingOrVarAssignment_InpDat Then  'number of emitters

                        IntVarRanges(3, intMinValInt_InpDat, intMaxValInt_InpDat, blnIsVarInt_InpDat)

                    ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                        Integer.TryParse(strDigitString_InpDat, intNumberOfEmittersOnLat_Inp_Vrnd)

                    End If

                End If

            ' Indices 15 to 17 are the last three counts of the prv row order. They are handled
            ' without a configuration test, so they behave the same whatever string is passed.
            Case 15  'number of nodes

                If blnIsRangeCheckingOrVarAssignment_InpDat Then  '   number of nodes

                    IntVarRanges(2, intMinValInt_InpDat, intMaxValInt_InpDat, blnIsVarInt_InpDat)

                ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                    Integer.TryParse(strDigitString_InpDat, intNumberOfNodes_Inp_Vrnd)
                End If


            Case 16  'number of lateral pipe segments

                If blnIsRangeCheckingOrVarAssignment_InpDat Then  'number of lateral pipe segments

                    IntVarRanges(3, intMinValInt_InpDat, intMaxValInt_InpDat, blnIsVarInt_InpDat)

                ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                    Integer.TryParse(strDigitString_InpDat, intNumberOfLatPipeSegments_Inp_Vrnd)

                End If


            Case 17  'number of emitters

                If blnIsRangeCheckingOrVarAssignment_InpDat Then  '  number of emitters

                    IntVarRanges(3, intMinValInt_InpDat, intMaxValInt_InpDat, blnIsVarInt_InpDat)

                ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                    Integer.TryParse(strDigitString_InpDat, intNumberOfEmittersOnLat_Inp_Vrnd)

                End If


        End Select

    End Sub

    ''' <summary>
    ''' Handles one cell of the data table at row intVarIndex and zero-based column intColumnIndex,
    ''' again in range mode or assignment mode. Range mode picks bounds by column, and for several
    ''' columns also by row parity, where a 0-to-0 range means the cell must be exactly zero in that
    ''' kind of row. Assignment mode parses the string straight into dblTabularDataArray at the same
    ''' row and column. Only columns 0 to 23 are handled, which matches the 24-column row required
    ''' by the messages of codes 3 and 4.
    ''' </summary>
    Public Sub GetVarRangeTypeTabularData(intVarIndex_InpDat As Integer, intColumnIndex_InpDat As Integer, blnIsRangeCheckingOrVarAssignment_InpDat As Boolean,
                                          strDigitString_InpDat As String, dblTabularDataArray_Inp_Vrt(,) As Double, ByRef intMinValInt_InpDat As Integer,
                                          ByRef intMaxValInt_InpDat As Integer, ByRef dblMinValDoub_InpDat As Double, ByRef dblMaxValDoub_InpDat As Double, ByRef blnIsVarInt_InpDat As Boolean)

        ' Cleared first, so the flag reads False in assignment mode and for every double column;
        ' only columns 0 to 2 in range mode set it back to True.
        blnIsVarInt_InpDat = False

        Select Case intColumnIndex_InpDat

            Case 0

                If blnIsRangeCheckingOrVarAssignment_InpDat Then

                    ' Columns 0 to 2 hold whole-number indices. Column 1's window (2 to 2001) is
                    ' column 0's window moved up by one, which fits the nodal-index messages of
                    ' codes 7 and 8, which compare a cell with its left neighbour plus 1 or plus
                    ' 2.
                    intMinValInt_InpDat = 1
                    intMaxValInt_InpDat = 2000
                    blnIsVarInt_InpDat = True

                ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                    ' The Double cell is passed to the Integer out parameter of Integer.TryParse.
                    ' Option Strict Off allows this: the parsed value is converted back into the
                    ' cell, and text that is not a whole number, such as "3.5", leaves 0 there.
                    Integer.TryParse(strDigitString_InpDat, dblTabularDataArray_Inp_Vrt(intVarIndex_InpDat, intColumnIndex_InpDat))

                End If

            Case 1

                If blnIsRangeCheckingOrVarAssignment_InpDat Then

                    intMinValInt_InpDat = 2
                    intMaxValInt_InpDat = 2001
                    blnIsVarInt_InpDat = True

                ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                    Integer.TryParse(strDigitString_InpDat, dblTabularDataArray_Inp_Vrt(intVarIndex_InpDat, intColumnIndex_InpDat))

                End If

            Case 2

                If blnIsRangeCheckingOrVarAssignment_InpDat Then

                    intMinValInt_InpDat = 1
                    intMaxValInt_InpDat = 2000
                    blnIsVarInt_InpDat = True

                ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                    Integer.TryParse(strDigitString_InpDat, dblTabularDataArray_Inp_Vrt(intVarIndex_InpDat, intColumnIndex_InpDat))

                End If

            ' Column 3 is the first column that depends on parity. Example: row 5 (odd) accepts
            ' 0.25 to 2.5, so 1.25 passes; row 6 (even) gets 0 to 0, so only an exact 0 passes,
            ' and code 5 reports 1.25 as out of range.
            Case 3

                If blnIsRangeCheckingOrVarAssignment_InpDat Then

                    ' A negative row index gives a Mod result of -1, which matches neither branch,
                    ' so the bounds stay as they were passed in.
                    If intVarIndex_InpDat Mod 2 = 1 Then  'odd number => node is an interior node; spans at interior nodes could be 2.5, 1.25 or 0.635ft = 0.76,0.381, 0.1905m

                        dblMinValDoub_InpDat = 0.25
                        dblMaxValDoub_InpDat = 2.5

                    ElseIf intVarIndex_InpDat Mod 2 = 0 Then

                        dblMinValDoub_InpDat = 0.0
                        dblMaxValDoub_InpDat = 0.0

                    End If

                ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                    Double.TryParse(strDigitString_InpDat, dblTabularDataArray_Inp_Vrt(intVarIndex_InpDat, intColumnIndex_InpDat))

                End If

            ' Columns 4 to 7 are checked the same way on every row: column 4 from 0 to 2000,
            ' column 5 from 0.25 to 2020, and columns 6 and 7 from 0.1 to 1500. GetUnitOfData
            ' labels all four in metres, as one-based columns 5 to 8.
            Case 4

                If blnIsRangeCheckingOrVarAssignment_InpDat Then

                    dblMinValDoub_InpDat = 0.0
                    dblMaxValDoub_InpDat = 2000.0

                ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                    Double.TryParse(strDigitString_InpDat, dblTabularDataArray_Inp_Vrt(intVarIndex_InpDat, intColumnIndex_InpDat))

                End If

            Case 5   'altitude, atl(i)

                If blnIsRangeCheckingOrVarAssignment_InpDat Then

                    dblMinValDoub_InpDat = 0.25
                    dblMaxValDoub_InpDat = 2020.0

                ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                    Double.TryParse(strDigitString_InpDat, dblTabularDataArray_Inp_Vrt(intVarIndex_InpDat, intColumnIndex_InpDat))

                End If

            Case 6   'drop tubes lengths, drtube(i)

                If blnIsRangeCheckingOrVarAssignment_InpDat Then

                    dblMinValDoub_InpDat = 0.1
                    dblMaxValDoub_InpDat = 1500

                ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                    Double.TryParse(strDigitString_InpDat, dblTabularDataArray_Inp_Vrt(intVarIndex_InpDat, intColumnIndex_InpDat))

                End If

            Case 7   'drop tube diameters, dlr(i) = d(i)/Dlat

                If blnIsRangeCheckingOrVarAssignment_InpDat Then

                    dblMinValDoub_InpDat = 0.1
                    dblMaxValDoub_InpDat = 1500

                ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                    Double.TryParse(strDigitString_InpDat, dblTabularDataArray_Inp_Vrt(intVarIndex_InpDat, intColumnIndex_InpDat))

                End If

            ' Odd rows reuse the lateral-diameter window of 38.1 to 381 from DoubVarRanges id 7,
            ' and GetUnitOfData labels one-based column 9 "mm"; even rows must hold 0.
            Case 8   'these are other data that carry distances

                If blnIsRangeCheckingOrVarAssignment_InpDat Then

                    If intVarIndex_InpDat Mod 2 = 1 Then  'odd number => node is an interior node; spans at interior nodes could be 2.5, 1.25 or 0.635ft = 0.76,0.381, 0.1905m

                        dblMinValDoub_InpDat = 38.1
                        dblMaxValDoub_InpDat = 381.0

                    ElseIf intVarIndex_InpDat Mod 2 = 0 Then

                        dblMinValDoub_InpDat = 0.0
                        dblMaxValDoub_InpDat = 0.0

                    End If

                ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                    Double.TryParse(strDigitString_InpDat, dblTabularDataArray_Inp_Vrt(intVarIndex_InpDat, intColumnIndex_InpDat))

                End If


            ' Odd rows accept 1e-10 to 0.1, so an exact 0 fails while any positive value up to 0.1
            ' passes; even rows must be 0.
            Case 9   'drop tubes margins from ground level, clr(i)

                If blnIsRangeCheckingOrVarAssignment_InpDat Then

                    If intVarIndex_InpDat Mod 2 = 1 Then  'odd number => node is an interior node; spans at interior nodes could be 2.5, 1.25 or 0.635ft = 0.76,0.381, 0.1905m

                        dblMinValDoub_InpDat = 0.0000000001
                        dblMaxValDoub_InpDat = 0.1

                    ElseIf intVarIndex_InpDat Mod 2 = 0 Then

                        dblMinValDoub_InpDat = 0.0
                        dblMaxValDoub_InpDat = 0.0

                    End If

                ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                    Double.TryParse(strDigitString_InpDat, dblTabularDataArray_Inp_Vrt(intVarIndex_InpDat, intColumnIndex_InpDat))

                End If

            ' For columns 10 to 14 and column 17 the parity rule is reversed: odd rows must be 0,
            ' and even rows get a window. Example: in column 10, row 4 accepts 0 to 10 while row 5
            ' accepts only 0.
            Case 10
                If blnIsRangeCheckingOrVarAssignment_InpDat Then

                    If intVarIndex_InpDat Mod 2 = 1 Then  'odd number => node is an interior node; spans at interior nodes could be 2.5, 1.25 or 0.635ft = 0.76,0.381, 0.1905m

                        dblMinValDoub_InpDat = 0.0
                        dblMaxValDoub_InpDat = 0.0

                    ElseIf intVarIndex_InpDat Mod 2 = 0 Then

                        dblMinValDoub_InpDat = 0.0
                        dblMaxValDoub_InpDat = 10

                    End If

                ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                    Double.TryParse(strDigitString_InpDat, dblTabularDataArray_Inp_Vrt(intVarIndex_InpDat, intColumnIndex_InpDat))

                End If

            ' Even rows accept 0 to 50.8; GetUnitOfData gives one-based column 12 the metre unit.
            Case 11

                If blnIsRangeCheckingOrVarAssignment_InpDat Then

                    If intVarIndex_InpDat Mod 2 = 1 Then  'odd number => node is an interior node; spans at interior nodes could be 2.5, 1.25 or 0.635ft = 0.76,0.381, 0.1905m

                        dblMinValDoub_InpDat = 0.0
                        dblMaxValDoub_InpDat = 0.0

                    ElseIf intVarIndex_InpDat Mod 2 = 0 Then

                        dblMinValDoub_InpDat = 0.0
                        dblMaxValDoub_InpDat = 50.8

                    End If

                ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                    Double.TryParse(strDigitString_InpDat, dblTabularDataArray_Inp_Vrt(intVarIndex_InpDat, intColumnIndex_InpDat))

                End If

            ' Even rows accept 0 to 0.05. One-based column 13 has no unit in GetUnitOfData, so its
            ' message shows the bare numbers.
            Case 12

                If blnIsRangeCheckingOrVarAssignment_InpDat Then

                    If intVarIndex_InpDat Mod 2 = 1 Then  'odd number => node is an interior node; spans at interior nodes could be 2.5, 1.25 or 0.635ft = 0.76,0.381, 0.1905m

                        dblMinValDoub_InpDat = 0.0
                        dblMaxValDoub_InpDat = 0.0

                    ElseIf intVarIndex_InpDat Mod 2 = 0 Then

                        dblMinValDoub_InpDat = 0.0
                        dblMaxValDoub_InpDat = 0.05

                    End If

                ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                    Double.TryParse(strDigitString_InpDat, dblTabularDataArray_Inp_Vrt(intVarIndex_InpDat, intColumnIndex_InpDat))

                End If


            ' Column 13 accepts 0 to 1 on even rows. It is the one-based column 14 that
            ' GetUnitOfData labels L/s(m^b), and its value decides the range of column 15.
            Case 13

                If blnIsRangeCheckingOrVarAssignment_InpDat Then

                    If intVarIndex_InpDat Mod 2 = 1 Then  'odd number => node is an interior node; spans at interior nodes could be 2.5, 1.25 or 0.635ft = 0.76,0.381, 0.1905m

                        dblMinValDoub_InpDat = 0.0
                        dblMaxValDoub_InpDat = 0.0

                    ElseIf intVarIndex_InpDat Mod 2 = 0 Then

                        dblMinValDoub_InpDat = 0.0
                        dblMaxValDoub_InpDat = 1.0

                    End If

                ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                    Double.TryParse(strDigitString_InpDat, dblTabularDataArray_Inp_Vrt(intVarIndex_InpDat, intColumnIndex_InpDat))

                End If

            ' Same windows as column 13: zero on odd rows, 0 to 1 on even rows.
            Case 14

                If blnIsRangeCheckingOrVarAssignment_InpDat Then

                    If intVarIndex_InpDat Mod 2 = 1 Then  'odd number => node is an interior node; spans at interior nodes could be 2.5, 1.25 or 0.635ft = 0.76,0.381, 0.1905m

                        dblMinValDoub_InpDat = 0.0
                        dblMaxValDoub_InpDat = 0.0

                    ElseIf intVarIndex_InpDat Mod 2 = 0 Then

                        dblMinValDoub_InpDat = 0.0
                        dblMaxValDoub_InpDat = 1.0

                    End If

                ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                    Double.TryParse(strDigitString_InpDat, dblTabularDataArray_Inp_Vrt(intVarIndex_InpDat, intColumnIndex_InpDat))

                End If


            ' Column 15 depends on another cell: on even rows it reads column 13 of the same row.
            ' Example: if column 13 holds 0.6, column 15 may be 0.000001 to 5; if column 13 holds
            ' 0, or anything up to 1e-10, column 15 must be 0. Column 13 therefore has to be
            ' assigned into the array before column 15 is range-checked, otherwise a stale or
            ' default cell decides the range.
            Case 15

                If blnIsRangeCheckingOrVarAssignment_InpDat Then

                    If intVarIndex_InpDat Mod 2 = 1 Then

                        dblMinValDoub_InpDat = 0.0
                        dblMaxValDoub_InpDat = 0.0
                    ElseIf intVarIndex_InpDat Mod 2 = 0 Then

                        If dblTabularDataArray_Inp_Vrt(intVarIndex_InpDat, intColumnIndex_InpDat - 2) > 0.0000000001 Then

                            dblMinValDoub_InpDat = 0.000001
                            dblMaxValDoub_InpDat = 5.0

                        ElseIf dblTabularDataArray_Inp_Vrt(intVarIndex_InpDat, intColumnIndex_InpDat - 2) <= 0.0000000001 Then

                            dblMinValDoub_InpDat = 0
                            dblMaxValDoub_InpDat = 0

                        End If

                    End If
                ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                    Double.TryParse(strDigitString_InpDat, dblTabularDataArray_Inp_Vrt(intVarIndex_InpDat, intColumnIndex_InpDat))

                End If

            ' Column 16 has no parity rule and accepts 0 to 5 on every row, the same window as
            ' columns 18 to 23.
            Case 16

                If blnIsRangeCheckingOrVarAssignment_InpDat Then

                    dblMinValDoub_InpDat = 0.0
                    dblMaxValDoub_InpDat = 5.0

                ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                    Double.TryParse(strDigitString_InpDat, dblTabularDataArray_Inp_Vrt(intVarIndex_InpDat, intColumnIndex_InpDat))

                End If

            Case 17

                If blnIsRangeCheckingOrVarAssignment_InpDat Then

                    If intVarIndex_InpDat Mod 2 = 1 Then  'odd number => node is an interior node; spans at interior nodes could be 2.5, 1.25 or 0.635ft = 0.76,0.381, 0.1905m

                        dblMinValDoub_InpDat = 0.0
                        dblMaxValDoub_InpDat = 0.0

                    ElseIf intVarIndex_InpDat Mod 2 = 0 Then

                        dblMinValDoub_InpDat = 0.0
                        dblMaxValDoub_InpDat = 1.0


                    End If


                ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                    Double.TryParse(strDigitString_InpDat, dblTabularDataArray_Inp_Vrt(intVarIndex_InpDat, intColumnIndex_InpDat))
                End If

            ' The six columns 18 to 23 share one window, which is kept in
            ' SetMinMaxForLhlCoefficients, so a change there applies to all six.
            Case 18, 19, 20, 21, 22, 23

                If blnIsRangeCheckingOrVarAssignment_InpDat Then

                    SetMinMaxForLhlCoefficients(dblMinValDoub_InpDat, dblMaxValDoub_InpDat)

                ElseIf Not blnIsRangeCheckingOrVarAssignment_InpDat Then

                    Double.TryParse(strDigitString_InpDat, dblTabularDataArray_Inp_Vrt(intVarIndex_InpDat, intColumnIndex_InpDat))

                End If

            ' Columns outside 0 to 23 do nothing in either mode: no bounds are set, the array is
            ' not written, and the flag stays False from the reset above.
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Sets 0 and 5 as the bounds for columns 18 to 23; column 16 uses the same numbers written
    ''' inline.
    ''' </summary>
    Private Sub SetMinMaxForLhlCoefficients(ByRef dblMinValDoub_InpDat As Double, ByRef dblMaxValDoub_InpDat As Double)

        dblMinValDoub_InpDat = 0.0: dblMaxValDoub_InpDat = 5.0

    End Sub

    ''' <summary>
    ''' Shows the message box for one error code and then sets the caller's error flag. Before
    ''' choosing the text, it works out whether the row lies in the nontabular or the tabular block,
    ''' which closing phrase fits (editing the input file or editing data during a simulation), and
    ''' which unit to append. intVarIndex is reported as the row number and the column is made
    ''' one-based. Code 5 is the code that re-parses the digit string and can end without any
    ''' message.
    ''' </summary>
    Public Sub InputDataErrorsFunction(intRowIndex_InpDat As Integer, intColumnIndex_Inpdat As Integer, intVarIndex_InpDat As Integer, intInpDatErrorindex_InpDat As Integer, intMinValInt_InpDat As Integer,
                                       intMaxValInt_InpDat As Integer, dblMinValDoub_InpDat As Double, dblMaxValDoub_InpDat As Double, dblTotalHeadLateralInlet_Inp_Ief As Double,
                                       dblSetPressureHeadPRV_Inp_Ief As Double, dblMinPreHeadMarginPRV_Inp_Ief As Double, dblMaxPressureHeadPRV_Inp_Ief As Double, dblWatTemperature_Inp_Ief As Double,
                                       dblLateralLength_Inp_Ief As Double, dblTabularDataArray_Inp_Ief(,) As Double, intNumberOfFirstNonDataRows_InpDat As Integer,
                                       intNumberOfNonTabularDataRows_InpDat As Integer, intNumberOfNonDataRows_InpDat As Integer, intNumberOfLatPipeSegments_Inp_Ief As Integer,
                                       intNumberOfEmittersOnLat_Inp_Ief As Integer, intNumberOfLinks_Inp_Ief As Integer, intNumberOfNodes_Inp_Ief As Integer, intLatPipeSegmentAccum_Ief As Integer, intEmittersOnLatAccum_Ief As Integer, strDigitString_InpDat As String, blnIsVarInt_InpDat As Boolean,
                                       ByRef blnIsInpDatError_InpDat As Boolean, strSystemConfigOption_InpPub As String, blnIsSimulation_InpPub As Boolean)

        Dim strColumnNoText As String, strVarName As String
        ' blnisTabularData starts True, so a row outside both blocks is treated as tabular and
        ' gets an empty title.
        Dim blnisTabularData As Boolean = True, strErrorLocationLabel As String = String.Empty, strEndOfErrorMessageLabel As String
        Dim intIntegerInputData As Integer
        Dim dblDoubleInputData As Double, intTemporaryColumnIndex As Integer

        ' The table routines use zero-based columns, and adding 1 gives the column a user counts.
        ' Zero-based column 3 is therefore reported as column #4 and looked up as 4 in
        ' GetUnitOfData.
        intTemporaryColumnIndex = intColumnIndex_Inpdat + 1

        ' Nontabular rows are those just after the leading non-data rows. Example: with 3 leading
        ' rows and 12 nontabular rows, rows 4 to 15 get the nontabular title. A row counts as
        ' tabular only when it exceeds the nontabular rows plus intNumberOfNonDataRows, for
        ' example rows above 18 when that count is 6.
        If intNumberOfFirstNonDataRows_InpDat < intRowIndex_InpDat AndAlso intRowIndex_InpDat <= (intNumberOfFirstNonDataRows_InpDat + intNumberOfNonTabularDataRows_InpDat) Then

            strErrorLocationLabel = "        Error - Nontabular input data block"

            blnisTabularData = False

        ElseIf intNumberOfNonTabularDataRows_InpDat + intNumberOfNonDataRows_InpDat < intRowIndex_InpDat Then

            strErrorLocationLabel = "        Error - Tabular input data block "

        End If

        ' Picks the closing phrase: outside a simulation the user is told to edit the input data
        ' file, during a simulation to edit the data.
        If Not blnIsSimulation_InpPub Then

            strEndOfErrorMessageLabel = "Edit input data file!"

        Else

            strEndOfErrorMessageLabel = "Edit data!"

        End If

        ' The unit is computed for every code, but only codes 5 and 54 put it into their text.
        strColumnNoText = GetUnitOfData(intVarIndex_InpDat, (intTemporaryColumnIndex), blnisTabularData, strSystemConfigOption_InpPub) 'temporary column index is required as MassSimulation  sub modified column index

        Select Case intInpDatErrorindex_InpDat

            ' Code 1 has its own fixed title instead of the block label; code 34 reports the same
            ' kind of file-open failure under the block label.
            Case 1

                MessageBox.Show("   Cannot open input data file: 'InputData_LinLat.Inp'." + vbCrLf + vbCrLf + "   Check if file exists in the current project folder or " + vbCrLf + "   opened by another application", "Error - Opening input data file", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Code 2 names a column only for tabular rows, because a nontabular row holds a single
            ' value (code 4 requires exactly one column there).
            Case 2

                If blnisTabularData Then

                    MessageBox.Show("   Incorrect numeric format, at row #" + intVarIndex_InpDat.ToString + " and column #" + intTemporaryColumnIndex.ToString + ". " + vbCrLf + "   " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

                ElseIf Not blnisTabularData Then

                    MessageBox.Show("   Incorrect numeric format, at row #" + intVarIndex_InpDat.ToString + ", " + vbCrLf + "   " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            ' Codes 3 and 4 report too few or too many columns in a row: 24 are required in the
            ' tabular block, and, for code 4 only, 1 in the nontabular block.
            Case 3

                MessageBox.Show("    Less than 24 columns of data in row #" + intVarIndex_InpDat.ToString + " of the tabular data" + vbCrLf + vbCrLf + "   The number of data columns must be 24, " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 4

                If blnisTabularData Then

                    MessageBox.Show("   More than twenty 24 columns of data in row #" & intVarIndex_InpDat & " of the tabular data" + vbCrLf + vbCrLf + "   The number of data columns must be 24, " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

                ElseIf Not blnisTabularData Then

                    MessageBox.Show("   More than 1 column of data in row #" & intVarIndex_InpDat & " of the nontabular data" + vbCrLf + vbCrLf + "   The number of data columns must be 1 " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            ' Code 5 re-parses the raw string and repeats the bounds comparison itself, so it
            ' shows a message only when the value lies outside the min and max filled by a
            ' range-mode call for the same row or cell. The integer flag decides which parse is
            ' used; for a table cell, GetVarRangeTypeTabularData reset the flag, and it is True
            ' only for columns 0 to 2.
            Case 5

                If blnisTabularData Then

                    If blnIsVarInt_InpDat Then

                        ' A failed parse leaves 0, so text that is not a whole number is judged as
                        ' 0; in column 1, whose minimum is 2, that is reported as out of range.
                        Integer.TryParse(strDigitString_InpDat, intIntegerInputData)

                        If intIntegerInputData < intMinValInt_InpDat OrElse intIntegerInputData > intMaxValInt_InpDat Then

                            ' The note in the text covers an earlier entry that is missing, which
                            ' moves later values under the wrong column's bounds. It lists columns
                            ' #1 up to the one before the reported column.
                            MessageBox.Show("   Input data in row #" + intVarIndex_InpDat.ToString + " and column #" + intTemporaryColumnIndex.ToString + " is out of range." + vbCrLf + vbCrLf + "   Permissible range is between " + intMinValInt_InpDat.ToString + " and " + intMaxValInt_InpDat.ToString + ". " + vbCrLf + "   " + strEndOfErrorMessageLabel + vbCrLf + vbCrLf + "   Note: If the indicated data item is within range and the" + vbCrLf + "             error persists, then it is likley that one of the entries" + vbCrLf + "             in columns #1 to " + (intTemporaryColumnIndex - 1).ToString + " of the current row might be" + vbCrLf + "             missing. Please check!", strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If

                    ElseIf Not blnIsVarInt_InpDat Then

                        ' Example: row 6, zero-based column 3, text "1.25", bounds 0 to 0 from the
                        ' even-row rule. Since 1.25 > 0, the box reports column #4 as out of
                        ' range, "between 0 and 0m".
                        Double.TryParse(strDigitString_InpDat, dblDoubleInputData)

                        If Not blnIsVarInt_InpDat AndAlso (dblDoubleInputData < dblMinValDoub_InpDat OrElse dblDoubleInputData > dblMaxValDoub_InpDat) Then

                            MessageBox.Show("   Input data in row #" + intVarIndex_InpDat.ToString + " and column #" + intTemporaryColumnIndex.ToString + " is out of range. " + vbCrLf + vbCrLf + "   Permissible range is between " + dblMinValDoub_InpDat.ToString + " and " + dblMaxValDoub_InpDat.ToString + strColumnNoText + ". " + vbCrLf + "   " + strEndOfErrorMessageLabel + vbCrLf + vbCrLf + "   Note: If the indicated data item is within range and the" + vbCrLf + "             error persists, then it is likley that one of the entries" + vbCrLf + "             in columns #1 to " + (intTemporaryColumnIndex - 1).ToString + " of the current row might be" + vbCrLf + "             missing. Please check!", strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If

                    End If

                ElseIf Not blnisTabularData Then

                    ' A nontabular message names the quantity instead of a row and column.
                    ' GetNonTabVarName supplies the name using the same index-to-quantity order
                    ' per configuration as GetVarRangeTypeNonTabularData. The string is cleared
                    ' first, so an unmatched index leaves an empty name.
                    strVarName = String.Empty

                    GetNonTabVarName(intVarIndex_InpDat, strVarName, strSystemConfigOption_InpPub)

                    If blnIsVarInt_InpDat Then

                        Integer.TryParse(strDigitString_InpDat, intIntegerInputData)

                        ' Example: Emitter-On-Lateral, index 8, text "15". The bounds are 1 to 12
                        ' from IntVarRanges id 4, and 15 > 12, so the box reports the number of
                        ' spans as out of range.
                        If intIntegerInputData < intMinValInt_InpDat OrElse intIntegerInputData > intMaxValInt_InpDat Then

                            MessageBox.Show("   The " + strVarName + " is out of range," + vbCrLf + vbCrLf + "   Permissible range is between " + intMinValInt_InpDat.ToString + " and " + intMaxValInt_InpDat.ToString + ". " + vbCrLf + "   " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If

                    ElseIf Not blnIsVarInt_InpDat Then

                        Double.TryParse(strDigitString_InpDat, dblDoubleInputData)

                        If Not blnIsVarInt_InpDat Then

                            If dblDoubleInputData < dblMinValDoub_InpDat OrElse dblDoubleInputData > dblMaxValDoub_InpDat Then

                                If intVarIndex_InpDat <> 3 Then

                                    MessageBox.Show("   The " + strVarName + " is out of range," + vbCrLf + vbCrLf + "   Permissible range is between " + dblMinValDoub_InpDat.ToString + " and " + dblMaxValDoub_InpDat.ToString + strColumnNoText + ". " + vbCrLf + "   " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

                                Else  'Row 3 which is net pressure margin by the prv

                                    MessageBox.Show("   The " + strVarName + " is out of range," + vbCrLf + vbCrLf + "   Permissible range is between " + dblMinValDoub_InpDat.ToString + " and " + dblMaxValDoub_InpDat.ToString + strColumnNoText + ". " + vbCrLf + "   " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)


                                End If

                            End If

                        End If

                    End If

                End If

            ' Codes 6 to 10 concern the index columns: 6 and 9 report a cell whose correct value
            ' is 1, 7 and 8 report node indices in adjacent columns of one row, and 10 reports
            ' link indices across consecutive rows.
            Case 6  'node index

                MessageBox.Show("   Nodal index specified in row #" + intVarIndex_InpDat.ToString + " and column #" + intTemporaryColumnIndex.ToString + vbCrLf + "   is incorrect.  " + vbCrLf + vbCrLf + "   Correct nodal index is 1. " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 7   'node index 2

                ' The reported cell is compared with row+1, within 1e-10, to decide which of the
                ' two columns to blame. Example at row 4: if the reported cell holds 5 (= 4+1), it
                ' is taken as right and the column to its left should be 4; if it holds 7 while
                ' the left cell holds 5, the reported column should be 6.
                If Math.Abs(dblTabularDataArray_Inp_Ief(intVarIndex_InpDat, intColumnIndex_Inpdat) - (intVarIndex_InpDat + 1)) <= 0.0000000001 Then

                    MessageBox.Show("   Nodal indices specified in row #" + intVarIndex_InpDat.ToString + " and columns # " + (intTemporaryColumnIndex - 1).ToString + " and " + intTemporaryColumnIndex.ToString + vbCrLf + "   are inconsistent. " + vbCrLf + vbCrLf + "   The nodal index in column #" + (intTemporaryColumnIndex - 1).ToString + " should be equal to " + (dblTabularDataArray_Inp_Ief(intVarIndex_InpDat, intColumnIndex_Inpdat) - 1.0).ToString + "." + vbCrLf + "   " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

                Else

                    MessageBox.Show("   Nodal indices specified in row #" + intVarIndex_InpDat.ToString + " and columns # " + (intTemporaryColumnIndex - 1).ToString + " and " + intTemporaryColumnIndex.ToString + " are " + vbCrLf + "   inconsistent. " + vbCrLf + vbCrLf + "   In this row, the nodal index in column #" + intTemporaryColumnIndex.ToString + " should be equal to " + (dblTabularDataArray_Inp_Ief(intVarIndex_InpDat, intColumnIndex_Inpdat - 1) + 1.0).ToString + "." + vbCrLf + "   " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            Case 8  'node index 3

                ' Same scheme with a gap of 2. Example at row 3: if the reported cell holds 4 (=
                ' 3+1), the left column should be 2; otherwise the reported column should be the
                ' left cell plus 2.
                If Math.Abs(dblTabularDataArray_Inp_Ief(intVarIndex_InpDat, intColumnIndex_Inpdat) - (intVarIndex_InpDat + 1)) <= 0.0000000001 Then

                    MessageBox.Show("   Nodal indices specified in row #" + intVarIndex_InpDat.ToString + " and columns # " + (intTemporaryColumnIndex - 1).ToString + " and " + intTemporaryColumnIndex.ToString + vbCrLf + "   are inconsistent." + vbCrLf + vbCrLf + "   In this row, the nodal index in column #" + (intTemporaryColumnIndex - 1).ToString + " should be equal to " + (dblTabularDataArray_Inp_Ief(intVarIndex_InpDat, intColumnIndex_Inpdat) - 2).ToString + "." + vbCrLf + "   " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

                Else

                    MessageBox.Show("   Nodal indices specified in row #" + intVarIndex_InpDat.ToString + " and columns # " + (intTemporaryColumnIndex - 1).ToString + " and " + intTemporaryColumnIndex.ToString + vbCrLf + "   are inconsistent." + vbCrLf + vbCrLf + "   In this row, the nodal index in column #" + intTemporaryColumnIndex.ToString + " should be equal to " + (dblTabularDataArray_Inp_Ief(intVarIndex_InpDat, intColumnIndex_Inpdat - 1) + 2.0).ToString + "." + vbCrLf + "   " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            Case 9  'link index

                MessageBox.Show("   Link index specified in row #" + intVarIndex_InpDat.ToString + " and column #" + intTemporaryColumnIndex.ToString + " is incorrect. " + vbCrLf + vbCrLf + "   Correct link index is 1. " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)


            ' Code 10 names rows intVarIndex-1 and intVarIndex and gives the row number itself as
            ' the expected value, so in row 7 the index should be 7.
            Case 10  'link index 2

                MessageBox.Show("   Link indices specified in column #" + intTemporaryColumnIndex.ToString + " and rows #" + (intVarIndex_InpDat - 1).ToString + " and " + intVarIndex_InpDat.ToString + " are" + vbCrLf + "   inconsistent." + vbCrLf + vbCrLf + "   Nodal index in row #" + intVarIndex_InpDat.ToString + " should be equal to " + intVarIndex_InpDat.ToString + ". " + vbCrLf + "   " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 11   'node distance from the latreal inlet

                MessageBox.Show("   Nodal distance specified in row #" + intVarIndex_InpDat.ToString + "  and column #" + intTemporaryColumnIndex.ToString + " is incorrect. " + vbCrLf + vbCrLf + "   Correct value is zero. " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Three cells are read: the segment length two columns left, the upstream-node
            ' distance one column left, and the downstream-node distance in the reported column.
            ' The stated rule is length plus upstream distance equals downstream distance, for
            ' example 12.5 m + 25 m should give 37.5 m. Row 1, the other odd rows and the even
            ' rows show the same numbers with slightly different wording.
            Case 12  'lateral pipe length does not agree with distance between nodes

                If intVarIndex_InpDat = 1 Then

                    MessageBox.Show("   The length of the lateral pipe segment specified in row #" + intVarIndex_InpDat.ToString + " and" + vbCrLf + "   column #" + (intTemporaryColumnIndex - 2).ToString + ", and the corresponding nodal distances specified in" + vbCrLf + "   row #" + intVarIndex_InpDat.ToString + " and columns #" + (intTemporaryColumnIndex - 1).ToString + " and " + intTemporaryColumnIndex.ToString + " are inconsistent." + vbCrLf + vbCrLf + "   The current length of the lateral pipe segment (" + dblTabularDataArray_Inp_Ief(intVarIndex_InpDat, intColumnIndex_Inpdat - 2).ToString + "m) plus " + vbCrLf + "   the distance from the lateral inlet of the upstream end node of " + vbCrLf + "   the segment (" + dblTabularDataArray_Inp_Ief(intVarIndex_InpDat, intColumnIndex_Inpdat - 1).ToString + "m) should be equal to the current distance of " + vbCrLf + "   the downstream end node of the segment from the lateral inlet" + vbCrLf + "   (" + dblTabularDataArray_Inp_Ief(intVarIndex_InpDat, intColumnIndex_Inpdat).ToString + "m).  " + strEndOfErrorMessageLabel + vbCrLf + vbCrLf + "   Note: If error message perists, check for the number of significant" + vbCrLf + "             digits in columns #" + (intTemporaryColumnIndex - 2).ToString + ", " + (intTemporaryColumnIndex - 1).ToString + ", and " + intTemporaryColumnIndex.ToString + ". They ought to be the same.", strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

                If intVarIndex_InpDat > 1 AndAlso (intVarIndex_InpDat Mod 2 = 1) Then

                    MessageBox.Show("   The length of the lateral pipe segment specified in row #" + intVarIndex_InpDat.ToString + " and" + vbCrLf + "   column #" + (intTemporaryColumnIndex - 2).ToString + ", and the corresponding  nodal distances specified in" + vbCrLf + "   row #" + intVarIndex_InpDat.ToString + " and columns #" + (intTemporaryColumnIndex - 1).ToString + " and " + intTemporaryColumnIndex.ToString + " are inconsistent." + vbCrLf + vbCrLf + "   The current length of the lateral pipe segment (" + dblTabularDataArray_Inp_Ief(intVarIndex_InpDat, intColumnIndex_Inpdat - 2).ToString + "m) plus the  " + vbCrLf + "   current distance from the lateral inlet of the upstream end node of" + vbCrLf + "   the segment (" + dblTabularDataArray_Inp_Ief(intVarIndex_InpDat, intColumnIndex_Inpdat - 1).ToString + "m) should be equal to the current distance of" + vbCrLf + "   the downstream end node of the segment from the lateral inlet " + vbCrLf + "   (" + dblTabularDataArray_Inp_Ief(intVarIndex_InpDat, intColumnIndex_Inpdat).ToString + "m). " + strEndOfErrorMessageLabel + vbCrLf + vbCrLf + "   Note: If error message perists, check for the number of significant" + vbCrLf + "             digits in columns #" + (intTemporaryColumnIndex - 2).ToString + ", " + (intTemporaryColumnIndex - 1).ToString + ", and " + intTemporaryColumnIndex.ToString + ". They ought to be the same.", strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

                ElseIf intVarIndex_InpDat Mod 2 = 0 Then

                    MessageBox.Show("   The length of the lateral pipe segment specified in row #" + intVarIndex_InpDat.ToString + " and" + vbCrLf + "   column #" + (intTemporaryColumnIndex - 2).ToString + ", and the corresponding  nodal distances specified in" + vbCrLf + "   row #" + intVarIndex_InpDat.ToString + " and columns #" + (intTemporaryColumnIndex - 1).ToString + " and " + intTemporaryColumnIndex.ToString + " are inconsistent." + vbCrLf + vbCrLf + "   The length of the lateral pipe segment (" + dblTabularDataArray_Inp_Ief(intVarIndex_InpDat, intColumnIndex_Inpdat - 2).ToString + "m) plus the current " + vbCrLf + "   distance from the lateral inlet of the upstream end node of" + vbCrLf + "   the segment (" + dblTabularDataArray_Inp_Ief(intVarIndex_InpDat, intColumnIndex_Inpdat - 1).ToString + "m) should be equal to the current distance " + vbCrLf + "   of the downstream end node of the segment from the lateral  " + vbCrLf + "   inlet (" + dblTabularDataArray_Inp_Ief(intVarIndex_InpDat, intColumnIndex_Inpdat).ToString + "m). " + strEndOfErrorMessageLabel + vbCrLf + vbCrLf + "   Note: If error message perists, check for the number of significant" + vbCrLf + "             digits in columns #" + (intTemporaryColumnIndex - 2).ToString + ", " + (intTemporaryColumnIndex - 1).ToString + ", and " + intTemporaryColumnIndex.ToString + ". They ought to be the same.", strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            ' Codes 13 and 14 identify the node by the value in column 0 of the current row,
            ' printed from the Double array.
            Case 13  'elevations consistency

                MessageBox.Show("   Nodal elevations specified in column #" + intTemporaryColumnIndex.ToString + " and rows #" + intVarIndex_InpDat.ToString + " and " + (intVarIndex_InpDat - 1).ToString + vbCrLf + "   are inconsistent." + vbCrLf + vbCrLf + "   These entries represent elevation of the same node, node #" & dblTabularDataArray_Inp_Ief(intVarIndex_InpDat, 0) & "." + vbCrLf + "   Thus, they ought to be equal. " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 14  'elevations consistency 2

                MessageBox.Show("   Nodal elevations specified in row #" + intVarIndex_InpDat.ToString + " and column #" + (intTemporaryColumnIndex - 1).ToString + " and row #" + (intVarIndex_InpDat - 1).ToString + vbCrLf + "   and column #" + intTemporaryColumnIndex.ToString + " are inconsistent." + vbCrLf + vbCrLf + "   These entries represent elevation of the same node, node #" + dblTabularDataArray_Inp_Ief(intVarIndex_InpDat, 0).ToString + " , thus" + vbCrLf + "   they need to be equal, " + strEndOfErrorMessageLabel + vbCrLf + vbCrLf + "   Note: If error message perists, check for the number of significant" + vbCrLf + "             digits in columns #" + (intTemporaryColumnIndex - 1).ToString + " and " + intTemporaryColumnIndex.ToString + ". They ought to be the same.", strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Codes 15 to 17 point back from the reported column by 3, 2 and 1 columns to the
            ' drop-tube length, the drop-tube diameter and the relative roughness, which places
            ' these three just left of the reported column in that order.
            Case 15  'droptube length cannot be 0

                MessageBox.Show("   The droptube length specified in row #" + intVarIndex_InpDat.ToString + " and column #" + (intTemporaryColumnIndex - 3).ToString + " is " + vbCrLf + "   incorrect." + vbCrLf + vbCrLf + "   The length of the droptube cannot be zero. " + vbCrLf + "   " + strEndOfErrorMessageLabel + vbCrLf + vbCrLf + "   Note: This error can also be reported when the coefficient of the " + vbCrLf + "              emitter head-discharge equation is mistakenly set to a " + vbCrLf + "              nonzero value in a row where it ought to be zero.", strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 16   'droptube diameter cannot be 0

                MessageBox.Show("   The droptube diameter specified in row #" + intVarIndex_InpDat.ToString + " and column #" + (intTemporaryColumnIndex - 2).ToString + " is " + vbCrLf + "   incorrect." + vbCrLf + vbCrLf + "   The diameter of the droptube cannot be zero. " + vbCrLf + "   " + strEndOfErrorMessageLabel + vbCrLf + vbCrLf + "   Note: This error can also be reported when the coefficient of the " + vbCrLf + "              emitter head-discharge equation is mistakenly set to a " + vbCrLf + "              nonzero value in a row where it ought to be 0.", strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 17  'dlr cannot be 0

                MessageBox.Show("   The droptube relative roughness specified in row #" + intVarIndex_InpDat.ToString + vbCrLf + "   and column #" + (intTemporaryColumnIndex - 1).ToString + " is incorrect." + vbCrLf + vbCrLf + "   The relative roughness of the droptube cannot be 0." + vbCrLf + "   " + strEndOfErrorMessageLabel + vbCrLf + vbCrLf + "   Note: This error can also be reported when the coefficient " + vbCrLf + "              of the emitter head-discharge equation is mistakenly " + vbCrLf + "              set to a nonzero value in a row where it ought to be 0. ", strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Codes 18 and 19 read positions relative to the reported column: the nodal elevation
            ' seven columns left, the emitter or downstream elevation six left, and the drop-tube
            ' length three left.
            Case 18  'nodal elevation lower than emitter elevation

                MessageBox.Show("   Nodal elevations specified in row #" + intVarIndex_InpDat.ToString + " and columns #" + (intTemporaryColumnIndex - 7).ToString _
                    + " and " + (intTemporaryColumnIndex - 6).ToString + " are " + vbCrLf + "   inconsistent." + vbCrLf + vbCrLf + "   Nodal elevation specified in row #" + intVarIndex_InpDat.ToString + " and column #" + (intTemporaryColumnIndex - 7).ToString + " cannot be " + vbCrLf + "   lower than the corresponding emitter elevation, specified in " + vbCrLf + "   row #" + intVarIndex_InpDat.ToString + " and column #" + (intTemporaryColumnIndex - 6).ToString + ". " _
                    + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)


            ' Code 19 states that the upstream elevation minus the drop-tube length must equal the
            ' downstream elevation; for example, 4.0 m minus 1.5 m should give 2.5 m in the column
            ' six to the left.
            Case 19   'dli consistency

                MessageBox.Show("   The length of the droptube specified in row #" + intVarIndex_InpDat.ToString + " and column #" + (intTemporaryColumnIndex - 3).ToString + vbCrLf + "   is inconsistent with the inputs specified elsewhere in the row. " + vbCrLf + vbCrLf + "   The difference between the elevation of the upstream end node" + vbCrLf + "   of the droptube (" + dblTabularDataArray_Inp_Ief(intVarIndex_InpDat, intColumnIndex_Inpdat - 7).ToString + _
                    "m) and its length (" + dblTabularDataArray_Inp_Ief(intVarIndex_InpDat, intColumnIndex_Inpdat - 3).ToString + "m) must be equal to " + vbCrLf + "   the elevation of the downstream end node of the droptube " + vbCrLf + "   (" + dblTabularDataArray_Inp_Ief(intVarIndex_InpDat, intColumnIndex_Inpdat - 6).ToString + "m). " + strEndOfErrorMessageLabel + vbCrLf + vbCrLf + "   Note: If error message perists, check for the number of significant" + vbCrLf + "             digits in columns #" + (intTemporaryColumnIndex - 7).ToString + " and " + (intTemporaryColumnIndex - 3).ToString + ". They ought to be the same. ", strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 20  'Elevations of the upstream and downstream end nodes must be equal

                ' The value in the reported column picks the wording: at or below 1e-10 the row is
                ' described as a nonjunction node, above it as a lateral with emitters placed
                ' directly on it.
                If dblTabularDataArray_Inp_Ief(intVarIndex_InpDat, intColumnIndex_Inpdat) <= 0.0000000001 Then

                    MessageBox.Show("   Nodal elevations specified in row #" + intVarIndex_InpDat.ToString + " and columns #" + (intTemporaryColumnIndex - 7).ToString + " and " + (intTemporaryColumnIndex - 6).ToString + " are " + vbCrLf + "   inconsistent." + vbCrLf + vbCrLf + "   For a nonjunction node (i.e., a node without an outlet port) these" + vbCrLf + "   elevations must be equal. " + strEndOfErrorMessageLabel + vbCrLf + vbCrLf + "   Note: If error message persists, check for the number of significant" + vbCrLf + "             digits in columns #" + (intTemporaryColumnIndex - 7).ToString + " and " + (intTemporaryColumnIndex - 6).ToString + ". They ought to be the same." + vbCrLf + vbCrLf + "             This error can also be reported for a junction node, when the" + vbCrLf + "             coefficient of the emitter head-discharge equation is mistakenly" + vbCrLf + "             set to zero", strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

                ElseIf dblTabularDataArray_Inp_Ief(intVarIndex_InpDat, intColumnIndex_Inpdat) > 0.0000000001 Then

                    MessageBox.Show("   Nodal elevations specified in row #" + intVarIndex_InpDat.ToString + " and columns #" + (intTemporaryColumnIndex - 7).ToString + " and " + (intTemporaryColumnIndex - 6).ToString + " are " + vbCrLf + "   inconsistent." + vbCrLf + vbCrLf + _
                                "   For a lateral with emitters placed directly on the lateral these" + vbCrLf + "   elevations must be equal. " + strEndOfErrorMessageLabel + vbCrLf + vbCrLf + "   Note: If error message persists, check for the number of significant" _
                                + vbCrLf + "             digits in columns #" + (intTemporaryColumnIndex - 7).ToString + " and " + (intTemporaryColumnIndex - 6).ToString + ". They ought to be the same.", strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If
            ' Codes 21 to 23 require a zero drop-tube roughness, diameter or length where the
            ' emitter sits directly on the lateral or the node is not a junction; each names the
            ' column one, two or three to the left of the reported one.
            Case 21  'droptube relative roughnesind of droptube must be 0 for jucntion nodes

                MessageBox.Show("   The relative roughness of the droptube specified in row #" + intVarIndex_InpDat.ToString _
                                    + vbCrLf + "   and column #" + (intTemporaryColumnIndex - 1).ToString _
                                    + " is incorrect." + vbCrLf + vbCrLf + "   For a system with an emitter placed directly on the lateral, " + vbCrLf + "   droptube relative roughness must be set to zero. " + vbCrLf + "   " +
                                    strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 22
                'Diamter of droptube for junction node with emitters on the lateral must be 0

                MessageBox.Show("   The diameter of the droptube specified in row #" + intVarIndex_InpDat.ToString + " and " + vbCrLf +
                                "   column #" + (intTemporaryColumnIndex - 2).ToString + " is incorrect." + vbCrLf + vbCrLf +
                                "   For a junction node with an emitter placed directly on the " + vbCrLf +
                                "   lateral or for a node along the lateral that is not a junction " + vbCrLf +
                                "   node, the drop-tube diameter must be set to 0mm. " + vbCrLf +
                                "   " + strEndOfErrorMessageLabel,
                                strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 23
                'The length of droptube for junction node with emitters on the lateral must be 0

                MessageBox.Show("   The length of the droptube specified in row #" + intVarIndex_InpDat.ToString + " and " + vbCrLf +
                                "   column #" + (intTemporaryColumnIndex - 3).ToString + " is incorrect." + vbCrLf + vbCrLf +
                                "   For a junction node with an emitter placed directly on the " + vbCrLf +
                                "   lateral or for a node along the lateral that is not a junction " + vbCrLf +
                                "   node, the drop-tube length must be set to 0m. " + vbCrLf +
                                "   " + strEndOfErrorMessageLabel,
                                strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Codes 24 and 25 show the same text for the two drop-tube configurations (the
            ' exponent cannot be zero at a junction), and code 26 states the opposite rule for
            ' nodes that are not junctions.
            Case 24
                'Exponent of emitter for junction node with droptube-prv-emitter must not be 0

                MessageBox.Show("   The exponent of the emitter head-discharge equation, specified " + vbCrLf +
                                "   in row #" + intVarIndex_InpDat.ToString + " and column #" + intTemporaryColumnIndex.ToString + " is incorrect." + vbCrLf + vbCrLf +
                                "   The current node Is a junction node, i.e., a node with an outlet " + vbCrLf +
                                "   port. Thus, the exponent cannot be zero. " + vbCrLf +
                                "   " + strEndOfErrorMessageLabel,
                                strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 25
                'Exponent of emitter for junction node with droptube-emitter must not be 0

                MessageBox.Show("   The exponent of the emitter head-discharge equation, specified " + vbCrLf +
                                "   in row #" + intVarIndex_InpDat.ToString + " and column #" + intTemporaryColumnIndex.ToString + " is incorrect." + vbCrLf + vbCrLf +
                                "   The current node Is a junction node, i.e., a node with an outlet " + vbCrLf +
                                "   port. Thus, the exponent cannot be zero. " + vbCrLf +
                                "   " + strEndOfErrorMessageLabel,
                                strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 26
                'Exponent of emitter for nodes along the lateral, except for the junction nodes with the emitters on the lateral, must be 0

                MessageBox.Show("   The exponent of the emitter head-discharge equation, specified " + vbCrLf +
                                "   in row #" + intVarIndex_InpDat.ToString + " and column #" + intTemporaryColumnIndex.ToString + " is incorrect." + vbCrLf + vbCrLf +
                                "   The current node is Not a junction node (i.e., it Is Not a node with" + vbCrLf +
                                "   an outlet port). Thus, the exponent must be set to zero. " + vbCrLf +
                                "   " + strEndOfErrorMessageLabel,
                                strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)



            ' Codes 27 to 40 cover the local head loss coefficients. The test that led to each
            ' code is not made here; this routine only displays the text with the row and column
            ' filled in.
            Case 27  'local energy loss coefficient for only lateral segment must be 0

                MessageBox.Show("   The local head loss coefficient specified in row #" + intVarIndex_InpDat.ToString _
                     + vbCrLf + "   and column #" + intTemporaryColumnIndex.ToString + " is incorrect." + vbCrLf + vbCrLf +
                     "   In a lateral pipe segment row, this coefficient must be set  " + vbCrLf + "   to zero. " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 28 'local energy loss coefficient for inlet segment must be 0

                MessageBox.Show("   The local head loss coefficient specified in row #" + intVarIndex_InpDat.ToString _
                     + vbCrLf + "   and column #" + intTemporaryColumnIndex.ToString + " is incorrect.  " + vbCrLf + vbCrLf +
                     "   For the inlet end lateral pipe segment, this coefficient must" + vbCrLf + "   be set to zero. " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Code 29 names the reported column and the one before it as the pair in conflict.
            Case 29 'only uone of the three energy loss coefficients can be non-zero

                MessageBox.Show("   Error in the local head loss coefficients specified in row #" & intVarIndex_InpDat & " and " + vbCrLf +
                                "   columns #" + (intTemporaryColumnIndex - 1).ToString + " And " + intTemporaryColumnIndex.ToString + "." + vbCrLf + vbCrLf +
                                "   Only one of these coefficients can be assigned a nonzero value " + vbCrLf +
                                "   in a row. " + strEndOfErrorMessageLabel,
                                strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Code 30 names no column: it reports a row without any coefficient although an
            ' emitter sits upstream of the segment.
            Case 30 'local energy loss coefficient for  non-inlet lateral segment that has a prv-emitter assembly1, which is the upstream emitter of the current lateral segment, must be 0

                MessageBox.Show("   No local head loss coefficient Is specified in row #" + intVarIndex_InpDat.ToString _
                                    + vbCrLf + vbCrLf + vbCrLf + "   There is an emitter upstream of the current lateral" + vbCrLf + "   pipe segment. Thus, at least the coefficient for the" + vbCrLf + _
                                     "   head loss associated with line-flow must be set to " + vbCrLf + "   a nonzero value. " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Codes 31 to 40, apart from 34, each pair a kind of node with a rule for the
            ' coefficient in the reported column: zero where the coefficient does not apply (31,
            ' 35, 38, 40), and nonzero for the branching-flow or elbow coefficient at a junction
            ' (32, 33, 36, 37, 39).
            Case 31  'local energy loss coefficent for junction node that has only prv-emitter assemboly1, which is the upstream emitter of the current lateral segment, cannot be 0

                MessageBox.Show("   The local head loss coefficient specified in row #" & intVarIndex_InpDat & " and column #" + intTemporaryColumnIndex.ToString + vbCrLf + "   is incorrect." + vbCrLf + vbCrLf + "   The currrent row contains data related to a droptube-prv-emitter" + vbCrLf + "   assembly. Thus, this coefficient is impertinent and must be set to" + vbCrLf + "   zero. " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 32  'local energy loss coefficient for ajnction node with a prv-emitter assemboly must not be 0

                MessageBox.Show("   The local head loss coefficient specified in row #" + intVarIndex_InpDat.ToString + " and column #" + intTemporaryColumnIndex.ToString + vbCrLf + "   is incorrect." + vbCrLf + vbCrLf + "   The currrent node is a junction node with a droptube-prv-emitter" + vbCrLf + "   assembly. Thus, the coefficient for the head loss associated with" + vbCrLf + "   the branching flow must be set to a nonzero value. " + vbCrLf + "   " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 33  'local energy loss coefficient for junction node with a prv-emitter assemboly must not be 0

                MessageBox.Show("   The local head loss coefficient specified in row #" + intVarIndex_InpDat.ToString + " and column #" + intTemporaryColumnIndex.ToString + vbCrLf + "   is incorrect." + vbCrLf + vbCrLf + "   The currrent node is a junction node with a droptube-prv-emitter" + vbCrLf + "   assembly. Thus, the coefficient associated with an elbow must be" + vbCrLf + "   set to a nonzero value. " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Code 34 reports a file-open failure like code 1 but takes the block label as its
            ' title, and that label is empty for a row outside both blocks.
            Case 34 'cannot open input data file
                MessageBox.Show("   Cannot open input data file: 'InputData_LinLat.Inp'. The file" + vbCrLf + _
                                "   could possibly be openned with another application." + vbCrLf + _
                                "   Please check! ", strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case 35 'Local head loss coeficient must be zero for other than junction nodes

                MessageBox.Show("   The local head loss coefficient specified in row #" + intVarIndex_InpDat.ToString + " and column #" + intTemporaryColumnIndex.ToString + vbCrLf + "   is incorrect." + vbCrLf + vbCrLf + "   The currrent row contains data related to a droptube-emitter " + vbCrLf + "   assembly. Thus, this coefficient is impertinent and must be set " + vbCrLf + "   to zero. " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 36 'Local head loss coeficient must not be zero for a junction node with an emitter placed directly on the lateral

                MessageBox.Show("   The local head loss coefficient specified in row #" + intVarIndex_InpDat.ToString + " and column #" + intTemporaryColumnIndex.ToString + vbCrLf + "   is incorrect." + vbCrLf + vbCrLf + "   The currrent node is a junction node with a droptube-emitter" + vbCrLf + "   assembly. Thus, the coefficient associated with the branching " + vbCrLf + "   flow must be set to a nonzero value. " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 37  'local head loss coefficient for junctionlateral node must not be 0

                MessageBox.Show("   The local head loss coefficient specified in row #" + intVarIndex_InpDat.ToString + " and column #" + intTemporaryColumnIndex.ToString + vbCrLf + "   is incorrect." + vbCrLf + vbCrLf + "   The currrent node is a junction node with a droptube-emitter" + vbCrLf + "   assembly. Thus, the coefficient associated with an elbow must" + vbCrLf + "   be set to a non zero value. " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 38  'local head loss coefficient for an emitter placed directly on the lateral must be 0

                MessageBox.Show("   The local head loss coefficient specified In row #" + intVarIndex_InpDat.ToString + " and column #" + intTemporaryColumnIndex.ToString + vbCrLf + "   is incorrect." + vbCrLf + vbCrLf + "   The currrent row contains data on an emitter placed directly on the" + vbCrLf + "   lateral. Thus, this coefficient Is impertinent And must be set to zero." + vbCrLf + "   " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 39  ' local head loss coefficient for junct emitter lateral node must not be 0

                MessageBox.Show("   The local head loss coefficient specified in row #" + intVarIndex_InpDat.ToString + " and column #" + intTemporaryColumnIndex.ToString + vbCrLf + "   is incorrect." + vbCrLf + vbCrLf + "   The currrent node Is a junction node with an emitter placed" + vbCrLf + "   directly on the lateral. Thus, the coefficient associated" + vbCrLf + "   with the branching flow must be set to a non zero value." + vbCrLf + "   " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 40  ' local head loss coefficient for non junction emitter lateral node must be 0

                MessageBox.Show("   Local head loss coefficient cannot be specified in row #" + intVarIndex_InpDat.ToString + vbCrLf + vbCrLf + "   The current node Is Not a junction node (i.e., a node with" + vbCrLf + "   an outlet port). Thus, all the local head loss coefficients in" + vbCrLf + "   this row must be set to zero. " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Code 41 gives only the row, in any block.
            Case 41  'error in reading a tabular data item in the input data table as a numerical value, cannot convert that particular value to a numerial value

                MessageBox.Show("   Input data in row #" + intVarIndex_InpDat.ToString + " does not contain numerical value." + vbCrLf + "   " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Code 42 separates tabular and nontabular rows the same way code 2 does, naming a
            ' column only for tabular data.
            Case 42 'cannot start input data with a decimal point

                If blnisTabularData Then

                    MessageBox.Show("   Invalid numeric format, at row #" + intVarIndex_InpDat.ToString + " and column #" + intTemporaryColumnIndex.ToString + vbCrLf + vbCrLf + "   Input data must start with a numerical value, not with " + vbCrLf + "   a decimalpoint. " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

                ElseIf Not blnisTabularData Then

                    MessageBox.Show("   Invalid numeric format, at row #" + intVarIndex_InpDat.ToString + vbCrLf + vbCrLf + "   Input data must start with a numerical value, not with " + vbCrLf + "   a decimal point. " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            ' Codes 43 to 46 compare counts from the nontabular block with counts found in the
            ' table. Codes 43 and 44 print the accumulated counts passed in. Code 45 prints
            ' intVarIndex as the table's link count, and code 46 prints intVarIndex+1 as its node
            ' count, so a table whose last link row is 20 is reported as having 21 nodes.
            Case 43 'number of lateral pipe segments does not agree in tabular amd nontabular data
                MessageBox.Show("   The number of lateral pipe segments, specified in the nontabular" + vbCrLf +
                                "   input data section (" & intNumberOfLatPipeSegments_Inp_Ief & "), and the number of lateral pipe segment " + vbCrLf +
                                "   rows in the data table (" & intLatPipeSegmentAccum_Ief & ") do not match. " + vbCrLf +
                                "   " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)


            Case 44 'number of emitters on lateral does not agree in tabular amd nontabular data
                MessageBox.Show("   The number of emitters on lateral, specified in the nontabular " + vbCrLf +
                                "   input data  section (" & intNumberOfEmittersOnLat_Inp_Ief & "), and the number of emitter rows in " + vbCrLf +
                                "   the data table, (" & intEmittersOnLatAccum_Ief & ") do not match. " + vbCrLf +
                                "   " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 45 'number of links does not agree in tabular amd nontabular data
                MessageBox.Show("   The number of links in the lateral, specified in the nontabular " + vbCrLf +
                                "   input data section (" & intNumberOfLinks_Inp_Ief & "), and the number of links in the " + vbCrLf +
                                "   data table (" + intVarIndex_InpDat.ToString + ") do not match. " + vbCrLf +
                                "   " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 46  'number of nodes  does not agree in tabular and non tabular data
                MessageBox.Show("   The number of nodes in the lateral, specified in the nontabular " + vbCrLf +
                                "   input data (" & intNumberOfNodes_Inp_Ief & "), and the number of nodes in the data table (" + (intVarIndex_InpDat + 1).ToString + ") " + vbCrLf +
                                "   do not match. " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Codes 47 and 48 build their text with & concatenation, which converts the Double
            ' pressures to their default string form before the "m" unit.
            Case 47  'Prv-set pressure cannot be higher than the max prv-inlet pressure

                MessageBox.Show("   The prv-set pressure (" & dblSetPressureHeadPRV_Inp_Ief & "m) cannot be greater than the " + vbCrLf +
                               "    maximum permissible prv-inlet pressure (" & dblMaxPressureHeadPRV_Inp_Ief & "m). " + vbCrLf +
                               "    " + strEndOfErrorMessageLabel,
                                strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 48  'The minimum required head pressure margin above the prv-set pressure that guarantees the reliable operation of the prv cannot be higher than the max prv-inlet pressure

                MessageBox.Show("   The minimum required pressure head margin (" & dblMinPreHeadMarginPRV_Inp_Ief & "m) for the prv " + vbCrLf +
                               "    to operate reliably in the active mode cannot be greater than the " + vbCrLf +
                               "    maximum permisisble prv-inlet pressure (" & dblMaxPressureHeadPRV_Inp_Ief & "m)." + vbCrLf +
                               "    " + strEndOfErrorMessageLabel,
                                strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Codes 49 to 51 state the relations among the nontabular counts: nodes = links + 1,
            ' emitters no more than segments, segments = links / 2. Example: 20 links need 21
            ' nodes and 10 segments, and allow at most 10 emitters.
            Case 49    'number of nodes = number of links + 1

                MessageBox.Show("   The number of nodes in the lateral (" & intNumberOfNodes_Inp_Ief & ") must be equal to the" + vbCrLf +
                                  "    number of links (" & intNumberOfLinks_Inp_Ief & ") plus 1. " +
                                  strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 50    'number of emitter on laterl <number of lateral pipe segments

                MessageBox.Show("   The number of emitter on the lateral (" & intNumberOfEmittersOnLat_Inp_Ief & ") must be less " + vbCrLf +
                                  "    than or equal to the number of lateral pipe segments " + vbCrLf +
                                  "    (" & intNumberOfLatPipeSegments_Inp_Ief & "). " +
                                  strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Case 51    'number of lateral pipe segments = number of links/2

                MessageBox.Show("   The number of lateral pipe segments (" & intNumberOfLatPipeSegments_Inp_Ief & ") must be equal " + vbCrLf +
                                  "    to the number of links (" & intNumberOfLinks_Inp_Ief & ") divided by 2. " + vbCrLf +
                                  "    " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)


            ' Code 52 reports by row only, with no column.
            Case 52    'input data cannot have negative values

                MessageBox.Show("   Input data in row #" + intVarIndex_InpDat.ToString + " has a negative algebraic sign." + vbCrLf + vbCrLf +
                                  "   Input data cannot be negative.  " +
                                  strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Code 53 requires the value 1 in the reported column.
            Case 53   'Prv indicator must be equal to 1 in the input file

                MessageBox.Show("   The Prv indicator parameter specified in row #" + intVarIndex_InpDat.ToString + " and column #" + intTemporaryColumnIndex.ToString + vbCrLf + "   is incorrect." + vbCrLf + vbCrLf + "   This parameter can take a value of 1 only. " + strEndOfErrorMessageLabel, strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Code 54 reads the table cell at row intNumberOfLinks and zero-based column 5, so the
            ' array must have at least that many rows; a larger index throws
            ' IndexOutOfRangeException. Its text ends with "Edit Data!" in both modes instead of
            ' the chosen closing phrase.
            Case 54  'Lateral lengths  in table and nontabular data do not match.


                MessageBox.Show("   The lateral length, specified in the nontabular input " + vbCrLf +
                                "   data section, which is " & dblLateralLength_Inp_Ief & "m, and the lateral length" + vbCrLf +
                                "   in row #" & intNumberOfLinks_Inp_Ief & " and column #5 of the input data table," + vbCrLf +
                                "   which is " + (dblTabularDataArray_Inp_Ief(intNumberOfLinks_Inp_Ief, 5).ToString + strColumnNoText) + "m, do not match. Edit Data!",
                                 strErrorLocationLabel, MessageBoxButtons.OK, MessageBoxIcon.Information)


        End Select

        ' Set after the Select for every code, including codes outside 1 to 54 and a code-5 call
        ' whose value proved to be in range, so the flag records that this routine ran, not that a
        ' box was shown.
        blnIsInpDatError_InpDat = True

    End Sub

    ''' <summary>
    ''' Returns the unit suffix appended to bounds in out-of-range messages, or an empty string for
    ''' counts, indices and unlisted columns. Table lookups take the one-based column; nontabular
    ''' lookups take the row index and follow the per-configuration order of the range routine.
    ''' Example: nontabular index 4 is the maximum prv-inlet pressure in metres for
    ''' Droptube-Prv-Emitter, but the lateral diameter in mm for the other two configurations.
    ''' </summary>
    Private Function GetUnitOfData(intVarIndex_InpDat As Integer, intTemporaryColumnIndex_Gud As Integer, blnIsTabularData_Gud As Boolean, strSystemConfigOption_InpPub As String) As String

        Dim strUnitOfData As String = String.Empty


        If blnIsTabularData_Gud Then

            ' Example: zero-based column 8 arrives here as 9 and gets "mm", matching its 38.1 to
            ' 381 window; zero-based column 13 arrives as 14 and gets L/s(m^b).
            Select Case intTemporaryColumnIndex_Gud

                Case 4, 5, 6, 7, 8, 11, 12   'meter

                    strUnitOfData = "m"

                Case 9
                    strUnitOfData = "mm"
                Case 14

                    strUnitOfData = "L/s(m^b)"

                Case Else

            End Select

        Else

            ' In the prv order, index 5 is temperature and 7 is diameter, and indices 13 to 17 are
            ' counts that stay without a unit.
            If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                Select Case intVarIndex_InpDat

                    Case 1, 2, 3, 4, 6, 8, 9, 10, 11, 12
                        strUnitOfData = "m"
                    Case 5
                        strUnitOfData = "oC"
                    Case 7
                        strUnitOfData = "mm"
                    Case Else

                End Select
            ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" Then

                ' Droptube-Emitter is three rows shorter than the prv order, so temperature moves
                ' to 2 and diameter to 4; indices 10 and up are counts with no unit.
                Select Case intVarIndex_InpDat

                    Case 1, 3, 5, 6, 7, 8, 9
                        strUnitOfData = "m"
                    Case 2
                        strUnitOfData = "oC"
                    Case 4
                        strUnitOfData = "mm"
                    Case Else

                End Select

            ElseIf strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then

                ' For Emitter-On-Lateral, indices 8 and up are counts, so only indices 1 to 7
                ' carry a unit.
                Select Case intVarIndex_InpDat

                    Case 1, 3, 5, 6, 7
                        strUnitOfData = "m"
                    Case 2
                        strUnitOfData = "oC"
                    Case 4
                        strUnitOfData = "mm"
                    Case Else

                End Select

            End If


        End If

        Return strUnitOfData

    End Function

    ''' <summary>
    ''' Writes the quantity name placed after "The " in nontabular out-of-range messages. The index
    ''' order per configuration mirrors GetVarRangeTypeNonTabularData, including indices 1 and 15 to
    ''' 17, which are named without a configuration test. An index or configuration that matches
    ''' nothing leaves the string as the caller set it.
    ''' </summary>
    Private Sub GetNonTabVarName(intVarIndex_Gvar As Integer, ByRef strNontabVarName_Gvar As String, strSystemConfigOption_InpPub As String)

        Select Case intVarIndex_Gvar
            Case 1

                strNontabVarName_Gvar = "total lateral inlet head "

            Case 2

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    strNontabVarName_Gvar = "Prv-set pressure "

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" OrElse strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then

                    strNontabVarName_Gvar = "water temperature"

                End If

            Case 3

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    strNontabVarName_Gvar = "min. req. margin between the Prv-inlet and -set pressures"

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" OrElse strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then

                    strNontabVarName_Gvar = "lateral length"

                End If

            Case 4

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    strNontabVarName_Gvar = "maximum Prv-inlet pressure"

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" OrElse strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then

                    strNontabVarName_Gvar = "lateral diameter"

                End If

            Case 5

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    strNontabVarName_Gvar = "water temperature"

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" OrElse strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then

                    strNontabVarName_Gvar = "span length"

                End If

            Case 6

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    strNontabVarName_Gvar = "lateral length"

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" OrElse strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then

                    strNontabVarName_Gvar = "span altitude"

                End If

            Case 7

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    strNontabVarName_Gvar = "lateral diameter "

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" OrElse strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then

                    strNontabVarName_Gvar = "support tower height"

                End If

            ' From index 8 the three configurations name different quantities, as in the range
            ' routine: the prv order continues with span length, Droptube-Emitter with drop-tube
            ' length, and Emitter-On-Lateral with its first count.
            Case 8

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    strNontabVarName_Gvar = "span length "

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" Then

                    strNontabVarName_Gvar = "average drop-tube length "

                ElseIf strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then

                    strNontabVarName_Gvar = "number of spans "

                End If

            Case 9

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    strNontabVarName_Gvar = "span altitude"

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" Then

                    strNontabVarName_Gvar = "emitter above ground clearance"

                ElseIf strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then

                    strNontabVarName_Gvar = "number of links"

                End If

            Case 10

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    strNontabVarName_Gvar = "support tower height"

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" Then

                    strNontabVarName_Gvar = "number of spans"

                ElseIf strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then

                    strNontabVarName_Gvar = "number of nodes"

                End If

            Case 11

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    strNontabVarName_Gvar = "average drop-tube length"

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" Then

                    strNontabVarName_Gvar = "number of links"

                ElseIf strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then

                    strNontabVarName_Gvar = "number of lateral pipe segments"

                End If

            Case 12

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    strNontabVarName_Gvar = "emitter above ground clearance"

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" Then

                    strNontabVarName_Gvar = "number of nodes"

                ElseIf strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then

                    strNontabVarName_Gvar = "number of emitters"

                End If

            ' Indices 13 and 14 are named only for the prv configuration and Droptube-Emitter,
            ' matching the range routine, which has no Emitter-On-Lateral branch for them either.
            Case 13

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    strNontabVarName_Gvar = "number of spans"

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" Then

                    strNontabVarName_Gvar = "number of lateral pipe segments"

                End If

            Case 14

                If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then

                    strNontabVarName_Gvar = "number of links"

                ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" Then

                    strNontabVarName_Gvar = "number of emitters"

                End If

            Case 15

                strNontabVarName_Gvar = "number of nodes "

            Case 16

                strNontabVarName_Gvar = "number of lateral pipe segment"

            Case 17

                strNontabVarName_Gvar = "number of emitters"

            Case Else
        End Select

    End Sub


End Class
