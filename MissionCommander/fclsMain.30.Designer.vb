Namespace MissionCommander
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents grpCampSqColors As System.Windows.Forms.GroupBox
    Friend WithEvents lblCampAllIsFine As System.Windows.Forms.Label
    Friend WithEvents lblCampSqInactive As System.Windows.Forms.Label
    Friend WithEvents lblCampUnitNotFound As System.Windows.Forms.Label
    Friend WithEvents btnSaveL2O2 As System.Windows.Forms.Button
    Friend WithEvents btnExpandPilots As System.Windows.Forms.Button
    Friend WithEvents numLastWingman As System.Windows.Forms.NumericUpDown
    Friend WithEvents numFirstCommander As System.Windows.Forms.NumericUpDown
    Friend WithEvents numFirstWingman As System.Windows.Forms.NumericUpDown
    Friend WithEvents numFirstColonel As System.Windows.Forms.NumericUpDown
    Friend WithEvents chbShiftLowerRanks As System.Windows.Forms.CheckBox
    Friend WithEvents chbSave100 As System.Windows.Forms.CheckBox
    Friend WithEvents ExtraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReloadDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bgwLoadNewTerrain As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwLoadWaterMap As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnAsTeNew As System.Windows.Forms.Button
    Friend WithEvents bgwLoadForestMap As System.ComponentModel.BackgroundWorker
    Friend WithEvents grpInfo As System.Windows.Forms.GroupBox
    Friend WithEvents lblBatInfoMove As System.Windows.Forms.Label
    Friend WithEvents lblBatInfoClone As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblButtonInfo As System.Windows.Forms.Label
    Friend WithEvents chbHilltop As System.Windows.Forms.CheckBox
    Friend WithEvents chbShowExactLocation As System.Windows.Forms.CheckBox
    Friend WithEvents chbHideExactLocation As System.Windows.Forms.CheckBox
    Friend WithEvents cboObjType As System.Windows.Forms.ComboBox
    Friend WithEvents lblObjType As System.Windows.Forms.Label
    Friend WithEvents Number As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Names As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Photo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Voice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnReassignPilots As System.Windows.Forms.Button
    Friend WithEvents btnClearSpecificCallsigns As System.Windows.Forms.Button
    Friend WithEvents numLastInd As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpUpdateUsage As System.Windows.Forms.GroupBox
    Friend WithEvents lblUsage1 As System.Windows.Forms.Label
    Friend WithEvents chbUsage1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblUsage8 As System.Windows.Forms.Label
    Friend WithEvents chbUsage8 As System.Windows.Forms.CheckBox
    Friend WithEvents lblUsage7 As System.Windows.Forms.Label
    Friend WithEvents chbUsage7 As System.Windows.Forms.CheckBox
    Friend WithEvents lblUsage6 As System.Windows.Forms.Label
    Friend WithEvents chbUsage6 As System.Windows.Forms.CheckBox
    Friend WithEvents lblUsage5 As System.Windows.Forms.Label
    Friend WithEvents chbUsage5 As System.Windows.Forms.CheckBox
    Friend WithEvents lblUsage4 As System.Windows.Forms.Label
    Friend WithEvents chbUsage4 As System.Windows.Forms.CheckBox
    Friend WithEvents lblUsage3 As System.Windows.Forms.Label
    Friend WithEvents chbUsage3 As System.Windows.Forms.CheckBox
    Friend WithEvents lblUsage2 As System.Windows.Forms.Label
    Friend WithEvents chbUsage2 As System.Windows.Forms.CheckBox
    Friend WithEvents txtCallsignUsing As System.Windows.Forms.TextBox
    Friend WithEvents Nr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CallsignId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InUse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Callsign As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
