''' <summary>
''' Test helpers: a fresh working folder laid out as the program expects, the main form made and
''' shown as the program makes it, and an answerer for the modal dialogs a job opens.
''' </summary>
Friend Module Workspace

    ''' <summary>Makes a working folder with a copy of the shipped Projects tree and makes it current.</summary>
    Function NewWorkFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "dorvavel_" & Guid.NewGuid().ToString("N"))
        My.Computer.FileSystem.CopyDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Projects"), Path.Combine(dir, "Projects"))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "HydrSimLaterals.exe"), Path.Combine(dir, "HydrSimLaterals.exe"))
        ChDir(dir)
        Return dir
    End Function

    Function Template(configFolder As String, spans As Integer) As String
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Projects", "Templates_InputDataFiles", configFolder, "InputData_LinLat_" & spans & ".Inp")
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
    Private ReadOnly answering As New HashSet(Of Form)
    Private ReadOnly answered As New List(Of Form)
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
        If dialog Is Nothing OrElse answering.Contains(dialog) OrElse dialog.DialogResult <> DialogResult.None Then Return
        answering.Add(dialog)
        answered.Add(dialog)
        Captions.Add(dialog.Text.Trim())
        Dim answer As Action(Of Form) = If(answers.Count > 0, answers.Dequeue(), Press(DialogResult.OK))
        ' Answered after this tick returns, so that the timer ticks again for a dialog the answer opens.
        dialog.BeginInvoke(CType(Sub()
                                     answer(dialog)
                                     answering.Remove(dialog)
                                 End Sub, MethodInvoker))
    End Sub

    Shared Function Press(result As DialogResult) As Action(Of Form)
        Return Sub(dialog) dialog.DialogResult = result
    End Function

    ''' <summary>Types the text into the dialog's text box and presses its Ok button.</summary>
    Shared Function Enter(text As String) As Action(Of Form)
        Return Sub(dialog)
                   dialog.Controls.OfType(Of TextBox)().Single().Text = text
                   dialog.Controls.OfType(Of Button)().Single(Function(b) b.Name = "btnOk").PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Disposes the answered dialogs while their owner lives: Mono's finalizer of an undisposed
    ''' dialog reaches into its owner, and fails once the owner is disposed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
        answered.ForEach(Sub(dialog) dialog.Dispose())
    End Sub
End Class
