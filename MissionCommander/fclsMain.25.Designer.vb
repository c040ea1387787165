Namespace MissionCommander
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents chbTEAM_HASSATS As System.Windows.Forms.CheckBox
    Friend WithEvents chbTEAM_ACTIVE As System.Windows.Forms.CheckBox
    Friend WithEvents txtTeamSettingFlags As System.Windows.Forms.TextBox
    Friend WithEvents cboTeamEquipment As System.Windows.Forms.ComboBox
    Friend WithEvents numTeamColor As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboShowCM As System.Windows.Forms.ComboBox
    Friend WithEvents btnBuildOccMap As System.Windows.Forms.Button
    Friend WithEvents trbCampMapAlpha As System.Windows.Forms.TrackBar
    Friend WithEvents cboPaintTeam As System.Windows.Forms.ComboBox
    Friend WithEvents clmBonusNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBonusObj As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBonusTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents objHead As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitsHeader As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitPriority As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MisHead As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblCampMapY As System.Windows.Forms.Label
    Friend WithEvents lblCampMapX As System.Windows.Forms.Label
    Friend WithEvents lblCampMouseY As System.Windows.Forms.Label
    Friend WithEvents lblCampMouseX As System.Windows.Forms.Label
    Friend WithEvents lblCampGameY As System.Windows.Forms.Label
    Friend WithEvents lblCampGameX As System.Windows.Forms.Label
    Friend WithEvents lblCampTColor As System.Windows.Forms.Label
    Friend WithEvents chbCampMapWater As System.Windows.Forms.CheckBox
    Friend WithEvents btnDelTeam As System.Windows.Forms.Button
    Friend WithEvents cboTeamGroundActionType As System.Windows.Forms.ComboBox
    Friend WithEvents txtTeamGroundActionType As System.Windows.Forms.TextBox
    Friend WithEvents cboTeamOffAirActionType As System.Windows.Forms.ComboBox
    Friend WithEvents cboTeamDefAirActionType As System.Windows.Forms.ComboBox
    Friend WithEvents lblGndStartTimeDay As System.Windows.Forms.Label
    Friend WithEvents lblGndStartTimeHour As System.Windows.Forms.Label
    Friend WithEvents numGndStartTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblGndStartTimeMin As System.Windows.Forms.Label
    Friend WithEvents lblGndStartTimeSec As System.Windows.Forms.Label
    Friend WithEvents lblGndStartTimeSymbol As System.Windows.Forms.Label
    Friend WithEvents lblOffStartTimeDay As System.Windows.Forms.Label
    Friend WithEvents lblOffStartTimeHour As System.Windows.Forms.Label
    Friend WithEvents numOffStartTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOffStartTimeMin As System.Windows.Forms.Label
    Friend WithEvents lblOffStartTimeSec As System.Windows.Forms.Label
    Friend WithEvents lblOffStartTimeSymbol As System.Windows.Forms.Label
    Friend WithEvents lblDefStartTimeDay As System.Windows.Forms.Label
    Friend WithEvents lblDefStartTimeHour As System.Windows.Forms.Label
    Friend WithEvents numDefStartTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDefStartTimeMin As System.Windows.Forms.Label
    Friend WithEvents lblDefStartTimeSec As System.Windows.Forms.Label
    Friend WithEvents lblDefStartTimeSymbol As System.Windows.Forms.Label
    Friend WithEvents txtTeamGroundActionStart As System.Windows.Forms.TextBox
    Friend WithEvents txtTeamOffAirActionStart As System.Windows.Forms.TextBox
End Class
End Namespace
