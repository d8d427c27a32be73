Imports System.Drawing

Public Class ChartTests

    ''' <summary>
    ''' Both projects come from the same six-span template, but only the project selected when the
    ''' run button is pressed is simulated; the chart test relies on "beta" still having no results
    ''' afterwards.
    ''' </summary>
    Private Shared Function RunProject(dir As String) As frmMain
        AddProject(dir, "DrptubePrvEmitter", "alpha", Template("DrptubePrvEmitter", 6))
        AddProject(dir, "DrptubePrvEmitter", "beta", Template("DrptubePrvEmitter", 6))
        Dim form As frmMain = ShowMain()
        form.btnInputData_SystemsProjects.PerformClick()
        form.btnSimulation.PerformClick()
        form.btnSystemsProjects_Output.PerformClick()
        Return form
    End Function

    <Fact>
    Sub ChartsAreDrawnFromTheChartFilesAndSteppedThrough()
        Dim dir As String = NewWorkFolder()
        Using form As frmMain = RunProject(dir)
            form.btnOutputChart_SystemsProjects.PerformClick()
            Assert.Equal(3, form.TabControl1.SelectedIndex)
            ' The expected point count is taken from the chart file itself, its line count less
            ' five, so each series must hold one point per data line of that file.
            Dim rows As Integer = File.ReadAllLines(Path.Combine(dir, "Projects", "DrptubePrvEmitter", "alpha", "Chart_ElvHglEgl.Dat")).Length - 5
            Assert.Equal({"ELV", "HGL", "EGL"}, form.chartEglHglElv.Series.Select(Function(s) s.Name))
            Assert.All(form.chartEglHglElv.Series, Sub(s) Assert.Equal(rows, s.Points.Count))
            Assert.True(form.chartEglHglElv.Visible)
            Assert.False(form.btnPrevious.Enabled)

            ' Two Next clicks reach the third chart, where three series carry 48 points, the
            ' emitter count of a six-span template.
            form.btnNext.PerformClick()
            form.btnNext.PerformClick()
            Assert.Equal(3, form.chartSprPrvInletSetPres.Series.Where(Function(s) s.Points.Count = 48).Count())
            ' Eight more clicks (4 to 11) land on the last chart; there Next turns off, and one
            ' step back shows chartLhlCum and turns Next on again.
            For chart As Integer = 4 To 11
                form.btnNext.PerformClick()
            Next
            Assert.True(form.chartVelHead.Visible)
            Assert.Equal(48, form.chartVelHead.Series(0).Points.Count)
            Assert.False(form.btnNext.Enabled)
            form.btnPrevious.PerformClick()
            Assert.True(form.chartLhlCum.Visible)
            Assert.True(form.btnNext.Enabled)

            ' After going back to the list, beta was never run, so the chart button must refuse it
            ' with an "Incomplete project" dialog instead of drawing.
            form.btnOutputData_Chart.PerformClick()
            form.btnSystemsProjects_Output.PerformClick()
            form.lstProjectNames.SelectedItem = "beta"
            Using answerer As New DialogAnswerer()
                form.btnOutputChart_SystemsProjects.PerformClick()
                Assert.Equal({"Incomplete project"}, answerer.Captions)
            End Using
        End Using
    End Sub

    <Fact>
    Sub SaveWritesThePictureAndAsksBeforeOverwriting()
        Dim dir As String = NewWorkFolder()
        Using form As frmMain = RunProject(dir)
            form.btnOutputChart_SystemsProjects.PerformClick()
            ' The picture goes into the project's Charts folder and is named after the chart
            ' control shown first.
            Dim saved As String = Path.Combine(dir, "Projects", "DrptubePrvEmitter", "alpha", "Charts", "chartEglHglElv.Png")
            Using answerer As New DialogAnswerer()
                form.btnSave_Chart.PerformClick()
                Assert.Equal({"Save chart"}, answerer.Captions)
            End Using
            ' The image must have the same size as the chart control, so the saved picture is a
            ' one-to-one render.
            Using picture As New Bitmap(saved)
                Assert.Equal(form.chartEglHglElv.Size, picture.Size)
            End Using
            ' Overwriting the picture with text leaves a marker; answering No to the overwrite
            ' question must leave that marker in place.
            File.WriteAllText(saved, "kept")
            Using answerer As New DialogAnswerer(DialogAnswerer.Press(DialogResult.No))
                form.btnSave_Chart.PerformClick()
                Assert.Equal({"Save chart"}, answerer.Captions)
            End Using
            Assert.Equal("kept", File.ReadAllText(saved))
        End Using
    End Sub

End Class
