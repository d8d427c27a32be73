''' <summary>
''' Exercises project management from the main window: creating, copying, renaming and deleting
''' folders under Projects/&lt;configuration&gt;/&lt;name&gt;, loading an input file into the input
''' tab, and rejecting bad files. It also checks how the input boxes and grid filter and tidy typed
''' keys. Dialog answers are queued in a DialogAnswerer in the order the window asks for them, and
''' the recorded captions check that order, including each re-ask after an empty answer. The
''' Keyboard helpers raise the key events directly, so edits pass through the same handlers that
''' typing would.
''' </summary>
Public Class ProjectTests

    ''' <summary>
    ''' ProjectDir points into the DrptubePrvEmitter configuration folder, the one these tests work
    ''' in.
    ''' </summary>
    Private Shared Function ProjectDir(dir As String, name As String) As String
        Return Path.Combine(dir, "Projects", "DrptubePrvEmitter", name)
    End Function

    <Fact>
    Sub NewProjectRefusesEmptyAnswersAndCopiesTheClampedTemplate()
        Dim dir As String = NewWorkFolder()
        AddProject(dir, "DrptubePrvEmitter", "alpha", Nothing)
        Using form As frmMain = ShowMain()
            ' Answers in order: an empty name, OK on the warning, "beta"; an empty span count, OK
            ' on its warning, "3"; then OK on the closing "Current Project" dialog. Each empty
            ' answer makes the window warn and ask again, so each prompt caption appears twice
            ' around a warning caption.
            Using answerer As New DialogAnswerer(DialogAnswerer.Enter(""), DialogAnswerer.Press(DialogResult.OK), DialogAnswerer.Enter("beta"),
                                                 DialogAnswerer.Enter(""), DialogAnswerer.Press(DialogResult.OK), DialogAnswerer.Enter("3"),
                                                 DialogAnswerer.Press(DialogResult.OK))
                form.btnNewProject_Tool.PerformClick()
                Assert.Equal({"New Project Name", "New project name", "New Project Name", "Number of Spans", "Number of spans", "Number of Spans", "Current Project"}, answerer.Captions)
            End Using
            Assert.Equal({"alpha", "beta"}, form.lstProjectNames.Items.Cast(Of String)().OrderBy(Function(n) n))
            Assert.Equal("beta", form.lstProjectNames.SelectedItem)
            ' A new project gets a Charts subfolder; three spans give the six-span template, so a
            ' count below the smallest template is raised to it.
            Assert.True(Directory.Exists(Path.Combine(ProjectDir(dir, "beta"), "Charts")))
            Assert.Equal(File.ReadAllText(Template("DrptubePrvEmitter", 6)),
                         File.ReadAllText(Path.Combine(ProjectDir(dir, "beta"), "InputData_LinLat.Inp")))

            ' Fifteen spans lie above the largest template, so the twelve-span file is copied.
            Using answerer As New DialogAnswerer(DialogAnswerer.Enter("gamma"), DialogAnswerer.Enter("15"), DialogAnswerer.Press(DialogResult.OK))
                form.btnNewProject_Tool.PerformClick()
            End Using
            Assert.Equal(File.ReadAllText(Template("DrptubePrvEmitter", 12)),
                         File.ReadAllText(Path.Combine(ProjectDir(dir, "gamma"), "InputData_LinLat.Inp")))

            ' A name that already exists is refused with a warning and no input file is written;
            ' alpha was added without one, so its folder must still lack it.
            Using answerer As New DialogAnswerer(DialogAnswerer.Enter("alpha"), DialogAnswerer.Press(DialogResult.OK))
                form.btnNewProject_Tool.PerformClick()
                Assert.Equal({"New Project Name", "Project with the same name exists"}, answerer.Captions)
            End Using
            Assert.False(File.Exists(Path.Combine(ProjectDir(dir, "alpha"), "InputData_LinLat.Inp")))
        End Using
    End Sub

    <Fact>
    Sub EmptyConfigurationOffersToCreateAProject()
        Dim dir As String = NewWorkFolder()
        AddProject(dir, "DrptubePrvEmitter", "alpha", Nothing)
        Using form As frmMain = ShowMain()
            ' The EmitterOnLat configuration has no projects, so checking it first asks whether to
            ' create one ("Projects folder"). Yes then leads through the same name and span
            ' prompts, and seven spans copy that configuration's seven-span template.
            Using answerer As New DialogAnswerer(DialogAnswerer.Press(DialogResult.Yes), DialogAnswerer.Enter("delta"), DialogAnswerer.Enter("7"),
                                                 DialogAnswerer.Press(DialogResult.OK))
                form.radEmitterOnLat.Checked = True
                Assert.Equal({"Projects folder", "New Project Name", "Number of Spans", "Current Project"}, answerer.Captions)
            End Using
            Assert.Equal({"delta"}, form.lstProjectNames.Items.Cast(Of String)())
            Assert.Equal(File.ReadAllText(Template("EmitterOnLat", 7)),
                         File.ReadAllText(Path.Combine(dir, "Projects", "EmitterOnLat", "delta", "InputData_LinLat.Inp")))
        End Using
    End Sub

    <Fact>
    Sub InputDataShowsTheValuesOfTheFile()
        Dim dir As String = NewWorkFolder()
        AddProject(dir, "DrptubePrvEmitter", "alpha", Template("DrptubePrvEmitter", 6))
        Using form As frmMain = ShowMain()
            form.btnInputData_SystemsProjects.PerformClick()
            Assert.Equal(1, form.TabControl1.SelectedIndex)
            ' Measurements show with one decimal and counts as plain integers; the six-span
            ' template gives 96 links, 97 nodes and 48 segments and emitters, so nodes are links
            ' plus one and segments half the links.
            Assert.Equal({"30.0", "10.0", "2.0", "40.0", "120.0", "168.3", "6", "96", "97", "48", "48"},
                         {form.txtTotalH.Text, form.txtPrvSetPressure.Text, form.txtPrvMinPresMargin.Text, form.txtPrvMaxInletPres.Text,
                          form.txtLateralLength.Text, form.txtLateralDiameter.Text, form.txtNumberOfSpans.Text, form.txtNumLinks.Text,
                          form.txtNumNodes.Text, form.txtNumPipeSeg.Text, form.txtNumEmitters.Text})
            ' There is one grid row per link, and the last row's column 5 equals the lateral
            ' length, 120.0.
            Assert.Equal(96, form.dgvInputDataTable.Rows.Count)
            Assert.Equal({1.0, 2.0, 1.0, 2.5, 0.0, 2.5}, Enumerable.Range(0, 6).Select(Function(c) CDbl(form.dgvInputDataTable.Rows(0).Cells(c).Value)))
            Assert.Equal(1.0, CDbl(form.dgvInputDataTable.Rows(95).Cells(17).Value))
            Assert.Equal(120.0, CDbl(form.dgvInputDataTable.Rows(95).Cells(5).Value))
        End Using

        ' CDbl parses with the current culture, so under de-DE, where the decimal separator is a
        ' comma, the assertion holds only if the box shows the value in German form. The file
        ' itself must still load without any dialog. The old culture is put back in Finally.
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Using form As frmMain = ShowMain(), answerer As New DialogAnswerer()
                form.btnInputData_SystemsProjects.PerformClick()
                Assert.Empty(answerer.Captions)
                Assert.Equal(168.3, CDbl(form.txtLateralDiameter.Text))
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Sub RejectedInputFileIsReportedAndTheListComesBack()
        Dim dir As String = NewWorkFolder()
        Dim rejected As String = Path.Combine(dir, "rejected.Inp")
        ' Raising the header head from 30 to 500 gives a file the reader rejects as a bad
        ' nontabular block.
        File.WriteAllText(rejected, File.ReadAllText(Template("DrptubePrvEmitter", 6)).Replace("(m)  =   30", "(m)  =   500"))
        AddProject(dir, "DrptubePrvEmitter", "alpha", rejected)

        ' InputData opens InputData_LinLat.Inp from the current directory, so the test changes
        ' into the folder and copies the file under that name before calling the reader directly.
        ChDir(Path.GetDirectoryName(rejected))
        File.Copy(rejected, "InputData_LinLat.Inp")
        Dim head, hs, hm, hi, w, ll, ld, sl, sa, st, dl, ec As Double
        Dim ns, nl, nn, np, ne, nonTabular, rows As Integer
        Dim isError As Boolean
        Using answerer As New DialogAnswerer()
            ' The reader reports the rejection both through a dialog caption and through the
            ' isError flag.
            Call New InputData("Droptube-Prv-Emitter", False).GetInputData(head, hs, hm, hi, w, ll, ld, sl, sa, st, dl, ec, ns, nl, nn, np, ne, New Double(2000, 23) {}, nonTabular, rows, isError)
            Assert.Equal({"Error - Nontabular input data block"}, answerer.Captions)
        End Using
        Assert.True(isError)

        ' Through the window, the same rejection keeps tab 0 selected, leaves the input tab
        ' disabled and keeps the list visible with alpha still selected.
        Using form As frmMain = ShowMain()
            Using answerer As New DialogAnswerer()
                form.btnInputData_SystemsProjects.PerformClick()
                Assert.Equal({"Error - Nontabular input data block"}, answerer.Captions)
            End Using
            Assert.Equal(0, form.TabControl1.SelectedIndex)
            Assert.False(form.TabControl1.TabPages(1).Enabled)
            Assert.True(form.lstProjectNames.Visible)
            Assert.Equal("alpha", form.lstProjectNames.SelectedItem)

            ' An empty input file is refused too, with exactly one dialog whatever its caption,
            ' and the list stays in view.
            File.WriteAllText(Path.Combine(ProjectDir(dir, "alpha"), "InputData_LinLat.Inp"), "")
            Using answerer As New DialogAnswerer()
                form.btnInputData_SystemsProjects.PerformClick()
                Assert.Single(answerer.Captions)
            End Using
            Assert.Equal(0, form.TabControl1.SelectedIndex)
            Assert.True(form.lstProjectNames.Visible)
        End Using
    End Sub

    <Fact>
    Sub EditingFiltersKeysTidiesOnTabAndRestoresABlankBox()
        Dim dir As String = NewWorkFolder()
        AddProject(dir, "DrptubePrvEmitter", "alpha", Template("DrptubePrvEmitter", 6))
        Using form As frmMain = ShowMain()
            form.btnInputData_SystemsProjects.PerformClick()

            form.txtTotalH.Focus()
            form.txtTotalH.SelectAll()
            ' Letters and the second dot are dropped while typing, leaving "0012.5"; Tab then
            ' strips the leading zeros to give "12.5".
            Type(form.txtTotalH, "a0012.5.x")
            Assert.Equal("0012.5", form.txtTotalH.Text)
            PressTab(form.txtTotalH)
            Assert.Equal("12.5", form.txtTotalH.Text)
            form.txtTotalH.SelectAll()
            ' A value that begins with a dot gets a leading zero on Tab, so ".5" becomes "0.5".
            Type(form.txtTotalH, ".5")
            PressTab(form.txtTotalH)
            Assert.Equal("0.5", form.txtTotalH.Text)

            form.txtLateralLength.Focus()
            form.txtLateralLength.Text = ""
            ' A lone dot is accepted while typing, but Tab treats it as no number and empties the
            ' box.
            Type(form.txtLateralLength, ".")
            Assert.Equal(".", form.txtLateralLength.Text)
            PressTab(form.txtLateralLength)
            Assert.Equal("", form.txtLateralLength.Text)

            form.txtNumLinks.Focus()
            form.txtNumLinks.SelectAll()
            ' The link count box takes digits only, so "1.5a" becomes "15"; a box left blank on
            ' Tab is refilled with 96 from the loaded file, not with the 15 typed before.
            Type(form.txtNumLinks, "1.5a")
            Assert.Equal("15", form.txtNumLinks.Text)
            form.txtNumLinks.Text = ""
            PressTab(form.txtNumLinks)
            Assert.Equal("96", form.txtNumLinks.Text)

            ' Grid cells follow the same rules through their editing text box: "007.5.x" keeps
            ' "007.5", Tab makes it "7.5", and ".05" becomes "0.05".
            form.dgvInputDataTable.CurrentCell = form.dgvInputDataTable.Rows(0).Cells(3)
            form.dgvInputDataTable.BeginEdit(True)
            Dim cell As TextBox = CType(form.dgvInputDataTable.EditingControl, TextBox)
            Type(cell, "007.5.x")
            Assert.Equal("007.5", cell.Text)
            PressTab(cell)
            Assert.Equal("7.5", cell.Text)
            cell.SelectAll()
            Type(cell, ".05")
            PressTab(cell)
            Assert.Equal("0.05", cell.Text)

            ' A cell that is emptied and then left by moving focus ends edit mode and keeps its
            ' earlier value, 2.5.
            cell.Text = ""
            form.btnSimulation.Focus()
            Assert.False(form.dgvInputDataTable.IsCurrentCellInEditMode)
            Assert.Equal(2.5, CDbl(form.dgvInputDataTable.Rows(0).Cells(3).Value))
        End Using
    End Sub

    <Fact>
    Sub ClickingACellAfterALongerTableOfAnotherProject()
        Dim dir As String = NewWorkFolder()
        AddProject(dir, "DrptubePrvEmitter", "alpha", Template("DrptubePrvEmitter", 6))
        AddProject(dir, "DrptubePrvEmitter", "beta", Template("DrptubePrvEmitter", 12))
        Using form As frmMain = ShowMain()
            form.lstProjectNames.SelectedItem = "beta"
            form.btnInputData_SystemsProjects.PerformClick()
            ' Row 150 exists only in beta's twelve-span table, since alpha's table has 96 rows.
            ' Clicking row 3 after switching projects must still show alpha's value from its own
            ' file.
            Click(form.dgvInputDataTable, 150, 4)
            form.btnSystemsProjects_Inp.PerformClick()
            form.lstProjectNames.SelectedItem = "alpha"
            form.btnInputData_SystemsProjects.PerformClick()
            Click(form.dgvInputDataTable, 3, 4)
            Assert.Equal(5.0, CDbl(form.dgvInputDataTable.Rows(3).Cells(4).Value))
        End Using
    End Sub

    <Fact>
    Sub CopyMakesTheCopyProjectAndSelectsIt()
        Dim dir As String = NewWorkFolder()
        AddProject(dir, "DrptubePrvEmitter", "alpha", Template("DrptubePrvEmitter", 6))
        File.WriteAllText(Path.Combine(ProjectDir(dir, "alpha"), "Charts", "chart.Png"), "png")
        Using form As frmMain = ShowMain()
            ' Copy appends "_Copy" to the name and copies the whole folder, Charts content
            ' included. The copy is listed after the original and becomes the selection.
            form.CopyToolStripButton.PerformClick()
            Assert.Equal({"alpha", "alpha_Copy"}, form.lstProjectNames.Items.Cast(Of String)())
            Assert.Equal("alpha_Copy", form.lstProjectNames.SelectedItem)
            Assert.True(File.Exists(Path.Combine(ProjectDir(dir, "alpha_Copy"), "InputData_LinLat.Inp")))
            Assert.True(File.Exists(Path.Combine(ProjectDir(dir, "alpha_Copy"), "Charts", "chart.Png")))
        End Using
    End Sub

    <Fact>
    Sub CopyAfterTheLastProjectWasDeletedAndANewOneMadeSelectsTheCopy()
        Dim dir As String = NewWorkFolder()
        AddProject(dir, "DrptubePrvEmitter", "alpha", Template("DrptubePrvEmitter", 6))
        Using form As frmMain = ShowMain()
            ' Deleting the only project empties the list, so the window offers to create one. The
            ' answers confirm the delete, accept the offer, name the project beta with six spans
            ' and close the final dialog; Copy must then act on beta.
            Using answerer As New DialogAnswerer(DialogAnswerer.Press(DialogResult.Yes), DialogAnswerer.Press(DialogResult.Yes), DialogAnswerer.Enter("beta"),
                                                 DialogAnswerer.Enter("6"), DialogAnswerer.Press(DialogResult.OK))
                form.CutToolStripButton.PerformClick()
                Assert.Equal({"Delete a project", "Projects folder", "New Project Name", "Number of Spans", "Current Project"}, answerer.Captions)
            End Using
            form.CopyToolStripButton.PerformClick()
            Assert.Equal("beta_Copy", form.lstProjectNames.SelectedItem)
        End Using
    End Sub

    <Fact>
    Sub RenameMovesTheProjectAndRefusesAnExistingName()
        Dim dir As String = NewWorkFolder()
        AddProject(dir, "DrptubePrvEmitter", "alpha", Template("DrptubePrvEmitter", 6))
        AddProject(dir, "DrptubePrvEmitter", "beta", Nothing)
        Directory.CreateDirectory(Path.Combine(ProjectDir(dir, "alpha"), "Notes"))
        File.WriteAllText(Path.Combine(ProjectDir(dir, "alpha"), "Notes", "note.txt"), "note")
        Using form As frmMain = ShowMain()
            ' Renaming to a name already in use is refused and the old folder stays. A free name
            ' moves the whole folder, subfolders too, and keeps the renamed project selected.
            Using answerer As New DialogAnswerer(DialogAnswerer.Enter("beta"), DialogAnswerer.Press(DialogResult.OK))
                form.RenameToolStripButton.PerformClick()
                Assert.Equal({"New Project Name", "Project with the same name exists"}, answerer.Captions)
            End Using
            Assert.True(Directory.Exists(ProjectDir(dir, "alpha")))
            Using answerer As New DialogAnswerer(DialogAnswerer.Enter("gamma"))
                form.RenameToolStripButton.PerformClick()
            End Using
            Assert.Equal({"beta", "gamma"}, form.lstProjectNames.Items.Cast(Of String)())
            Assert.Equal("gamma", form.lstProjectNames.SelectedItem)
            Assert.False(Directory.Exists(ProjectDir(dir, "alpha")))
            Assert.True(File.Exists(Path.Combine(ProjectDir(dir, "gamma"), "InputData_LinLat.Inp")))
            Assert.True(File.Exists(Path.Combine(ProjectDir(dir, "gamma"), "Notes", "note.txt")))
        End Using
    End Sub

    <Fact>
    Sub DeleteAsksThenRemovesTheProject()
        Dim dir As String = NewWorkFolder()
        AddProject(dir, "DrptubePrvEmitter", "alpha", Template("DrptubePrvEmitter", 6))
        AddProject(dir, "DrptubePrvEmitter", "beta", Nothing)
        Using form As frmMain = ShowMain()
            ' Delete asks first: No leaves the folder alone, while Yes removes it and drops its
            ' name from the list.
            Using answerer As New DialogAnswerer(DialogAnswerer.Press(DialogResult.No))
                form.CutToolStripButton.PerformClick()
                Assert.Equal({"Delete a project"}, answerer.Captions)
            End Using
            Assert.True(Directory.Exists(ProjectDir(dir, "alpha")))
            Using answerer As New DialogAnswerer(DialogAnswerer.Press(DialogResult.Yes))
                form.CutToolStripButton.PerformClick()
            End Using
            Assert.False(Directory.Exists(ProjectDir(dir, "alpha")))
            Assert.Equal({"beta"}, form.lstProjectNames.Items.Cast(Of String)())
        End Using
    End Sub

End Class
