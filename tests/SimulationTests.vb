''' <summary>
''' Runs the simulation through the main window and checks the files it writes, the output grid and
''' how errors are reported. Column reads one output-grid column as doubles so single rows can be
''' compared. The run writes the shown input back to the project before simulating, which is why an
''' edited total head in the input tab changes the results.
''' </summary>
Public Class SimulationTests

    Private Shared Function Column(form As frmMain, index As Integer) As Double()
        Return form.dgvOutputDataTable.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CDbl(r.Cells(index).Value)).ToArray()
    End Function

    <Fact>
    Sub RunSavesTheInputSimulatesAndShowsTheResults()
        Dim dir As String = NewWorkFolder()
        ' A project in the configuration checked at start is added as well; the project under test
        ' is reached by checking the DrptubeEmitter radio button.
        AddProject(dir, "DrptubePrvEmitter", "start", Nothing)
        AddProject(dir, "DrptubeEmitter", "alpha", Template("DrptubeEmitter", 6))
        Dim project As String = Path.Combine(dir, "Projects", "DrptubeEmitter", "alpha")
        Using form As frmMain = ShowMain()
            form.radDrpEmitter.Checked = True
            form.btnInputData_SystemsProjects.PerformClick()
            form.btnSimulation.PerformClick()

            ' A successful run moves to the output tab, writes InputData_LinLat.Dat and leaves no
            ' _Copy input file behind.
            Assert.Equal(2, form.TabControl1.SelectedIndex)
            Assert.True(File.Exists(Path.Combine(project, "InputData_LinLat.Dat")))
            Assert.False(File.Exists(Path.Combine(project, "InputData_LinLat_Copy.Inp")))
            Assert.Equal(96, form.dgvOutputDataTable.Rows.Count)
            ' The first row's column 17 follows the total head box: 30 from the template, then 40
            ' after the edit and a second run, each to three decimals.
            Assert.Equal(30.0, Column(form, 17)(0), 3)

            form.btnInputData_Output.PerformClick()
            form.txtTotalH.Text = "40"
            form.btnSimulation.PerformClick()
            Assert.Equal(40.0, Column(form, 17)(0), 3)
        End Using
    End Sub

    <Fact>
    Sub OutputDataShowsTheSummaryPrvCountsAndTable()
        Dim dir As String = NewWorkFolder()
        AddProject(dir, "DrptubePrvEmitter", "alpha", Template("DrptubePrvEmitter", 6))
        Using form As frmMain = ShowMain()
            ' The run happens in one window and the results are read in a new one, so the output
            ' tab must be rebuilt from the files on disk.
            form.btnInputData_SystemsProjects.PerformClick()
            form.btnSimulation.PerformClick()
        End Using
        Using form As frmMain = ShowMain()
            form.btnOutputData_SystemsProjects.PerformClick()
            Assert.Equal(2, form.TabControl1.SelectedIndex)
            Assert.Equal(96, form.dgvOutputDataTable.Rows.Count)
            ' For the six-span template all 48 PRVs count as active and none as passive, and
            ' column 19 equals 1 in 48 of the 96 rows.
            Assert.Equal("48", form.lblNumActivePrv.Text)
            Assert.Equal("0", form.lblNumPassivePrv.Text)
            Assert.Equal(10.0, CDbl(form.lblMinEmitterHeadDiff.Text), 2)
            Assert.Equal(1.0, CDbl(form.lblEmitrDischargeUnifCoeff.Text), 3)
            Assert.Equal(48, Column(form, 19).Count(Function(mode) mode = 1))
        End Using
    End Sub

    <Fact>
    Sub RunReportsABadCellAndATooSmallInletHead()
        Dim dir As String = NewWorkFolder()
        Dim uphill As String = Path.Combine(dir, "uphill.Inp")
        ' Two value pairs in the table change and the header head drops from 30 to 6, giving a
        ' file that the second run below reports with a "Runtime Error" dialog.
        File.WriteAllText(uphill, File.ReadAllText(Template("DrptubeEmitter", 6)).Replace(" 3.5 3.5 ", " 8 8 ").Replace(" 3.5 1.5 ", " 8 6 ").Replace("(m)  =   30", "(m)  =   6"))
        AddProject(dir, "DrptubePrvEmitter", "start", Nothing)
        AddProject(dir, "DrptubeEmitter", "alpha", uphill)
        Dim input As String = Path.Combine(dir, "Projects", "DrptubeEmitter", "alpha", "InputData_LinLat.Inp")
        Using form As frmMain = ShowMain()
            form.radDrpEmitter.Checked = True
            form.btnInputData_SystemsProjects.PerformClick()

            ' A non-numeric cell stops the run at validation with one dialog, and the input file
            ' on disk stays byte-for-byte as it was.
            form.dgvInputDataTable.Rows(4).Cells(3).Value = "abc"
            Using answerer As New DialogAnswerer()
                form.btnSimulation.PerformClick()
                Assert.Equal({"Input data validation"}, answerer.Captions)
            End Using
            Assert.Equal(File.ReadAllText(uphill), File.ReadAllText(input))

            ' The next run gets past validation but fails in the simulation; no output file is
            ' written and the window stays on the input tab.
            Using answerer As New DialogAnswerer()
                form.btnSimulation.PerformClick()
                Assert.Equal({"Runtime Error"}, answerer.Captions)
            End Using
            Assert.False(File.Exists(Path.Combine(Path.GetDirectoryName(input), "OutputData_LinLat.Out")))
            Assert.Equal(1, form.TabControl1.SelectedIndex)

            ' With the input file gone and the head box blank, the run reports the nontabular
            ' error and then the missing file, and falls back to tab 0.
            File.Delete(input)
            form.txtTotalH.Text = ""
            Using answerer As New DialogAnswerer()
                form.btnSimulation.PerformClick()
                Assert.Equal({"Error - Nontabular data", "File Not found"}, answerer.Captions)
            End Using
            Assert.Equal(0, form.TabControl1.SelectedIndex)
        End Using
    End Sub

End Class
