Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Names the form that the application opens at start.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.DorvaVel.frmMain
        End Sub
    End Class
End Namespace
