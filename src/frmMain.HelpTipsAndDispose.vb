' Toggles a "What's this" help mode on the main form, and releases the form's designer components
' when it is disposed. Each click of the help menu item either attaches explanatory tooltips to
' the tab pages, radio buttons, project label and navigation buttons, or removes them all. No
' separate flag records the mode: it is read from ToolTip.ShowAlways and TabControl.ShowToolTips,
' which the handler sets together.
Option Explicit On
Imports System
Imports System.IO
Imports System.Diagnostics
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.ComponentModel

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The "on" branch runs only when both flags are False. If either flag was True, even if only
    ''' one of them, the "off" branch runs and resets both to False.
    ''' </summary>
    Private Sub mnuWhatsThis_Item_Click(sender As Object, e As EventArgs) Handles mnuWhatsThis_Item.Click

        ' Timings in milliseconds: a tip appears after 1 s of hovering, stays up for 5 s, and
        ' takes 0.5 s to reappear when the pointer moves to another control. They are set on every
        ' click, so they still apply after help is switched off.
        toolTipContrlButtons.AutoPopDelay = 5000
        toolTipContrlButtons.InitialDelay = 1000
        toolTipContrlButtons.ReshowDelay = 500

        'tips shows and remains stationary until mouse moved or curson enters another control
        If toolTipContrlButtons.ShowAlways = False And TabControl1.ShowToolTips = False Then

            ' Setting both flags here makes the next click take the restore branch. ShowAlways
            ' lets tips appear while the form is inactive. TabControl.ShowToolTips must be True
            ' for the tab pages' ToolTipText to be displayed.
            toolTipContrlButtons.ShowAlways = True
            TabControl1.ShowToolTips = True

            ' Tab headers get their tips from the TabPage property rather than from the ToolTip
            ' component.
            tabSystemsProjectsPage.ToolTipText = ("System configuration options and project management")
            tabInputPage.ToolTipText = ("Display, modify, and save current project's input data and/or run DorvaVel")
            tabOutputPage.ToolTipText = ("Dispaly current project's output data")
            tabOutputChartsPage.ToolTipText = ("Display current project's output data in a series of two-dimensional charts")


            ' One tip for each of the three system-type radio buttons.
            toolTipContrlButtons.SetToolTip(radDrpPrvEmitter, (" A system that uses droptube, prv, and emitter assembly to meter outlet discharges"))
            toolTipContrlButtons.SetToolTip(radDrpEmitter, ("A system that uses droptube and emitter assembly to meter outlet discharges "))
            toolTipContrlButtons.SetToolTip(radEmitterOnLat, ("A system that uses only emitters to meter outlet discharges"))

            toolTipContrlButtons.SetToolTip(lblProjectNames, ("List of projects in the current sysytem configuration option folder"))

            ' Each tab page has its own navigation buttons, so each page's button needs its own
            ' tip even when the text is the same.
            toolTipContrlButtons.SetToolTip(btnInputData_SystemsProjects, ("Open the Input data tabpage: Display, edit, and save input data of the current project and/or run simulation"))
            toolTipContrlButtons.SetToolTip(btnOutputData_SystemsProjects, ("Open the Output data tabpage: Display output data from an earlier simulation of the current project "))
            toolTipContrlButtons.SetToolTip(btnOutputChart_SystemsProjects, ("Open the Charts tabpage: Dispaly a series of two-dimensional charts (eleven in total) from an earlier simulation of the current project"))

            toolTipContrlButtons.SetToolTip(btnExit, ("Exit DorvaVel"))

            toolTipContrlButtons.SetToolTip(btnSystemsProjects_Inp, ("Open the Systems and Projects tabpage"))
            toolTipContrlButtons.SetToolTip(btnSimulation, ("Execute a hydraulic simulation computation for the current project and output the results in the Output tabpage"))

            toolTipContrlButtons.SetToolTip(btnSystemsProjects_Output, ("Open the Systems and Projects tabpage"))
            toolTipContrlButtons.SetToolTip(btnInputData_Output, ("Open the Input data tabpage: Display, edit, and save input data of the curren project and/or run simulation"))
            toolTipContrlButtons.SetToolTip(btnOutputCharts_Output, ("Open the Charts tabpage: Dispaly a series of (eleven in total) two-dimensional charts of hydraulic data of the current project"))

            toolTipContrlButtons.SetToolTip(btnOutputData_Chart, ("Open the Output data tabpage: Display output data of the current project "))
            toolTipContrlButtons.SetToolTip(btnPrevious, ("Display the previous chart in the series"))
            toolTipContrlButtons.SetToolTip(btnNext, ("Display the next chart in the series "))
            toolTipContrlButtons.SetToolTip(btnSave_Chart, ("Save the current chart as 'png' file in the subfolder 'Charts', which is located directly under the current project folder"))

        Else

            'restoraton of default values
            toolTipContrlButtons.ShowAlways = False
            TabControl1.ShowToolTips = False


            ' Clearing the text leaves tab headers with no tip, even if ShowToolTips is set later.
            tabSystemsProjectsPage.ToolTipText = Nothing
            tabInputPage.ToolTipText = Nothing
            tabOutputPage.ToolTipText = Nothing
            tabOutputChartsPage.ToolTipText = Nothing

            ' Passing Nothing to SetToolTip detaches the tip from that control. Every control
            ' given a tip above must be listed here as well, or its tip stays visible after help
            ' mode is turned off.
            toolTipContrlButtons.SetToolTip(radDrpPrvEmitter, Nothing)
            toolTipContrlButtons.SetToolTip(radDrpEmitter, Nothing)
            toolTipContrlButtons.SetToolTip(radEmitterOnLat, Nothing)

            toolTipContrlButtons.SetToolTip(lblProjectNames, Nothing)

            toolTipContrlButtons.SetToolTip(btnInputData_SystemsProjects, Nothing)
            toolTipContrlButtons.SetToolTip(btnOutputData_SystemsProjects, Nothing)
            toolTipContrlButtons.SetToolTip(btnOutputChart_SystemsProjects, Nothing)

            toolTipContrlButtons.SetToolTip(btnExit, Nothing)

            toolTipContrlButtons.SetToolTip(btnSystemsProjects_Inp, Nothing)
            toolTipContrlButtons.SetToolTip(btnSimulation, Nothing)

            toolTipContrlButtons.SetToolTip(btnSystemsProjects_Output, Nothing)
            toolTipContrlButtons.SetToolTip(btnInputData_Output, Nothing)
            toolTipContrlButtons.SetToolTip(btnOutputCharts_Output, Nothing)

            toolTipContrlButtons.SetToolTip(btnOutputData_Chart, Nothing)
            toolTipContrlButtons.SetToolTip(btnPrevious, Nothing)
            toolTipContrlButtons.SetToolTip(btnNext, Nothing)
            toolTipContrlButtons.SetToolTip(btnSave_Chart, Nothing)

        End If

    End Sub

    ''' <summary>
    ''' The attribute stops the debugger from stepping into this method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        Try
            ' Components are disposed only on an explicit Dispose call, not on finalization. The
            ' components field is Nothing when the designer created no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
