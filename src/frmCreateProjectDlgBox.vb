''' <summary>
''' Asks the user for a new project name and reports the outcome through shared fields that other
''' code reads after the dialog closes. OK accepts only a non-empty name and sets the OK result.
''' Cancel, or closing the form without an accepted OK, sets blnIsNewProject to False. A key filter
''' limits what can be typed into the name box.
''' </summary>
Public Class frmCreateProjectDlgBox
    Public Shared txtNewProjectName As TextBox
    Public Shared blnIsNewProject As Boolean = True
    ''' <summary>
    ''' This flag is True only while an OK press has been accepted, and FormClosing reads it to tell
    ''' accepted closes from others.
    ''' </summary>
    Dim blnIsOkBtn As Boolean

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        blnIsOkBtn = True
        ' The shared field holds the text box itself, not a copy of its text.
        txtNewProjectName = txtProjectName
        If Not txtNewProjectName.Text = "" Then
            Me.DialogResult = DialogResult.OK
            blnIsNewProject = True
        Else
            MessageBox.Show("  Please enter New Project Name",
                          "New project name", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Clearing the flag after a rejected OK means that closing the form afterwards counts
            ' as a cancel.
            blnIsOkBtn = False
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        blnIsNewProject = False
    End Sub

    Private Sub frmCreateProjectDlgBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub frmCreateProjectDlgBox_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If blnIsOkBtn = False Then
            blnIsNewProject = False
        End If
    End Sub

    Private Sub txtProjectName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtProjectName.KeyPress
        ' A key is suppressed only when it falls outside every allowed group: digits, lower and
        ' upper case letters, backspace and underscore. For example, "-" passes all the checks and
        ' is blocked by setting Handled.
        If e.KeyChar < "0" OrElse e.KeyChar > "9" Then
            If e.KeyChar < "a" OrElse e.KeyChar > "z" Then
                If e.KeyChar < "A" OrElse e.KeyChar > "Z" Then
                    If e.KeyChar <> ControlChars.Back AndAlso e.KeyChar <> "127" AndAlso e.KeyChar <> "_" AndAlso e.KeyChar <> "11" Then
                        e.Handled = True
                    End If
                End If
            End If
        End If
    End Sub
End Class
