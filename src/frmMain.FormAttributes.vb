' Keeps the main form's input controls in step with the chosen system configuration, and checks
' that its nontabular numeric textboxes can be parsed. Three form-level Boolean flags decide which
' of tab pages 1 to 3 are enabled. The string strSystemConfigOption, compared against
' "Droptube-Prv-Emitter", "Droptube-Emitter" and "Emitter-On-Lateral", decides which
' pressure-regulator and drop-tube controls are enabled and which textboxes the numeric check
' reads. Each parse writes its result straight into a form-level field such as dblLateralLength or
' intNumberOfSpans, so the check is also the step that loads those fields from the textboxes. The
' check reports failure only through a ByRef flag set to 9, with one message box for each bad
' field.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' Member variables for data tables 

#Region " Private data members that are model dependent "
    ' Emitter-On-Lateral

    ' Data members for variables associated with system configuration profile selection


#End Region ' Private data members that are model dependent 


#Region " Private functions that set form attributes "


    ''' <FormName, Function name="SetEnableAttributePages">
    ''' Function that sets the enable attribute for tabcontrol.tabValue(i).Enable and 
    ''' tabcontrol.tabValue(i).ImageIndex for each model dependent data page set to false 
    ''' (default) or true - call SetEnableAttributePages()
    ''' </FormName>
    Private Sub SetEnableAttributesTabPages()
        ' Enable=True & ImageIndex = 1 (page flippingcheckmark) and  add checkmark to the tab page
        If blnTabControl1Open = True Then
            ' Each flag is tested on its own, so any mix of pages 1 to 3 can be open, and page
            ' index 0 is never touched here. Indexes 1 to 3 require the TabControl to hold at
            ' least four pages; otherwise the TabPages indexer throws ArgumentOutOfRangeException.
            TabControl1.TabPages(1).Enabled = True
            TabControl1.TabPages(1).ImageIndex = 1

        Else
            ' ImageIndex is set to 1 in both branches, so the page shows the same image from the
            ' ImageList whether it is open or closed; only Enabled tells the two states apart. For
            ' example, blnTabControl1Open = False leaves page 1 showing image 1 but not accepting
            ' input.
            TabControl1.TabPages(1).Enabled = False
            TabControl1.TabPages(1).ImageIndex = 1
        End If
        ' Same pattern for page 2, driven by blnTabControl2Open. A change to the image scheme has
        ' to be repeated in all six ImageIndex assignments.
        If blnTabControl2Open = True Then
            TabControl1.TabPages(2).Enabled = True
            TabControl1.TabPages(2).ImageIndex = 1

        Else
            TabControl1.TabPages(2).Enabled = False
            TabControl1.TabPages(2).ImageIndex = 1
        End If

        ' Page 3 follows blnTabControl3Open in the same way as pages 1 and 2.
        If blnTabControl3Open = True Then
            TabControl1.TabPages(3).Enabled = True
            TabControl1.TabPages(3).ImageIndex = 1

        Else
            TabControl1.TabPages(3).Enabled = False
            TabControl1.TabPages(3).ImageIndex = 1
        End If

    End Sub


    ''' <FormName, Function name="SetAttributesSystemData">
    ''' SUB to perform data table (textbox) attributes depending on the model
    ''' specified by the radio buttons
    ''' . Sub SetAttributesSystemData()
    ''' </FormName>

    Private Sub SetAttributesSystemData()

        ' The two non-regulator options share the first branch. Any other value, including
        ' "Droptube-Prv-Emitter" or an unexpected or empty string, falls to the Else branch and
        ' enables every control. The Prv set, margin and inlet boxes are parsed by
        ' EvalNumericFormatError only for "Droptube-Prv-Emitter", so disabling them for the other
        ' two options matches what that check reads.
        If strSystemConfigOption = "Droptube-Emitter" Or strSystemConfigOption = "Emitter-On-Lateral" Then

            ' The follwing attributes are set to false (inaccessible) and "greyed out" (not visible)
            lblPrvSetPres.Enabled = False
            lblPrvInletPres.Enabled = False
            lblMinMarginInletSetPres.Enabled = False
            ' Disabling a textbox does not clear its Text, so an earlier entry stays in the box
            ' and is visible again when the option is switched back.
            txtPrvSetPressure.Enabled = False
            txtPrvMinPresMargin.Enabled = False
            txtPrvMaxInletPres.Enabled = False

            ' Specific attributes for "Dropube-Emitter and Emitter-On-Lateral irrigation design
            If strSystemConfigOption = "Emitter-On-Lateral" Then
                ' Emitter-On-Lateral has no drop tubes. EvalNumericFormatError likewise skips the
                ' drop-tube length and emitter clearance boxes for this option: its 12 cases go
                ' straight from tower height to the number of spans.
                txtAvDrptubLength.Enabled = False
                txtEmitrAbgrClearance.Enabled = False
                lblDrpLeng.Enabled = False
                lblEmtrAgrClr.Enabled = False
            Else
                ' Droptube-Emitter re-enables these four explicitly, because an earlier call for
                ' Emitter-On-Lateral may have disabled them and nothing else in this branch would
                ' restore them.
                txtAvDrptubLength.Enabled = True
                txtEmitrAbgrClearance.Enabled = True
                lblDrpLeng.Enabled = True
                lblEmtrAgrClr.Enabled = True

            End If
            ' Number of prv set to false (inaccessible) and "greyed out" (not visible)
            lblNumActivePrvs.Enabled = False
            ' Only labels are disabled for the Prv counts. No textbox is touched here, so any
            ' control holding those counts keeps its current Enabled state.
            lblNumPassivePrvs.Enabled = False
            lblNumActivePrv.Enabled = False
            lblNumPassivePrv.Enabled = False

        Else
            ' The follwing attributes are set to true (accessible) and made visible  
            lblPrvSetPres.Enabled = True
            ' The Else branch sets every control that the first branch can disable back to True.
            ' The sub can therefore be called after any sequence of option changes and leaves the
            ' controls matching the current strSystemConfigOption.
            lblPrvInletPres.Enabled = True
            lblMinMarginInletSetPres.Enabled = True
            txtPrvSetPressure.Enabled = True
            txtPrvMinPresMargin.Enabled = True
            txtPrvMaxInletPres.Enabled = True
            ' Drop-tube controls are enabled here too, because "Droptube-Prv-Emitter" parses both
            ' the drop-tube length and the emitter clearance (cases 11 and 12 of the numeric
            ' check).
            txtAvDrptubLength.Enabled = True
            txtEmitrAbgrClearance.Enabled = True
            lblDrpLeng.Enabled = True
            lblEmtrAgrClr.Enabled = True

            ' Number of prv set to true (accessible) and "greyed out" (visible)
            lblNumActivePrvs.Enabled = True
            ' These are the same four Prv count labels the first branch disables, restored here so
            ' that switching back to the regulator layout shows them active.
            lblNumPassivePrvs.Enabled = True
            lblNumActivePrv.Enabled = True
            lblNumPassivePrv.Enabled = True
        End If

    End Sub
