Namespace MissionCommander
Partial Public Class fclsBrigade
    Inherits System.Windows.Forms.Form

    Friend WithEvents chbFired As System.Windows.Forms.CheckBox
    Friend WithEvents txtUnitFlags As System.Windows.Forms.TextBox
    Friend WithEvents chbHasPilots As System.Windows.Forms.CheckBox
    Friend WithEvents chbNoAbort As System.Windows.Forms.CheckBox
    Friend WithEvents chbLocked As System.Windows.Forms.CheckBox
    Friend WithEvents chbDiverted As System.Windows.Forms.CheckBox
    Friend WithEvents chbFinal As System.Windows.Forms.CheckBox
    Friend WithEvents chbTempDest As System.Windows.Forms.CheckBox
    Friend WithEvents chbDetached As System.Windows.Forms.CheckBox
    Friend WithEvents chbTargetted As System.Windows.Forms.CheckBox
    Friend WithEvents chbInactive As System.Windows.Forms.CheckBox
    Friend WithEvents chbSupported As System.Windows.Forms.CheckBox
    Friend WithEvents chbRetreating As System.Windows.Forms.CheckBox
    Friend WithEvents chbFragmented As System.Windows.Forms.CheckBox
    Friend WithEvents chbLosses As System.Windows.Forms.CheckBox
    Friend WithEvents chbBroken As System.Windows.Forms.CheckBox
    Friend WithEvents chbCargo As System.Windows.Forms.CheckBox
    Friend WithEvents chbRefused As System.Windows.Forms.CheckBox
    Friend WithEvents chbCommando As System.Windows.Forms.CheckBox
    Friend WithEvents chbB1 As System.Windows.Forms.CheckBox
    Friend WithEvents chbEngaged As System.Windows.Forms.CheckBox
    Friend WithEvents chbOrdered As System.Windows.Forms.CheckBox
    Friend WithEvents chbB3 As System.Windows.Forms.CheckBox
    Friend WithEvents chbCombat As System.Windows.Forms.CheckBox
    Friend WithEvents chbHasEcm As System.Windows.Forms.CheckBox
    Friend WithEvents chbMoving As System.Windows.Forms.CheckBox
    Friend WithEvents chbScripted As System.Windows.Forms.CheckBox
    Friend WithEvents chbNoPlan As System.Windows.Forms.CheckBox
    Friend WithEvents chbParent As System.Windows.Forms.CheckBox
    Friend WithEvents chbAssigned As System.Windows.Forms.CheckBox
    Friend WithEvents chbDead As System.Windows.Forms.CheckBox
    Friend WithEvents txtRoster As System.Windows.Forms.TextBox
    Friend WithEvents lblRoster As System.Windows.Forms.Label
    Friend WithEvents txtNameId As System.Windows.Forms.TextBox
    Friend WithEvents lblNameId As System.Windows.Forms.Label
    Friend WithEvents lblAobj_Val As System.Windows.Forms.Label
    Friend WithEvents lblAobj As System.Windows.Forms.Label
    Friend WithEvents txtAobj As System.Windows.Forms.TextBox
    Friend WithEvents grpInfo As System.Windows.Forms.GroupBox
    Friend WithEvents txtX As System.Windows.Forms.TextBox
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents txtY As System.Windows.Forms.TextBox
    Friend WithEvents lblDivisionVal As System.Windows.Forms.Label
    Friend WithEvents btnBatAtBriLoc As System.Windows.Forms.Button
    Friend WithEvents btnBatSameAobj As System.Windows.Forms.Button
    Friend WithEvents cboAobj As System.Windows.Forms.ComboBox
    Friend WithEvents cboOrders As System.Windows.Forms.ComboBox
    Friend WithEvents lblOrders As System.Windows.Forms.Label
    Friend WithEvents btnDelBrigadeComplete As System.Windows.Forms.Button
    Friend WithEvents btnViewDivision As System.Windows.Forms.Button
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
End Class
End Namespace
