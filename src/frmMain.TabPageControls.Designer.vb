Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabOutputChartsPage As System.Windows.Forms.TabPage
    Friend WithEvents tabInputPage As System.Windows.Forms.TabPage
    Friend WithEvents btnSimulation As Button
    Friend WithEvents btnSystemsProjects_Inp As Button
    Friend WithEvents dgvInputDataTable As System.Windows.Forms.DataGridView
    Friend WithEvents Label12 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents txtNumEmitters As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtNumPipeSeg As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtWatTemp As TextBox
    Friend WithEvents lblMinMarginInletSetPres As Label
    Friend WithEvents txtPrvMaxInletPres As TextBox
    Friend WithEvents lblPrvInletPres As Label
    Friend WithEvents txtPrvMinPresMargin As TextBox
    Friend WithEvents lblPrvSetPres As Label
    Friend WithEvents txtPrvSetPressure As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtTotalH As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents tabOutputPage As TabPage
    Friend WithEvents btnOutputCharts_Output As Button
    Friend WithEvents btnInputData_Output As Button
    Friend WithEvents btnSystemsProjects_Output As Button
    Friend WithEvents dgvOutputDataTable As DataGridView
    Friend WithEvents Label23 As Label
    Friend WithEvents chartSprPrvInletSetPres As DataVisualization.Charting.Chart
    Friend WithEvents chartLatPressure As DataVisualization.Charting.Chart
    Friend WithEvents chartEglHglElv As DataVisualization.Charting.Chart
    Friend WithEvents chartFhlPipeSeg As DataVisualization.Charting.Chart
    Friend WithEvents chartLatDischarge As DataVisualization.Charting.Chart
    Friend WithEvents chartSprDischarge As DataVisualization.Charting.Chart
    Friend WithEvents btnSave_Chart As Button
    Friend WithEvents btnNext As Button
    Friend WithEvents btnPrevious As Button
    Friend WithEvents btnOutputData_Chart As Button
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents lblNumActivePrvs As Label
    Friend WithEvents lblErrInletHMeter As Label
    Friend WithEvents Label7 As Label
End Class
