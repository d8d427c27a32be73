''' <summary>
''' Shows the program's name, version and description, as the assembly gives them.
''' </summary>
Public Class frmAboutDorvaVel

    Private Sub frmAboutDorvaVel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblProductName.Text = My.Application.Info.ProductName
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString
        lblDescription.Text = My.Application.Info.Description
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Me.Close()
    End Sub
End Class
