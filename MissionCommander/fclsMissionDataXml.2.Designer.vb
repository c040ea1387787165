Namespace MissionCommander
Partial Class fclsMissionDataXml
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents txtFlags As System.Windows.Forms.TextBox
    Friend WithEvents lblFlags As System.Windows.Forms.Label
    Friend WithEvents txtFlagDec As System.Windows.Forms.TextBox
    Friend WithEvents grpFlags As System.Windows.Forms.GroupBox
    Friend WithEvents chbBit_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_24 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_29 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_28 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_27 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_26 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_25 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_23 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_22 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_21 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_20 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_19 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_18 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_17 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_16 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_15 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_14 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_13 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_12 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_11 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_10 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_9 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_8 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_7 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_6 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_5 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_4 As System.Windows.Forms.CheckBox
    Friend WithEvents txtNr As System.Windows.Forms.TextBox
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents txtTgtType As System.Windows.Forms.TextBox
    Friend WithEvents lblTgtType As System.Windows.Forms.Label
    Friend WithEvents txtRole As System.Windows.Forms.TextBox
    Friend WithEvents lblRole As System.Windows.Forms.Label
    Friend WithEvents txtMisProfile As System.Windows.Forms.TextBox
    Friend WithEvents lblMisProfile As System.Windows.Forms.Label
    Friend WithEvents txtTgtProfile As System.Windows.Forms.TextBox
    Friend WithEvents lblTgtProfile As System.Windows.Forms.Label
    Friend WithEvents txtTgtDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblTgtDesc As System.Windows.Forms.Label
    Friend WithEvents txtRouteWpType As System.Windows.Forms.TextBox
    Friend WithEvents lblRouteWpType As System.Windows.Forms.Label
    Friend WithEvents txtTgtWpType As System.Windows.Forms.TextBox
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents lblTgtMinAlt As System.Windows.Forms.Label

End Class
End Namespace
