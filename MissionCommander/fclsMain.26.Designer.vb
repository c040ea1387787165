Namespace MissionCommander
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtTeamDefAirActionStart As System.Windows.Forms.TextBox
    Friend WithEvents lblDefEndTimeDay As System.Windows.Forms.Label
    Friend WithEvents lblDefEndTimeHour As System.Windows.Forms.Label
    Friend WithEvents numDefEndTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDefEndTimeMin As System.Windows.Forms.Label
    Friend WithEvents lblDefEndTimeSec As System.Windows.Forms.Label
    Friend WithEvents lblDefEndTimeSymbol As System.Windows.Forms.Label
    Friend WithEvents lblGndEndTimeDay As System.Windows.Forms.Label
    Friend WithEvents lblGndEndTimeHour As System.Windows.Forms.Label
    Friend WithEvents numGndEndTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblGndEndTimeMin As System.Windows.Forms.Label
    Friend WithEvents lblGndEndTimeSec As System.Windows.Forms.Label
    Friend WithEvents lblGndEndTimeSymbol As System.Windows.Forms.Label
    Friend WithEvents lblOffEndTimeDay As System.Windows.Forms.Label
    Friend WithEvents lblOffEndTimeHour As System.Windows.Forms.Label
    Friend WithEvents numOffEndTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOffEndTimeMin As System.Windows.Forms.Label
    Friend WithEvents lblOffEndTimeSec As System.Windows.Forms.Label
    Friend WithEvents lblOffEndTimeSymbol As System.Windows.Forms.Label
    Friend WithEvents numTeamGrnTempo As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPosY As System.Windows.Forms.Label
    Friend WithEvents lblYPos As System.Windows.Forms.Label
    Friend WithEvents lblXPos As System.Windows.Forms.Label
    Friend WithEvents grpWarning As System.Windows.Forms.GroupBox
    Friend WithEvents lblCampTeamWarning As System.Windows.Forms.Label
    Friend WithEvents lblChangeTeamName As System.Windows.Forms.Label
    Friend WithEvents lblCampTeamSolution As System.Windows.Forms.Label
    Friend WithEvents btnSetCampMapSize As System.Windows.Forms.Button
    Friend WithEvents lblShouldBe As System.Windows.Forms.Label
    Friend WithEvents chbFrontLine As System.Windows.Forms.CheckBox
    Friend WithEvents chbThdLine As System.Windows.Forms.CheckBox
    Friend WithEvents chbSecLine As System.Windows.Forms.CheckBox
    Friend WithEvents chbIncludeHighway As System.Windows.Forms.CheckBox
    Friend WithEvents cboUnitCountry2 As System.Windows.Forms.ComboBox
    Friend WithEvents chbSecondCtry As System.Windows.Forms.CheckBox
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents btnTerrainTdf As System.Windows.Forms.Button
    Friend WithEvents btnAddthousand As System.Windows.Forms.Button
    Friend WithEvents btnRemoveThousand As System.Windows.Forms.Button
    Friend WithEvents btnMoveDown As System.Windows.Forms.Button
    Friend WithEvents btnMoveUp As System.Windows.Forms.Button
    Friend WithEvents btnMoveBottom As System.Windows.Forms.Button
    Friend WithEvents btnMoveTop As System.Windows.Forms.Button
    Friend WithEvents tlsProgress As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lblPriority As System.Windows.Forms.Label
    Friend WithEvents trbPriority As System.Windows.Forms.TrackBar
    Friend WithEvents btnRefreshMap As Button
End Class
End Namespace
