''' <summary>
''' Collects a lateral span count from a digits-only textbox. OK publishes the textbox through the
''' shared txtEnteredNumberOfSpans and closes only if text was entered. The shared flag
''' blnIsNewProject_Span is set True on a valid OK, and any other close sets it False.
''' </summary>
Public Class frmSpecLinMovSpanNumberDlgBox
    Public Shared txtEnteredNumberOfSpans As TextBox
    Dim blnIsOkBtn As Boolean
    Public Shared blnIsNewProject_Span As Boolean = True

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click

        blnIsOkBtn = True
        txtEnteredNumberOfSpans = Me.txtNumberOfSpanOnLat

        ' Empty text leaves DialogResult unset, so the form stays open, and blnIsOkBtn is reset so
        ' a later close counts as a cancel.
        If txtEnteredNumberOfSpans.Text <> "" Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            blnIsNewProject_Span = True
        Else
            MessageBox.Show("  Please enter the number of spans in the lateral", "Number of spans ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            blnIsOkBtn = False
        End If

    End Sub

    Private Sub frmSpecLinMovSpanNumber_formclosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing by any route except a valid OK clears the shared flag.
        If blnIsOkBtn = False Then
            blnIsNewProject_Span = False
        End If
    End Sub

    Private Sub txtNumberOfSpanOnLat_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumberOfSpanOnLat.KeyPress

        ' Non-digit keys are suppressed unless they pass the exclusion test; backspace (Chr(8))
        ' passes so entries can be edited.
        If e.KeyChar < "0" OrElse e.KeyChar > "9" Then
            If (e.KeyChar <> Chr(8) AndAlso e.KeyChar <> "127" AndAlso e.KeyChar <> "11") Then
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub frmSpecLinMovSpanNumberDlgBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
