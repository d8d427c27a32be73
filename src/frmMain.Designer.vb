Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea7 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend7 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series7 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend4 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea5 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend5 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea6 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend6 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series6 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea8 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend8 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series11 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea9 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend9 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series12 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series13 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series14 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea10 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend10 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series15 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea11 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend11 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series8 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series9 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series10 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabSystemsProjectsPage = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnNewProject_Tool = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.RenameToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuWhatsThis_Item = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewManual_Item = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIndex_Item = New System.Windows.Forms.ToolStripMenuItem()
        Me.Chapter1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Chapter2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Chapter3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Chapter4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Chapter5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Chapter6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiteratureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinearmoveHydrIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinearmoveHydraulIIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinearmoveHydraulIIIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinearmovePresProfileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CenterPivotMangementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesignOperationSprinklerSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAboutDorvaVel_Item = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.txtStatusBar_SystemsProjects = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnOutputChart_SystemsProjects = New System.Windows.Forms.Button()
        Me.btnOutputData_SystemsProjects = New System.Windows.Forms.Button()
        Me.btnInputData_SystemsProjects = New System.Windows.Forms.Button()
        Me.lstProjectNames = New System.Windows.Forms.ListBox()
        Me.lblProjectNames = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.radEmitterOnLat = New System.Windows.Forms.RadioButton()
        Me.radDrpPrvEmitter = New System.Windows.Forms.RadioButton()
        Me.radDrpEmitter = New System.Windows.Forms.RadioButton()
        Me.tabInputPage = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.txtNumEmitters = New System.Windows.Forms.TextBox()
        Me.txtNumberOfSpans = New System.Windows.Forms.TextBox()
        Me.txtNumPipeSeg = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNumNodes = New System.Windows.Forms.TextBox()
        Me.txtNumLinks = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtStatusBarInputData = New System.Windows.Forms.TextBox()
        Me.btnSimulation = New System.Windows.Forms.Button()
        Me.btnSystemsProjects_Inp = New System.Windows.Forms.Button()
        Me.dgvInputDataTable = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtLateralDiameter = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtEmitrAbgrClearance = New System.Windows.Forms.TextBox()
        Me.lblEmtrAgrClr = New System.Windows.Forms.Label()
        Me.txtAvDrptubLength = New System.Windows.Forms.TextBox()
        Me.lblDrpLeng = New System.Windows.Forms.Label()
        Me.txtSuppTowrHeight = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtSpanAlt = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtSpanLength = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtLateralLength = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblMinMarginInletSetPres = New System.Windows.Forms.Label()
        Me.lblPrvInletPres = New System.Windows.Forms.Label()
        Me.lblPrvSetPres = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtWatTemp = New System.Windows.Forms.TextBox()
        Me.txtPrvMaxInletPres = New System.Windows.Forms.TextBox()
        Me.txtPrvMinPresMargin = New System.Windows.Forms.TextBox()
        Me.txtPrvSetPressure = New System.Windows.Forms.TextBox()
        Me.txtTotalH = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tabOutputPage = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.lblEmitrHeaDIffLwQurtDistUnif = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblEmitrHeadDiffUnifCoeff = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblEmitrDischargeLwQurtDistUnif = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblEmitrDischargeUnifCoeff = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblMaxEmitterHeadDiff = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblAvEmitterHeadDiff = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblMinEmitterHeadDiff = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblMaxEmitterDischarge = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblAvEmitterDischarge = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblMinEmitterDischarge = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtStatusBarOutputData = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lblErrInletHMeter = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblErrInletH_Percent = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblNumPassivePrv = New System.Windows.Forms.Label()
        Me.lblNumPassivePrvs = New System.Windows.Forms.Label()
        Me.lblNumActivePrv = New System.Windows.Forms.Label()
        Me.lblNumActivePrvs = New System.Windows.Forms.Label()
        Me.btnOutputCharts_Output = New System.Windows.Forms.Button()
        Me.btnInputData_Output = New System.Windows.Forms.Button()
        Me.btnSystemsProjects_Output = New System.Windows.Forms.Button()
        Me.dgvOutputDataTable = New System.Windows.Forms.DataGridView()
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.tabOutputChartsPage = New System.Windows.Forms.TabPage()
        Me.txtStatusBarOutputCharts = New System.Windows.Forms.TextBox()
        Me.chartVelHead = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.chartLhlCum = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.chartLhlPipeSeg = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.chartFrictionFactor = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.chartFhlCum = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.btnSave_Chart = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnPrevious = New System.Windows.Forms.Button()
        Me.btnOutputData_Chart = New System.Windows.Forms.Button()
        Me.chartFhlPipeSeg = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.chartLatDischarge = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.chartSprDischarge = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.chartSprPrvInletSetPres = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.chartLatPressure = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.chartEglHglElv = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabControl1.SuspendLayout()
        Me.tabSystemsProjectsPage.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tabInputPage.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.dgvInputDataTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.tabOutputPage.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.dgvOutputDataTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabOutputChartsPage.SuspendLayout()
        CType(Me.chartVelHead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chartLhlCum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chartLhlPipeSeg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chartFrictionFactor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chartFhlCum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chartFhlPipeSeg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chartLatDischarge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chartSprDischarge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chartSprPrvInletSetPres, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chartLatPressure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chartEglHglElv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabSystemsProjectsPage)
        Me.TabControl1.Controls.Add(Me.tabInputPage)
        Me.TabControl1.Controls.Add(Me.tabOutputPage)
        Me.TabControl1.Controls.Add(Me.tabOutputChartsPage)
        Me.TabControl1.Location = New System.Drawing.Point(0, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(905, 747)
        Me.TabControl1.TabIndex = 0
        '
        'tabSystemsProjectsPage
        '
        Me.tabSystemsProjectsPage.BackColor = System.Drawing.SystemColors.Control
        Me.tabSystemsProjectsPage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabSystemsProjectsPage.Controls.Add(Me.PictureBox1)
        Me.tabSystemsProjectsPage.Controls.Add(Me.ToolStrip1)
        Me.tabSystemsProjectsPage.Controls.Add(Me.txtStatusBar_SystemsProjects)
        Me.tabSystemsProjectsPage.Controls.Add(Me.GroupBox2)
        Me.tabSystemsProjectsPage.Controls.Add(Me.lstProjectNames)
        Me.tabSystemsProjectsPage.Controls.Add(Me.lblProjectNames)
        Me.tabSystemsProjectsPage.Controls.Add(Me.GroupBox1)
        Me.tabSystemsProjectsPage.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tabSystemsProjectsPage.Location = New System.Drawing.Point(4, 24)
        Me.tabSystemsProjectsPage.Name = "tabSystemsProjectsPage"
        Me.tabSystemsProjectsPage.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSystemsProjectsPage.Size = New System.Drawing.Size(897, 719)
        Me.tabSystemsProjectsPage.TabIndex = 0
        Me.tabSystemsProjectsPage.Text = "Systems-Projects "
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(112, 207)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(153, 92)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNewProject_Tool, Me.ToolStripSeparator4, Me.CutToolStripButton, Me.ToolStripSeparator1, Me.CopyToolStripButton, Me.toolStripSeparator3, Me.RenameToolStripButton, Me.ToolStripSeparator2, Me.HelpToolStripButton, Me.ToolStripSeparator5})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(887, 25)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnNewProject_Tool
        '
        Me.btnNewProject_Tool.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNewProject_Tool.Image = CType(resources.GetObject("btnNewProject_Tool.Image"), System.Drawing.Image)
        Me.btnNewProject_Tool.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNewProject_Tool.Name = "btnNewProject_Tool"
        Me.btnNewProject_Tool.Size = New System.Drawing.Size(23, 22)
        Me.btnNewProject_Tool.Text = "&Create new project"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'CutToolStripButton
        '
        Me.CutToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CutToolStripButton.Image = CType(resources.GetObject("CutToolStripButton.Image"), System.Drawing.Image)
        Me.CutToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutToolStripButton.Name = "CutToolStripButton"
        Me.CutToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.CutToolStripButton.Text = "Delete project"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'CopyToolStripButton
        '
        Me.CopyToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyToolStripButton.Image = CType(resources.GetObject("CopyToolStripButton.Image"), System.Drawing.Image)
        Me.CopyToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolStripButton.Name = "CopyToolStripButton"
        Me.CopyToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.CopyToolStripButton.Text = "Copy project"
        '
        'toolStripSeparator3
        '
        Me.toolStripSeparator3.Name = "toolStripSeparator3"
        Me.toolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'RenameToolStripButton
        '
        Me.RenameToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RenameToolStripButton.Image = CType(resources.GetObject("RenameToolStripButton.Image"), System.Drawing.Image)
        Me.RenameToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RenameToolStripButton.Name = "RenameToolStripButton"
        Me.RenameToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.RenameToolStripButton.Text = "&Rename"
        Me.RenameToolStripButton.ToolTipText = "Rename project"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuWhatsThis_Item, Me.mnuViewManual_Item, Me.mnuIndex_Item, Me.LiteratureToolStripMenuItem, Me.mnuAboutDorvaVel_Item})
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(29, 22)
        Me.HelpToolStripButton.Text = "Help"
        '
        'mnuWhatsThis_Item
        '
        Me.mnuWhatsThis_Item.BackColor = System.Drawing.SystemColors.Menu
        Me.mnuWhatsThis_Item.Name = "mnuWhatsThis_Item"
        Me.mnuWhatsThis_Item.Size = New System.Drawing.Size(164, 22)
        Me.mnuWhatsThis_Item.Text = "&What's This?"
        '
        'mnuViewManual_Item
        '
        Me.mnuViewManual_Item.BackColor = System.Drawing.SystemColors.Menu
        Me.mnuViewManual_Item.Name = "mnuViewManual_Item"
        Me.mnuViewManual_Item.Size = New System.Drawing.Size(164, 22)
        Me.mnuViewManual_Item.Text = "View Manual"
        '
        'mnuIndex_Item
        '
        Me.mnuIndex_Item.BackColor = System.Drawing.SystemColors.Menu
        Me.mnuIndex_Item.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chapter1ToolStripMenuItem, Me.Chapter2ToolStripMenuItem, Me.Chapter3ToolStripMenuItem, Me.Chapter4ToolStripMenuItem, Me.Chapter5ToolStripMenuItem, Me.Chapter6ToolStripMenuItem})
        Me.mnuIndex_Item.Name = "mnuIndex_Item"
        Me.mnuIndex_Item.Size = New System.Drawing.Size(164, 22)
        Me.mnuIndex_Item.Text = "&Manual Chapters"
        '
        'Chapter1ToolStripMenuItem
        '
        Me.Chapter1ToolStripMenuItem.Name = "Chapter1ToolStripMenuItem"
        Me.Chapter1ToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.Chapter1ToolStripMenuItem.Text = "Chapter 1"
        '
        'Chapter2ToolStripMenuItem
        '
        Me.Chapter2ToolStripMenuItem.Name = "Chapter2ToolStripMenuItem"
        Me.Chapter2ToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.Chapter2ToolStripMenuItem.Text = "Chapter 2"
        '
        'Chapter3ToolStripMenuItem
        '
        Me.Chapter3ToolStripMenuItem.Name = "Chapter3ToolStripMenuItem"
        Me.Chapter3ToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.Chapter3ToolStripMenuItem.Text = "Chapter 3"
        '
        'Chapter4ToolStripMenuItem
        '
        Me.Chapter4ToolStripMenuItem.Name = "Chapter4ToolStripMenuItem"
        Me.Chapter4ToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.Chapter4ToolStripMenuItem.Text = "Chapter 4"
        '
        'Chapter5ToolStripMenuItem
        '
        Me.Chapter5ToolStripMenuItem.Name = "Chapter5ToolStripMenuItem"
        Me.Chapter5ToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.Chapter5ToolStripMenuItem.Text = "Chapter 5"
        '
        'Chapter6ToolStripMenuItem
        '
        Me.Chapter6ToolStripMenuItem.Name = "Chapter6ToolStripMenuItem"
        Me.Chapter6ToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.Chapter6ToolStripMenuItem.Text = "Chapter 6"
        '
        'LiteratureToolStripMenuItem
        '
        Me.LiteratureToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LinearmoveHydrIToolStripMenuItem, Me.LinearmoveHydraulIIToolStripMenuItem, Me.LinearmoveHydraulIIIToolStripMenuItem, Me.LinearmovePresProfileToolStripMenuItem, Me.CenterPivotMangementToolStripMenuItem, Me.DesignOperationSprinklerSToolStripMenuItem})
        Me.LiteratureToolStripMenuItem.Name = "LiteratureToolStripMenuItem"
        Me.LiteratureToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.LiteratureToolStripMenuItem.Text = "&Literature"
        '
        'LinearmoveHydrIToolStripMenuItem
        '
        Me.LinearmoveHydrIToolStripMenuItem.Name = "LinearmoveHydrIToolStripMenuItem"
        Me.LinearmoveHydrIToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.LinearmoveHydrIToolStripMenuItem.Text = "Linear Move Hydraulics I"
        '
        'LinearmoveHydraulIIToolStripMenuItem
        '
        Me.LinearmoveHydraulIIToolStripMenuItem.Name = "LinearmoveHydraulIIToolStripMenuItem"
        Me.LinearmoveHydraulIIToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.LinearmoveHydraulIIToolStripMenuItem.Text = "Linear Move Hydraulics II"
        '
        'LinearmoveHydraulIIIToolStripMenuItem
        '
        Me.LinearmoveHydraulIIIToolStripMenuItem.Name = "LinearmoveHydraulIIIToolStripMenuItem"
        Me.LinearmoveHydraulIIIToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.LinearmoveHydraulIIIToolStripMenuItem.Text = "Linear Move Hydraulics III"
        '
        'LinearmovePresProfileToolStripMenuItem
        '
        Me.LinearmovePresProfileToolStripMenuItem.Name = "LinearmovePresProfileToolStripMenuItem"
        Me.LinearmovePresProfileToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.LinearmovePresProfileToolStripMenuItem.Text = "Linear Move Pressure Profile"
        '
        'CenterPivotMangementToolStripMenuItem
        '
        Me.CenterPivotMangementToolStripMenuItem.Name = "CenterPivotMangementToolStripMenuItem"
        Me.CenterPivotMangementToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.CenterPivotMangementToolStripMenuItem.Text = "Center Pivot Mangement"
        '
        'DesignOperationSprinklerSToolStripMenuItem
        '
        Me.DesignOperationSprinklerSToolStripMenuItem.Name = "DesignOperationSprinklerSToolStripMenuItem"
        Me.DesignOperationSprinklerSToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.DesignOperationSprinklerSToolStripMenuItem.Text = "Sprinkler Systems, Design, and Operation"
        '
        'mnuAboutDorvaVel_Item
        '
        Me.mnuAboutDorvaVel_Item.Name = "mnuAboutDorvaVel_Item"
        Me.mnuAboutDorvaVel_Item.Size = New System.Drawing.Size(164, 22)
        Me.mnuAboutDorvaVel_Item.Text = "&About DorvaVel"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'txtStatusBar_SystemsProjects
        '
        Me.txtStatusBar_SystemsProjects.BackColor = System.Drawing.SystemColors.Control
        Me.txtStatusBar_SystemsProjects.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatusBar_SystemsProjects.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtStatusBar_SystemsProjects.Location = New System.Drawing.Point(-2, 690)
        Me.txtStatusBar_SystemsProjects.Multiline = True
        Me.txtStatusBar_SystemsProjects.Name = "txtStatusBar_SystemsProjects"
        Me.txtStatusBar_SystemsProjects.ReadOnly = True
        Me.txtStatusBar_SystemsProjects.Size = New System.Drawing.Size(897, 27)
        Me.txtStatusBar_SystemsProjects.TabIndex = 5
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnExit)
        Me.GroupBox2.Controls.Add(Me.btnOutputChart_SystemsProjects)
        Me.GroupBox2.Controls.Add(Me.btnOutputData_SystemsProjects)
        Me.GroupBox2.Controls.Add(Me.btnInputData_SystemsProjects)
        Me.GroupBox2.Location = New System.Drawing.Point(123, 510)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(634, 86)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tabpages primary access controls :"
        '
        'btnExit
        '
        Me.btnExit.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnExit.Location = New System.Drawing.Point(462, 32)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(103, 31)
        Me.btnExit.TabIndex = 4
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnOutputChart_SystemsProjects
        '
        Me.btnOutputChart_SystemsProjects.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnOutputChart_SystemsProjects.Location = New System.Drawing.Point(335, 32)
        Me.btnOutputChart_SystemsProjects.Name = "btnOutputChart_SystemsProjects"
        Me.btnOutputChart_SystemsProjects.Size = New System.Drawing.Size(103, 31)
        Me.btnOutputChart_SystemsProjects.TabIndex = 2
        Me.btnOutputChart_SystemsProjects.Text = "&Charts"
        Me.btnOutputChart_SystemsProjects.UseVisualStyleBackColor = True
        '
        'btnOutputData_SystemsProjects
        '
        Me.btnOutputData_SystemsProjects.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnOutputData_SystemsProjects.Location = New System.Drawing.Point(208, 32)
        Me.btnOutputData_SystemsProjects.Name = "btnOutputData_SystemsProjects"
        Me.btnOutputData_SystemsProjects.Size = New System.Drawing.Size(103, 31)
        Me.btnOutputData_SystemsProjects.TabIndex = 1
        Me.btnOutputData_SystemsProjects.Text = "&Output"
        Me.btnOutputData_SystemsProjects.UseVisualStyleBackColor = True
        '
        'btnInputData_SystemsProjects
        '
        Me.btnInputData_SystemsProjects.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnInputData_SystemsProjects.Location = New System.Drawing.Point(81, 32)
        Me.btnInputData_SystemsProjects.Name = "btnInputData_SystemsProjects"
        Me.btnInputData_SystemsProjects.Size = New System.Drawing.Size(103, 31)
        Me.btnInputData_SystemsProjects.TabIndex = 0
        Me.btnInputData_SystemsProjects.Tag = ""
        Me.btnInputData_SystemsProjects.Text = "&Input"
        Me.btnInputData_SystemsProjects.UseVisualStyleBackColor = True
        '
        'lstProjectNames
        '
        Me.lstProjectNames.FormattingEnabled = True
        Me.lstProjectNames.HorizontalScrollbar = True
        Me.lstProjectNames.ItemHeight = 15
        Me.lstProjectNames.Location = New System.Drawing.Point(599, 161)
        Me.lstProjectNames.Name = "lstProjectNames"
        Me.lstProjectNames.ScrollAlwaysVisible = True
        Me.lstProjectNames.Size = New System.Drawing.Size(184, 199)
        Me.lstProjectNames.Sorted = True
        Me.lstProjectNames.TabIndex = 2
        '
        'lblProjectNames
        '
        Me.lblProjectNames.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblProjectNames.Location = New System.Drawing.Point(596, 142)
        Me.lblProjectNames.Name = "lblProjectNames"
        Me.lblProjectNames.Size = New System.Drawing.Size(72, 16)
        Me.lblProjectNames.TabIndex = 1
        Me.lblProjectNames.Text = "Projects :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radEmitterOnLat)
        Me.GroupBox1.Controls.Add(Me.radDrpPrvEmitter)
        Me.GroupBox1.Controls.Add(Me.radDrpEmitter)
        Me.GroupBox1.Location = New System.Drawing.Point(331, 180)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 144)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "System configuration options :"
        '
        'radEmitterOnLat
        '
        Me.radEmitterOnLat.AutoSize = True
        Me.radEmitterOnLat.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.radEmitterOnLat.Location = New System.Drawing.Point(7, 101)
        Me.radEmitterOnLat.Name = "radEmitterOnLat"
        Me.radEmitterOnLat.Size = New System.Drawing.Size(124, 19)
        Me.radEmitterOnLat.TabIndex = 2
        Me.radEmitterOnLat.TabStop = True
        Me.radEmitterOnLat.Text = "Emitter-On-&Lateral"
        Me.radEmitterOnLat.UseVisualStyleBackColor = True
        '
        'radDrpPrvEmitter
        '
        Me.radDrpPrvEmitter.AutoSize = True
        Me.radDrpPrvEmitter.Checked = True
        Me.radDrpPrvEmitter.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.radDrpPrvEmitter.Location = New System.Drawing.Point(6, 31)
        Me.radDrpPrvEmitter.Name = "radDrpPrvEmitter"
        Me.radDrpPrvEmitter.Size = New System.Drawing.Size(140, 19)
        Me.radDrpPrvEmitter.TabIndex = 0
        Me.radDrpPrvEmitter.TabStop = True
        Me.radDrpPrvEmitter.Text = "&Droptube-Prv-Emitter"
        Me.radDrpPrvEmitter.UseVisualStyleBackColor = True
        '
        'radDrpEmitter
        '
        Me.radDrpEmitter.AutoSize = True
        Me.radDrpEmitter.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.radDrpEmitter.Location = New System.Drawing.Point(7, 66)
        Me.radDrpEmitter.Name = "radDrpEmitter"
        Me.radDrpEmitter.Size = New System.Drawing.Size(118, 19)
        Me.radDrpEmitter.TabIndex = 1
        Me.radDrpEmitter.TabStop = True
        Me.radDrpEmitter.Text = "Droptube-&Emitter"
        Me.radDrpEmitter.UseVisualStyleBackColor = True
        '
        'tabInputPage
        '
        Me.tabInputPage.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.tabInputPage.BackColor = System.Drawing.SystemColors.Control
        Me.tabInputPage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabInputPage.Controls.Add(Me.GroupBox7)
        Me.tabInputPage.Controls.Add(Me.txtStatusBarInputData)
        Me.tabInputPage.Controls.Add(Me.btnSimulation)
        Me.tabInputPage.Controls.Add(Me.btnSystemsProjects_Inp)
        Me.tabInputPage.Controls.Add(Me.dgvInputDataTable)
        Me.tabInputPage.Controls.Add(Me.Label12)
        Me.tabInputPage.Controls.Add(Me.GroupBox3)
        Me.tabInputPage.Location = New System.Drawing.Point(4, 24)
        Me.tabInputPage.Name = "tabInputPage"
        Me.tabInputPage.Padding = New System.Windows.Forms.Padding(3)
        Me.tabInputPage.Size = New System.Drawing.Size(897, 719)
        Me.tabInputPage.TabIndex = 1
        Me.tabInputPage.Text = "Input"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtNumEmitters)
        Me.GroupBox7.Controls.Add(Me.txtNumberOfSpans)
        Me.GroupBox7.Controls.Add(Me.txtNumPipeSeg)
        Me.GroupBox7.Controls.Add(Me.Label5)
        Me.GroupBox7.Controls.Add(Me.txtNumNodes)
        Me.GroupBox7.Controls.Add(Me.txtNumLinks)
        Me.GroupBox7.Controls.Add(Me.Label9)
        Me.GroupBox7.Controls.Add(Me.Label8)
        Me.GroupBox7.Controls.Add(Me.Label11)
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.GroupBox7.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox7.Location = New System.Drawing.Point(23, 235)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(849, 101)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "System topology and components, summary"
        '
        'txtNumEmitters
        '
        Me.txtNumEmitters.Location = New System.Drawing.Point(733, 46)
        Me.txtNumEmitters.Name = "txtNumEmitters"
        Me.txtNumEmitters.Size = New System.Drawing.Size(100, 23)
        Me.txtNumEmitters.TabIndex = 9
        Me.txtNumEmitters.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumberOfSpans
        '
        Me.txtNumberOfSpans.Location = New System.Drawing.Point(348, 17)
        Me.txtNumberOfSpans.Name = "txtNumberOfSpans"
        Me.txtNumberOfSpans.Size = New System.Drawing.Size(100, 23)
        Me.txtNumberOfSpans.TabIndex = 1
        Me.txtNumberOfSpans.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumPipeSeg
        '
        Me.txtNumPipeSeg.Location = New System.Drawing.Point(733, 17)
        Me.txtNumPipeSeg.Name = "txtNumPipeSeg"
        Me.txtNumPipeSeg.Size = New System.Drawing.Size(100, 23)
        Me.txtNumPipeSeg.TabIndex = 7
        Me.txtNumPipeSeg.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(11, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Number of spans"
        '
        'txtNumNodes
        '
        Me.txtNumNodes.Location = New System.Drawing.Point(348, 71)
        Me.txtNumNodes.Name = "txtNumNodes"
        Me.txtNumNodes.Size = New System.Drawing.Size(100, 23)
        Me.txtNumNodes.TabIndex = 5
        Me.txtNumNodes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumLinks
        '
        Me.txtNumLinks.Location = New System.Drawing.Point(348, 44)
        Me.txtNumLinks.Name = "txtNumLinks"
        Me.txtNumLinks.Size = New System.Drawing.Size(100, 23)
        Me.txtNumLinks.TabIndex = 3
        Me.txtNumLinks.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(10, 75)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(116, 15)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Number of nodes (-)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(11, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(111, 15)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Number of Links (-)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(515, 49)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(130, 15)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Number of emitters (-) "
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(515, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(166, 15)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Number of pipes segments (-)"
        '
        'txtStatusBarInputData
        '
        Me.txtStatusBarInputData.BackColor = System.Drawing.SystemColors.Control
        Me.txtStatusBarInputData.ForeColor = System.Drawing.SystemColors.InfoText
        Me.txtStatusBarInputData.Location = New System.Drawing.Point(-2, 693)
        Me.txtStatusBarInputData.Multiline = True
        Me.txtStatusBarInputData.Name = "txtStatusBarInputData"
        Me.txtStatusBarInputData.ReadOnly = True
        Me.txtStatusBarInputData.Size = New System.Drawing.Size(897, 24)
        Me.txtStatusBarInputData.TabIndex = 5
        '
        'btnSimulation
        '
        Me.btnSimulation.Location = New System.Drawing.Point(460, 645)
        Me.btnSimulation.Name = "btnSimulation"
        Me.btnSimulation.Size = New System.Drawing.Size(150, 32)
        Me.btnSimulation.TabIndex = 4
        Me.btnSimulation.Text = "&Simulation"
        Me.btnSimulation.UseVisualStyleBackColor = True
        '
        'btnSystemsProjects_Inp
        '
        Me.btnSystemsProjects_Inp.Location = New System.Drawing.Point(275, 645)
        Me.btnSystemsProjects_Inp.Name = "btnSystemsProjects_Inp"
        Me.btnSystemsProjects_Inp.Size = New System.Drawing.Size(150, 32)
        Me.btnSystemsProjects_Inp.TabIndex = 3
        Me.btnSystemsProjects_Inp.Text = "Systems-&Projects"
        Me.btnSystemsProjects_Inp.UseVisualStyleBackColor = True
        '
        'dgvInputDataTable
        '
        Me.dgvInputDataTable.AllowUserToAddRows = False
        Me.dgvInputDataTable.AllowUserToDeleteRows = False
        Me.dgvInputDataTable.AllowUserToResizeColumns = False
        Me.dgvInputDataTable.AllowUserToResizeRows = False
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.NullValue = Nothing
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvInputDataTable.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.dgvInputDataTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvInputDataTable.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column4, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column13, Me.Column14, Me.Column15, Me.Column16, Me.Column17, Me.Column18, Me.Column19, Me.Column24, Me.Column20, Me.Column21, Me.Column22, Me.Column23})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.NullValue = Nothing
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvInputDataTable.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvInputDataTable.Location = New System.Drawing.Point(23, 376)
        Me.dgvInputDataTable.Name = "dgvInputDataTable"
        Me.dgvInputDataTable.Size = New System.Drawing.Size(849, 249)
        Me.dgvInputDataTable.TabIndex = 2
        '
        'Column1
        '
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column1.HeaderText = "   Node Index,         UpStr (-)                      (1)"
        Me.Column1.Name = "Column1"
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.ToolTipText = "Nodal index, upstream-end of the corresponding link"
        '
        'Column2
        '
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column2.HeaderText = "    Node Index,         DnStr (-)                      (2)"
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.ToolTipText = "Nodal index, downstream-end of the corresponding link"
        '
        'Column3
        '
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column3.HeaderText = "    Link Index,                (-)                         (3) "
        Me.Column3.Name = "Column3"
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.ToolTipText = "Link index "
        '
        'Column5
        '
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column5.HeaderText = "    Length, Lat          Seg (m)                      (4)"
        Me.Column5.Name = "Column5"
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.ToolTipText = "Length of a lateral segment in meter"
        '
        'Column6
        '
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column6.HeaderText = "    Node Dist,           UpStr (m)                    (5)"
        Me.Column6.Name = "Column6"
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column6.ToolTipText = "Nodal distance from the lateral inlet (in meter), upstream-end of the correspond" &
    "ing link"
        '
        'Column7
        '
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column7.HeaderText = "   Nodal Dist,          DnStr (m)                    (6)"
        Me.Column7.Name = "Column7"
        Me.Column7.ToolTipText = "Nodal distance from the lateral inlet (in meter), downstream-end of the correspo" &
    "dning link "
        '
        'Column8
        '
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column8.HeaderText = "   Nodal Elv,            UpStr (m)                    (7)"
        Me.Column8.Name = "Column8"
        Me.Column8.ToolTipText = "Nodal elevation (in meter), upstream-end of the corresponding link"
        '
        'Column4
        '
        DataGridViewCellStyle10.NullValue = Nothing
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column4.HeaderText = "     Nodal Elv,            DnStr (m)                    (8)"
        Me.Column4.Name = "Column4"
        Me.Column4.ToolTipText = "Nodal elelvation (in meter), downstream-end of the correspdoning link  "
        '
        'Column9
        '
        DataGridViewCellStyle11.NullValue = Nothing
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column9.HeaderText = "  Diam, Lateral       Seg (mm)                    (9)   "
        Me.Column9.Name = "Column9"
        Me.Column9.ToolTipText = "Diameter of a lateral segment in millimeter "
        '
        'Column10
        '
        DataGridViewCellStyle12.NullValue = Nothing
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column10.HeaderText = " Rel Roughness,   Lat Seg  (-)                      (10)"
        Me.Column10.Name = "Column10"
        Me.Column10.ToolTipText = "Lateral pipe segment relative roughness, dimensionless "
        '
        'Column11
        '
        DataGridViewCellStyle13.NullValue = Nothing
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle13
        Me.Column11.HeaderText = "Length, Drptube            (m)                       (11)"
        Me.Column11.Name = "Column11"
        Me.Column11.ToolTipText = "Droptube length in meter"
        '
        'Column12
        '
        DataGridViewCellStyle14.NullValue = Nothing
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle14
        Me.Column12.HeaderText = "Diam, Drptube             (mm)                     (12)"
        Me.Column12.Name = "Column12"
        Me.Column12.ToolTipText = "Droptube diameter in millimeters"
        '
        'Column13
        '
        DataGridViewCellStyle15.NullValue = Nothing
        Me.Column13.DefaultCellStyle = DataGridViewCellStyle15
        Me.Column13.HeaderText = "Rel Roughness,   Drptube (-)                   (13)"
        Me.Column13.Name = "Column13"
        Me.Column13.ToolTipText = "Droptube relative roughness, dimensionless"
        '
        'Column14
        '
        DataGridViewCellStyle16.NullValue = Nothing
        Me.Column14.DefaultCellStyle = DataGridViewCellStyle16
        Me.Column14.HeaderText = "Coeff Emitr q-h Eq (L/s(1/m^b))            (14)"
        Me.Column14.Name = "Column14"
        Me.Column14.ToolTipText = "Coefficient of emitter head-discharge function"
        '
        'Column15
        '
        DataGridViewCellStyle17.NullValue = Nothing
        Me.Column15.DefaultCellStyle = DataGridViewCellStyle17
        Me.Column15.HeaderText = "  Exp (b) emitr       q-h Eq. (-)                     (15)"
        Me.Column15.Name = "Column15"
        Me.Column15.ToolTipText = "Exponent, b, of emitter head-discharge equation, dimensionless"
        '
        'Column16
        '
        Me.Column16.HeaderText = "     LHL Coeff,           Kbr (-)                        (16)"
        Me.Column16.Name = "Column16"
        Me.Column16.ToolTipText = "Local head loss coefficients, branching flow "
        '
        'Column17
        '
        Me.Column17.HeaderText = "     LHL Coeff,           Kbend (-)                       (17)"
        Me.Column17.Name = "Column17"
        Me.Column17.ToolTipText = "Local head loss coefficients, elbow"
        '
        'Column18
        '
        Me.Column18.HeaderText = "Prv indicator     param, Kprv (-)              (18)"
        Me.Column18.Name = "Column18"
        Me.Column18.ToolTipText = " Pressure reducing valve indicator parameter. Set to 0 , if outlet has no prv. " &
    " Set to 1, if outlet has prv"
        '
        'Column19
        '
        Me.Column19.HeaderText = "     LHL Coeff,           Klf (-)                        (19)"
        Me.Column19.Name = "Column19"
        Me.Column19.ToolTipText = "Local head loss coefficients, line flow"
        '
        'Column24
        '
        Me.Column24.HeaderText = "     LHL Coeff,           Kcpl  (-)                      (20)"
        Me.Column24.Name = "Column24"
        Me.Column24.ToolTipText = "Local head loss coefficients, couplers"
        '
        'Column20
        '
        Me.Column20.HeaderText = "     LHL Coeff,           Kct (-)                        (21)"
        Me.Column20.Name = "Column20"
        Me.Column20.ToolTipText = "Local head loss coefficients, sudden contraction"
        '
        'Column21
        '
        Me.Column21.HeaderText = "     LHL Coeff,           Kexp (-)                        (22)"
        Me.Column21.Name = "Column21"
        Me.Column21.ToolTipText = "Local head loss coefficients, sudden expansion"
        '
        'Column22
        '
        Me.Column22.HeaderText = "     LHL Coeff,           Kval (-)                      (23)"
        Me.Column22.Name = "Column22"
        Me.Column22.ToolTipText = "Local head loss coefficients, valve"
        '
        'Column23
        '
        Me.Column23.HeaderText = "     LHL Coeff,           Keq (-)                         (24)"
        Me.Column23.Name = "Column23"
        Me.Column23.ToolTipText = "Local head loss coefficients, equivalent (applicable to appurtenances in serie" &
    "s and in close proximity to one another)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(20, 358)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(385, 15)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Input data table - topological, geometric, elevation, and hydraulic data :"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtLateralDiameter)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.txtEmitrAbgrClearance)
        Me.GroupBox3.Controls.Add(Me.lblEmtrAgrClr)
        Me.GroupBox3.Controls.Add(Me.txtAvDrptubLength)
        Me.GroupBox3.Controls.Add(Me.lblDrpLeng)
        Me.GroupBox3.Controls.Add(Me.txtSuppTowrHeight)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.txtSpanAlt)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.txtSpanLength)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.txtLateralLength)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.lblMinMarginInletSetPres)
        Me.GroupBox3.Controls.Add(Me.lblPrvInletPres)
        Me.GroupBox3.Controls.Add(Me.lblPrvSetPres)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.txtWatTemp)
        Me.GroupBox3.Controls.Add(Me.txtPrvMaxInletPres)
        Me.GroupBox3.Controls.Add(Me.txtPrvMinPresMargin)
        Me.GroupBox3.Controls.Add(Me.txtPrvSetPressure)
        Me.GroupBox3.Controls.Add(Me.txtTotalH)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox3.Location = New System.Drawing.Point(23, 13)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(849, 205)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "System data, summary :"
        '
        'txtLateralDiameter
        '
        Me.txtLateralDiameter.Location = New System.Drawing.Point(733, 19)
        Me.txtLateralDiameter.Name = "txtLateralDiameter"
        Me.txtLateralDiameter.Size = New System.Drawing.Size(100, 23)
        Me.txtLateralDiameter.TabIndex = 13
        Me.txtLateralDiameter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(512, 22)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(166, 15)
        Me.Label28.TabIndex = 12
        Me.Label28.Text = "Lateral diameter, typical (mm)"
        '
        'txtEmitrAbgrClearance
        '
        Me.txtEmitrAbgrClearance.Location = New System.Drawing.Point(733, 171)
        Me.txtEmitrAbgrClearance.Name = "txtEmitrAbgrClearance"
        Me.txtEmitrAbgrClearance.Size = New System.Drawing.Size(100, 23)
        Me.txtEmitrAbgrClearance.TabIndex = 23
        Me.txtEmitrAbgrClearance.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblEmtrAgrClr
        '
        Me.lblEmtrAgrClr.AutoSize = True
        Me.lblEmtrAgrClr.ForeColor = System.Drawing.Color.Black
        Me.lblEmtrAgrClr.Location = New System.Drawing.Point(512, 177)
        Me.lblEmtrAgrClr.Name = "lblEmtrAgrClr"
        Me.lblEmtrAgrClr.Size = New System.Drawing.Size(197, 15)
        Me.lblEmtrAgrClr.TabIndex = 22
        Me.lblEmtrAgrClr.Text = "Emitter above ground clearance (m)"
        '
        'txtAvDrptubLength
        '
        Me.txtAvDrptubLength.Location = New System.Drawing.Point(733, 140)
        Me.txtAvDrptubLength.Name = "txtAvDrptubLength"
        Me.txtAvDrptubLength.Size = New System.Drawing.Size(100, 23)
        Me.txtAvDrptubLength.TabIndex = 21
        Me.txtAvDrptubLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDrpLeng
        '
        Me.lblDrpLeng.AutoSize = True
        Me.lblDrpLeng.ForeColor = System.Drawing.Color.Black
        Me.lblDrpLeng.Location = New System.Drawing.Point(512, 146)
        Me.lblDrpLeng.Name = "lblDrpLeng"
        Me.lblDrpLeng.Size = New System.Drawing.Size(168, 15)
        Me.lblDrpLeng.TabIndex = 20
        Me.lblDrpLeng.Text = "Drop-tube length, average (m)"
        '
        'txtSuppTowrHeight
        '
        Me.txtSuppTowrHeight.Location = New System.Drawing.Point(733, 109)
        Me.txtSuppTowrHeight.Name = "txtSuppTowrHeight"
        Me.txtSuppTowrHeight.Size = New System.Drawing.Size(100, 23)
        Me.txtSuppTowrHeight.TabIndex = 19
        Me.txtSuppTowrHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(512, 115)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(182, 15)
        Me.Label25.TabIndex = 18
        Me.Label25.Text = "Support tower height, typical (m)"
        '
        'txtSpanAlt
        '
        Me.txtSpanAlt.Location = New System.Drawing.Point(733, 79)
        Me.txtSpanAlt.Name = "txtSpanAlt"
        Me.txtSpanAlt.Size = New System.Drawing.Size(100, 23)
        Me.txtSpanAlt.TabIndex = 17
        Me.txtSpanAlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(512, 84)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(139, 15)
        Me.Label24.TabIndex = 16
        Me.Label24.Text = "Span altitude, typical (m)"
        '
        'txtSpanLength
        '
        Me.txtSpanLength.Location = New System.Drawing.Point(733, 49)
        Me.txtSpanLength.Name = "txtSpanLength"
        Me.txtSpanLength.Size = New System.Drawing.Size(100, 23)
        Me.txtSpanLength.TabIndex = 15
        Me.txtSpanLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(512, 52)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(133, 15)
        Me.Label22.TabIndex = 14
        Me.Label22.Text = "Span length, typical (m)"
        '
        'txtLateralLength
        '
        Me.txtLateralLength.Location = New System.Drawing.Point(348, 174)
        Me.txtLateralLength.Name = "txtLateralLength"
        Me.txtLateralLength.Size = New System.Drawing.Size(100, 23)
        Me.txtLateralLength.TabIndex = 11
        Me.txtLateralLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(11, 174)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(101, 15)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "Lateral length (m)"
        '
        'lblMinMarginInletSetPres
        '
        Me.lblMinMarginInletSetPres.AutoSize = True
        Me.lblMinMarginInletSetPres.ForeColor = System.Drawing.Color.Black
        Me.lblMinMarginInletSetPres.Location = New System.Drawing.Point(10, 84)
        Me.lblMinMarginInletSetPres.Name = "lblMinMarginInletSetPres"
        Me.lblMinMarginInletSetPres.Size = New System.Drawing.Size(319, 15)
        Me.lblMinMarginInletSetPres.TabIndex = 4
        Me.lblMinMarginInletSetPres.Text = "Min. req. margin between prv's inlet- and set-pressures (m)"
        '
        'lblPrvInletPres
        '
        Me.lblPrvInletPres.AutoSize = True
        Me.lblPrvInletPres.ForeColor = System.Drawing.Color.Black
        Me.lblPrvInletPres.Location = New System.Drawing.Point(11, 115)
        Me.lblPrvInletPres.Name = "lblPrvInletPres"
        Me.lblPrvInletPres.Size = New System.Drawing.Size(181, 15)
        Me.lblPrvInletPres.TabIndex = 6
        Me.lblPrvInletPres.Text = "Prv inlet-pressure, maximum (m)"
        '
        'lblPrvSetPres
        '
        Me.lblPrvSetPres.AutoSize = True
        Me.lblPrvSetPres.ForeColor = System.Drawing.Color.Black
        Me.lblPrvSetPres.Location = New System.Drawing.Point(11, 52)
        Me.lblPrvSetPres.Name = "lblPrvSetPres"
        Me.lblPrvSetPres.Size = New System.Drawing.Size(113, 15)
        Me.lblPrvSetPres.TabIndex = 2
        Me.lblPrvSetPres.Text = "Prv set-pressure (m)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(11, 143)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(132, 15)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Water temperature (oC)"
        '
        'txtWatTemp
        '
        Me.txtWatTemp.Location = New System.Drawing.Point(348, 143)
        Me.txtWatTemp.Name = "txtWatTemp"
        Me.txtWatTemp.Size = New System.Drawing.Size(100, 23)
        Me.txtWatTemp.TabIndex = 9
        Me.txtWatTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPrvMaxInletPres
        '
        Me.txtPrvMaxInletPres.Location = New System.Drawing.Point(348, 112)
        Me.txtPrvMaxInletPres.Name = "txtPrvMaxInletPres"
        Me.txtPrvMaxInletPres.Size = New System.Drawing.Size(100, 23)
        Me.txtPrvMaxInletPres.TabIndex = 7
        Me.txtPrvMaxInletPres.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPrvMinPresMargin
        '
        Me.txtPrvMinPresMargin.Location = New System.Drawing.Point(348, 81)
        Me.txtPrvMinPresMargin.Name = "txtPrvMinPresMargin"
        Me.txtPrvMinPresMargin.Size = New System.Drawing.Size(100, 23)
        Me.txtPrvMinPresMargin.TabIndex = 5
        Me.txtPrvMinPresMargin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPrvSetPressure
        '
        Me.txtPrvSetPressure.Location = New System.Drawing.Point(348, 50)
        Me.txtPrvSetPressure.Name = "txtPrvSetPressure"
        Me.txtPrvSetPressure.Size = New System.Drawing.Size(100, 23)
        Me.txtPrvSetPressure.TabIndex = 3
        Me.txtPrvSetPressure.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotalH
        '
        Me.txtTotalH.Location = New System.Drawing.Point(348, 19)
        Me.txtTotalH.Name = "txtTotalH"
        Me.txtTotalH.Size = New System.Drawing.Size(100, 23)
        Me.txtTotalH.TabIndex = 1
        Me.txtTotalH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(11, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(182, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Total head at the lateral inlet  (m)"
        '
        'tabOutputPage
        '
        Me.tabOutputPage.BackColor = System.Drawing.SystemColors.Control
        Me.tabOutputPage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabOutputPage.Controls.Add(Me.GroupBox6)
        Me.tabOutputPage.Controls.Add(Me.GroupBox4)
        Me.tabOutputPage.Controls.Add(Me.txtStatusBarOutputData)
        Me.tabOutputPage.Controls.Add(Me.GroupBox5)
        Me.tabOutputPage.Controls.Add(Me.btnOutputCharts_Output)
        Me.tabOutputPage.Controls.Add(Me.btnInputData_Output)
        Me.tabOutputPage.Controls.Add(Me.btnSystemsProjects_Output)
        Me.tabOutputPage.Controls.Add(Me.dgvOutputDataTable)
        Me.tabOutputPage.Controls.Add(Me.Label23)
        Me.tabOutputPage.Location = New System.Drawing.Point(4, 24)
        Me.tabOutputPage.Name = "tabOutputPage"
        Me.tabOutputPage.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOutputPage.Size = New System.Drawing.Size(897, 719)
        Me.tabOutputPage.TabIndex = 2
        Me.tabOutputPage.Text = "Output"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.lblEmitrHeaDIffLwQurtDistUnif)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.lblEmitrHeadDiffUnifCoeff)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.lblEmitrDischargeLwQurtDistUnif)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.lblEmitrDischargeUnifCoeff)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox6.Location = New System.Drawing.Point(29, 156)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(833, 90)
        Me.GroupBox6.TabIndex = 9
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Emitter discharge and head differential uniformity indicator parameters :"
        '
        'lblEmitrHeaDIffLwQurtDistUnif
        '
        Me.lblEmitrHeaDIffLwQurtDistUnif.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEmitrHeaDIffLwQurtDistUnif.ForeColor = System.Drawing.Color.Black
        Me.lblEmitrHeaDIffLwQurtDistUnif.Location = New System.Drawing.Point(706, 56)
        Me.lblEmitrHeaDIffLwQurtDistUnif.Name = "lblEmitrHeaDIffLwQurtDistUnif"
        Me.lblEmitrHeaDIffLwQurtDistUnif.Size = New System.Drawing.Size(121, 24)
        Me.lblEmitrHeaDIffLwQurtDistUnif.TabIndex = 7
        Me.lblEmitrHeaDIffLwQurtDistUnif.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(451, 57)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(222, 15)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "Low-quart distr unif, emitter head diff (-)"
        '
        'lblEmitrHeadDiffUnifCoeff
        '
        Me.lblEmitrHeadDiffUnifCoeff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEmitrHeadDiffUnifCoeff.ForeColor = System.Drawing.Color.Black
        Me.lblEmitrHeadDiffUnifCoeff.Location = New System.Drawing.Point(706, 24)
        Me.lblEmitrHeadDiffUnifCoeff.Name = "lblEmitrHeadDiffUnifCoeff"
        Me.lblEmitrHeadDiffUnifCoeff.Size = New System.Drawing.Size(121, 24)
        Me.lblEmitrHeadDiffUnifCoeff.TabIndex = 5
        Me.lblEmitrHeadDiffUnifCoeff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(451, 28)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(233, 15)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "Uniformity coefficient, emitter head diff (-)"
        '
        'lblEmitrDischargeLwQurtDistUnif
        '
        Me.lblEmitrDischargeLwQurtDistUnif.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEmitrDischargeLwQurtDistUnif.ForeColor = System.Drawing.Color.Black
        Me.lblEmitrDischargeLwQurtDistUnif.Location = New System.Drawing.Point(271, 56)
        Me.lblEmitrDischargeLwQurtDistUnif.Name = "lblEmitrDischargeLwQurtDistUnif"
        Me.lblEmitrDischargeLwQurtDistUnif.Size = New System.Drawing.Size(121, 24)
        Me.lblEmitrDischargeLwQurtDistUnif.TabIndex = 3
        Me.lblEmitrDischargeLwQurtDistUnif.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(6, 57)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(226, 15)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Low-quart distr unif, emitter discharge (-)"
        '
        'lblEmitrDischargeUnifCoeff
        '
        Me.lblEmitrDischargeUnifCoeff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEmitrDischargeUnifCoeff.ForeColor = System.Drawing.Color.Black
        Me.lblEmitrDischargeUnifCoeff.Location = New System.Drawing.Point(271, 24)
        Me.lblEmitrDischargeUnifCoeff.Name = "lblEmitrDischargeUnifCoeff"
        Me.lblEmitrDischargeUnifCoeff.Size = New System.Drawing.Size(121, 24)
        Me.lblEmitrDischargeUnifCoeff.TabIndex = 1
        Me.lblEmitrDischargeUnifCoeff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(6, 28)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(237, 15)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Uniformity coefficient, emitter discharge (-)"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblMaxEmitterHeadDiff)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.lblAvEmitterHeadDiff)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.lblMinEmitterHeadDiff)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.lblMaxEmitterDischarge)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.lblAvEmitterDischarge)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.lblMinEmitterDischarge)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox4.Location = New System.Drawing.Point(29, 17)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(834, 118)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Emitter discharge and head differential variability indicator parameters :"
        '
        'lblMaxEmitterHeadDiff
        '
        Me.lblMaxEmitterHeadDiff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMaxEmitterHeadDiff.ForeColor = System.Drawing.Color.Black
        Me.lblMaxEmitterHeadDiff.Location = New System.Drawing.Point(706, 85)
        Me.lblMaxEmitterHeadDiff.Name = "lblMaxEmitterHeadDiff"
        Me.lblMaxEmitterHeadDiff.Size = New System.Drawing.Size(121, 26)
        Me.lblMaxEmitterHeadDiff.TabIndex = 11
        Me.lblMaxEmitterHeadDiff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(455, 91)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(216, 15)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "Emitter head differential, maximum (m)"
        '
        'lblAvEmitterHeadDiff
        '
        Me.lblAvEmitterHeadDiff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAvEmitterHeadDiff.ForeColor = System.Drawing.Color.Black
        Me.lblAvEmitterHeadDiff.Location = New System.Drawing.Point(706, 52)
        Me.lblAvEmitterHeadDiff.Name = "lblAvEmitterHeadDiff"
        Me.lblAvEmitterHeadDiff.Size = New System.Drawing.Size(121, 26)
        Me.lblAvEmitterHeadDiff.TabIndex = 9
        Me.lblAvEmitterHeadDiff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(455, 58)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(206, 15)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Emitter head differential, average  (m)"
        '
        'lblMinEmitterHeadDiff
        '
        Me.lblMinEmitterHeadDiff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMinEmitterHeadDiff.ForeColor = System.Drawing.Color.Black
        Me.lblMinEmitterHeadDiff.Location = New System.Drawing.Point(706, 19)
        Me.lblMinEmitterHeadDiff.Name = "lblMinEmitterHeadDiff"
        Me.lblMinEmitterHeadDiff.Size = New System.Drawing.Size(121, 26)
        Me.lblMinEmitterHeadDiff.TabIndex = 7
        Me.lblMinEmitterHeadDiff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(455, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(215, 15)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Emitter head differential, minimum (m)"
        '
        'lblMaxEmitterDischarge
        '
        Me.lblMaxEmitterDischarge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMaxEmitterDischarge.ForeColor = System.Drawing.Color.Black
        Me.lblMaxEmitterDischarge.Location = New System.Drawing.Point(271, 85)
        Me.lblMaxEmitterDischarge.Name = "lblMaxEmitterDischarge"
        Me.lblMaxEmitterDischarge.Size = New System.Drawing.Size(121, 24)
        Me.lblMaxEmitterDischarge.TabIndex = 5
        Me.lblMaxEmitterDischarge.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(6, 88)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(189, 15)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Emitter discharge, maximum (L/s) "
        '
        'lblAvEmitterDischarge
        '
        Me.lblAvEmitterDischarge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAvEmitterDischarge.ForeColor = System.Drawing.Color.Black
        Me.lblAvEmitterDischarge.Location = New System.Drawing.Point(271, 54)
        Me.lblAvEmitterDischarge.Name = "lblAvEmitterDischarge"
        Me.lblAvEmitterDischarge.Size = New System.Drawing.Size(121, 24)
        Me.lblAvEmitterDischarge.TabIndex = 3
        Me.lblAvEmitterDischarge.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(188, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Emitter discharge, minimum  (L/s)"
        '
        'lblMinEmitterDischarge
        '
        Me.lblMinEmitterDischarge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMinEmitterDischarge.ForeColor = System.Drawing.Color.Black
        Me.lblMinEmitterDischarge.Location = New System.Drawing.Point(271, 24)
        Me.lblMinEmitterDischarge.Name = "lblMinEmitterDischarge"
        Me.lblMinEmitterDischarge.Size = New System.Drawing.Size(121, 26)
        Me.lblMinEmitterDischarge.TabIndex = 1
        Me.lblMinEmitterDischarge.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(6, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(173, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Emitter discharge, average (L/s)"
        '
        'txtStatusBarOutputData
        '
        Me.txtStatusBarOutputData.BackColor = System.Drawing.SystemColors.Control
        Me.txtStatusBarOutputData.ForeColor = System.Drawing.SystemColors.InfoText
        Me.txtStatusBarOutputData.Location = New System.Drawing.Point(-2, 693)
        Me.txtStatusBarOutputData.Multiline = True
        Me.txtStatusBarOutputData.Name = "txtStatusBarOutputData"
        Me.txtStatusBarOutputData.ReadOnly = True
        Me.txtStatusBarOutputData.Size = New System.Drawing.Size(897, 24)
        Me.txtStatusBarOutputData.TabIndex = 7
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lblErrInletHMeter)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.lblErrInletH_Percent)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.lblNumPassivePrv)
        Me.GroupBox5.Controls.Add(Me.lblNumPassivePrvs)
        Me.GroupBox5.Controls.Add(Me.lblNumActivePrv)
        Me.GroupBox5.Controls.Add(Me.lblNumActivePrvs)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox5.Location = New System.Drawing.Point(22, 535)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(834, 83)
        Me.GroupBox5.TabIndex = 6
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Additional output :"
        '
        'lblErrInletHMeter
        '
        Me.lblErrInletHMeter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblErrInletHMeter.ForeColor = System.Drawing.Color.Black
        Me.lblErrInletHMeter.Location = New System.Drawing.Point(706, 50)
        Me.lblErrInletHMeter.Name = "lblErrInletHMeter"
        Me.lblErrInletHMeter.Size = New System.Drawing.Size(121, 24)
        Me.lblErrInletHMeter.TabIndex = 7
        Me.lblErrInletHMeter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(451, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(166, 15)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Error, inlet head estimate (m)  "
        '
        'lblErrInletH_Percent
        '
        Me.lblErrInletH_Percent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblErrInletH_Percent.ForeColor = System.Drawing.Color.Black
        Me.lblErrInletH_Percent.Location = New System.Drawing.Point(706, 19)
        Me.lblErrInletH_Percent.Name = "lblErrInletH_Percent"
        Me.lblErrInletH_Percent.Size = New System.Drawing.Size(121, 24)
        Me.lblErrInletH_Percent.TabIndex = 5
        Me.lblErrInletH_Percent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(451, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(159, 15)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Error, inlet head estimate (%)"
        '
        'lblNumPassivePrv
        '
        Me.lblNumPassivePrv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNumPassivePrv.ForeColor = System.Drawing.Color.Black
        Me.lblNumPassivePrv.Location = New System.Drawing.Point(271, 50)
        Me.lblNumPassivePrv.Name = "lblNumPassivePrv"
        Me.lblNumPassivePrv.Size = New System.Drawing.Size(121, 24)
        Me.lblNumPassivePrv.TabIndex = 3
        Me.lblNumPassivePrv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumPassivePrvs
        '
        Me.lblNumPassivePrvs.AutoSize = True
        Me.lblNumPassivePrvs.ForeColor = System.Drawing.Color.Black
        Me.lblNumPassivePrvs.Location = New System.Drawing.Point(6, 55)
        Me.lblNumPassivePrvs.Name = "lblNumPassivePrvs"
        Me.lblNumPassivePrvs.Size = New System.Drawing.Size(150, 15)
        Me.lblNumPassivePrvs.TabIndex = 2
        Me.lblNumPassivePrvs.Text = "Number of passive Prvs (-) "
        '
        'lblNumActivePrv
        '
        Me.lblNumActivePrv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNumActivePrv.ForeColor = System.Drawing.Color.Black
        Me.lblNumActivePrv.Location = New System.Drawing.Point(271, 19)
        Me.lblNumActivePrv.Name = "lblNumActivePrv"
        Me.lblNumActivePrv.Size = New System.Drawing.Size(121, 24)
        Me.lblNumActivePrv.TabIndex = 1
        Me.lblNumActivePrv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumActivePrvs
        '
        Me.lblNumActivePrvs.AutoSize = True
        Me.lblNumActivePrvs.ForeColor = System.Drawing.Color.Black
        Me.lblNumActivePrvs.Location = New System.Drawing.Point(6, 24)
        Me.lblNumActivePrvs.Name = "lblNumActivePrvs"
        Me.lblNumActivePrvs.Size = New System.Drawing.Size(140, 15)
        Me.lblNumActivePrvs.TabIndex = 0
        Me.lblNumActivePrvs.Text = "Number of active Prvs (-)"
        '
        'btnOutputCharts_Output
        '
        Me.btnOutputCharts_Output.Location = New System.Drawing.Point(543, 641)
        Me.btnOutputCharts_Output.Name = "btnOutputCharts_Output"
        Me.btnOutputCharts_Output.Size = New System.Drawing.Size(147, 32)
        Me.btnOutputCharts_Output.TabIndex = 5
        Me.btnOutputCharts_Output.Text = "&Charts"
        Me.btnOutputCharts_Output.UseVisualStyleBackColor = True
        '
        'btnInputData_Output
        '
        Me.btnInputData_Output.Location = New System.Drawing.Point(362, 641)
        Me.btnInputData_Output.Name = "btnInputData_Output"
        Me.btnInputData_Output.Size = New System.Drawing.Size(147, 32)
        Me.btnInputData_Output.TabIndex = 4
        Me.btnInputData_Output.Text = "&Input"
        Me.btnInputData_Output.UseVisualStyleBackColor = True
        '
        'btnSystemsProjects_Output
        '
        Me.btnSystemsProjects_Output.Location = New System.Drawing.Point(182, 641)
        Me.btnSystemsProjects_Output.Name = "btnSystemsProjects_Output"
        Me.btnSystemsProjects_Output.Size = New System.Drawing.Size(147, 32)
        Me.btnSystemsProjects_Output.TabIndex = 3
        Me.btnSystemsProjects_Output.Text = "Systems-&Projects "
        Me.btnSystemsProjects_Output.UseVisualStyleBackColor = True
        '
        'dgvOutputDataTable
        '
        Me.dgvOutputDataTable.AllowUserToAddRows = False
        Me.dgvOutputDataTable.AllowUserToDeleteRows = False
        Me.dgvOutputDataTable.AllowUserToResizeColumns = False
        Me.dgvOutputDataTable.AllowUserToResizeRows = False
        Me.dgvOutputDataTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOutputDataTable.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column25, Me.Column26, Me.Column27, Me.Column28, Me.Column29, Me.Column30, Me.Column31, Me.Column32, Me.Column33, Me.Column43, Me.Column34, Me.Column35, Me.Column36, Me.Column37, Me.Column38, Me.Column39, Me.Column40, Me.Column41, Me.Column44, Me.Column42})
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvOutputDataTable.DefaultCellStyle = DataGridViewCellStyle30
        Me.dgvOutputDataTable.Location = New System.Drawing.Point(29, 284)
        Me.dgvOutputDataTable.Name = "dgvOutputDataTable"
        Me.dgvOutputDataTable.ReadOnly = True
        Me.dgvOutputDataTable.Size = New System.Drawing.Size(834, 228)
        Me.dgvOutputDataTable.TabIndex = 2
        '
        'Column25
        '
        Me.Column25.HeaderText = "    Node Index,         UpStr (-)                    (1)"
        Me.Column25.Name = "Column25"
        Me.Column25.ReadOnly = True
        Me.Column25.ToolTipText = "Nodal index, upstream-end of the corresponding link"
        '
        'Column26
        '
        Me.Column26.HeaderText = "    Node Index,         DnStr (-)                    (2)"
        Me.Column26.Name = "Column26"
        Me.Column26.ReadOnly = True
        Me.Column26.ToolTipText = "Nodal index, dowstream-end of the corresponding link"
        '
        'Column27
        '
        Me.Column27.HeaderText = "   Link Index (-)                (3)"
        Me.Column27.Name = "Column27"
        Me.Column27.ReadOnly = True
        Me.Column27.ToolTipText = "Link index"
        '
        'Column28
        '
        Me.Column28.HeaderText = "    Nodal Dist,          UpStr (m)                    (4)"
        Me.Column28.Name = "Column28"
        Me.Column28.ReadOnly = True
        Me.Column28.ToolTipText = "Nodal distance from the lateral inlet (in meter), upstream-end  of the correspo" &
    "nding link"
        '
        'Column29
        '
        Me.Column29.HeaderText = "    Nodal Dist,          DnStr (m)                    (5)"
        Me.Column29.Name = "Column29"
        Me.Column29.ReadOnly = True
        Me.Column29.ToolTipText = "Nodal distance from the lateral inlet (in meter), downstream-end of the corresp" &
    "onding link "
        '
        'Column30
        '
        Me.Column30.HeaderText = "     Nodal Elv,            UpStr (-)                    (6)"
        Me.Column30.Name = "Column30"
        Me.Column30.ReadOnly = True
        Me.Column30.ToolTipText = "Nodal elevation (in meter), upstream-end of the corresponding link"
        '
        'Column31
        '
        Me.Column31.HeaderText = "     Nodal Elv,            DnStr (m)                    (7)"
        Me.Column31.Name = "Column31"
        Me.Column31.ReadOnly = True
        Me.Column31.ToolTipText = "Nodal elevation (in meter), downstream-end of the corresponding link "
        '
        'Column32
        '
        Me.Column32.HeaderText = "     Discharge,         Lat Seg (L/s)                 (8)"
        Me.Column32.Name = "Column32"
        Me.Column32.ReadOnly = True
        Me.Column32.ToolTipText = "Discharge in a lateral segment in liters per second "
        '
        'Column33
        '
        Me.Column33.HeaderText = "     Discharge,         Emitter (L/s)                 (9)"
        Me.Column33.Name = "Column33"
        Me.Column33.ReadOnly = True
        Me.Column33.ToolTipText = "Emitter discharge in liter per second"
        '
        'Column43
        '
        Me.Column43.HeaderText = "     Head Diff,            Emitr (m)                  (10)"
        Me.Column43.Name = "Column43"
        Me.Column43.ReadOnly = True
        Me.Column43.ToolTipText = "Head differential across emitter in meter"
        '
        'Column34
        '
        Me.Column34.HeaderText = "    Pressure,              UpStr (m)                  (11)"
        Me.Column34.Name = "Column34"
        Me.Column34.ReadOnly = True
        Me.Column34.ToolTipText = "Nodal pressure head in meter, upstream-end of a lateral segment "
        '
        'Column35
        '
        Me.Column35.HeaderText = "     Pressure,              DnStr (m)                  (12)"
        Me.Column35.Name = "Column35"
        Me.Column35.ReadOnly = True
        Me.Column35.ToolTipText = "Nodal pressure head in meter, downstream-end of a lateral segment"
        '
        'Column36
        '
        Me.Column36.HeaderText = "     Velocity                Head (m)                  (13)"
        Me.Column36.Name = "Column36"
        Me.Column36.ReadOnly = True
        Me.Column36.ToolTipText = "Velocity head in meter, in a lateral segment"
        '
        'Column37
        '
        Me.Column37.HeaderText = "          FHL,               Lat Seg (m)                  (14)"
        Me.Column37.Name = "Column37"
        Me.Column37.ReadOnly = True
        Me.Column37.ToolTipText = "Friction head loss in a lateral segment, in meter "
        '
        'Column38
        '
        Me.Column38.HeaderText = "         LHL,                  Lat Seg (m)                (15)"
        Me.Column38.Name = "Column38"
        Me.Column38.ReadOnly = True
        Me.Column38.ToolTipText = "Local head loss in a lateral segment, in meter"
        '
        'Column39
        '
        Me.Column39.HeaderText = "Hydr head, UpStr (m)                  (16)"
        Me.Column39.Name = "Column39"
        Me.Column39.ReadOnly = True
        Me.Column39.ToolTipText = "Hydraulic head in meter, upstream-end of a lateral segment "
        '
        'Column40
        '
        Me.Column40.HeaderText = "Hydr Head, DnStr (m)                  (17)"
        Me.Column40.Name = "Column40"
        Me.Column40.ReadOnly = True
        Me.Column40.ToolTipText = "Hydraulic head in meter, downstream-end of a lateral segment"
        '
        'Column41
        '
        Me.Column41.HeaderText = "Total Head, UpStr (m)                  (18)"
        Me.Column41.Name = "Column41"
        Me.Column41.ReadOnly = True
        Me.Column41.ToolTipText = "Total head in meter, upstream-end of a lateral segment"
        '
        'Column44
        '
        Me.Column44.HeaderText = "Total Head, DnStr (m)                  (19)"
        Me.Column44.Name = "Column44"
        Me.Column44.ReadOnly = True
        Me.Column44.ToolTipText = "Total head in meter, downstream-end of a lateral segment "
        '
        'Column42
        '
        Me.Column42.HeaderText = "     Prv Opr,               Mode (-)                 (20)"
        Me.Column42.Name = "Column42"
        Me.Column42.ReadOnly = True
        Me.Column42.ToolTipText = "Pressure reducing valve (Prv) operting mode "
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Blue
        Me.Label23.Location = New System.Drawing.Point(26, 266)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(102, 15)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "Ouput data table :"
        '
        'tabOutputChartsPage
        '
        Me.tabOutputChartsPage.BackColor = System.Drawing.SystemColors.Control
        Me.tabOutputChartsPage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabOutputChartsPage.Controls.Add(Me.txtStatusBarOutputCharts)
        Me.tabOutputChartsPage.Controls.Add(Me.chartVelHead)
        Me.tabOutputChartsPage.Controls.Add(Me.chartLhlCum)
        Me.tabOutputChartsPage.Controls.Add(Me.chartLhlPipeSeg)
        Me.tabOutputChartsPage.Controls.Add(Me.chartFrictionFactor)
        Me.tabOutputChartsPage.Controls.Add(Me.chartFhlCum)
        Me.tabOutputChartsPage.Controls.Add(Me.btnSave_Chart)
        Me.tabOutputChartsPage.Controls.Add(Me.btnNext)
        Me.tabOutputChartsPage.Controls.Add(Me.btnPrevious)
        Me.tabOutputChartsPage.Controls.Add(Me.btnOutputData_Chart)
        Me.tabOutputChartsPage.Controls.Add(Me.chartFhlPipeSeg)
        Me.tabOutputChartsPage.Controls.Add(Me.chartLatDischarge)
        Me.tabOutputChartsPage.Controls.Add(Me.chartSprDischarge)
        Me.tabOutputChartsPage.Controls.Add(Me.chartSprPrvInletSetPres)
        Me.tabOutputChartsPage.Controls.Add(Me.chartLatPressure)
        Me.tabOutputChartsPage.Controls.Add(Me.chartEglHglElv)
        Me.tabOutputChartsPage.Location = New System.Drawing.Point(4, 24)
        Me.tabOutputChartsPage.Name = "tabOutputChartsPage"
        Me.tabOutputChartsPage.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOutputChartsPage.Size = New System.Drawing.Size(897, 719)
        Me.tabOutputChartsPage.TabIndex = 3
        Me.tabOutputChartsPage.Text = "Charts"
        '
        'txtStatusBarOutputCharts
        '
        Me.txtStatusBarOutputCharts.BackColor = System.Drawing.SystemColors.Control
        Me.txtStatusBarOutputCharts.ForeColor = System.Drawing.SystemColors.InfoText
        Me.txtStatusBarOutputCharts.Location = New System.Drawing.Point(-2, 693)
        Me.txtStatusBarOutputCharts.Multiline = True
        Me.txtStatusBarOutputCharts.Name = "txtStatusBarOutputCharts"
        Me.txtStatusBarOutputCharts.ReadOnly = True
        Me.txtStatusBarOutputCharts.Size = New System.Drawing.Size(897, 24)
        Me.txtStatusBarOutputCharts.TabIndex = 15
        '
        'chartVelHead
        '
        Me.chartVelHead.BorderlineColor = System.Drawing.Color.Black
        Me.chartVelHead.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chartVelHead.BorderlineWidth = 2
        Me.chartVelHead.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea7.AxisX.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea7.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea7.AxisX.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea7.AxisX.MinorTickMark.Enabled = True
        ChartArea7.AxisX.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea7.AxisX.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea7.AxisY.IsLabelAutoFit = False
        ChartArea7.AxisY.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea7.AxisY.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea7.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea7.AxisY.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea7.AxisY.MinorTickMark.Enabled = True
        ChartArea7.AxisY.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea7.AxisY.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea7.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea7.Name = "ChartArea1"
        Me.chartVelHead.ChartAreas.Add(ChartArea7)
        Legend7.Enabled = False
        Legend7.Name = "Legend1"
        Me.chartVelHead.Legends.Add(Legend7)
        Me.chartVelHead.Location = New System.Drawing.Point(5, 20)
        Me.chartVelHead.Name = "chartVelHead"
        Series7.ChartArea = "ChartArea1"
        Series7.Legend = "Legend1"
        Series7.Name = "Velocity head"
        Me.chartVelHead.Series.Add(Series7)
        Me.chartVelHead.Size = New System.Drawing.Size(889, 588)
        Me.chartVelHead.TabIndex = 14
        Me.chartVelHead.Text = "Velocity head"
        '
        'chartLhlCum
        '
        Me.chartLhlCum.BorderlineColor = System.Drawing.Color.Black
        Me.chartLhlCum.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chartLhlCum.BorderlineWidth = 2
        Me.chartLhlCum.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea1.AxisX.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea1.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea1.AxisX.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea1.AxisX.MinorTickMark.Enabled = True
        ChartArea1.AxisX.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea1.AxisY.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea1.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea1.AxisY.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea1.AxisY.MinorTickMark.Enabled = True
        ChartArea1.AxisY.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea1.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea1.Name = "ChartArea1"
        Me.chartLhlCum.ChartAreas.Add(ChartArea1)
        Legend1.Enabled = False
        Legend1.Name = "Legend1"
        Me.chartLhlCum.Legends.Add(Legend1)
        Me.chartLhlCum.Location = New System.Drawing.Point(5, 20)
        Me.chartLhlCum.Name = "chartLhlCum"
        Series1.ChartArea = "ChartArea1"
        Series1.Legend = "Legend1"
        Series1.Name = "Local head loss, cumulative"
        Me.chartLhlCum.Series.Add(Series1)
        Me.chartLhlCum.Size = New System.Drawing.Size(885, 588)
        Me.chartLhlCum.TabIndex = 13
        Me.chartLhlCum.Text = "Local head loss, cumulative"
        '
        'chartLhlPipeSeg
        '
        Me.chartLhlPipeSeg.BorderlineColor = System.Drawing.Color.Black
        Me.chartLhlPipeSeg.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chartLhlPipeSeg.BorderlineWidth = 2
        Me.chartLhlPipeSeg.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea2.AxisX.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea2.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea2.AxisX.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea2.AxisX.MinorTickMark.Enabled = True
        ChartArea2.AxisX.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea2.AxisY.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea2.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea2.AxisY.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea2.AxisY.MinorTickMark.Enabled = True
        ChartArea2.AxisY.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea2.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea2.Name = "ChartArea1"
        Me.chartLhlPipeSeg.ChartAreas.Add(ChartArea2)
        Legend2.Enabled = False
        Legend2.Name = "Legend1"
        Me.chartLhlPipeSeg.Legends.Add(Legend2)
        Me.chartLhlPipeSeg.Location = New System.Drawing.Point(4, 22)
        Me.chartLhlPipeSeg.Name = "chartLhlPipeSeg"
        Series2.ChartArea = "ChartArea1"
        Series2.Legend = "Legend1"
        Series2.Name = "Local head loss, nodal"
        Me.chartLhlPipeSeg.Series.Add(Series2)
        Me.chartLhlPipeSeg.Size = New System.Drawing.Size(886, 586)
        Me.chartLhlPipeSeg.TabIndex = 12
        Me.chartLhlPipeSeg.Text = "Local head loss, lateral pipe segment"
        '
        'chartFrictionFactor
        '
        Me.chartFrictionFactor.BorderlineColor = System.Drawing.Color.Black
        Me.chartFrictionFactor.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chartFrictionFactor.BorderlineWidth = 2
        Me.chartFrictionFactor.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea3.AxisX.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea3.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea3.AxisX.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea3.AxisX.MinorTickMark.Enabled = True
        ChartArea3.AxisX.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea3.AxisY.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea3.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea3.AxisY.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea3.AxisY.MinorTickMark.Enabled = True
        ChartArea3.AxisY.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea3.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea3.Name = "ChartArea1"
        Me.chartFrictionFactor.ChartAreas.Add(ChartArea3)
        Legend3.Enabled = False
        Legend3.Name = "Legend1"
        Me.chartFrictionFactor.Legends.Add(Legend3)
        Me.chartFrictionFactor.Location = New System.Drawing.Point(6, 22)
        Me.chartFrictionFactor.Name = "chartFrictionFactor"
        Series3.ChartArea = "ChartArea1"
        Series3.Legend = "Legend1"
        Series3.Name = "Friction fcator"
        Me.chartFrictionFactor.Series.Add(Series3)
        Me.chartFrictionFactor.Size = New System.Drawing.Size(891, 588)
        Me.chartFrictionFactor.TabIndex = 11
        Me.chartFrictionFactor.Text = "Friction Factor"
        '
        'chartFhlCum
        '
        Me.chartFhlCum.BorderlineColor = System.Drawing.Color.Black
        Me.chartFhlCum.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chartFhlCum.BorderlineWidth = 2
        Me.chartFhlCum.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea4.AxisX.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea4.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea4.AxisX.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea4.AxisX.MinorTickMark.Enabled = True
        ChartArea4.AxisX.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea4.AxisY.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea4.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea4.AxisY.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea4.AxisY.MinorTickMark.Enabled = True
        ChartArea4.AxisY.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea4.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea4.Name = "ChartArea1"
        Me.chartFhlCum.ChartAreas.Add(ChartArea4)
        Legend4.Enabled = False
        Legend4.Name = "Legend1"
        Legend4.Position.Auto = False
        Legend4.Position.Height = 7.0!
        Legend4.Position.Width = 25.0!
        Legend4.Position.X = 68.0!
        Legend4.Position.Y = 8.0!
        Me.chartFhlCum.Legends.Add(Legend4)
        Me.chartFhlCum.Location = New System.Drawing.Point(4, 22)
        Me.chartFhlCum.Name = "chartFhlCum"
        Series4.ChartArea = "ChartArea1"
        Series4.Legend = "Legend1"
        Series4.Name = "FHL-Cumulative"
        Me.chartFhlCum.Series.Add(Series4)
        Me.chartFhlCum.Size = New System.Drawing.Size(886, 586)
        Me.chartFhlCum.TabIndex = 10
        Me.chartFhlCum.Text = "FHL-Cumulative"
        '
        'btnSave_Chart
        '
        Me.btnSave_Chart.Location = New System.Drawing.Point(581, 632)
        Me.btnSave_Chart.Name = "btnSave_Chart"
        Me.btnSave_Chart.Size = New System.Drawing.Size(103, 32)
        Me.btnSave_Chart.TabIndex = 9
        Me.btnSave_Chart.Text = "&Save"
        Me.btnSave_Chart.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(455, 632)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(103, 32)
        Me.btnNext.TabIndex = 8
        Me.btnNext.Text = "&Next"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnPrevious
        '
        Me.btnPrevious.Location = New System.Drawing.Point(329, 632)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(103, 32)
        Me.btnPrevious.TabIndex = 7
        Me.btnPrevious.Text = "&Previous"
        Me.btnPrevious.UseVisualStyleBackColor = True
        '
        'btnOutputData_Chart
        '
        Me.btnOutputData_Chart.Location = New System.Drawing.Point(204, 632)
        Me.btnOutputData_Chart.Name = "btnOutputData_Chart"
        Me.btnOutputData_Chart.Size = New System.Drawing.Size(103, 32)
        Me.btnOutputData_Chart.TabIndex = 6
        Me.btnOutputData_Chart.Text = "&Output"
        Me.btnOutputData_Chart.UseVisualStyleBackColor = True
        '
        'chartFhlPipeSeg
        '
        Me.chartFhlPipeSeg.BorderlineColor = System.Drawing.Color.Black
        Me.chartFhlPipeSeg.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chartFhlPipeSeg.BorderlineWidth = 2
        Me.chartFhlPipeSeg.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea5.AxisX.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea5.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea5.AxisX.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea5.AxisX.MinorTickMark.Enabled = True
        ChartArea5.AxisX.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea5.AxisY.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea5.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea5.AxisY.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea5.AxisY.MinorTickMark.Enabled = True
        ChartArea5.AxisY.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea5.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea5.Name = "ChartArea1"
        Me.chartFhlPipeSeg.ChartAreas.Add(ChartArea5)
        Legend5.Enabled = False
        Legend5.Name = "Legend1"
        Legend5.Position.Auto = False
        Legend5.Position.Height = 7.0!
        Legend5.Position.Width = 25.0!
        Legend5.Position.X = 68.0!
        Legend5.Position.Y = 8.0!
        Me.chartFhlPipeSeg.Legends.Add(Legend5)
        Me.chartFhlPipeSeg.Location = New System.Drawing.Point(4, 22)
        Me.chartFhlPipeSeg.Name = "chartFhlPipeSeg"
        Series5.ChartArea = "ChartArea1"
        Series5.Legend = "Legend1"
        Series5.Name = "FHL-Pipe Seg "
        Me.chartFhlPipeSeg.Series.Add(Series5)
        Me.chartFhlPipeSeg.Size = New System.Drawing.Size(886, 586)
        Me.chartFhlPipeSeg.TabIndex = 5
        Me.chartFhlPipeSeg.Text = "FHL-Pipe Seg "
        '
        'chartLatDischarge
        '
        Me.chartLatDischarge.BorderlineColor = System.Drawing.Color.Black
        Me.chartLatDischarge.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chartLatDischarge.BorderlineWidth = 2
        Me.chartLatDischarge.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea6.AxisX.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea6.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea6.AxisX.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea6.AxisX.MinorTickMark.Enabled = True
        ChartArea6.AxisX.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea6.AxisY.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea6.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea6.AxisY.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea6.AxisY.MinorTickMark.Enabled = True
        ChartArea6.AxisY.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea6.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea6.Name = "ChartArea1"
        Me.chartLatDischarge.ChartAreas.Add(ChartArea6)
        Legend6.Enabled = False
        Legend6.Name = "Legend1"
        Me.chartLatDischarge.Legends.Add(Legend6)
        Me.chartLatDischarge.Location = New System.Drawing.Point(4, 20)
        Me.chartLatDischarge.Name = "chartLatDischarge"
        Series6.ChartArea = "ChartArea1"
        Series6.Legend = "Legend1"
        Series6.Name = "Lateral Discharge"
        Me.chartLatDischarge.Series.Add(Series6)
        Me.chartLatDischarge.Size = New System.Drawing.Size(883, 588)
        Me.chartLatDischarge.TabIndex = 4
        Me.chartLatDischarge.Text = "Lateral Discharge"
        '
        'chartSprDischarge
        '
        Me.chartSprDischarge.BorderlineColor = System.Drawing.Color.Black
        Me.chartSprDischarge.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chartSprDischarge.BorderlineWidth = 2
        Me.chartSprDischarge.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea8.AxisX.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea8.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea8.AxisX.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea8.AxisX.MinorTickMark.Enabled = True
        ChartArea8.AxisX.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea8.AxisY.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea8.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea8.AxisY.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea8.AxisY.MinorTickMark.Enabled = True
        ChartArea8.AxisY.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea8.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea8.Name = "ChartArea1"
        Me.chartSprDischarge.ChartAreas.Add(ChartArea8)
        Legend8.Enabled = False
        Legend8.Name = "Legend1"
        Legend8.Position.Auto = False
        Legend8.Position.Height = 7.0!
        Legend8.Position.Width = 20.0!
        Legend8.Position.X = 73.0!
        Legend8.Position.Y = 8.0!
        Me.chartSprDischarge.Legends.Add(Legend8)
        Me.chartSprDischarge.Location = New System.Drawing.Point(4, 20)
        Me.chartSprDischarge.Name = "chartSprDischarge"
        Series11.ChartArea = "ChartArea1"
        Series11.Legend = "Legend1"
        Series11.Name = "Sprinkler discharge"
        Me.chartSprDischarge.Series.Add(Series11)
        Me.chartSprDischarge.Size = New System.Drawing.Size(883, 588)
        Me.chartSprDischarge.TabIndex = 3
        Me.chartSprDischarge.Text = " SprinklerDischarge"
        '
        'chartSprPrvInletSetPres
        '
        Me.chartSprPrvInletSetPres.BorderlineColor = System.Drawing.Color.Black
        Me.chartSprPrvInletSetPres.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chartSprPrvInletSetPres.BorderlineWidth = 2
        Me.chartSprPrvInletSetPres.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea9.AxisX.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea9.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea9.AxisX.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea9.AxisX.MinorTickMark.Enabled = True
        ChartArea9.AxisX.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea9.AxisY.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea9.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea9.AxisY.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea9.AxisY.MinorTickMark.Enabled = True
        ChartArea9.AxisY.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea9.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea9.Name = "ChartArea1"
        Me.chartSprPrvInletSetPres.ChartAreas.Add(ChartArea9)
        Legend9.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Column
        Legend9.Name = "Legend1"
        Legend9.Position.Auto = False
        Legend9.Position.Height = 12.0!
        Legend9.Position.Width = 20.0!
        Legend9.Position.X = 75.0!
        Legend9.Position.Y = 11.0!
        Me.chartSprPrvInletSetPres.Legends.Add(Legend9)
        Me.chartSprPrvInletSetPres.Location = New System.Drawing.Point(6, 20)
        Me.chartSprPrvInletSetPres.Name = "chartSprPrvInletSetPres"
        Series12.ChartArea = "ChartArea1"
        Series12.Legend = "Legend1"
        Series12.Name = "Spr h"
        Series13.ChartArea = "ChartArea1"
        Series13.Legend = "Legend1"
        Series13.Name = "Prv hi"
        Series14.ChartArea = "ChartArea1"
        Series14.Legend = "Legend1"
        Series14.Name = "Prv hs"
        Me.chartSprPrvInletSetPres.Series.Add(Series12)
        Me.chartSprPrvInletSetPres.Series.Add(Series13)
        Me.chartSprPrvInletSetPres.Series.Add(Series14)
        Me.chartSprPrvInletSetPres.Size = New System.Drawing.Size(883, 588)
        Me.chartSprPrvInletSetPres.TabIndex = 2
        Me.chartSprPrvInletSetPres.Text = "Emitter head diff. and Prv-inlet and -set pressures"
        '
        'chartLatPressure
        '
        Me.chartLatPressure.BorderlineColor = System.Drawing.Color.Black
        Me.chartLatPressure.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chartLatPressure.BorderlineWidth = 2
        Me.chartLatPressure.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea10.AxisX.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea10.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea10.AxisX.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea10.AxisX.MinorTickMark.Enabled = True
        ChartArea10.AxisX.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea10.AxisY.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea10.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea10.AxisY.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea10.AxisY.MinorTickMark.Enabled = True
        ChartArea10.AxisY.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea10.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea10.Name = "ChartArea1"
        Me.chartLatPressure.ChartAreas.Add(ChartArea10)
        Legend10.Enabled = False
        Legend10.Name = "Legend1"
        Me.chartLatPressure.Legends.Add(Legend10)
        Me.chartLatPressure.Location = New System.Drawing.Point(6, 20)
        Me.chartLatPressure.Name = "chartLatPressure"
        Series15.ChartArea = "ChartArea1"
        Series15.Legend = "Legend1"
        Series15.Name = "Lateral pressure"
        Me.chartLatPressure.Series.Add(Series15)
        Me.chartLatPressure.Size = New System.Drawing.Size(883, 588)
        Me.chartLatPressure.TabIndex = 1
        Me.chartLatPressure.Text = "Lateral Pressure"
        '
        'chartEglHglElv
        '
        Me.chartEglHglElv.BorderlineColor = System.Drawing.Color.Black
        Me.chartEglHglElv.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chartEglHglElv.BorderlineWidth = 2
        Me.chartEglHglElv.BorderSkin.BackColor = System.Drawing.Color.Black
        Me.chartEglHglElv.BorderSkin.BorderWidth = 2
        Me.chartEglHglElv.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea11.AxisX.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea11.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea11.AxisX.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea11.AxisX.MinorTickMark.Enabled = True
        ChartArea11.AxisX.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea11.AxisY.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea11.AxisY.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea11.AxisY.MinorTickMark.Enabled = True
        ChartArea11.AxisY.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea11.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea11.Name = "ChartArea1"
        Me.chartEglHglElv.ChartAreas.Add(ChartArea11)
        Legend11.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Column
        Legend11.Name = "Legend1"
        Legend11.Position.Auto = False
        Legend11.Position.Height = 12.0!
        Legend11.Position.Width = 12.0!
        Legend11.Position.X = 80.0!
        Legend11.Position.Y = 12.0!
        Me.chartEglHglElv.Legends.Add(Legend11)
        Me.chartEglHglElv.Location = New System.Drawing.Point(6, 20)
        Me.chartEglHglElv.Name = "chartEglHglElv"
        Series8.ChartArea = "ChartArea1"
        Series8.Legend = "Legend1"
        Series8.Name = "ELV"
        Series9.ChartArea = "ChartArea1"
        Series9.Legend = "Legend1"
        Series9.Name = "HGL"
        Series10.BorderColor = System.Drawing.Color.Black
        Series10.ChartArea = "ChartArea1"
        Series10.Legend = "Legend1"
        Series10.Name = "EGL"
        Me.chartEglHglElv.Series.Add(Series8)
        Me.chartEglHglElv.Series.Add(Series9)
        Me.chartEglHglElv.Series.Add(Series10)
        Me.chartEglHglElv.Size = New System.Drawing.Size(883, 588)
        Me.chartEglHglElv.TabIndex = 0
        Me.chartEglHglElv.Text = "ELV, HGL, and EGL"
        Me.chartEglHglElv.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(903, 750)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DorvaVel"
        Me.TabControl1.ResumeLayout(False)
        Me.tabSystemsProjectsPage.ResumeLayout(False)
        Me.tabSystemsProjectsPage.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tabInputPage.ResumeLayout(False)
        Me.tabInputPage.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.dgvInputDataTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.tabOutputPage.ResumeLayout(False)
        Me.tabOutputPage.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.dgvOutputDataTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabOutputChartsPage.ResumeLayout(False)
        Me.tabOutputChartsPage.PerformLayout()
        CType(Me.chartVelHead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartLhlCum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartLhlPipeSeg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartFrictionFactor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartFhlCum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartFhlPipeSeg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartLatDischarge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartSprDischarge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartSprPrvInletSetPres, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartLatPressure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartEglHglElv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
