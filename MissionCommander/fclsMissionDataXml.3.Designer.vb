Namespace MissionCommander
Partial Class fclsMissionDataXml
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTgtMaxAlt As System.Windows.Forms.Label
    Friend WithEvents lblMisAltHigh As System.Windows.Forms.Label
    Friend WithEvents lblSeparationTime As System.Windows.Forms.Label
    Friend WithEvents lblLoiterTime As System.Windows.Forms.Label
    Friend WithEvents lblMisStrength As System.Windows.Forms.Label
    Friend WithEvents lblMinPlanTime As System.Windows.Forms.Label
    Friend WithEvents lblMaxPlanTime As System.Windows.Forms.Label
    Friend WithEvents txtEscortType As System.Windows.Forms.TextBox
    Friend WithEvents lblEscortType As System.Windows.Forms.Label
    Friend WithEvents lblMinDistSimilar As System.Windows.Forms.Label
    Friend WithEvents lblMinTimeSimilar As System.Windows.Forms.Label
    Friend WithEvents txtSpecialCapapilities As System.Windows.Forms.TextBox
    Friend WithEvents SpecialCapapilities As System.Windows.Forms.Label
    Friend WithEvents chbBit_31 As System.Windows.Forms.CheckBox
    Friend WithEvents chbBit_30 As System.Windows.Forms.CheckBox
    Friend WithEvents grpSpecialCapabilities As System.Windows.Forms.GroupBox
    Friend WithEvents chbSC_Bit_7 As System.Windows.Forms.CheckBox
    Friend WithEvents chbSC_Bit_6 As System.Windows.Forms.CheckBox
    Friend WithEvents chbSC_Bit_5 As System.Windows.Forms.CheckBox
    Friend WithEvents chbSC_Bit_4 As System.Windows.Forms.CheckBox
    Friend WithEvents chbSC_Bit_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chbSC_Bit_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chbSC_Bit_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chbSC_Bit_0 As System.Windows.Forms.CheckBox
    Friend WithEvents lblTgtMinAltInfo As System.Windows.Forms.Label
    Friend WithEvents lblTgtMaxAltInfo As System.Windows.Forms.Label
    Friend WithEvents lblMisAltHighInfo As System.Windows.Forms.Label
    Friend WithEvents lblSeparationTimeInfo As System.Windows.Forms.Label
    Friend WithEvents lblLoiterTimeInfo As System.Windows.Forms.Label
    Friend WithEvents lblMinPlanTimeInfo As System.Windows.Forms.Label
    Friend WithEvents lblMaxPlanTimeInfo As System.Windows.Forms.Label
    Friend WithEvents lblMinDistSimilarInfo As System.Windows.Forms.Label
    Friend WithEvents lblMinTimeSimilarInfo As System.Windows.Forms.Label
    Friend WithEvents cboTgtType As System.Windows.Forms.ComboBox
    Friend WithEvents cboTgtDesc As System.Windows.Forms.ComboBox
    Friend WithEvents cboTgtProfile As System.Windows.Forms.ComboBox
    Friend WithEvents cboMisProfile As System.Windows.Forms.ComboBox
    Friend WithEvents cboRouteWpType As System.Windows.Forms.ComboBox
    Friend WithEvents cboTgtWpType As System.Windows.Forms.ComboBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents cboRole As System.Windows.Forms.ComboBox
    Friend WithEvents cboEscortType As System.Windows.Forms.ComboBox
    Friend WithEvents numTgtMinAlt As System.Windows.Forms.NumericUpDown
    Friend WithEvents numTgtMaxAlt As System.Windows.Forms.NumericUpDown
    Friend WithEvents numMisAltHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents numLoiterTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents numMinPlanTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents numMaxPlanTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents numMinTimeSimilar As System.Windows.Forms.NumericUpDown
    Friend WithEvents numMinDistSimilar As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMisStrengthInfo As System.Windows.Forms.Label
    Friend WithEvents numMisStrength As System.Windows.Forms.NumericUpDown
    Friend WithEvents numSeparationTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSeparationTimeExtra As System.Windows.Forms.Label
End Class
End Namespace
