''' <summary>
''' Turns a numeric runtime-error code from a hydraulic simulation into a modal Windows Forms
''' dialog, and reports the failure back to the caller through a ByRef flag. The caller supplies
''' every input as a parameter, and the class keeps no fields, so calls share no state and may come
''' in any order. The error code picks the message family. Within cases 2, 6 and 7, the
''' configuration string and then a comparison of the maximum Prv inlet pressure head against the
''' lateral inlet head decide which inputs the advice names. MessageBox.Show blocks until the user
''' closes the dialog, so the flag is set only after that.
''' </summary>
Public Class HydrSimulRunTimeErrStatusReport
    ''' <summary>
    ''' Shows one message box describing the failed simulation given by intRunTimeErrIndex_Rtef and
    ''' suggesting which inputs to change, then sets blnIsRunTimeErr. Heads are in metres, as the
    ''' messages state. The node index is read only by case 6 and the link index only by case 9.
    ''' </summary>
    Sub HydrSimulRunTimeErrorStatRep(intRunTimeErrIndex_Rtef As Integer,
                                     strSystemConfigOption_Rtef As String,
                                     dblTotalHeadLateralInlet_Rtef As Double,
                                     dblMaxPressureHeadPRV_Rtef As Double,
                                      intRunTimErrLinkIndex_Rtef As Integer,
                                      intRunTimErrNodeIndex_Rtef As Integer,
                                      ByRef blnIsRunTimeErr As Boolean)

        ' Every dialog below reuses both strings, so editing them changes the caption and heading
        ' of every message. The leading spaces are part of the displayed text.
        Dim strTitle As String = "    Runtime Error"
        Dim strDescrptionTitle As String = "     RUNTIME ERROR DESCRIPTION:"

        ' Indexes 1 and 4 share a message, as do 3 and 5. An index outside 1 to 9 shows nothing.
        Select Case intRunTimeErrIndex_Rtef

            ' The configuration string is not consulted here, so this Prv advice appears for any
            ' configuration. Only the Prv maximum is printed, not the inlet head.
            Case 1, 4
                ' Doubles are joined using the current culture's number format, so 35.5 may appear
                ' as 35,5.
                MessageBox.Show(strDescrptionTitle & vbCrLf &
                                "           Inlet pressure head at least For one Of the Prvs exceeded " & vbCrLf &
                                "           the recommended maximum, " & dblMaxPressureHeadPRV_Rtef & "m ! " & vbCrLf &
                                vbCrLf &
                                "     SUGGESTED SOLUTION:  " & vbCrLf &
                                "           Increasing the maximum allowable Prv inlet pressure head " & vbCrLf &
                                "           can lead to a solution. ", strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' With Prvs, a maximum Prv inlet head of 35 m against an inlet head of 50 m takes the
            ' first branch, which adds raising that maximum to the advice. A maximum of 60 m
            ' against 50 m takes the second branch. If either head is NaN, both comparisons are
            ' False, so neither branch shows anything.
            Case 2
                ' Configuration names are compared as exact strings. A value matching none of them
                ' shows no message for this case.
                If strSystemConfigOption_Rtef = "Droptube-Prv-Emitter" Then
                    ' With Prvs, raising the maximum Prv inlet pressure is suggested only when
                    ' that maximum does not exceed the inlet head. Equal values take this first
                    ' branch here, whereas cases 6 and 7 send equality to the second branch.
                    If dblMaxPressureHeadPRV_Rtef <= dblTotalHeadLateralInlet_Rtef Then
                        ' Compared with the next message, this one also suggests raising the
                        ' maximum allowable Prv inlet pressure. The inlet head is printed through
                        ' the current culture's number format.
                        MessageBox.Show(strDescrptionTitle & vbCrLf &
                                      "          Iterative computation of total inlet head failed to converge! " & vbCrLf &
                                      "          Specified inlet head of " & dblTotalHeadLateralInlet_Rtef & "m is too small." & vbCrLf &
                                      vbCrLf &
                                      "    SUGGESTED SOLUTION:      " & vbCrLf &
                                      "          Increasing the total head at the lateral inlet, the maximum " & vbCrLf &
                                      "          allowable Prv inlet pressure, and/or decreasing the set " & vbCrLf &
                                      "          pressure of the Prvs can lead to a solution", strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ElseIf dblTotalHeadLateralInlet_Rtef <= dblMaxPressureHeadPRV_Rtef Then
                        ' For any pair of non-NaN heads that fails the first test, this condition
                        ' holds. The advice leaves out the Prv maximum because here it already
                        ' exceeds the inlet head.
                        MessageBox.Show(strDescrptionTitle & vbCrLf &
                                        "          Iterative computation of total inlet head failed to converge! " & vbCrLf &
                                        "          Specified inlet head of " & dblTotalHeadLateralInlet_Rtef & "m is too small." & vbCrLf &
                                        vbCrLf &
                                        "     SUGGESTED SOLUTION:  " & vbCrLf &
                                        "          Increasing the total head at the lateral inlet and/or " & vbCrLf &
                                        "          decreasing the set pressure of the prvs can lead " & vbCrLf &
                                        "          to a solution ", strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                ElseIf strSystemConfigOption_Rtef = "Droptube-Emitter" OrElse
                     strSystemConfigOption_Rtef = "Emitter-On-Lateral" Then
                    ' Prv-less configurations get no head comparison, since the Prv maximum plays
                    ' no part in their advice. The inlet head is still printed so the user sees
                    ' the value to raise.
                    MessageBox.Show(strDescrptionTitle & vbCrLf &
                                    "          Iterative computation of total inlet head failed to converge! " & vbCrLf &
                                    "          Specified inlet head of " & dblTotalHeadLateralInlet_Rtef & "m is too small." & vbCrLf &
                                    vbCrLf &
                                    "     SUGGESTED SOLUTION:  " & vbCrLf &
                                       "          Increasing the total head at the lateral inlet can lead to " & vbCrLf &
                                       "          a solution ", strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Case 3, 5
                ' Neither message uses any parameter, so the dialog is identical for every
                ' configuration, head and index value.
                MessageBox.Show(strDescrptionTitle & vbCrLf &
                                  "              The parameter set specified at the input leads to infeasible  " & vbCrLf &
                                  "              hydraulic scenario! " & vbCrLf &
                                  vbCrLf &
                                  "       SUGGESTED SOLUTION: " & vbCrLf &
                                  "              Increasing inlet head can lead to a solution", strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' The node index is joined through ToString with no range check, so a zero or negative
            ' index is printed exactly as passed.
            Case 6
                ' These are two separate If blocks rather than ElseIf. The configuration names
                ' differ, so at most one message is shown.
                If strSystemConfigOption_Rtef = "Droptube-Prv-Emitter" Then
                    ' Example for the Prv configuration: a maximum of 30 m with an inlet of 40 m
                    ' gives the first message, which adds raising the Prv maximum. A maximum of 40
                    ' m with an inlet of 40 m gives the second, because equality fails this strict
                    ' test. A NaN head fails both tests and shows nothing.
                    If dblMaxPressureHeadPRV_Rtef < dblTotalHeadLateralInlet_Rtef Then
                        ' Here the node number ends the first text line, whereas the two messages
                        ' below wrap it onto the second line. Apart from that layout, only the
                        ' advice differs.
                        MessageBox.Show(strDescrptionTitle & vbCrLf &
                                        "            Iterative computation of Head and Discharge at junction node " & intRunTimErrNodeIndex_Rtef.ToString() & vbCrLf &
                                        "            failed to converge! " & vbCrLf &
                                        vbCrLf &
                                        "      SUGGESTED SOLUTION: " & vbCrLf &
                                        "            Increasing total head at the lateral inlet, the maximum   " & vbCrLf &
                                        "            allowable inlet pressure of the Prvs, and /or decreasing  " & vbCrLf &
                                        "            the set pressure of the Prv can lead to a solution ", strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ElseIf dblTotalHeadLateralInlet_Rtef <= dblMaxPressureHeadPRV_Rtef Then
                        ' Taken when the Prv maximum is at least the inlet head, so the advice
                        ' drops raising that maximum and keeps the inlet head and the Prv set
                        ' pressure.
                        MessageBox.Show(strDescrptionTitle & vbCrLf &
                                        "            Iterative computation of Head and Discharge at junction node " & vbCrLf &
                                        "            " & intRunTimErrNodeIndex_Rtef.ToString() & " failed to converge! " & vbCrLf &
                                        vbCrLf &
                                        "      SUGGESTED SOLUTION: " & vbCrLf &
                                        "            Increasing total head at the lateral inlet and/or decreasing the  " & vbCrLf &
                                        "            set pressure of the Prv can lead to a solution ", strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
                ' Both Prv-less configurations get the same advice: raise the inlet head.
                If strSystemConfigOption_Rtef = "Droptube-Emitter" OrElse
                     strSystemConfigOption_Rtef = "Emitter-On-Lateral" Then

                    ' Uses the same layout as the second Prv message, with the node number on its
                    ' second line, but advises only a higher inlet head.
                    MessageBox.Show(strDescrptionTitle & vbCrLf &
                                    "            Iterative computation of Head and Discharge at junction node " & vbCrLf &
                                    "            " & intRunTimErrNodeIndex_Rtef.ToString() & " failed to converge! " & vbCrLf &
                                    vbCrLf &
                                    "      SUGGESTED SOLUTION: " & vbCrLf &
                                    "            Increasing total head at the lateral inlet can lead " & vbCrLf &
                                    "            to a solution", strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ' None of these three messages prints a number, so only the configuration string and
            ' the head comparison shape the text the user sees.
            Case 7
                ' "Emitter-On-Lateral" has no branch in this case, so it gets no message.
                If strSystemConfigOption_Rtef = "Droptube-Prv-Emitter" Then
                    ' The split matches case 6: a maximum of 25 m with an inlet of 45 m adds
                    ' raising the Prv maximum, while 45 m against 45 m does not. A NaN head fails
                    ' both tests and shows no message.
                    If dblMaxPressureHeadPRV_Rtef < dblTotalHeadLateralInlet_Rtef Then
                        MessageBox.Show(strDescrptionTitle & vbCrLf &
                                        "           Iterative computation of the distal-end emitter discharge, " & vbCrLf &
                                        "           for the passive mode, failed to converge! " & vbCrLf &
                                        vbCrLf &
                                        "      SUGGESTED SOLUTION: " & vbCrLf &
                                        "           Increasing total head at the lateral inlet, the maximum  " & vbCrLf &
                                        "           allowable pressure at the inlet of the Prvs, and/or   " & vbCrLf &
                                        "           decreasing the set pressure of the Prvs can lead     " & vbCrLf &
                                        "           to a solution ", strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ElseIf dblTotalHeadLateralInlet_Rtef <= dblMaxPressureHeadPRV_Rtef Then
                        MessageBox.Show(strDescrptionTitle & vbCrLf &
                                        "           Iterative computation of the distal-end emitter discharge, " & vbCrLf &
                                        "           for the passive mode, failed to converge! " & vbCrLf &
                                        vbCrLf &
                                        "      SUGGESTED SOLUTION: " & vbCrLf &
                                        "           Increasing total head at the lateral inlet and/or  " & vbCrLf &
                                        "           decreasing the set pressure of the Prvs can lead " & vbCrLf &
                                        "           to a solution   ", strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                ElseIf strSystemConfigOption_Rtef = "Droptube-Emitter" Then
                    ' Droptube-Emitter is the only Prv-less configuration handled in this case,
                    ' and its advice names only the inlet head.
                    MessageBox.Show(strDescrptionTitle & vbCrLf &
                                              "           Iterative computation of the distal-end emitter discharge, " & vbCrLf &
                                              "           for the passive mode, failed to converge! " & vbCrLf &
                                              vbCrLf &
                                              "      SUGGESTED SOLUTION: " & vbCrLf &
                                              "           Increasing total head at the lateral inlet can lead " & vbCrLf &
                                              "           to a solution ", strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case 8
                ' Unlike case 7, this message ignores the configuration string, so any value,
                ' including one matching none of the known names, gets the same dialog with no
                ' numbers in it.
                MessageBox.Show(strDescrptionTitle & vbCrLf &
                                "          Iterative computation of the distal-end emitter discharge failed " & vbCrLf &
                                "          to converge! " & vbCrLf &
                                vbCrLf &
                                "    SUGGESTED SOLUTION: " & vbCrLf &
                                "          Increasing total head at the lateral inlet can lead to a solution ", strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' An odd link index gives a fractional ordinal, so link 15 reads "7.5th", or "7,5th"
            ' under a comma culture. The suffix is always "th", so link 2 reads "1th".
            Case 9
                ' The link index is halved to give the emitter ordinal, so link 14 reads "7th".
                ' Division with "/" yields a Double, printed without a format.
                MessageBox.Show(strDescrptionTitle & vbCrLf &
                                "           Iterative computation of the " & ((intRunTimErrLinkIndex_Rtef) / 2).ToString() & "th emitter discharge, " & vbCrLf &
                                "           for an emitter with an active Prv failed to converge. " & vbCrLf &
                                vbCrLf &
                                "      SUGGESTED SOLUTION: " & vbCrLf &
                                "           Increasing total head at the inlet, using low capacity   " & vbCrLf &
                                "           sprinkler, and/or increasing the set pressure may lead " & vbCrLf &
                                "           to a solution", strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Select
        ' This is set for every index, including those that showed no message, so the caller
        ' always sees an error after this call.
        blnIsRunTimeErr = True
    End Sub

End Class
