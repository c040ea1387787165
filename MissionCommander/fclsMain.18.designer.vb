Namespace MissionCommander
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents numPilot As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnClearDeltas As System.Windows.Forms.Button
    Friend WithEvents btnApplyChange As System.Windows.Forms.Button
    Friend WithEvents cboTeType As System.Windows.Forms.ComboBox
    Friend WithEvents lblDatabase As System.Windows.Forms.Label
    Friend WithEvents grpPackage As System.Windows.Forms.GroupBox
    Friend WithEvents lblOrange As System.Windows.Forms.Label
    Friend WithEvents lblYellow As System.Windows.Forms.Label
    Friend WithEvents lblRed As System.Windows.Forms.Label
    Friend WithEvents grpFlight As System.Windows.Forms.GroupBox
    Friend WithEvents lblFlightOrange As System.Windows.Forms.Label
    Friend WithEvents lblFlightYellow As System.Windows.Forms.Label
    Friend WithEvents btnApplyTeams As System.Windows.Forms.Button
    Friend WithEvents picTeamFlag As System.Windows.Forms.PictureBox
    Friend WithEvents numFlag As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCurrTimeDay As System.Windows.Forms.Label
    Friend WithEvents lblCurrTimeHour As System.Windows.Forms.Label
    Friend WithEvents numCurrTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCurrTimeMin As System.Windows.Forms.Label
    Friend WithEvents lblCurrTimeSec As System.Windows.Forms.Label
    Friend WithEvents lblCurrTimeSymbol As System.Windows.Forms.Label
    Friend WithEvents lblStartTimeDay As System.Windows.Forms.Label
    Friend WithEvents lblStartTimeHour As System.Windows.Forms.Label
    Friend WithEvents numStartTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblStartTimeMin As System.Windows.Forms.Label
    Friend WithEvents lblStartTimeSec As System.Windows.Forms.Label
    Friend WithEvents lblStartTimeSymbol As System.Windows.Forms.Label
    Friend WithEvents lblEndTimeDay As System.Windows.Forms.Label
    Friend WithEvents lblEndTimeHour As System.Windows.Forms.Label
    Friend WithEvents numEndTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblEndTimeMin As System.Windows.Forms.Label
    Friend WithEvents lblEndTimeSec As System.Windows.Forms.Label
    Friend WithEvents lblEndTimeSymbol As System.Windows.Forms.Label
    Friend WithEvents picCurrentTime As System.Windows.Forms.PictureBox
    Friend WithEvents picEndTime As System.Windows.Forms.PictureBox
    Friend WithEvents picStartTime As System.Windows.Forms.PictureBox
    Friend WithEvents lblRepairTimeDay As System.Windows.Forms.Label
    Friend WithEvents lblRepairTimeHour As System.Windows.Forms.Label
    Friend WithEvents lblRepairTimeMin As System.Windows.Forms.Label
    Friend WithEvents lblRepairTimeSec As System.Windows.Forms.Label
    Friend WithEvents lblRepairTimeSymbol As System.Windows.Forms.Label
    Friend WithEvents lblEventTimeDay As System.Windows.Forms.Label
    Friend WithEvents lblEventTimeHour As System.Windows.Forms.Label
    Friend WithEvents lblEventTimeMin As System.Windows.Forms.Label
    Friend WithEvents lblEventTimeSec As System.Windows.Forms.Label
    Friend WithEvents lblEventTimeSymbol As System.Windows.Forms.Label
    Friend WithEvents lblReinforceTimeDay As System.Windows.Forms.Label
    Friend WithEvents lblReinforceTimeHour As System.Windows.Forms.Label
    Friend WithEvents lblReinforceTimeMin As System.Windows.Forms.Label
    Friend WithEvents lblReinforceTimeSec As System.Windows.Forms.Label
    Friend WithEvents lblReinforceTimeSymbol As System.Windows.Forms.Label
    Friend WithEvents lblResupplyTimeDay As System.Windows.Forms.Label
    Friend WithEvents lblResupplyTimeHour As System.Windows.Forms.Label
    Friend WithEvents lblResupplyTimeMin As System.Windows.Forms.Label
    Friend WithEvents lblResupplyTimeSec As System.Windows.Forms.Label
    Friend WithEvents lblResupplyTimeSymbol As System.Windows.Forms.Label
    Friend WithEvents grpShiftTime As System.Windows.Forms.GroupBox
    Friend WithEvents lblShiftExplanation As System.Windows.Forms.Label
End Class
End Namespace
