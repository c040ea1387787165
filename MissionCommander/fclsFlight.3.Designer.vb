Namespace MissionCommander
Partial Class fclsFlight
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblName As Label
    Friend WithEvents dgvSTPTs As DataGridView
    Friend WithEvents lblFlight As Label
    Friend WithEvents dgvLoadout As DataGridView

    Friend WithEvents lblSquadron As Label
    Friend WithEvents lblAirbase As Label
    Friend WithEvents lblCallsign As Label
    Friend WithEvents btnApply As Button
    Friend WithEvents btnDelete As Button
    Friend WithEvents cboCallsign As ComboBox
    Friend WithEvents numCallSign As NumericUpDown
    Friend WithEvents btnLoadout As Button
    Friend WithEvents lblCsign As Label
    Friend WithEvents txtSpotTime As TextBox
    Friend WithEvents txtSpotted As TextBox
    Friend WithEvents lblSpotted As Label
    Friend WithEvents txtZ As TextBox
    Friend WithEvents lblZ As Label
    Friend WithEvents txtX As TextBox
    Friend WithEvents txtY As TextBox
    Friend WithEvents lblY As Label
    Friend WithEvents lblX As Label
    Friend WithEvents txtCurrWpt As TextBox
    Friend WithEvents lblCurrWpt As Label
    Friend WithEvents txtLastDir As TextBox
    Friend WithEvents lblLastDir As Label
    Friend WithEvents lblFuelUsed As Label
    Friend WithEvents lblCalls As Label
    Friend WithEvents btnPackage As Button
    Friend WithEvents btnSquadron As Button
    Friend WithEvents numAc As NumericUpDown
    Friend WithEvents btnMoveToPackage As Button
    Friend WithEvents lblPackage As Label
    Friend WithEvents btnChangeAircraft As Button
    Friend WithEvents grpChanges As GroupBox
    Friend WithEvents lblCountry As Label
    Friend WithEvents lblTypeName As Label
    Friend WithEvents lblPilot1 As Label
    Friend WithEvents lblPilot2 As Label
    Friend WithEvents lblPilot3 As Label
    Friend WithEvents lblPilot4 As Label
    Friend WithEvents btnLockTimes As Button
    Friend WithEvents btnLockSpeeds As Button
    Friend WithEvents btnUnlockTimes As Button
    Friend WithEvents btnUnlockSpeeds As Button
    Friend WithEvents lblTimes As Label
    Friend WithEvents numTime As NumericUpDown
    Friend WithEvents lblShift As Label
    Friend WithEvents lblSec As Label
    Friend WithEvents lblMin As Label
    Friend WithEvents lblHour As Label
    Friend WithEvents lblDay As Label
    Friend WithEvents btnShiftGo As Button
    Friend WithEvents grpShiftTime As GroupBox
    Friend WithEvents btnCancel As Button
    Friend WithEvents lblAddDeduct As Label
    Friend WithEvents lblShiftExplanation As Label
    Friend WithEvents grpFlightLocation As GroupBox
    Friend WithEvents cboFormations As ComboBox
End Class
End Namespace
