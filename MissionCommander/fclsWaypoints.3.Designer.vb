Namespace MissionCommander
Partial Class fclsWaypoints
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblDepartSymbol As System.Windows.Forms.Label
    Friend WithEvents lblArriveDay As System.Windows.Forms.Label
    Friend WithEvents lblArriveHour As System.Windows.Forms.Label
    Friend WithEvents numArrive As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblArriveMin As System.Windows.Forms.Label
    Friend WithEvents lblArriveSec As System.Windows.Forms.Label
    Friend WithEvents lblArriveSymbol As System.Windows.Forms.Label
    Friend WithEvents lblDepartval As System.Windows.Forms.Label
    Friend WithEvents lblArriveVal As System.Windows.Forms.Label
    Friend WithEvents lblPatrolVal As System.Windows.Forms.Label
    Friend WithEvents lblPatrolHour As System.Windows.Forms.Label
    Friend WithEvents numPatrol As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPatrolMin As System.Windows.Forms.Label
    Friend WithEvents lblPatrolSec As System.Windows.Forms.Label
    Friend WithEvents lblPatrolSymbol As System.Windows.Forms.Label
    Friend WithEvents lblPatrol As System.Windows.Forms.Label
    Friend WithEvents numWpt As System.Windows.Forms.NumericUpDown
    Friend WithEvents BuildingNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuildingID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuildingName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmsTarget As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmSetTarget As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblTargetVal As System.Windows.Forms.Label
    Friend WithEvents lblBuildingVal As System.Windows.Forms.Label
    Friend WithEvents grpSpeed As System.Windows.Forms.GroupBox
    Friend WithEvents grpCritical As System.Windows.Forms.GroupBox
    Friend WithEvents btnSpeedLock As System.Windows.Forms.Button
    Friend WithEvents btnTimeLock As System.Windows.Forms.Button
    Friend WithEvents lblCasVal As System.Windows.Forms.Label
    Friend WithEvents lblCas As System.Windows.Forms.Label
    Friend WithEvents lblDistVal As System.Windows.Forms.Label
    Friend WithEvents lblDist As System.Windows.Forms.Label
    Friend WithEvents lblTasVal As System.Windows.Forms.Label
    Friend WithEvents lblTas As System.Windows.Forms.Label
    Friend WithEvents numSpeed As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNewTime As System.Windows.Forms.Label
    Friend WithEvents lblDepartMilSec As System.Windows.Forms.Label
    Friend WithEvents lblArriveMilSec As System.Windows.Forms.Label
    Friend WithEvents lblNewTimeClock As System.Windows.Forms.Label
    Friend WithEvents grpHaves As System.Windows.Forms.GroupBox
    Friend WithEvents lblHaveTarget As System.Windows.Forms.Label
    Friend WithEvents lblHaveDepTime As System.Windows.Forms.Label
    Friend WithEvents lblHaveTargetVal As System.Windows.Forms.Label
    Friend WithEvents lblHaveDepTimeVal As System.Windows.Forms.Label
    Friend WithEvents numFormationSpacing As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFormationSpacing As System.Windows.Forms.Label
    Friend WithEvents chbTiming As System.Windows.Forms.CheckBox
    Friend WithEvents lblPatrolMilSec As System.Windows.Forms.Label
    Friend WithEvents numAcTarget As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAircraft As System.Windows.Forms.Label
    Friend WithEvents lblTarget_Ac2 As System.Windows.Forms.Label
    Friend WithEvents lblTarget_Ac1 As System.Windows.Forms.Label
    Friend WithEvents grpDetailedTargeting As System.Windows.Forms.GroupBox
    Friend WithEvents lblTarget_Ac4 As System.Windows.Forms.Label
    Friend WithEvents lblTarget_Ac3 As System.Windows.Forms.Label
    Friend WithEvents tsmTargetAc1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTargetAc2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTargetAc3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTargetAc4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chbShowAllTargets As System.Windows.Forms.CheckBox
    Friend WithEvents lblGridInfo As System.Windows.Forms.Label

End Class
End Namespace