#End Region ' Private functions that set form attributes

#Region " Private functions that evaluate type level one numeric errors "


    ''' <FormName, Subprogram name="EvalNumericFormatError" >
    ''' Detection of numeric formatting errors (type one) in textboxes 
    ''' . Sub call EvalNumericFormatError(ByRef intTextBoxDataID_Dpe As Integer) 
    ''' </FormName>
    ''' <param name="intTextBoxDataID_Dpe">Cursor flash ID (section tab & text), set to 9
    ''' when a textbox entry does not have the correct numeric format.</param>

    Private Sub EvalNumericFormatError(ByRef intTextBoxDataID_Dpe As Integer)
        ' Holds how many cases the loop runs. Each option has its own fixed count of textboxes,
        ' and the Select Case maps each index to one of them in that option's order.
        Dim intCaseSelect As Integer

        ' Detect numeric format errors (case one) for [data type name]
        ' 1.	Check whether an input string can be converted into an integer value
        ' 2.	Integer.tryParse(strInputString, intInputInteger) &
        '       Double.tryParse(strInputString, dblInputDouble) Where strInputString 
        '       is the textbox text item to be tested and intInputInteger, (dblInputDouble)
        '       is an integer (double) local/global variable
        ' 3.	If it fails output the contents of the messagebox
        ' 4.	Case 1: strSystemConfigOption = Droptube-Prv-Emitter (18 variables)
        ' 5.	Case 2: strSystemConfigOption = Droptube-Emitter (15 variables)
        ' 6.	Case 3: strSystemConfigOption = Emitter-On-Lateral (13 variables)

        If strSystemConfigOption = "Droptube-Prv-Emitter" Then

            ' Droptube-Prv-Emitter checks 17 boxes in this order: total head, the three Prv
            ' pressures, water temperature, lateral length and diameter, span length and altitude,
            ' tower height, drop-tube length, emitter clearance, then spans, links, nodes, pipe
            ' segments and emitters.
            intCaseSelect = 17

        ElseIf strSystemConfigOption = "Droptube-Emitter" Then

            ' Droptube-Emitter has no Prv pressures, so every later field moves up three cases.
            ' Water temperature is case 2 here versus case 5 for the Prv option, and the emitter
            ' count ends the run at case 14.
            intCaseSelect = 14

        Else ' strSystemConfigOption = "Emitter-On-Lateral"

            ' Any value other than the two above lands here with 12 cases, not only
            ' "Emitter-On-Lateral". Cases 2 to 12 test the exact option strings, so an
            ' unrecognized value checks only case 1, the total head.
            intCaseSelect = 12

        End If

        ' intCaseSelect loop evaluation of error-free listed order
        ' Select Case
        For intCase = 1 To intCaseSelect
            ' The loop does not exit on a failure. Every listed box is checked, so three bad
            ' entries raise three message boxes in a row and set the flag three times. Cases above
            ' intCaseSelect are never reached, which is why cases 15 to 17 need no branch for the
            ' shorter options.
            Select Case intCase

                Case 1       ' Total head at the lateral inlet (m)
                    ' Case 1 is the only check shared by every option. TryParse returns False for
                    ' an empty box or for text like "12m". On failure it writes 0 into the target,
                    ' so dblTotalHeadLateralInlet is overwritten with 0 rather than keeping its
                    ' previous value. Double.TryParse follows the current culture, so the expected
                    ' decimal separator depends on the user's regional settings.
                    If Double.TryParse(txtTotalH.Text, dblTotalHeadLateralInlet) = False Then

                        ' MessageBox.Show is modal: the loop pauses here until the user clicks OK,
                        ' then carries on with the next case.
                        MessageBox.Show("   The specified total head at the lateral inlet does not have " & vbCrLf &
                              "   the correct numeric format or input box is empty" & vbCrLf & vbCrLf &
                              "   New data edit not accepted!",
                            "Error - Nontabular data",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Asterisk)

                        ' Within this sub the argument is written only on a failure, and only with
                        ' 9. When every box parses, the caller's variable keeps whatever value it
                        ' had, so the caller must give it a value other than 9 before the call to
                        ' be able to detect a failure.
                        intTextBoxDataID_Dpe = 9                      ' Cursor flash ID (section tab & text)

                    End If

                ' From case 2 on, the same index means different fields for each option. For the
                ' Prv option, cases 2 to 4 cover the regulator pressures; the other two options
                ' start with water temperature.
                Case 2       'Prv-set pressures (m)
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        If Double.TryParse(txtPrvSetPressure.Text, dblSetPressureHeadPRV) = False Then

                            MessageBox.Show("   The specified Prv-set pressure does not have the  " & vbCrLf &
                                    "   correct numeric format or input box is empty" & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            ' The form field is passed directly as the TryParse result, so parsing
                            ' and storing happen in one step, with no separate commit after
                            ' validation.
                            intTextBoxDataID_Dpe = 9   ' Cursor flash ID (section tab & text)
                        End If
                    ElseIf strSystemConfigOption = "Droptube-Emitter" Or
                           strSystemConfigOption = "Emitter-On-Lateral" Then
                        ' Water temperature (degree C)
                        If Double.TryParse(txtWatTemp.Text, dblWatTemperature) = False Then

                            MessageBox.Show("   The specified water temperature does not have the " & vbCrLf &
                                    "   correct numeric format or input box is empty" & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9    ' Cursor flash ID (section tab & text)
                        End If
                    End If
                ' Case 3 reads the Prv minimum margin for the regulator option and the lateral
                ' length for the other two. Those two options reach lateral length three cases
                ' earlier than the Prv option, which reads it at case 6.
                Case 3
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        If Double.TryParse(txtPrvMinPresMargin.Text, dblMinPreHeadMarginPRV) = False Then
                            MessageBox.Show("   The specified minimum required margin between Prv-inlet and " & vbCrLf &
                                    "   -set pressures does not have the correct numeric format" & vbCrLf &
                                    "   or input box is empty" & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9   ' Cursor flash ID (section tab & text)
                        End If
                    ElseIf strSystemConfigOption = "Droptube-Emitter" Or
                            strSystemConfigOption = "Emitter-On-Lateral" Then
                        ' Lateral length (m)
                        If Double.TryParse(txtLateralLength.Text, dblLateralLength) = False Then

                            MessageBox.Show("   The specified lateral length does not have the " & vbCrLf &
                                    "   correct numeric format or input box is empty" & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9    ' Cursor flash ID (section tab & text)
                        End If
                    End If

                ' Case 4 closes the Prv pressure block with the maximum inlet pressure. The other
                ' options read the lateral diameter, which the Prv option reads at case 7.
                Case 4
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        ' Prv-inlet pressure
                        If Double.TryParse(txtPrvMaxInletPres.Text, dblMaxPressureHeadPRV) = False Then

                            MessageBox.Show("   The specified maximum permissible Prv-inlet pressure" & vbCrLf &
                                    "   does not have the correct numeric format or input " & vbCrLf &
                                    "   box is empty" & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9    ' Cursor flash ID (section tab & text)
                        End If
                    ElseIf strSystemConfigOption = "Droptube-Emitter" Or
                           strSystemConfigOption = "Emitter-On-Lateral" Then
                        ' Lateral diameter (m)
                        If Double.TryParse(txtLateralDiameter.Text, dblLateralDiameter) = False Then

                            MessageBox.Show("   The specified lateral diameter does not have the " & vbCrLf &
                                    "   correct numeric format or input box is empty." & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9    ' Cursor flash  ID (section tab & text)
                        End If
                    End If

                ' From this case to the end, each Prv case reads the field that Droptube-Emitter
                ' reads three cases earlier. Here that is water temperature (case 5 versus case
                ' 2); later, drop-tube length is case 11 versus case 8.
                Case 5
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        ' Water temperature (degree C)
                        If Double.TryParse(txtWatTemp.Text, dblWatTemperature) = False Then

                            MessageBox.Show("   The specified water temperature does not have the " & vbCrLf &
                                    "   correct numeric format or input box is empty." & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9    ' Cursor flash ID (section tab & text)

                        End If
                    ElseIf strSystemConfigOption = "Droptube-Emitter" Or
                           strSystemConfigOption = "Emitter-On-Lateral" Then
                        'Span length (m)

                        If Double.TryParse(txtSpanLength.Text, dblSpanLength) = False Then

                            MessageBox.Show("   The specified span length does not have the " & vbCrLf &
                                    "   correct numeric format or input box is empty." & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9    ' Cursor flash tab and text item ID
                        End If
                    End If

                ' Worked example for Droptube-Emitter with txtSpanAlt holding "abc": TryParse
                ' fails and dblSpanAlt becomes 0. The span-altitude message shows, the flag
                ' becomes 9, and the loop goes on to case 7.
                Case 6
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        ' Lateral length (m)
                        If Double.TryParse(txtLateralLength.Text, dblLateralLength) = False Then

                            MessageBox.Show("   The specified lateral length does not have the" & vbCrLf &
                                    "   correct numeric format or input box is empty." & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                 MessageBoxButtons.OK,
                                    MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9     ' Cursor flash tab and text item ID
                        End If
                    ElseIf strSystemConfigOption = "Droptube-Emitter" Or
                           strSystemConfigOption = "Emitter-On-Lateral" Then
                        ' Span altitude (m)
                        If Double.TryParse(txtSpanAlt.Text, dblSpanAlt) = False Then

                            MessageBox.Show("   The specified span altitude does not have the" & vbCrLf &
                                    "   correct numeric format or input box is empty." & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                 MessageBoxButtons.OK,
                                    MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9     ' Cursor flash tab and text item ID
                        End If
                    End If

                ' Case 7 is the last index where Droptube-Emitter and Emitter-On-Lateral read the
                ' same box; from case 8 on they have separate branches.
                Case 7
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        ' Lateral diameter (m)
                        If Double.TryParse(txtLateralDiameter.Text, dblLateralDiameter) = False Then

                            MessageBox.Show("   The specified lateral diameter does not have the" & vbCrLf &
                                    "   correct numeric format or input box is empty" & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9    ' Cursor flash ID (section tab & text)
                        End If
                    ElseIf strSystemConfigOption = "Droptube-Emitter" Or
                           strSystemConfigOption = "Emitter-On-Lateral" Then
                        ' Support tower height (m)
                        If Double.TryParse(txtSuppTowrHeight.Text, dblSuppTowrHeight) = False Then

                            MessageBox.Show("   The specified support tower height does not have the" & vbCrLf &
                                    "   correct numeric format or input box is empty." & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9    ' Cursor flash  ID (section tab & text)
                        End If
                    End If

                ' At case 8 the three options diverge. Drop-tube length exists only for the
                ' drop-tube options, so Emitter-On-Lateral moves straight to the number of spans,
                ' which Droptube-Emitter reads at case 10.
                Case 8
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        ' Span length (m)
                        If Double.TryParse(txtSpanLength.Text, dblSpanLength) = False Then

                            MessageBox.Show("   The specified span length does not have the" & vbCrLf &
                                    "   correct numeric format or input box is empty." & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9     ' Cursor flash ID (section tab & text)
                        End If
                    ElseIf strSystemConfigOption = "Droptube-Emitter" Then
                        ' Average drop-tube length (m)
                        If Double.TryParse(txtAvDrptubLength.Text, dblAvDrptubLength) = False Then

                            MessageBox.Show("   The specified average drop-tube length does not have " & vbCrLf &
                                    "   the correct numeric format or input box is empty." & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9     ' Cursor flash ID (section tab & text)

                        End If
                    ElseIf strSystemConfigOption = "Emitter-On-Lateral" Then
                        ' Number of spans
                        If Integer.TryParse(txtNumberOfSpans.Text, intNumberOfSpans) = False Then

                            ' Counts use Integer.TryParse, which refuses decimals and exponents.
                            ' "12.0" or "1e2" lands on this message even though Double.TryParse
                            ' would accept them, and values outside the Integer range fail as
                            ' well.
                            MessageBox.Show("   The specified number of spans does not have the " & vbCrLf &
                                    "   correct numeric format or input box is empty." & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9    ' Cursor flash ID (section tab & text)

                        End If
                    End If

                ' Case 9 reads the clearance for Droptube-Emitter, the second of its two drop-tube
                ' fields. Emitter-On-Lateral reads the number of links, which Droptube-Emitter
                ' checks at case 11.
                Case 9
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        ' Span altitude (m)
                        If Double.TryParse(txtSpanAlt.Text, dblSpanAlt) = False Then

                            MessageBox.Show("   The specified span altitude does not have the" & vbCrLf &
                                    "   correct numeric format or input box is empty." & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                 MessageBoxButtons.OK,
                                    MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9     ' Cursor flash tab and text item ID
                        End If
                    ElseIf strSystemConfigOption = "Droptube-Emitter" Then
                        ' Emitter height above the ground (m)
                        If Double.TryParse(txtEmitrAbgrClearance.Text, dblEmitrAbgrClearance) = False Then

                            MessageBox.Show("   The specified emitter above-ground clearance does not" & vbCrLf &
                                    "   have the correct numeric format or input box is empty." & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9    ' Cursor flash ID (section tab & text)

                        End If
                    ElseIf strSystemConfigOption = "Emitter-On-Lateral" Then
                        ' Number of links in an emitter system
                        If Integer.TryParse(txtNumLinks.Text, intNumberOfLinks) = False Then

                            MessageBox.Show("   The specified number of links does not have the" & vbCrLf &
                                    "   correct numeric format or input box is empty." & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9     ' Cursor flash tab and text item ID
                        End If
                    End If

                ' At case 10 the Prv option reaches tower height, while the other two are in the
                ' count block. There each failure also sets the integer field to 0; for example,
                ' intNumberOfNodes becomes 0 after a blank txtNumNodes.
                Case 10
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        ' Support tower height (m)
                        If Double.TryParse(txtSuppTowrHeight.Text, dblSuppTowrHeight) = False Then

                            MessageBox.Show("   The specified support tower height does not have the" & vbCrLf &
                                    "   correct numeric format or input box is empty." & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9     ' Cursor flash ID (section tab and text item)
                        End If
                    ElseIf strSystemConfigOption = "Droptube-Emitter" Then
                        ' Number of spans
                        If Integer.TryParse(txtNumberOfSpans.Text, intNumberOfSpans) = False Then

                            MessageBox.Show("   The specified number of spans does not have the " & vbCrLf &
                                    "   correct numeric format or input box is empty." & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9     ' Cursor flash ID (section tab and text item)

                        End If
                    ElseIf strSystemConfigOption = "Emitter-On-Lateral" Then
                        ' Number of nodes in emitter system
                        If Integer.TryParse(txtNumNodes.Text, intNumberOfNodes) = False Then

                            MessageBox.Show("   The specified number of nodes does not have the " & vbCrLf &
                                    "   correct numeric format or input box is empty." & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9     ' Cursor flash tab and text item ID

                        End If
                    End If

                ' Case 11 is the last index at which Emitter-On-Lateral reads something other than
                ' the emitter count: pipe segments here, then emitters at case 12.
                Case 11
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        ' Average drop-tube length (m)
                        If Double.TryParse(txtAvDrptubLength.Text, dblAvDrptubLength) = False Then

                            MessageBox.Show("   The specified average drop-tube length does not have" & vbCrLf &
                                    "   the correct numeric format or input box is empty." & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9     ' Cursor flash tab and text item ID
                        End If
                    ElseIf strSystemConfigOption = "Droptube-Emitter" Then
                        ' Number of links
                        If Integer.TryParse(txtNumLinks.Text, intNumberOfLinks) = False Then

                            MessageBox.Show("   The specified number of links does not have the" & vbCrLf &
                                    "   correct numeric format or input box is empty." & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9     ' Cursor flash ID (section tab and text item)

                        End If
                    ElseIf strSystemConfigOption = "Emitter-On-Lateral" Then
                        ' Number of lateral pipe segments
                        If Integer.TryParse(txtNumPipeSeg.Text, intNumberOfLatPipeSegments) = False Then

                            MessageBox.Show("   The specified number of lateral pipe segments does not" & vbCrLf &
                                    "   have the correct numeric format or input box is empty." & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9     ' Cursor flash tab and text item ID

                        End If
                    End If

                ' Case 12 ends the run for Emitter-On-Lateral with the emitter count; the other
                ' two options continue with their count fields.
                Case 12
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        ' Emitter height above the ground (m)
                        If Double.TryParse(txtEmitrAbgrClearance.Text, dblEmitrAbgrClearance) = False Then

                            MessageBox.Show("   The specified emitter above-ground clearance does not" & vbCrLf &
                                    "   have the correct numeric format or input box is empty." & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9    ' Cursor flash ID (section tab & text)
                        End If

                    ElseIf strSystemConfigOption = "Droptube-Emitter" Then
                        ' Number of nodes
                        If Integer.TryParse(txtNumNodes.Text, intNumberOfNodes) = False Then

                            MessageBox.Show("   The specified number of nodes does not have the " & vbCrLf &
                                    "   correct numeric format or input box is empty." & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9     ' Cursor flash ID (section tab and text item)

                        End If
                    ElseIf strSystemConfigOption = "Emitter-On-Lateral" Then
                        ' Number of emitters along the lateral
                        If Integer.TryParse(txtNumEmitters.Text, intNumberOfEmittersOnLat) = False Then

                            MessageBox.Show("   The specified number of emitters does not have the " & vbCrLf &
                                    "   correct numeric format or input box is empty." & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9    ' Cursor flash ID (section tab & text)
                        End If
                    End If

                ' Case 13 is reached only by the two drop-tube options, so it needs no
                ' Emitter-On-Lateral branch.
                Case 13
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        ' Number of spans
                        If Integer.TryParse(txtNumberOfSpans.Text, intNumberOfSpans) = False Then

                            MessageBox.Show("   The specified number of spans does not have the" & vbCrLf &
                                    "   correct numeric format or input box is empty." & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9     ' Cursor flash ID (section tab and text item)

                        End If
                    ElseIf strSystemConfigOption = "Droptube-Emitter" Then
                        ' Number of lateral pipe segments
                        If Integer.TryParse(txtNumPipeSeg.Text, intNumberOfLatPipeSegments) = False Then

                            MessageBox.Show("   The specified number of lateral pipe segments does not" & vbCrLf &
                                    "   have the correct numeric format or input box is empty." & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9     ' Cursor flash tab and text item ID

                        End If
                    End If

                ' Case 14 is the last for Droptube-Emitter, which ends on the emitter count just
                ' as Emitter-On-Lateral does at case 12.
                Case 14
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        ' Number of links
                        If Integer.TryParse(txtNumLinks.Text, intNumberOfLinks) = False Then

                            MessageBox.Show("   The specified number of links does not have the" & vbCrLf &
                                    "   correct numeric format or input box is empty" & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9       ' Cursor flash tab and text item ID
                        End If
                    ElseIf strSystemConfigOption = "Droptube-Emitter" Then
                        ' Number of emitters along the lateral
                        If Integer.TryParse(txtNumEmitters.Text, intNumberOfEmittersOnLat) = False Then

                            MessageBox.Show("   The specified number of emitters does not have " & vbCrLf &
                                    "   the correct numeric format or input box is empty" & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9     ' Cursor flash ID (section tab and text item)
                        End If
                    End If

                ' Cases 15 and 16 run only when intCaseSelect is 17, so the Prv test inside each
                ' passes whenever it is reached.
                Case 15
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        ' Number of nodes
                        If Integer.TryParse(txtNumNodes.Text, intNumberOfNodes) = False Then

                            MessageBox.Show("   The specified number of nodes does not have the " & vbCrLf &
                                    "   correct numeric format or input box is empty" & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9     ' Cursor flash tab and text item ID
                        End If
                    End If

                Case 16
                    If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                        ' Number of lateral pipe segments
                        If Integer.TryParse(txtNumPipeSeg.Text, intNumberOfLatPipeSegments) = False Then

                            MessageBox.Show("   The specified nmber of lateral pipe segments does not " & vbCrLf &
                                    "   have the correct numeric format or input box is empty" & vbCrLf & vbCrLf &
                                    "   New data edit not accepted!",
                                  "Error - Nontabular data ",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Asterisk)

                            intTextBoxDataID_Dpe = 9     ' Cursor flash tab and text item ID
                        End If
                    End If

                ' Case 17 has no option test because only "Droptube-Prv-Emitter" sets the upper
                ' bound to 17. Raising another option's count to 17 would make that option parse
                ' txtNumEmitters a second time.
                Case 17
                    ' Number of emitters along the lateral
                    If Integer.TryParse(txtNumEmitters.Text, intNumberOfEmittersOnLat) = False Then

                        MessageBox.Show("   The specified number of emitters does not have the " & vbCrLf &
                                "   correct numeric format or input box is empty" & vbCrLf & vbCrLf &
                                "   New data edit not accepted!",
                              "Error - Nontabular data ",
                              MessageBoxButtons.OK,
                              MessageBoxIcon.Asterisk)

                        ' After the last case the sub returns with no other result. The caller
                        ' learns of a failure only from the ByRef value, and fields whose boxes
                        ' parsed keep their new values even when another box failed.
                        intTextBoxDataID_Dpe = 9     ' Cursor flash ID (section tab and text item)
                    End If
            End Select
        Next
    End Sub

#End Region ' Private functions that evaluate type level one numeric errors

End Class
