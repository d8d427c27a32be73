Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblEmtrAgrClr As Label
    Friend WithEvents txtAvDrptubLength As TextBox
    Friend WithEvents lblDrpLeng As Label
    Friend WithEvents txtSuppTowrHeight As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents txtSpanAlt As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents txtSpanLength As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents txtLateralLength As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents Chapter1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Chapter2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Chapter3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Chapter4ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Chapter5ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Chapter6ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LiteratureToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LinearmoveHydrIToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LinearmoveHydraulIIToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LinearmoveHydraulIIIToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LinearmovePresProfileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CenterPivotMangementToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DesignOperationSprinklerSToolStripMenuItem As ToolStripMenuItem
End Class
