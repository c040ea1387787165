Namespace MissionCommander
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnShiftTimeGo As System.Windows.Forms.Button
    Friend WithEvents lblDay As System.Windows.Forms.Label
    Friend WithEvents lblHour As System.Windows.Forms.Label
    Friend WithEvents numTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMin As System.Windows.Forms.Label
    Friend WithEvents lblSec As System.Windows.Forms.Label
    Friend WithEvents lblShift As System.Windows.Forms.Label
    Friend WithEvents lblFlightFine As System.Windows.Forms.Label
    Friend WithEvents lblPackFine As System.Windows.Forms.Label
    Friend WithEvents lblAddDeduct As System.Windows.Forms.Label
    Friend WithEvents btnSaveMap As System.Windows.Forms.Button
    Friend WithEvents cmsObjDelta As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmsDeleteObjDelta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsOpenObjDelta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboObjectives As System.Windows.Forms.ComboBox
    Friend WithEvents dgvPersistant As System.Windows.Forms.DataGridView
    Friend WithEvents btnRemovePst As System.Windows.Forms.Button
    Friend WithEvents lblDat As System.Windows.Forms.Label
    Friend WithEvents cmsPersist As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblDeltaTotal As System.Windows.Forms.Label
    Friend WithEvents lblObjVisible As System.Windows.Forms.Label
    Friend WithEvents lblPersTotal As System.Windows.Forms.Label
    Friend WithEvents btnSaveAs As System.Windows.Forms.Button
    Friend WithEvents lblMissionPath As System.Windows.Forms.Label
    Friend WithEvents lblMissionPathThr As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents btnClearCallsigns As System.Windows.Forms.Button
    Friend WithEvents btnClearPilots As System.Windows.Forms.Button
    Friend WithEvents btnImportObjDeltas As System.Windows.Forms.Button
    Friend WithEvents btnExportObjDeltas As System.Windows.Forms.Button
    Friend WithEvents Stats As System.Windows.Forms.TabPage
    Friend WithEvents grpCurrStats As System.Windows.Forms.GroupBox
    Friend WithEvents txtCurrStatShips As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrStatAirbases As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrStatGround As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrStatFuelLevel As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrStatFuel As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrStatAircraft As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrStatSupplyLevel As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrStatSupply As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrStatAirDefence As System.Windows.Forms.TextBox
    Friend WithEvents lblCurrStatShips As System.Windows.Forms.Label
    Friend WithEvents lblCurrStatAirbase As System.Windows.Forms.Label
    Friend WithEvents lblCurrStatGround As System.Windows.Forms.Label
    Friend WithEvents lblCurrStatFuelLevel As System.Windows.Forms.Label
    Friend WithEvents lblCurrStatFuel As System.Windows.Forms.Label
    Friend WithEvents lblCurrStatAircraft As System.Windows.Forms.Label
    Friend WithEvents lblCurrStatSupplyLevel As System.Windows.Forms.Label
    Friend WithEvents lblCurrStatSupply As System.Windows.Forms.Label
    Friend WithEvents lblCurrStatAirD As System.Windows.Forms.Label
    Friend WithEvents grpStartStat As System.Windows.Forms.GroupBox
    Friend WithEvents txtStartStatShips As System.Windows.Forms.TextBox
    Friend WithEvents txtStartStatAirbases As System.Windows.Forms.TextBox
    Friend WithEvents txtStartStatGround As System.Windows.Forms.TextBox
    Friend WithEvents txtStartStatFuelLevel As System.Windows.Forms.TextBox
    Friend WithEvents txtStartStatFuel As System.Windows.Forms.TextBox
    Friend WithEvents txtStartStatAircraft As System.Windows.Forms.TextBox
End Class
End Namespace
