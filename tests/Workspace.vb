''' <summary>
''' Test helpers: a fresh working folder laid out as the program expects, the main form made and
''' shown as the program makes it, and an answerer for the modal dialogs a job opens.
''' </summary>
Friend Module Workspace

    ''' <summary>Makes a working folder with a copy of the shipped Projects tree and makes it current.</summary>
    Function NewWorkFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "dorvavel_" & Guid.NewGuid().ToString("N"))
        My.Computer.FileSystem.CopyDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Projects"), Path.Combine(dir, "Projects"))
        ChDir(dir)
        Return dir
    End Function

    ''' <summary>Makes a project folder holding the given input file.</summary>
    Sub AddProject(dir As String, configFolder As String, name As String, inputFile As String)
        Dim projectDir As String = Path.Combine(dir, "Projects", configFolder, name)
        Directory.CreateDirectory(Path.Combine(projectDir, "Charts"))
        If inputFile IsNot Nothing Then File.Copy(inputFile, Path.Combine(projectDir, "InputData_LinLat.Inp"))
    End Sub

    Function ShowMain() As frmMain
        Dim form As New frmMain()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

End Module

''' <summary>
''' Answers, from a timer on the form's thread, each modal dialog that opens: it records the
''' dialog's caption and hands the dialog to the next answer, or presses OK when none is left.
''' </summary>
Friend Class DialogAnswerer
    Implements IDisposable

    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly timer As New Timer With {.Interval = 50}
    Public ReadOnly Captions As New List(Of String)

    Sub New(ParamArray answersInOrder As Action(Of Form)())
        For Each answer In answersInOrder
            answers.Enqueue(answer)
        Next
        AddHandler timer.Tick, AddressOf OnTick
        timer.Start()
    End Sub

    Private Sub OnTick(sender As Object, e As EventArgs)
        Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If dialog Is Nothing OrElse dialog.Tag IsNot Nothing Then Return
        dialog.Tag = "answered"
        Captions.Add(dialog.Text)
        If answers.Count > 0 Then
            answers.Dequeue()(dialog)
        Else
            dialog.DialogResult = DialogResult.OK
        End If
    End Sub

    Shared Function Press(result As DialogResult) As Action(Of Form)
        Return Sub(dialog) dialog.DialogResult = result
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
