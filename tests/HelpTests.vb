''' <summary>
''' Checks that the chapter and literature help items start an external reader with the full path of
''' their PDF. A shell script is put first on PATH under the reader's executable name, and it
''' appends each argument it gets to a record file. The test polls that record up to 100 times at 50
''' ms until two lines appear. It compares them after turning backslashes into slashes and ordering
''' by length. PATH is restored in Finally so later tests see the old search path.
''' </summary>
Public Class HelpTests

    <Fact>
    Sub ChapterAndLiteratureItemsHandTheirFileToTheReaderOnPath()
        Dim dir As String = NewWorkFolder()
        AddProject(dir, "DrptubePrvEmitter", "alpha", Nothing)
        Dim readerDir As String = Directory.CreateDirectory(Path.Combine(dir, "reader")).FullName
        Dim record As String = Path.Combine(readerDir, "opened.txt")
        File.WriteAllText(Path.Combine(readerDir, "AcroRd32.exe"), "#!/bin/sh" & vbLf & "printf '%s\n' ""$1"" >> """ & record & """" & vbLf)
        Shell("chmod +x " & Path.Combine(readerDir, "AcroRd32.exe"), AppWinStyle.Hide, True)
        Dim oldPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", readerDir & ":" & oldPath)
        Try
            Using form As frmMain = ShowMain()
                form.mnuIndex_Item.PerformClick()
                form.Chapter3ToolStripMenuItem.PerformClick()
                form.LiteratureToolStripMenuItem.PerformClick()
                form.CenterPivotMangementToolStripMenuItem.PerformClick()
            End Using
            ' The reader is started apart from the test, so its record may appear late or in
            ' either order; sorting by length fixes the order for the comparison.
            Dim opened As String() = {}
            For wait As Integer = 1 To 100
                If File.Exists(record) Then opened = File.ReadAllLines(record)
                If opened.Length = 2 Then Exit For
                Threading.Thread.Sleep(50)
            Next
            Dim help As String = Path.Combine(dir, "Projects", "HelpDocAndLiterature")
            Assert.Equal({Path.Combine(help, "Chapter_3.Pdf"), Path.Combine(help, "CenterPivotIrrigationManagementHandBook.Pdf")},
                         opened.Select(Function(p) p.Replace("\", "/")).OrderBy(Function(p) p.Length))
            Assert.All(opened, Sub(p) Assert.True(File.Exists(p.Replace("\", "/"))))
        Finally
            Environment.SetEnvironmentVariable("PATH", oldPath)
        End Try
    End Sub

End Class
