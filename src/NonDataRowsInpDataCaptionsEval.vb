''' <summary>
''' Validates the heading, separator and caption rows of an input data file one line at a time, and
''' tells the user what is wrong with the first kind of mismatch it finds.
''' CheckNonDataRowsInDataFile is the only public entry point. It uses the row index and the row
''' counts to decide whether a line belongs to the non-tabular caption block or to the column-title
''' block that comes before the tabular data, then hands the line to the evaluator for that block
''' and configuration. Each evaluator picks its check by absolute row number and tests the
''' lower-cased line for keyword fragments, a blank line or asterisks. On failure it passes an error
''' code to NonDatInpErrFunc, which shows a message box and sets the caller's ByRef error flag. The
''' class keeps no fields, so the only state shared across calls is that flag, and nothing here ever
''' clears it.
''' </summary>
Public Class NonDataRowsInpDataCaptionsEval

    '_______________________________________________________________________________________________________________________
    Public Sub CheckNonDataRowsInDataFile _
                    (strArrCurrentLine_Cif As String, strSystemConfigOption_InpPub As String,
                     intRowIndex_InpDat As Integer, intNumberOfFirstNonDataRows_InpDat As Integer,
                     intNumberOfNonDataRows_InpDat As Integer, intNumberOfNonTabularDataRows_InpDat As Integer,
                     ByRef blnIsInpDatError_InpDat As Boolean)
        '_____________________________________________
        '1. The first "non-data" rows of "non-tabular data" type of data/input
        '_____________________________________________
        If intRowIndex_InpDat <= (intNumberOfFirstNonDataRows_InpDat + intNumberOfNonTabularDataRows_InpDat) Then
            ' Rows up to and including the first-row count plus the non-tabular count form the
            ' caption block checked by EvalNonTabDataSecCap. For example, with 3 first rows and 9
            ' non-tabular rows, rows 1 through 12 land here. The configuration string is passed on
            ' because several caption rows expect different wording per configuration, while the
            ' blank, asterisk and later count rows do not.
            EvalNonTabDataSecCap(strSystemConfigOption_InpPub, strArrCurrentLine_Cif, intRowIndex_InpDat, blnIsInpDatError_InpDat)
        End If


        ' This range starts one past the end of the first range, so for a given row at most one of
        ' the two If blocks runs. Rows beyond the non-tabular count plus the non-data count are
        ' not checked at all. Continuing the example with 15 non-data rows, rows 13 through 24
        ' fall here, but each evaluator acts only on the row numbers listed in its Select.
        If intNumberOfNonTabularDataRows_InpDat + intNumberOfFirstNonDataRows_InpDat < intRowIndex_InpDat _
            And intRowIndex_InpDat <= intNumberOfNonTabularDataRows_InpDat + intNumberOfNonDataRows_InpDat Then
            ' The comparison is exact and case-sensitive. Only these three strings pick a tabular
            ' evaluator, so any other configuration leaves the column-title rows unchecked. The
            ' PRV configuration gets its own evaluator because its caption block has three extra
            ' rows, which moves its column-title checks from row 10 to row 13.
            If strSystemConfigOption_InpPub = "Droptube-Prv-Emitter" Then
                ' Checks rows 13 to 18 in this order: a blank row, an asterisk row, then four
                ' column-title rows.
                EvalTabDataSecCapDrpPrvEmit(strArrCurrentLine_Cif, intRowIndex_InpDat, blnIsInpDatError_InpDat)
            ElseIf strSystemConfigOption_InpPub = "Droptube-Emitter" Or
                   strSystemConfigOption_InpPub = "Emitter-On-Lateral" Then
                ' The two configurations without PRVs share one evaluator. It runs the same six
                ' checks three rows earlier, at rows 10 to 15.
                EvalTabDataSecCapWithNoPrv(strArrCurrentLine_Cif, intRowIndex_InpDat, blnIsInpDatError_InpDat)
            End If
        End If

    End Sub
    '_____________________________________________________________________________________________
    Private Sub EvalNonTabDataSecCap(strSystemConfigOption_InpPub As String, strArrCurrentLine_Ent As String,
                                    intRowIndex_InpDat As Integer, ByRef blnIsInpDatError_InpDat As Boolean)

        ' Checks rows 1 to 12 by absolute row number, and any other row falls through the Select
        ' unchecked. A failing row reports through NonDatInpErrFunc, which sets the ByRef flag. A
        ' passing row leaves the flag as it was, so an earlier failure is never undone here.
        Dim intNonDatInpErrIndex As Integer
        ' False makes NonDatInpErrFunc use the first-block wording for codes 4 and 5, which
        ' describe the asterisk row as the second row and the blank row as the third row.
        Dim blnIsTabularData As Boolean = False

        ' The PRV layout puts three pressure captions at rows 5 to 7, which pushes the shared
        ' captions down by three. So PRV rows 8 to 12 (water temperature, links, nodes, lateral
        ' segments, emitters) match rows 5 to 9 of the other layouts and reuse the same error
        ' codes.
        Select Case intRowIndex_InpDat
            '_______________________________________________________________________
            Case 1 '1. The first 3 "non-data" rows of the second data capture segments
                ' Row 1 is the file heading. The fragments it needs depend on the configuration,
                ' and a configuration string that matches none of these three cases skips the
                ' heading check.
                Select Case strSystemConfigOption_InpPub
                    Case "Droptube-Prv-Emitter"
                        ' Matching is a case-insensitive substring search. A heading passes only
                        ' if it contains "prv", because that fragment satisfies both sides of the
                        ' And on its own and no other fragment can stand in for it. For example,
                        ' "PRV droptube input" passes, while "Droptube emitter input" fails with
                        ' code 1.
                        If Not ((strArrCurrentLine_Ent.ToLower.Contains("input") Or
                           strArrCurrentLine_Ent.ToLower.Contains("data") Or
                                strArrCurrentLine_Ent.ToLower.Contains("linear") Or
                                strArrCurrentLine_Ent.ToLower.Contains("move") Or
                                strArrCurrentLine_Ent.ToLower.Contains("center") Or
                                strArrCurrentLine_Ent.ToLower.Contains("pivot") Or
                                strArrCurrentLine_Ent.ToLower.Contains("prv") Or
                                strArrCurrentLine_Ent.ToLower.Contains("emitter") Or
                                strArrCurrentLine_Ent.ToLower.Contains("assembly") Or
                                strArrCurrentLine_Ent.ToLower.Contains("droptube")) And
                                strArrCurrentLine_Ent.ToLower.Contains("prv")) Then
                            intNonDatInpErrIndex = 1
                            NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat,
                                        blnIsInpDatError_InpDat)
                        End If

                    Case "Droptube-Emitter"
                        ' The line passes when any listed fragment appears and it also contains
                        ' "no" or "prvs". Because these are substring tests, any word that
                        ' contains the letters "no" meets the second part. For example, "Droptube
                        ' emitter input, no PRVs" passes, while "Droptube emitter input" fails
                        ' with code 2.
                        If Not ((strArrCurrentLine_Ent.ToLower.Contains("input") Or
                           strArrCurrentLine_Ent.ToLower.Contains("data") Or
                                strArrCurrentLine_Ent.ToLower.Contains("linear") Or
                                strArrCurrentLine_Ent.ToLower.Contains("move") Or
                                strArrCurrentLine_Ent.ToLower.Contains("center") Or
                                strArrCurrentLine_Ent.ToLower.Contains("pivot") Or
                                strArrCurrentLine_Ent.ToLower.Contains("lateral") Or
                                strArrCurrentLine_Ent.ToLower.Contains("emitter") Or
                                strArrCurrentLine_Ent.ToLower.Contains("droptube")) And
                                (strArrCurrentLine_Ent.ToLower.Contains("no") Or
                                 strArrCurrentLine_Ent.ToLower.Contains("prvs"))) Then
                            intNonDatInpErrIndex = 2
                            NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat,
                                        blnIsInpDatError_InpDat)
                        End If

                    Case "Emitter-On-Lateral"
                        ' Same rule as the Droptube-Emitter heading, with "placed" and "directly"
                        ' in place of "droptube". A failure reports code 3, which shows the same
                        ' heading message as codes 1 and 2.
                        If Not ((strArrCurrentLine_Ent.ToLower.Contains("input") Or
                           strArrCurrentLine_Ent.ToLower.Contains("data") Or
                                strArrCurrentLine_Ent.ToLower.Contains("linear") Or
                                strArrCurrentLine_Ent.ToLower.Contains("move") Or
                                strArrCurrentLine_Ent.ToLower.Contains("center") Or
                                strArrCurrentLine_Ent.ToLower.Contains("pivot") Or
                                strArrCurrentLine_Ent.ToLower.Contains("lateral") Or
                                strArrCurrentLine_Ent.ToLower.Contains("emitter") Or
                                strArrCurrentLine_Ent.ToLower.Contains("placed") Or
                                strArrCurrentLine_Ent.ToLower.Contains("directly")) And
                                (strArrCurrentLine_Ent.ToLower.Contains("no") Or
                                 strArrCurrentLine_Ent.ToLower.Contains("prvs"))) Then
                            intNonDatInpErrIndex = 3
                            NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat,
                                        blnIsInpDatError_InpDat)
                        End If

                End Select


                '_______________________________________________________________________
            Case 2 '2. The first 3 "non-data" rows of the second data capture segments
                ' Row 2 must be the asterisk separator. blnAsteriskRowEvaluation fails it only
                ' when the line contains no "*" at all, so the line does not have to be made only
                ' of asterisks.
                If Not blnAsteriskRowEvaluation(strArrCurrentLine_Ent) Then
                    intNonDatInpErrIndex = 4
                    NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat, blnIsInpDatError_InpDat)
                End If

                '_______________________________________________________________________
            Case 3 '3. The first 3 "non-data" rows of the second data capture segments
                ' Row 3 must be blank. A line of spaces or tabs counts as blank because
                ' blnEmptyRowEvaluation trims it before comparing.
                If Not blnEmptyRowEvaluation(strArrCurrentLine_Ent) Then
                    intNonDatInpErrIndex = 5
                    NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat, blnIsInpDatError_InpDat)
                End If

                '_______________________________________________________________________
            Case 4 '4. The first 3 "non-data" rows of the second data capture segments
                ' Passes when any fragment appears, and "=" alone is enough, so any "name = value"
                ' line meets this check. The fragment "inlet " has a trailing space, so "inlet" at
                ' the very end of a line does not match it on its own.
                If Not (strArrCurrentLine_Ent.ToLower.TrimStart().Contains("total") Or
                        strArrCurrentLine_Ent.ToLower.Contains("head") Or
                        strArrCurrentLine_Ent.ToLower.Contains("lateral") Or
                        strArrCurrentLine_Ent.ToLower.Contains("inlet ") Or
                        strArrCurrentLine_Ent.ToLower.Contains("=")) Then
                    intNonDatInpErrIndex = 6
                    NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat, blnIsInpDatError_InpDat)
                End If

                '_______________________________________________________________________
            Case 5
                ' Rows 5 to 9 expect different captions per configuration. An unrecognised
                ' configuration string skips these rows, just as it does at row 1.
                Select Case strSystemConfigOption_InpPub
                    Case "Droptube-Prv-Emitter"
                        ' Any one of "set", "pressure", "prv" or "=" is enough. For example, "Set
                        ' pressure of PRV = 14" passes, while "Water temperature" fails with code
                        ' 7.
                        If Not (strArrCurrentLine_Ent.ToLower.TrimStart().Contains("set") Or
                                strArrCurrentLine_Ent.ToLower.Contains("pressure") Or
                                strArrCurrentLine_Ent.ToLower.Contains("prv") Or
                                strArrCurrentLine_Ent.ToLower.Contains("=")) Then
                            intNonDatInpErrIndex = 7
                            NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat,
                                        blnIsInpDatError_InpDat)
                        End If

                    ' Without PRVs, row 5 already holds the water temperature caption. The PRV
                    ' layout checks that caption at row 8 and reports the same code 8 there.
                    Case "Droptube-Emitter", "Emitter-On-Lateral"
                        If Not (strArrCurrentLine_Ent.ToLower.TrimStart().Contains("water") Or
                                strArrCurrentLine_Ent.ToLower.Contains("temperature") Or
                                strArrCurrentLine_Ent.ToLower.Contains("=")) Then
                            intNonDatInpErrIndex = 8
                            NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat,
                                        blnIsInpDatError_InpDat)
                        End If

                End Select

                '_______________________________________________________________________
            Case 6
                ' The PRV layout needs the minimum required pressure margin caption at row 6. Any
                ' of its fragments or "=" satisfies the check, and a failure reports code 9.
                Select Case strSystemConfigOption_InpPub
                    Case "Droptube-Prv-Emitter"
                        If Not (strArrCurrentLine_Ent.ToLower.TrimStart().Contains("minimum") Or
                                strArrCurrentLine_Ent.ToLower.Contains("required") Or
                                strArrCurrentLine_Ent.ToLower.Contains("pressure") Or
                                strArrCurrentLine_Ent.ToLower.Contains("margin") Or
                                strArrCurrentLine_Ent.ToLower.Contains("prv") Or
                                strArrCurrentLine_Ent.ToLower.Contains("=")) Then
                            intNonDatInpErrIndex = 9
                            NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat,
                                        blnIsInpDatError_InpDat)
                        End If

                    ' Without PRVs, row 6 is the links count caption, checked with code 10. The
                    ' PRV layout checks the same caption at row 9.
                    Case "Droptube-Emitter", "Emitter-On-Lateral"
                        If Not (strArrCurrentLine_Ent.ToLower.TrimStart().Contains("number") Or
                                strArrCurrentLine_Ent.ToLower.Contains("links") Or
                                strArrCurrentLine_Ent.ToLower.Contains("=")) Then
                            intNonDatInpErrIndex = 10
                            NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat,
                                        blnIsInpDatError_InpDat)
                        End If
                End Select

                '_______________________________________________________________________
            Case 7
                ' The PRV layout needs the maximum inlet pressure caption at row 7. Because
                ' "pressure" is accepted, the row-5 or row-6 caption text would also pass here.
                Select Case strSystemConfigOption_InpPub
                    Case "Droptube-Prv-Emitter"
                        If Not (strArrCurrentLine_Ent.ToLower.TrimStart().Contains("maximum") Or
                                strArrCurrentLine_Ent.ToLower.Contains("inlet") Or
                                strArrCurrentLine_Ent.ToLower.Contains("pressure") Or
                                strArrCurrentLine_Ent.ToLower.Contains("prv") Or
                                strArrCurrentLine_Ent.ToLower.Contains("=")) Then
                            intNonDatInpErrIndex = 11
                            NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat,
                                             blnIsInpDatError_InpDat)
                        End If

                    ' Without PRVs, row 7 is the nodes count caption with code 12. Rows 10 to 12
                    ' below repeat this and the next two captions for the PRV layout.
                    Case "Droptube-Emitter", "Emitter-On-Lateral"
                        If Not (strArrCurrentLine_Ent.ToLower.TrimStart().Contains("number") Or
                                strArrCurrentLine_Ent.ToLower.Contains("nodes") Or
                                strArrCurrentLine_Ent.ToLower.Contains("=")) Then
                            intNonDatInpErrIndex = 12
                            NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat,
                                        blnIsInpDatError_InpDat)
                        End If
                End Select

                '_______________________________________________________________________
            Case 8
                ' The PRV layout reaches the water temperature caption at row 8, three rows after
                ' the other layouts, and reports the same code 8.
                Select Case strSystemConfigOption_InpPub
                    Case "Droptube-Prv-Emitter"
                        If Not (strArrCurrentLine_Ent.ToLower.TrimStart().Contains("water") Or
                                strArrCurrentLine_Ent.ToLower.Contains("temperature") Or
                                strArrCurrentLine_Ent.ToLower.Contains("=")) Then
                            intNonDatInpErrIndex = 8
                            NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat,
                                        blnIsInpDatError_InpDat)
                        End If

                    ' Without PRVs, row 8 is the lateral pipe segments caption. A line with
                    ' "number" or "=" passes even if it names something else.
                    Case "Droptube-Emitter", "Emitter-On-Lateral"
                        If Not (strArrCurrentLine_Ent.ToLower.TrimStart().Contains("number") Or
                                strArrCurrentLine_Ent.ToLower.Contains("lateral") Or
                                strArrCurrentLine_Ent.ToLower.Contains("pipe") Or
                                strArrCurrentLine_Ent.ToLower.Contains("segments") Or
                                strArrCurrentLine_Ent.ToLower.Contains("=")) Then
                            intNonDatInpErrIndex = 13
                            NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat,
                                        blnIsInpDatError_InpDat)
                        End If
                End Select

                '_______________________________________________________________________
            Case 9
                Select Case strSystemConfigOption_InpPub
                    Case "Droptube-Prv-Emitter"
                        If Not (strArrCurrentLine_Ent.ToLower.TrimStart().Contains("number") Or
                                strArrCurrentLine_Ent.ToLower.Contains("links") Or
                                strArrCurrentLine_Ent.ToLower.Contains("=")) Then
                            intNonDatInpErrIndex = 10
                            NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat,
                                        blnIsInpDatError_InpDat)
                        End If

                    ' Without PRVs, row 9 is the emitter count caption, checked for "emitter". Row
                    ' 12 below looks for "emitters", but either row also passes on "number" or
                    ' "=".
                    Case "Droptube-Emitter", "Emitter-On-Lateral"
                        If Not (strArrCurrentLine_Ent.ToLower.TrimStart().Contains("number") Or
                                strArrCurrentLine_Ent.ToLower.Contains("emitter") Or
                                strArrCurrentLine_Ent.ToLower.Contains("=")) Then
                            intNonDatInpErrIndex = 14
                            NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat,
                                        blnIsInpDatError_InpDat)
                        End If
                End Select

                '_______________________________________________________________________
            Case 10
                ' Rows 10 to 12 have no configuration switch and run for any configuration string.
                ' Whether a row this high arrives here depends on the row counts the caller passes
                ' in.
                If Not (strArrCurrentLine_Ent.ToLower.TrimStart().Contains("number") Or
                        strArrCurrentLine_Ent.ToLower.Contains("nodes") Or
                        strArrCurrentLine_Ent.ToLower.Contains("=")) Then
                    intNonDatInpErrIndex = 12
                    NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat,
                                        blnIsInpDatError_InpDat)
                End If

                '_______________________________________________________________________
            Case 11
                ' Same segments-caption rule as row 8 for the layouts without PRVs, and the same
                ' code 13, so both report through one message.
                If Not (strArrCurrentLine_Ent.ToLower.TrimStart().Contains("number") Or
                        strArrCurrentLine_Ent.ToLower.Contains("lateral") Or
                        strArrCurrentLine_Ent.ToLower.Contains("pipe") Or
                        strArrCurrentLine_Ent.ToLower.Contains("segments") Or
                        strArrCurrentLine_Ent.ToLower.Contains("=")) Then
                    intNonDatInpErrIndex = 13
                    NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat,
                                        blnIsInpDatError_InpDat)
                End If

                '_______________________________________________________________________
            Case 12
                ' Last caption row checked. Any row number above 12 that reaches this method
                ' matches no case, so it is not checked.
                If Not (strArrCurrentLine_Ent.ToLower.TrimStart().Contains("number") Or
                        strArrCurrentLine_Ent.ToLower.Contains("emitters") Or
                        strArrCurrentLine_Ent.ToLower.Contains("=")) Then
                    intNonDatInpErrIndex = 14
                    NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat,
                                        blnIsInpDatError_InpDat)
                End If

        End Select

    End Sub

    '_____________________________________________________________________________________________
    Private Sub EvalTabDataSecCapDrpPrvEmit(strArrCurrentLine_Etsp As String, intRowIndex_InpDat As Integer,
                                        ByRef blnIsInpDatError_InpDat As Boolean)
        ' Checks the PRV layout's column-title block at rows 13 to 18. Any other row number
        ' matches no case and does nothing.
        Dim intNonDatInpErrIndex As Integer
        ' True makes NonDatInpErrFunc use the second-block wording for codes 4 and 5.
        Dim blnIsTabularData As Boolean = True

        Select Case intRowIndex_InpDat
            '_______________________________________________________________________
            Case 13
                ' In this block the blank row comes before the asterisk row, the reverse of rows 2
                ' and 3 in the caption block. That is why the message for code 5 here names the
                ' first row of the second block.
                If Not blnEmptyRowEvaluation(strArrCurrentLine_Etsp) Then
                    intNonDatInpErrIndex = 5
                    NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat, blnIsInpDatError_InpDat)
                End If

                '_______________________________________________________________________
            Case 14
                ' Same asterisk test as row 2. A line that holds even one "*" passes.
                If Not blnAsteriskRowEvaluation(strArrCurrentLine_Etsp) Then
                    intNonDatInpErrIndex = 4
                    NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat, blnIsInpDatError_InpDat)
                End If

                '_______________________________________________________________________
            Case 15 'First row of the column titles of the tabular data block
                ' A row passes on any one case-insensitive fragment. For example, a line holding
                ' only "Node" passes, while a blank line or "Flow rate" fails with code 15.
                If Not (strArrCurrentLine_Etsp.ToLower.Contains("node") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("link") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("lat") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("drop") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("droptube") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("lat") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("lrel") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("emitter") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("local") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("head") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("loss") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("coeffs.")) Then
                    intNonDatInpErrIndex = 15
                    NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat, blnIsInpDatError_InpDat)
                End If

                '_______________________________________________________________________
            Case 16 'Second row of the column titles of the tabular data block
                ' Second title row. A dashed rule such as "-----" fails here because "-" is not
                ' among these fragments, and that reports code 16.
                If Not (strArrCurrentLine_Etsp.ToLower.Contains("index") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("seg") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("dist") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("elv") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("tube") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("rel") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("qhfunc") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("kbr") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("kprv") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("klf") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("kexp") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("keq")) Then
                    intNonDatInpErrIndex = 16
                    NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat, blnIsInpDatError_InpDat)
                End If

                '_______________________________________________________________________
            Case 17 'Third row of the column titles of the tabular data block
                ' Third title row. "-" is accepted here, so a dashed rule line passes, and "end"
                ' or "leng" also match inside longer words.
                If Not (strArrCurrentLine_Etsp.ToLower.Contains("start") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("end") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("diam") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("leng") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("rough") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("coeff") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("exp(b)") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("-")) Then
                    intNonDatInpErrIndex = 17
                    NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat, blnIsInpDatError_InpDat)
                End If

                '_______________________________________________________________________
            Case 18 'Fourth row of the column titles of the tabular data block
                ' Units row. Unit labels in parentheses, the emitter coefficient unit or a "-" all
                ' pass. A line such as "m mm" with no parentheses or dash fails with code 18.
                If Not (strArrCurrentLine_Etsp.ToLower.Contains("()") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("(m)") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("(mm)") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("l/s(1/m^b)") Or
                        strArrCurrentLine_Etsp.ToLower.Contains("-")) Then
                    intNonDatInpErrIndex = 18
                    NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat, blnIsInpDatError_InpDat)
                End If
        End Select

    End Sub
    '__________________________________________________________________________________________
    Private Function blnEmptyRowEvaluation(strArrCurrentLine_Ere As String) As Boolean
        ' Starts True and flips to False only when trimming leaves characters. Both "" and "   "
        ' count as empty.
        blnEmptyRowEvaluation = True

        ' Trim removes leading and trailing white space, so a tab-only line is treated as empty as
        ' well.
        If Not strArrCurrentLine_Ere.Trim = "" Then
            blnEmptyRowEvaluation = False
        End If
    End Function
    '__________________________________________________________________________________________
    Private Function blnAsteriskRowEvaluation(strArrCurrentLine_Are As String) As Boolean
        ' Scan position, starting at 0. When the loop ends it equals the number of characters
        ' scanned.
        Dim intC As Integer
        ' Running count of "*" characters seen during the scan.
        Dim intTotalAstNo As Integer
        ' Presumes the row is valid until the scan shows otherwise.
        blnAsteriskRowEvaluation = True
        ' Walks the line from index 0, counting asterisks as it goes. For an empty line the loop
        ' body never runs, so intC stays at 0.
        While (intC <= strArrCurrentLine_Are.Length - 1 AndAlso (strArrCurrentLine_Are(intC) <> "*" Or strArrCurrentLine_Are(intC) <> " "))

            If strArrCurrentLine_Are(intC) = "*" Then
                intTotalAstNo = intTotalAstNo + 1
            End If
            intC = intC + 1
        End While


        ' Fails only when the scan reached the end of the line and found no asterisk. For example,
        ' "*****" and "ab*" return True, while "abc" and "" return False.
        If intC = strArrCurrentLine_Are.Length And intTotalAstNo = 0 Then
            blnAsteriskRowEvaluation = False
        End If
    End Function

    '__________________________________________________________________________________________________________
    Private Sub EvalTabDataSecCapWithNoPrv(strArrCurrentLine_Etnp As String, intRowIndex_InpDat As Integer, ByRef blnIsInpDatError_InpDat As Boolean)
        ' Counterpart for the configurations without PRVs, covering rows 10 to 15. Any other row
        ' number does nothing.
        Dim intNonDatInpErrIndex As Integer
        ' True selects the second-block wording for codes 4 and 5, as in the PRV evaluator.
        Dim blnIsTabularData As Boolean = True

        Select Case intRowIndex_InpDat
            '_______________________________________________________________________
            Case 10
                ' Blank row first, as in the PRV layout. Whitespace-only lines pass.
                If Not blnEmptyRowEvaluation(strArrCurrentLine_Etnp) Then
                    intNonDatInpErrIndex = 5
                    NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat, blnIsInpDatError_InpDat)
                End If

                '_______________________________________________________________________
            Case 11
                ' Asterisk separator row, passing whenever the line holds at least one "*".
                If Not blnAsteriskRowEvaluation(strArrCurrentLine_Etnp) Then
                    intNonDatInpErrIndex = 4
                    NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat, blnIsInpDatError_InpDat)
                End If

                '_______________________________________________________________________
            Case 12 'First row of the column titles of the tabular data block
                ' Same fragments as the PRV layout's first title row, with the same code 15.
                If Not (strArrCurrentLine_Etnp.ToLower.Contains("node") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("link") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("lat") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("drop") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("droptube") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("lat") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("lrel") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("emitter") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("local") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("head") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("loss") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("coeffs.")) Then
                    intNonDatInpErrIndex = 15
                    NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat, blnIsInpDatError_InpDat)
                End If

                '_______________________________________________________________________
            Case 13 'Second row of the column titles of the tabular data block
                ' Unlike the PRV layout's second title row, "rough" also passes here. A dashed
                ' rule line still fails with code 16.
                If Not (strArrCurrentLine_Etnp.ToLower.Contains("index") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("seg") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("dist") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("elv") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("rough") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("tube") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("rel") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("qhfunc") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("kbr") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("kprv") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("klf") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("kexp") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("keq")) Then
                    intNonDatInpErrIndex = 16
                    NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat, blnIsInpDatError_InpDat)
                End If

                '_______________________________________________________________________
            Case 14 'Third row of the column titles of the tabular data block
                ' Same fragments as the PRV layout's third title row, including "-".
                If Not (strArrCurrentLine_Etnp.ToLower.Contains("start") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("end") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("diam") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("leng") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("rough") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("coeff") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("exp(b)") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("-")) Then
                    intNonDatInpErrIndex = 17
                    NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat, blnIsInpDatError_InpDat)
                End If

                '_______________________________________________________________________
            Case 15 'Fourth row of the column titles of the tabular data block
                ' Same unit fragments as the PRV layout's fourth title row, with code 18 on
                ' failure.
                If Not (strArrCurrentLine_Etnp.ToLower.Contains("()") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("(m)") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("(mm)") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("l/s(1/m^b)") Or
                        strArrCurrentLine_Etnp.ToLower.Contains("-")) Then
                    intNonDatInpErrIndex = 18
                    NonDatInpErrFunc(intNonDatInpErrIndex, blnIsTabularData, intRowIndex_InpDat, blnIsInpDatError_InpDat)
                End If
        End Select

    End Sub

    '_____________________________________________________________________________________
    Private Sub NonDatInpErrFunc _
                (intNonDatInpErrIndex As Integer, blnIsTabularData As Boolean,
                intRowINdex_InpDat As Integer, ByRef blnIsInpDatError_InpDat As Boolean)

        ' Codes map to checks as follows. Codes 1 to 3 are headings by configuration, 4 is the
        ' asterisk row, 5 is the blank row, 6 to 14 are the non-tabular captions, and 15 to 18 are
        ' the four column-title rows. Each case lists the codes it handles, so "Is = 1, 2, 3"
        ' matches any of the three.
        Select Case intNonDatInpErrIndex
            ' All three heading codes share one message, so the user is not told which
            ' configuration's keywords were expected.
            Case Is = 1, 2, 3
                MessageBox.Show("    The current heading of the input data file does not contain " & vbNewLine &
                                "    most of the essential keywords." & vbNewLine & vbNewLine &
                                "    This suggests: " & vbNewLine &
                                "       - The row is empty or" & vbNewLine &
                                "       - The row contains non-descriptive line of text." & vbNewLine & vbNewLine &
                                "    Please review the input data file and make necessary corrections.",
                                "Error - First non-numerical data block, Input data file ", MessageBoxButtons.OK,
                                MessageBoxIcon.Information)


            ' Code 4 is raised in both blocks, and the tabular flag picks which block the message
            ' names.
            Case Is = 4
                ' False comes from EvalNonTabDataSecCap, where the asterisk row is row 2 of the
                ' caption block.
                If Not blnIsTabularData Then
                    MessageBox.Show("    The second row of the first non-numerical data block (of the " & vbNewLine &
                            "    the input data file) is supposed to be entirely composed of " & vbNewLine &
                            "    asterisks (*). Currently, it does not contain any." & vbNewLine & vbNewLine &
                            "    This suggests: " & vbNewLine &
                            "       - The row is empty or " & vbNewLine &
                            "       - The row contains some other line of text." & vbNewLine & vbNewLine &
                            "    Please review the input data file and make necessary corrections.",
                            "Error - First non-numerical data block, Input data file ", MessageBoxButtons.OK,
                            MessageBoxIcon.Information)
                ElseIf blnIsTabularData = True Then
                    ' True comes from the two tabular evaluators, where the asterisk row is the
                    ' second row of the second block.
                    MessageBox.Show("    The second row of the second non-numerical data block (of the" & vbNewLine &
                            "    the input data file) is supposed to be entirely composed of " & vbNewLine &
                            "    asterisks (*), but currently it does not have any." & vbNewLine & vbNewLine &
                            "    This suggests: " & vbNewLine &
                            "       - The row is empty or " & vbNewLine &
                            "       - The row contains some other line of text." & vbNewLine & vbNewLine &
                           "   Please review the input data file and make necessary corrections.",
                            "Error - Second non-numerical data block, Input data file ", MessageBoxButtons.OK,
                            MessageBoxIcon.Information)
                End If

            ' Code 5 means a row that should be blank is not, and its position depends on the
            ' block.
            Case Is = 5
                ' In the first block the blank row is row 3, after the asterisk row.
                If Not blnIsTabularData Then
                    MessageBox.Show("    The third row of the first non-numerical data block (of the " & vbNewLine &
                "    input data file) is supposed to be empty. Currently it is not." & vbNewLine & vbNewLine &
                "    This suggestst that the row may contain a line of text." & vbNewLine & vbNewLine &
                "    Please review the input data file and make necessary corrections.",
                "Error - First non-numerical data block, Input data file", MessageBoxButtons.OK,
                MessageBoxIcon.Information)
                ElseIf blnIsTabularData = True Then
                    ' In the second block the blank row comes first, before the asterisk row.
                    MessageBox.Show("    The first row of the second non-numerical data block (of the" & vbNewLine &
                    "    input data file) is supposed to be empty. Currently it is not." & vbNewLine & vbNewLine &
                    "    This suggests that the row may contain a line of text." & vbNewLine & vbNewLine &
                    "    Please review the input data file and make necessary corrections.",
                    "Error - Second non-numerical data block, Input data file", MessageBoxButtons.OK,
                    MessageBoxIcon.Information)
                End If

            ' All nine caption codes share one message and differ only in the row number shown.
            Case Is = 6, 7, 8, 9, 10, 11, 12, 13, 14
                ' The number shown is the row index minus 3, which counts captions from the first
                ' row after the three heading rows. For example, row 6 shows as #3 and row 12 as
                ' #9.
                MessageBox.Show("    The nontabular input data in row #" & (intRowINdex_InpDat - 3).ToString &
                                " lacks the proper caption. " & vbNewLine & vbNewLine &
                                "    Please review the input data file and make necessary corrections. ",
                                "Error - Nontabular input data caption", MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)

            ' Codes 15 to 18 each name their title row. The same wording is used for both tabular
            ' evaluators because neither passes a layout-specific detail.
            Case Is = 15
                MessageBox.Show("    The first row of the column headings block of the tabular data " & vbNewLine &
                                "    segment (of the input data file) does not contain any of the " & vbNewLine &
                                "    essential keywords." & vbNewLine & vbNewLine &
                                "    This suggests: " & vbNewLine &
                                "       - The row is empty or" & vbNewLine &
                                "       - The row contains some other line of text." & vbNewLine & vbNewLine &
                                "    Please review the input data file and make necessary corrections.",
                                "Error - Second non-numerical data block, Input data file ", MessageBoxButtons.OK,
                            MessageBoxIcon.Information)
            ' Second column-title row.
            Case Is = 16
                MessageBox.Show("    The second row of the column headings block of the tabular data  " & vbNewLine &
                                "    segment (of the input data file) does not contain any of the " & vbNewLine &
                                "    essential keywords. " & vbNewLine & vbNewLine &
                                "    This suggests: " & vbNewLine &
                                "       - The row is empty or " & vbNewLine &
                                "       - The row contains some other line of text" & vbNewLine & vbNewLine &
                                "    Please review the input data file and make necessary corrections.",
                                "Error - Second non-numerical data block, Input data file ", MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
            ' Third column-title row.
            Case Is = 17
                MessageBox.Show("    The third row of the column headings block of the tabular data  " & vbNewLine &
                               "    segment (of the input data file) does not contain any of the " & vbNewLine &
                               "    essential keywords. " & vbNewLine & vbNewLine &
                               "    This suggests: " & vbNewLine &
                               "       - The row is empty or" & vbNewLine &
                               "       - The row contains some other line of text." & vbNewLine & vbNewLine &
                               "    Please review the input data file and make necessary corrections.",
                                "Error - Second non-numerical data block, Input data file ", MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
            ' Fourth and last column-title row.
            Case Is = 18
                MessageBox.Show("    The fourth row of the column headings block of the tabular data " & vbNewLine &
                                "    segment (of the input data file) does not contain any of the " & vbNewLine &
                               "    essential keywords." & vbNewLine & vbNewLine &
                               "    This suggests: " & vbNewLine &
                               "       - The row is empty or" & vbNewLine &
                               "       - The row contains some other line of text." & vbNewLine & vbNewLine &
                               "    Please review the input data file and make necessary corrections.",
                               "Error - Second non-numerical data block, Input data file ", MessageBoxButtons.OK,
                              MessageBoxIcon.Information)
        End Select

        ' This runs for every code, including a code outside 1 to 18, which shows no message but
        ' still marks the error. The flag is only ever set to True, so the caller has to reset it
        ' before checking a new file.
        blnIsInpDatError_InpDat = True
    End Sub

End Class
