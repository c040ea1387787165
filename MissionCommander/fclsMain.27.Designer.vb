Namespace MissionCommander
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents chbSave73 As System.Windows.Forms.CheckBox
    Friend WithEvents btnResetTeamIDs As System.Windows.Forms.Button
    Friend WithEvents btnTextColor As System.Windows.Forms.Button
    Friend WithEvents chbSamCapOnly As System.Windows.Forms.CheckBox
    Friend WithEvents lblTeamInitInfo As System.Windows.Forms.Label
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSqName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column64 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column65 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnNextFreeId As System.Windows.Forms.Button
    Friend WithEvents tabTeUnis As System.Windows.Forms.TabPage
    Friend WithEvents btnDeleteTeUnit As System.Windows.Forms.Button
    Friend WithEvents btnAddTeUnits As System.Windows.Forms.Button
    Friend WithEvents lblTeUnitsInfo As System.Windows.Forms.Label
    Friend WithEvents btnReloadTeUnits As System.Windows.Forms.Button
    Friend WithEvents lblTeUnitsFile As System.Windows.Forms.Label
    Friend WithEvents btnSaveTeUnits As System.Windows.Forms.Button
    Friend WithEvents tabTeNavalUnits As System.Windows.Forms.TabPage
    Friend WithEvents btnDeleteTeNavalUnit As System.Windows.Forms.Button
    Friend WithEvents btnAddTeNavalUnits As System.Windows.Forms.Button
    Friend WithEvents lblTeNavalUnitsInfo As System.Windows.Forms.Label
    Friend WithEvents btnReloadTeNavalUnits As System.Windows.Forms.Button
    Friend WithEvents lblTeNavalUnitsFile As System.Windows.Forms.Label
    Friend WithEvents btnSaveTeNavalUnits As System.Windows.Forms.Button
    Friend WithEvents dgvTeNavalUnits As System.Windows.Forms.DataGridView
    Friend WithEvents dgvTeUnits As System.Windows.Forms.DataGridView
    Friend WithEvents dgvTeUnitsElem As System.Windows.Forms.DataGridView
    Friend WithEvents clmNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvTeNavalUnitsElem As System.Windows.Forms.DataGridView
    Friend WithEvents btnMoveTeUnitsDown As System.Windows.Forms.Button
    Friend WithEvents btnMoveTeUnitsUp As System.Windows.Forms.Button
    Friend WithEvents btnMoveTeNavalUnitsDown As System.Windows.Forms.Button
    Friend WithEvents btnMoveTeNavalUnitsUp As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn54 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn56 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn82 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblOutOfRange As System.Windows.Forms.Label
    Friend WithEvents grpFreqError As System.Windows.Forms.GroupBox
    Friend WithEvents lblReserved As System.Windows.Forms.Label
    Friend WithEvents lblFltRadio As System.Windows.Forms.Label
    Friend WithEvents lblAtisTower As System.Windows.Forms.Label
    Friend WithEvents grpFreqColors As System.Windows.Forms.GroupBox
    Friend WithEvents lblFltRadStation As System.Windows.Forms.Label
    Friend WithEvents lblFltRadReserved As System.Windows.Forms.Label
    Friend WithEvents lblFltRadOutOfRange As System.Windows.Forms.Label
    Friend WithEvents btnTransObj As System.Windows.Forms.Button
    Friend WithEvents cboTeam_cTeam As System.Windows.Forms.ComboBox
    Friend WithEvents lblTeamInfo As System.Windows.Forms.Label
    Friend WithEvents txtTeamInfo As System.Windows.Forms.TextBox
End Class
End Namespace
