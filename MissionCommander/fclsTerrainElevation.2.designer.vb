Namespace MissionCommander
Partial Class fclsTerrainElevation
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblWaterElv As System.Windows.Forms.Label
    Friend WithEvents lblWaterLocY As System.Windows.Forms.Label
    Friend WithEvents lblWaterLocX As System.Windows.Forms.Label
    Friend WithEvents chbShowWater As System.Windows.Forms.CheckBox
    Friend WithEvents chbShowForest As System.Windows.Forms.CheckBox
    Friend WithEvents mnuProcessSelected As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rbnTerrainMode As System.Windows.Forms.RadioButton
    Friend WithEvents rbnWaterMode As System.Windows.Forms.RadioButton
    Friend WithEvents rbnTreeMode As System.Windows.Forms.RadioButton
    Friend WithEvents lblTreeVal As System.Windows.Forms.Label
    Friend WithEvents lblTreeLocY As System.Windows.Forms.Label
    Friend WithEvents lblTreeLocX As System.Windows.Forms.Label
    Friend WithEvents rbn13 As System.Windows.Forms.RadioButton
    Friend WithEvents rbn11 As System.Windows.Forms.RadioButton
    Friend WithEvents grpBrush As System.Windows.Forms.GroupBox
    Friend WithEvents rbnBrush5 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnBrush3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnBrush1 As System.Windows.Forms.RadioButton
    Friend WithEvents lblLocInfo1 As System.Windows.Forms.Label
    Friend WithEvents lblLocInfo3 As System.Windows.Forms.Label
    Friend WithEvents lblLocInfo2 As System.Windows.Forms.Label
    Friend WithEvents lblTreeDrawValue As System.Windows.Forms.Label
    Friend WithEvents numTreeDrawValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpTree As System.Windows.Forms.GroupBox
    Friend WithEvents chbTreeDontSaveBelow As System.Windows.Forms.CheckBox
    Friend WithEvents grpWater As System.Windows.Forms.GroupBox
    Friend WithEvents numWaterDrawValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblWaterDrawValue As System.Windows.Forms.Label
    Friend WithEvents rbnBrush4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnBrush2 As System.Windows.Forms.RadioButton
    Friend WithEvents grpElevation As System.Windows.Forms.GroupBox
    Friend WithEvents chbOriginal As System.Windows.Forms.CheckBox
    Friend WithEvents chbDirectElevation As System.Windows.Forms.CheckBox
    Friend WithEvents numElevation As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents ttpExplain As System.Windows.Forms.ToolTip
    Friend WithEvents btnInfo As System.Windows.Forms.Button
    Friend WithEvents chbElvAverage As System.Windows.Forms.CheckBox
    Friend WithEvents btnGoSelected As System.Windows.Forms.Button
    Friend WithEvents chbRaiseTerrainOnly As System.Windows.Forms.CheckBox
    Friend WithEvents lblLocInfo4 As System.Windows.Forms.Label
    Friend WithEvents lblWaterMapVal As System.Windows.Forms.Label
    Friend WithEvents lblWaterMapLocY As System.Windows.Forms.Label
    Friend WithEvents lblWaterMapLocX As System.Windows.Forms.Label
    Friend WithEvents chbShowRawWater As System.Windows.Forms.CheckBox
    Friend WithEvents rbnWaterRawMode As System.Windows.Forms.RadioButton
    Friend WithEvents grpRawWater As System.Windows.Forms.GroupBox
    Friend WithEvents rbnRiver As System.Windows.Forms.RadioButton
    Friend WithEvents rbnSea As System.Windows.Forms.RadioButton
    Friend WithEvents rbnNoWater As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCoast As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowSat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowFeatures As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
