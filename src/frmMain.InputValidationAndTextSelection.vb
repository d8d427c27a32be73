' Restricts what the form's numeric text boxes accept, and puts a saved value back into a box that
' is left empty. Decimal boxes allow digits, Backspace and at most one point, counted in the
' form-wide intNumberOfDecPt, which the Enter handlers seed from the box's current text.
' Integer-count boxes allow only digits and Backspace. Enter handlers also save the text in a
' strCurrentTxtBoxVal_ field, which CheckBlank_TextBox and the Tab handlers write back into a
' blank box. Mouse handlers empty the right-click menu, refill a blank box and then select all
' text, so the next keystroke replaces the whole value.
Option Strict On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Input Validation and Text Selection"
    ''' <summary>
    ''' Cleans up the pipe-segment count as Tab or Shift+Tab leaves the box. It restores the saved
    ''' value if the box is empty, or trims stray points and leading zeros. All other keys are
    ''' flagged as input keys.
    ''' </summary>
    Private Sub txtNumPipeSeg_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles txtNumPipeSeg.PreviewKeyDown

        ' The second test catches Shift+Tab, whose KeyData carries the Shift modifier and so is
        ' not equal to Keys.Tab alone.
        If e.KeyData = Keys.Tab OrElse (e.KeyCode = Keys.Tab AndAlso e.Modifiers = Keys.Shift) Then
            ' A box left empty gets back the value held in strCurrentTxtBoxVal_P, so focus never
            ' leaves with no number in it.
            If txtNumPipeSeg.Text = String.Empty Then
                txtNumPipeSeg.Text = strCurrentTxtBoxVal_P

            Else

                ' A trailing point is dropped, so "12." becomes "12".
                If txtNumPipeSeg.Text(txtNumPipeSeg.Text.Length - 1) = "." Then
                    txtNumPipeSeg.Text = txtNumPipeSeg.Text.Remove(txtNumPipeSeg.Text.Length - 1, 1)
                End If
                ' A leading point is dropped, so ".5" becomes "5".
                If txtNumPipeSeg.Text(0) = "." Then
                    txtNumPipeSeg.Text = txtNumPipeSeg.Text.Remove(0, 1)
                End If

                ' Strips leading zeros one at a time but keeps at least one character. Example:
                ' "007" becomes "07" and then "7". "00.5" becomes "0.5", and then the check on the
                ' second character returns, leaving "0.5" as it is.
                While txtNumPipeSeg.Text(0) = "0" AndAlso txtNumPipeSeg.Text.Length > 1
                    If txtNumPipeSeg.Text(1) = "." Then
                        Return
                    Else
                        txtNumPipeSeg.Text = txtNumPipeSeg.Text.Remove(0, 1)
                    End If
                End While
            End If
        Else
            ' Keys other than Tab are marked as input keys, so they go to the text box instead of
            ' being handled as dialog navigation keys. Tab keeps its default meaning, so this
            ' cleanup runs just before focus moves on.
            e.IsInputKey = True
        End If
    End Sub

    ''' <summary>
    ''' Applies the same Tab cleanup as the pipe-segment box to the emitter count, restoring
    ''' strCurrentTxtBoxVal_E when the box is empty.
    ''' </summary>
    Private Sub txtNumEmitters_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles txtNumEmitters.PreviewKeyDown

        If e.KeyData = Keys.Tab OrElse (e.KeyCode = Keys.Tab AndAlso e.Modifiers = Keys.Shift) Then
            If txtNumEmitters.Text = String.Empty Then
                txtNumEmitters.Text = strCurrentTxtBoxVal_E

            Else

                If txtNumEmitters.Text(txtNumEmitters.Text.Length - 1) = "." Then
                    txtNumEmitters.Text = txtNumEmitters.Text.Remove(txtNumEmitters.Text.Length - 1, 1)
                End If
                If txtNumEmitters.Text(0) = "." Then
                    txtNumEmitters.Text = txtNumEmitters.Text.Remove(0, 1)
                End If

                While txtNumEmitters.Text(0) = "0" AndAlso txtNumEmitters.Text.Length > 1
                    If txtNumEmitters.Text(1) = "." Then
                        Return
                    Else
                        txtNumEmitters.Text = txtNumEmitters.Text.Remove(0, 1)
                    End If
                End While
            End If
        Else
            e.IsInputKey = True
        End If
    End Sub

    ''' <summary>
    ''' Filters keystrokes for the total-head box so that it takes digits, Backspace and a single
    ''' decimal point.
    ''' </summary>
    Private Sub txtTotalH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTotalH.KeyPress

        ' The comparison is made on the character, so only '0' through '9' count as digits here.
        If e.KeyChar < "0" OrElse e.KeyChar > "9" Then 'True if chars not numbers
            ' Setting Handled swallows the keystroke, so the character never reaches the box.
            If Not e.KeyChar = "." AndAlso Not e.KeyChar = ChrW(Keys.Back) AndAlso Not e.KeyChar = "127" AndAlso Not e.KeyChar = "11" Then e.Handled = True
        End If

        ' Counts decimal points typed into this box, using the shared counter that the Enter
        ' handler set to 0 or 1.
        If e.KeyChar = "." Then
            ' One counter serves every decimal box, and the Enter handlers set it from the current
            ' text of the box being entered.
            ' A point in the selected text is replaced by the typed one, so it no longer counts.
            If txtTotalH.SelectedText.Contains(".") Then intNumberOfDecPt = 0
            ' Example: entering "3.5" sets the counter to 1, and typing "." adds 1 to make 2, so
            ' the point is rejected below. If "3.5" is selected first, the counter resets to 0 and
            ' then becomes 1, so the point is accepted and replaces the selection.
            intNumberOfDecPt += 1
        End If

        ' A second point in the box is rejected. The first point, or any other key, leaves the
        ' earlier verdict in place.
        If e.KeyChar = "." AndAlso intNumberOfDecPt > 1 Then
            e.Handled = True
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' Same digit filter and single-point rule as the total-head box, applied to the PRV set
    ''' pressure.
    ''' </summary>
    Private Sub txtPrvSetPressure_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrvSetPressure.KeyPress 'Restricts input to numbers, periods, backspace, and delete keys

        If e.KeyChar < "0" OrElse e.KeyChar > "9" Then 'True if chars not numbers
            If Not e.KeyChar = "." AndAlso Not e.KeyChar = ChrW(Keys.Back) AndAlso Not e.KeyChar = "127" AndAlso Not e.KeyChar = "11" Then e.Handled = True
        End If

        If e.KeyChar = "." Then
            ' If the selection holds the existing point, the typed point will replace it, so the
            ' count starts again from zero.
            If txtPrvSetPressure.SelectedText.Contains(".") Then intNumberOfDecPt = 0
            intNumberOfDecPt += 1
        End If
        If e.KeyChar = "." AndAlso intNumberOfDecPt > 1 Then
            e.Handled = True
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' Same digit filter and single-point rule, applied to the PRV minimum pressure margin.
    ''' </summary>
    Private Sub txtPrvMinPresMargin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrvMinPresMargin.KeyPress

        If e.KeyChar < "0" OrElse e.KeyChar > "9" Then 'True if chars not numbers
            If Not e.KeyChar = "." AndAlso Not e.KeyChar = ChrW(Keys.Back) AndAlso Not e.KeyChar = "127" AndAlso Not e.KeyChar = "11" Then e.Handled = True
        End If

        If e.KeyChar = "." Then
            If txtPrvMinPresMargin.SelectedText.Contains(".") Then intNumberOfDecPt = 0
            intNumberOfDecPt += 1
        End If
        If e.KeyChar = "." AndAlso intNumberOfDecPt > 1 Then
            e.Handled = True
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' Same digit filter and single-point rule, applied to the PRV maximum inlet pressure.
    ''' </summary>
    Private Sub txtPrvMaxInletPres_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrvMaxInletPres.KeyPress

        If e.KeyChar < "0" OrElse e.KeyChar > "9" Then 'True if chars not numbers
            If Not e.KeyChar = "." AndAlso Not e.KeyChar = ChrW(Keys.Back) AndAlso Not e.KeyChar = "127" AndAlso Not e.KeyChar = "11" Then e.Handled = True
        End If

        If e.KeyChar = "." Then
            If txtPrvMaxInletPres.SelectedText.Contains(".") Then intNumberOfDecPt = 0
            intNumberOfDecPt += 1
        End If
        If e.KeyChar = "." AndAlso intNumberOfDecPt > 1 Then
            e.Handled = True
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' Same digit filter and single-point rule, applied to the water temperature.
    ''' </summary>
    Private Sub txtWatTemp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWatTemp.KeyPress

        If e.KeyChar < "0" OrElse e.KeyChar > "9" Then 'True if chars not numbers
            If Not e.KeyChar = "." AndAlso Not e.KeyChar = ChrW(Keys.Back) AndAlso Not e.KeyChar = "127" AndAlso Not e.KeyChar = "11" Then e.Handled = True
        End If

        If e.KeyChar = "." Then
            If txtWatTemp.SelectedText.Contains(".") Then intNumberOfDecPt = 0
            intNumberOfDecPt += 1
        End If
        If e.KeyChar = "." AndAlso intNumberOfDecPt > 1 Then
            e.Handled = True
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' One shared handler for seven decimal boxes. It reads the box from sender instead of naming
    ''' it, but keeps the same digit filter and single-point rule.
    ''' </summary>
    Private Sub txtNewTextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLateralLength.KeyPress, txtLateralDiameter.KeyPress, txtSpanLength.KeyPress, txtSpanAlt.KeyPress, txtSuppTowrHeight.KeyPress, txtAvDrptubLength.KeyPress, txtEmitrAbgrClearance.KeyPress

        If e.KeyChar < "0" OrElse e.KeyChar > "9" Then 'True if chars not numbers
            If Not e.KeyChar = "." AndAlso Not e.KeyChar = ChrW(Keys.Back) AndAlso Not e.KeyChar = "127" AndAlso Not e.KeyChar = "11" Then e.Handled = True
        End If

        ' The sender is cast to TextBox so the selection check looks at whichever of the seven
        ' boxes raised the event.
        If e.KeyChar = "." AndAlso CType(sender, TextBox).SelectedText.Contains(".") Then intNumberOfDecPt = 0
        If e.KeyChar = "." Then intNumberOfDecPt += 1
        If e.KeyChar = "." AndAlso intNumberOfDecPt > 1 Then
            e.Handled = True
        Else
            Return
        End If
    End Sub

    ''' <summary>
    ''' Count boxes accept whole numbers only: digits and Backspace, with no decimal point allowed.
    ''' </summary>
    Private Sub txtBoxInt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumEmitters.KeyPress, txtNumPipeSeg.KeyPress, txtNumNodes.KeyPress, txtNumLinks.KeyPress, txtNumberOfSpans.KeyPress

        If e.KeyChar < "0" OrElse e.KeyChar > "9" Then 'True if chars not numbers
            If Not e.KeyChar = ChrW(Keys.Back) AndAlso Not e.KeyChar = "127" AndAlso Not e.KeyChar = "11" Then e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Each MouseDown handler replaces the box's context menu with an empty ContextMenu, so
    ''' right-clicking offers no Cut, Copy or Paste. Because each handler also handles Me.MouseDown,
    ''' a press on the form's own surface resets all these menus at once.
    ''' </summary>
    Public Sub txtTotalH_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, txtTotalH.MouseDown
        Me.txtTotalH.ContextMenu = New System.Windows.Forms.ContextMenu()
    End Sub

    Public Sub txtPrvSetPressure_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, txtPrvSetPressure.MouseDown
        Me.txtPrvSetPressure.ContextMenu = New System.Windows.Forms.ContextMenu()
    End Sub

    Public Sub txtPrvMinPresMargin_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, txtPrvMinPresMargin.MouseDown
        Me.txtPrvMinPresMargin.ContextMenu = New System.Windows.Forms.ContextMenu()
    End Sub

    Public Sub txtPrvMaxInletPres_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, txtPrvMaxInletPres.MouseDown
        Me.txtPrvMaxInletPres.ContextMenu = New System.Windows.Forms.ContextMenu()
    End Sub

    Public Sub txtWatTemp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, txtWatTemp.MouseDown
        Me.txtWatTemp.ContextMenu = New System.Windows.Forms.ContextMenu()
    End Sub

    ''' <summary>
    ''' Same empty-menu replacement for the lateral length box, also run when the form itself is
    ''' pressed.
    ''' </summary>
    Public Sub txtLateralLength_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, txtLateralLength.MouseDown
        Me.txtLateralLength.ContextMenu = New System.Windows.Forms.ContextMenu()
    End Sub

    Public Sub txtLateralDiameter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, txtLateralDiameter.MouseDown
        Me.txtLateralDiameter.ContextMenu = New System.Windows.Forms.ContextMenu()
    End Sub

    Public Sub txtSpanLength_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, txtSpanLength.MouseDown
        Me.txtSpanLength.ContextMenu = New System.Windows.Forms.ContextMenu()
    End Sub

    Public Sub txtSpanAlt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, txtSpanAlt.MouseDown
        Me.txtSpanAlt.ContextMenu = New System.Windows.Forms.ContextMenu()
    End Sub

    Public Sub txtSuppTowrHeight_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, txtSuppTowrHeight.MouseDown
        Me.txtSuppTowrHeight.ContextMenu = New System.Windows.Forms.ContextMenu()
    End Sub

    Public Sub txtAvDrptubLength_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, txtAvDrptubLength.MouseDown
        Me.txtAvDrptubLength.ContextMenu = New System.Windows.Forms.ContextMenu()
    End Sub

    Public Sub txtEmitrAbgrClearance_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, txtEmitrAbgrClearance.MouseDown
        Me.txtEmitrAbgrClearance.ContextMenu = New System.Windows.Forms.ContextMenu()
    End Sub

    ''' <summary>
    ''' Same empty-menu replacement for the count boxes, continuing through the emitter count below.
    ''' </summary>
    Public Sub txtNumberOfSpans_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, txtNumberOfSpans.MouseDown
        Me.txtNumberOfSpans.ContextMenu = New System.Windows.Forms.ContextMenu()
    End Sub

    Public Sub txtNumLinks_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, txtNumLinks.MouseDown
        Me.txtNumLinks.ContextMenu = New System.Windows.Forms.ContextMenu()
    End Sub

    Public Sub txtNumNodes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, txtNumNodes.MouseDown
        Me.txtNumNodes.ContextMenu = New System.Windows.Forms.ContextMenu()
    End Sub

    Public Sub txtNumPipeSeg_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, txtNumPipeSeg.MouseDown
        Me.txtNumPipeSeg.ContextMenu = New System.Windows.Forms.ContextMenu()
    End Sub

    Public Sub txtNumEmitters_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, txtNumEmitters.MouseDown
        Me.txtNumEmitters.ContextMenu = New System.Windows.Forms.ContextMenu()
    End Sub

    ''' <summary>
    ''' Because this handler also handles Me.MouseClick, a click on the form's own surface runs it
    ''' as well as clicks on the box.
    ''' </summary>
    Public Sub txtTotalH_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick, txtTotalH.MouseClick

        ' Refills a blank box before selecting, so leaving a box empty and clicking elsewhere
        ' brings its saved value back.
        Call CheckBlank_TextBox()

        ' Only a left click selects all the text. Typing then replaces the whole value, and
        ' because the selection contains any existing point, the KeyPress counter reset allows a
        ' new point.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.txtTotalH.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Sets the empty context menu again on click, in addition to the MouseDown handler doing the
    ''' same.
    ''' </summary>
    Public Sub txtPrvSetPressure_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick, txtPrvSetPressure.MouseClick
        Me.txtPrvSetPressure.ContextMenu = New System.Windows.Forms.ContextMenu()

        Call CheckBlank_TextBox()

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.txtPrvSetPressure.SelectAll()
        End If
    End Sub

    Public Sub txtPrvMinPresMargin_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick, txtPrvMinPresMargin.MouseClick
        Me.txtPrvMinPresMargin.ContextMenu = New System.Windows.Forms.ContextMenu()

        Call CheckBlank_TextBox()

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.txtPrvMinPresMargin.SelectAll()
        End If
    End Sub

    Public Sub txtPrvMaxInletPres_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick, txtPrvMaxInletPres.MouseClick
        Me.txtPrvMaxInletPres.ContextMenu = New System.Windows.Forms.ContextMenu()

        Call CheckBlank_TextBox()

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.txtPrvMaxInletPres.SelectAll()
        End If
    End Sub

    Public Sub txtWatTemp_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick, txtWatTemp.MouseClick
        Me.txtWatTemp.ContextMenu = New System.Windows.Forms.ContextMenu()

        Call CheckBlank_TextBox()

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.txtWatTemp.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' The remaining click handlers follow the same pattern: empty the menu, refill one blank box,
    ''' then select all on a left click.
    ''' </summary>
    Public Sub txtLateralLength_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick, txtLateralLength.MouseClick
        Me.txtLateralLength.ContextMenu = New System.Windows.Forms.ContextMenu()

        Call CheckBlank_TextBox()

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.txtLateralLength.SelectAll()
        End If
    End Sub

    Public Sub txtLateralDiameter_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick, txtLateralDiameter.MouseClick
        Me.txtLateralDiameter.ContextMenu = New System.Windows.Forms.ContextMenu()

        Call CheckBlank_TextBox()

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.txtLateralDiameter.SelectAll()
        End If
    End Sub

    Public Sub txtSpanLength_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick, txtSpanLength.MouseClick
        Me.txtSpanLength.ContextMenu = New System.Windows.Forms.ContextMenu()

        Call CheckBlank_TextBox()

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.txtSpanLength.SelectAll()
        End If
    End Sub

    Public Sub txtSpanAlt_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick, txtSpanAlt.MouseClick
        Me.txtSpanAlt.ContextMenu = New System.Windows.Forms.ContextMenu()

        Call CheckBlank_TextBox()

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.txtSpanAlt.SelectAll()
        End If
    End Sub

    Public Sub txtSuppTowrheight_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick, txtSuppTowrHeight.MouseClick
        Me.txtSuppTowrHeight.ContextMenu = New System.Windows.Forms.ContextMenu()

        Call CheckBlank_TextBox()

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.txtSuppTowrHeight.SelectAll()
        End If
    End Sub

    Public Sub txtAvdrptubLength_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick, txtAvDrptubLength.MouseClick
        Me.txtAvDrptubLength.ContextMenu = New System.Windows.Forms.ContextMenu()

        Call CheckBlank_TextBox()

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.txtAvDrptubLength.SelectAll()
        End If
    End Sub

    Public Sub txtEmitrAbgrClearance_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick, txtEmitrAbgrClearance.MouseClick
        Me.txtEmitrAbgrClearance.ContextMenu = New System.Windows.Forms.ContextMenu()

        Call CheckBlank_TextBox()

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.txtEmitrAbgrClearance.SelectAll()
        End If
    End Sub

    Public Sub txtNumberOfSpans_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick, txtNumberOfSpans.MouseClick
        Me.txtNumberOfSpans.ContextMenu = New System.Windows.Forms.ContextMenu()

        Call CheckBlank_TextBox()

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.txtNumberOfSpans.SelectAll()
        End If
    End Sub

    Public Sub txtNumLinks_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick, txtNumLinks.MouseClick
        Me.txtNumLinks.ContextMenu = New System.Windows.Forms.ContextMenu()

        Call CheckBlank_TextBox()

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.txtNumLinks.SelectAll()
        End If
    End Sub

    Public Sub txtNumNodes_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick, txtNumNodes.MouseClick
        Me.txtNumNodes.ContextMenu = New System.Windows.Forms.ContextMenu()

        Call CheckBlank_TextBox()

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.txtNumNodes.SelectAll()
        End If
    End Sub

    Public Sub txtNumPipeSeg_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick, txtNumPipeSeg.MouseClick
        Me.txtNumPipeSeg.ContextMenu = New System.Windows.Forms.ContextMenu()

        Call CheckBlank_TextBox()

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.txtNumPipeSeg.SelectAll()
        End If
    End Sub

    Public Sub txtNumEmitters_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick, txtNumEmitters.MouseClick
        Me.txtNumEmitters.ContextMenu = New System.Windows.Forms.ContextMenu()

        Call CheckBlank_TextBox()

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.txtNumEmitters.SelectAll()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Restores a saved value into an empty box, drawing on the strCurrentTxtBoxVal_ fields.
    ''' </summary>
    Private Sub CheckBlank_TextBox()
        With Me
            ' Select Case True runs only the first matching case, so each call refills at most one
            ' box, in the order listed. Example: if both txtTotalH and txtWatTemp are empty, this
            ' call refills txtTotalH, and txtWatTemp waits for the next call.
            Select Case True
                Case .txtTotalH.Text = String.Empty
                    .txtTotalH.Text = strCurrentTxtBoxVal_H
                Case .txtPrvSetPressure.Text = String.Empty
                    .txtPrvSetPressure.Text = strCurrentTxtBoxVal_hs
                Case .txtPrvMinPresMargin.Text = String.Empty
                    .txtPrvMinPresMargin.Text = strCurrentTxtBoxVal_hm
                Case .txtPrvMaxInletPres.Text = String.Empty
                    .txtPrvMaxInletPres.Text = strCurrentTxtBoxVal_hi
                Case .txtWatTemp.Text = String.Empty
                    .txtWatTemp.Text = strCurrentTxtBoxVal_W
                Case .txtLateralLength.Text = String.Empty
                    .txtLateralLength.Text = strCurrentTxtBoxVal_Ll
                Case .txtLateralDiameter.Text = String.Empty
                    .txtLateralDiameter.Text = strCurrentTxtBoxVal_Ld
                Case .txtSpanLength.Text = String.Empty
                    .txtSpanLength.Text = strCurrentTxtBoxVal_Sl
                Case .txtSpanAlt.Text = String.Empty
                    .txtSpanAlt.Text = strCurrentTxtBoxVal_Sa
                Case .txtSuppTowrHeight.Text = String.Empty
                    .txtSuppTowrHeight.Text = strCurrentTxtBoxVal_St
                Case .txtAvDrptubLength.Text = String.Empty
                    .txtAvDrptubLength.Text = strCurrentTxtBoxVal_Dl
                Case .txtEmitrAbgrClearance.Text = String.Empty
                    .txtEmitrAbgrClearance.Text = strCurrentTxtBoxVal_Ec
                Case .txtNumberOfSpans.Text = String.Empty
                    .txtNumberOfSpans.Text = strCurrentTxtBoxVal_Ns
                Case .txtNumLinks.Text = String.Empty
                    .txtNumLinks.Text = strCurrentTxtBoxVal_L
                Case .txtNumNodes.Text = String.Empty
                    .txtNumNodes.Text = strCurrentTxtBoxVal_N
                Case .txtNumPipeSeg.Text = String.Empty
                    .txtNumPipeSeg.Text = strCurrentTxtBoxVal_P
                Case .txtNumEmitters.Text = String.Empty
                    .txtNumEmitters.Text = strCurrentTxtBoxVal_E
                Case Else
                    Return
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Prepares the single-point rule and the restore value each time focus enters the total-head
    ''' box.
    ''' </summary>
    Private Sub txtTotalH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalH.Enter
        If txtTotalH.Text.Contains(".") Then
            ' For "12.5", intDecPtLoc becomes 2 and the point counter becomes 1, so one more typed
            ' point would be rejected.
            intDecPtLoc = txtTotalH.Text.IndexOf(".")
            intNumberOfDecPt = 1
        Else
            intNumberOfDecPt = 0
        End If
        ' Selects the whole value on entry, matching the left-click behaviour, so typing
        ' overwrites it.
        Me.txtTotalH.SelectAll()
        ' Saves the text as it was on entry. This is the value that CheckBlank_TextBox writes back
        ' if the box is later left empty.
        strCurrentTxtBoxVal_H = txtTotalH.Text
    End Sub

    ''' <summary>
    ''' Any change to the text, including one made in code by CheckBlank_TextBox, calls Focus on
    ''' this box and can move focus into it.
    ''' </summary>
    Private Sub txtTotalH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalH.TextChanged
        Me.txtTotalH.Focus()
    End Sub

    ''' <summary>
    ''' Same entry setup as the total-head box: seeds the point counter, selects all, and saves the
    ''' restore value in strCurrentTxtBoxVal_hs.
    ''' </summary>
    Private Sub txtPrvSetPressure_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrvSetPressure.Enter
        If txtPrvSetPressure.Text.Contains(".") Then
            intDecPtLoc = txtPrvSetPressure.Text.IndexOf(".")
            intNumberOfDecPt = 1
        Else
            intNumberOfDecPt = 0
        End If
        Me.txtPrvSetPressure.SelectAll()
        strCurrentTxtBoxVal_hs = txtPrvSetPressure.Text
    End Sub

    ''' <summary>
    ''' As with total head, a text change calls Focus on this box and can move focus into it, even
    ''' when the change came from code.
    ''' </summary>
    Private Sub txtPrvSetPressure_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrvSetPressure.TextChanged
        Me.txtPrvSetPressure.Focus()
    End Sub

End Class
