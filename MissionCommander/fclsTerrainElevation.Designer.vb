Namespace MissionCommander
Partial Class fclsTerrainElevation
    Inherits System.Windows.Forms.Form

    Friend WithEvents grpFlatteningData As System.Windows.Forms.GroupBox
    Friend WithEvents dgvFlattening As System.Windows.Forms.DataGridView
    Friend WithEvents picTerrainElevation As System.Windows.Forms.PictureBox
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents numY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numX As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtElevation As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblElevation As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblCampId As System.Windows.Forms.Label
    Friend WithEvents lblMouseY As System.Windows.Forms.Label
    Friend WithEvents lblMouseX As System.Windows.Forms.Label
    Friend WithEvents lblLocY As System.Windows.Forms.Label
    Friend WithEvents lblLocX As System.Windows.Forms.Label
    Friend WithEvents rbn3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbn7 As System.Windows.Forms.RadioButton
    Friend WithEvents rbn5 As System.Windows.Forms.RadioButton
    Friend WithEvents grpSelectedArea As System.Windows.Forms.GroupBox
    Friend WithEvents grpView As System.Windows.Forms.GroupBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnAirbaseList As System.Windows.Forms.Button
    Friend WithEvents lblLocElv As System.Windows.Forms.Label
    Friend WithEvents btnDelSelLoc As System.Windows.Forms.Button
    Friend WithEvents chbElvColors As System.Windows.Forms.CheckBox
    Friend WithEvents grpColors As System.Windows.Forms.GroupBox
    Friend WithEvents rbn50Feet As System.Windows.Forms.RadioButton
    Friend WithEvents rbn10Feet As System.Windows.Forms.RadioButton
    Friend WithEvents rbn20Feet As System.Windows.Forms.RadioButton
    Friend WithEvents rbn9 As System.Windows.Forms.RadioButton
    Friend WithEvents rbn100Feet As System.Windows.Forms.RadioButton
    Friend WithEvents chbHideFlatArea As System.Windows.Forms.CheckBox
    Friend WithEvents btnMoveDown As System.Windows.Forms.Button
    Friend WithEvents btnMoveUp As System.Windows.Forms.Button
    Friend WithEvents grpSoftEdge As System.Windows.Forms.GroupBox
    Friend WithEvents rbnSoft3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnSoft2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnNormal As System.Windows.Forms.RadioButton
    Friend WithEvents rbnSoft1 As System.Windows.Forms.RadioButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents OpenFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuProcess As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuClearAllArea As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
