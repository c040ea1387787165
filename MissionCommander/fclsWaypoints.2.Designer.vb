Namespace MissionCommander
Partial Class fclsWaypoints
    Inherits System.Windows.Forms.Form

    Friend WithEvents chbTarget As System.Windows.Forms.CheckBox
    Friend WithEvents chbAssemble As System.Windows.Forms.CheckBox
    Friend WithEvents chbBreakPoint As System.Windows.Forms.CheckBox
    Friend WithEvents chbIP As System.Windows.Forms.CheckBox
    Friend WithEvents chbTurnPoint As System.Windows.Forms.CheckBox
    Friend WithEvents chbDivert As System.Windows.Forms.CheckBox
    Friend WithEvents chbLand As System.Windows.Forms.CheckBox
    Friend WithEvents chbTakeoff As System.Windows.Forms.CheckBox
    Friend WithEvents chbRepeat As System.Windows.Forms.CheckBox
    Friend WithEvents chbCP As System.Windows.Forms.CheckBox
    Friend WithEvents chbReqHelp As System.Windows.Forms.CheckBox
    Friend WithEvents chbRefuelInfo As System.Windows.Forms.CheckBox
    Friend WithEvents chbSpeedLocked As System.Windows.Forms.CheckBox
    Friend WithEvents chbTimeLocked As System.Windows.Forms.CheckBox
    Friend WithEvents chbInPackage As System.Windows.Forms.CheckBox
    Friend WithEvents chbRepeatCont As System.Windows.Forms.CheckBox
    Friend WithEvents chbHoldCurrent As System.Windows.Forms.CheckBox
    Friend WithEvents chbAlternate As System.Windows.Forms.CheckBox
    Friend WithEvents grpFlags As System.Windows.Forms.GroupBox
    Friend WithEvents lblWaypoint As System.Windows.Forms.Label
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents lblZ As System.Windows.Forms.Label
    Friend WithEvents lblArrive As System.Windows.Forms.Label
    Friend WithEvents lblAction As System.Windows.Forms.Label
    Friend WithEvents lblRouteAction As System.Windows.Forms.Label
    Friend WithEvents lblFormation As System.Windows.Forms.Label
    Friend WithEvents lblDepart As System.Windows.Forms.Label
    Friend WithEvents lblTarget As System.Windows.Forms.Label
    Friend WithEvents lblBuilding As System.Windows.Forms.Label
    Friend WithEvents dgvTarget As System.Windows.Forms.DataGridView
    Friend WithEvents lblTargetEntity As System.Windows.Forms.Label
    Friend WithEvents lblTargetObj As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents cboAction As System.Windows.Forms.ComboBox
    Friend WithEvents cboRouteAction As System.Windows.Forms.ComboBox
    Friend WithEvents cboFormation As System.Windows.Forms.ComboBox
    Friend WithEvents grpLocation As System.Windows.Forms.GroupBox
    Friend WithEvents numZ As System.Windows.Forms.NumericUpDown
    Friend WithEvents numY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numX As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCoordinates As System.Windows.Forms.Label
    Friend WithEvents grpTime As System.Windows.Forms.GroupBox
    Friend WithEvents grpTarget As System.Windows.Forms.GroupBox
    Friend WithEvents lblFlagHex As System.Windows.Forms.Label
    Friend WithEvents lblFlagDec As System.Windows.Forms.Label
    Friend WithEvents lblFlag As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chbFuelTiming As System.Windows.Forms.CheckBox
    Friend WithEvents ttpWpt As System.Windows.Forms.ToolTip
    Friend WithEvents grpAction As GroupBox
    Friend WithEvents lblDepartDay As Label
    Friend WithEvents lblDepartHour As Label
    Friend WithEvents numDepart As NumericUpDown
    Friend WithEvents lblDepartMin As Label
    Friend WithEvents lblDepartSec As Label
End Class
End Namespace
