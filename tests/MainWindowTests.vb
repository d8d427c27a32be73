''' <summary>
''' Drives the main window through its start-up state and its simple commands. These are the project
''' list filtered by the configuration radio buttons, the help-tip toggle, the guards on output and
''' charts before any run, the about box and exit. Each test fills a fresh work folder with
''' AddProject before ShowMain, because the window lists the project folders found on disk when it
''' opens.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Sub StartListsTheProjectsOfDroptubePrvEmitter()
        Dim dir As String = NewWorkFolder()
        AddProject(dir, "DrptubePrvEmitter", "alpha", Nothing)
        Using form As frmMain = ShowMain()
            ' At start the drip-tube-PRV-emitter configuration is checked and the first listed
            ' project is already selected.
            Assert.True(form.radDrpPrvEmitter.Checked)
            Assert.Equal({"alpha"}, form.lstProjectNames.Items.Cast(Of String)())
            Assert.Equal("alpha", form.lstProjectNames.SelectedItem)
        End Using
    End Sub

    <Fact>
    Sub ListFollowsTheSystemConfiguration()
        Dim dir As String = NewWorkFolder()
        AddProject(dir, "DrptubePrvEmitter", "alpha", Nothing)
        AddProject(dir, "DrptubeEmitter", "beta", Nothing)
        AddProject(dir, "EmitterOnLat", "gamma", Nothing)
        Using form As frmMain = ShowMain()
            ' Checking a radio button refills the list from that configuration's own folder; each
            ' folder here holds one project, and switching back brings "alpha" back.
            form.radDrpEmitter.Checked = True
            Assert.Equal({"beta"}, form.lstProjectNames.Items.Cast(Of String)())
            form.radEmitterOnLat.Checked = True
            Assert.Equal({"gamma"}, form.lstProjectNames.Items.Cast(Of String)())
            form.radDrpPrvEmitter.Checked = True
            Assert.Equal({"alpha"}, form.lstProjectNames.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Sub WhatsThisTurnsTheTipsOnAndOff()
        Dim dir As String = NewWorkFolder()
        AddProject(dir, "DrptubePrvEmitter", "alpha", Nothing)
        Using form As frmMain = ShowMain()
            ' The menu item is a toggle: the first click turns tab tips on and gives the buttons
            ' their tip text, and the second turns tab tips off and clears the text to an empty
            ' string.
            form.mnuWhatsThis_Item.PerformClick()
            Assert.True(form.TabControl1.ShowToolTips)
            Assert.Equal("Exit DorvaVel", form.toolTipContrlButtons.GetToolTip(form.btnExit))
            form.mnuWhatsThis_Item.PerformClick()
            Assert.False(form.TabControl1.ShowToolTips)
            Assert.Equal("", form.toolTipContrlButtons.GetToolTip(form.btnExit))
        End Using
    End Sub

    <Fact>
    Sub OutputAndChartsRefuseBeforeARunAndInputOpensTheInputTab()
        Dim dir As String = NewWorkFolder()
        AddProject(dir, "DrptubePrvEmitter", "alpha", Template("DrptubePrvEmitter", 6))
        Using form As frmMain = ShowMain()
            ' No run has been made, so output and chart each show one "Incomplete project" dialog,
            ' the window stays on tab 0 and the output tab stays disabled.
            Using answerer As New DialogAnswerer()
                form.btnOutputData_SystemsProjects.PerformClick()
                form.btnOutputChart_SystemsProjects.PerformClick()
                Assert.Equal({"Incomplete project", "Incomplete project"}, answerer.Captions)
            End Using
            Assert.Equal(0, form.TabControl1.SelectedIndex)
            Assert.False(form.TabControl1.TabPages(2).Enabled)
            ' Input data needs no run, so it does open tab 1.
            form.btnInputData_SystemsProjects.PerformClick()
            Assert.Equal(1, form.TabControl1.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Sub AboutOpensAndCloses()
        Dim dir As String = NewWorkFolder()
        AddProject(dir, "DrptubePrvEmitter", "alpha", Nothing)
        Dim shownName As String = Nothing
        Using form As frmMain = ShowMain(),
              answerer As New DialogAnswerer(Sub(about)
                                                 shownName = CType(about, frmAboutDorvaVel).lblProductName.Text
                                                 CType(about, frmAboutDorvaVel).btnOk.PerformClick()
                                             End Sub)
            form.mnuAboutDorvaVel_Item.PerformClick()
            Assert.Equal({"About DorvaVel"}, answerer.Captions)
            Assert.Equal("DorvaVel", shownName)
        End Using
    End Sub

    <Fact>
    Sub ExitClosesTheMainWindow()
        Dim dir As String = NewWorkFolder()
        AddProject(dir, "DrptubePrvEmitter", "alpha", Nothing)
        ' No Using block here, because the exit button must dispose the window itself, as
        ' IsDisposed then confirms.
        Dim form As frmMain = ShowMain()
        form.btnExit.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

End Class
