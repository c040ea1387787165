Namespace MissionCommander
Partial Class fclsTerrainElevation
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuShowGrid As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuShowAllFeatures As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuShowSmallFeatures As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowLightFeatures As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rbnCoastlineMode As System.Windows.Forms.RadioButton
    Friend WithEvents chbShowCoastline As System.Windows.Forms.CheckBox
    Friend WithEvents numWaterHeigthAll As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnWaterHeightAll As System.Windows.Forms.Button
    Friend WithEvents chbShowGlobalAlphaRed As System.Windows.Forms.CheckBox
    Friend WithEvents rbnGlobalAlphaRedMode As System.Windows.Forms.RadioButton
    Friend WithEvents grpGlobalAlphaRed As System.Windows.Forms.GroupBox
    Friend WithEvents numGlobalAlphaRed As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblGlobalAlphaRed As System.Windows.Forms.Label
    Friend WithEvents mnuUpdateL2Blend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblBlendTile As System.Windows.Forms.Label
    Friend WithEvents rbnBrush9 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnBrush7 As System.Windows.Forms.RadioButton
    Friend WithEvents lblReplaceFrom As System.Windows.Forms.Label
    Friend WithEvents cboReplaceFrom As System.Windows.Forms.ComboBox
    Friend WithEvents chbWaterReplace As System.Windows.Forms.CheckBox
    Friend WithEvents lblReplaceTo As System.Windows.Forms.Label
    Friend WithEvents cboReplaceTo As System.Windows.Forms.ComboBox
    Friend WithEvents grpReplaceWater As System.Windows.Forms.GroupBox
    Friend WithEvents numHiResTile As System.Windows.Forms.NumericUpDown
    Friend WithEvents chbSetHiresTile As System.Windows.Forms.CheckBox
    Friend WithEvents lblTile As System.Windows.Forms.Label
    Friend WithEvents lblBlendValue As System.Windows.Forms.Label
    Friend WithEvents mnuShowFineGrid As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chbShowHiResTiles As System.Windows.Forms.CheckBox
    Friend WithEvents lblKmBaseX As System.Windows.Forms.Label
    Friend WithEvents lblKmBaseY As System.Windows.Forms.Label
    Friend WithEvents btnAddSoft As System.Windows.Forms.Button
    Friend WithEvents btnRemoveSoft As System.Windows.Forms.Button
    Friend WithEvents btnGlobalAlphaRemoveEdge As System.Windows.Forms.Button
    Friend WithEvents btnGlobalAlphaAddEdge As System.Windows.Forms.Button
    Friend WithEvents lblTexIdBinActive As System.Windows.Forms.Label
    Friend WithEvents bgwLoadTexIdBin As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnHiResConvert As System.Windows.Forms.Button
    Friend WithEvents chbTreeDark As System.Windows.Forms.CheckBox
    Friend WithEvents lblCampIdName As System.Windows.Forms.Label
    Friend WithEvents FlatNum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlatCampID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlatName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlatElv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlatNumLoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnColorInfo As System.Windows.Forms.Button
End Class
End Namespace
