Namespace MissionCommander
Partial Class fclsAddBattalion
    Inherits System.Windows.Forms.Form

    Friend WithEvents chbAirDefence As System.Windows.Forms.CheckBox
    Friend WithEvents chbRadar As System.Windows.Forms.CheckBox
    Friend WithEvents grpArmy As System.Windows.Forms.GroupBox
    Friend WithEvents chbFortification As System.Windows.Forms.CheckBox
    Friend WithEvents chbHarts As System.Windows.Forms.CheckBox
    Friend WithEvents chbArmyBase As System.Windows.Forms.CheckBox
    Friend WithEvents grpFactory As System.Windows.Forms.GroupBox
    Friend WithEvents chbRefinery As System.Windows.Forms.CheckBox
    Friend WithEvents chbFactory As System.Windows.Forms.CheckBox
    Friend WithEvents chbChemical As System.Windows.Forms.CheckBox
    Friend WithEvents dgvRoster As System.Windows.Forms.DataGridView
    Friend WithEvents chbMaritimePatrol As System.Windows.Forms.CheckBox
    Friend WithEvents chbAllObjectives As System.Windows.Forms.CheckBox
    Friend WithEvents lblBatType As System.Windows.Forms.Label
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents lblDivInfo As System.Windows.Forms.Label
    Friend WithEvents numDivision As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDiv As System.Windows.Forms.Label
    Friend WithEvents numName As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOrders As System.Windows.Forms.Label
    Friend WithEvents cboOrders As System.Windows.Forms.ComboBox
    Friend WithEvents grpAaa As System.Windows.Forms.GroupBox
    Friend WithEvents lblAaaPt As System.Windows.Forms.Label
    Friend WithEvents lblAaaRadPt As System.Windows.Forms.Label
    Friend WithEvents lblAaaSupPt As System.Windows.Forms.Label
    Friend WithEvents grpSam As System.Windows.Forms.GroupBox
    Friend WithEvents lblSamPt As System.Windows.Forms.Label
    Friend WithEvents lblSamRadPt As System.Windows.Forms.Label
    Friend WithEvents lblSamSupPt As System.Windows.Forms.Label
    Friend WithEvents lblAaaSupPtVal As System.Windows.Forms.Label
    Friend WithEvents lblAaaRadPtVal As System.Windows.Forms.Label
    Friend WithEvents lblAaaPtVal As System.Windows.Forms.Label
    Friend WithEvents lblSamSupPtVal As System.Windows.Forms.Label
    Friend WithEvents lblSamRadPtVal As System.Windows.Forms.Label
    Friend WithEvents lblSamPtVal As System.Windows.Forms.Label
    Friend WithEvents lblAaaSupVehVal As System.Windows.Forms.Label
    Friend WithEvents lblAaaRadVehVal As System.Windows.Forms.Label
    Friend WithEvents lblAaaVehVal As System.Windows.Forms.Label
    Friend WithEvents lblAaaVeh As System.Windows.Forms.Label
    Friend WithEvents lblAaaRadVeh As System.Windows.Forms.Label
    Friend WithEvents lblAaaSupVeh As System.Windows.Forms.Label
    Friend WithEvents lblSamSupVehVal As System.Windows.Forms.Label
    Friend WithEvents lblSamRadVehVal As System.Windows.Forms.Label
    Friend WithEvents lblSamVehVal As System.Windows.Forms.Label
    Friend WithEvents lblSamVeh As System.Windows.Forms.Label
    Friend WithEvents lblSamRadVeh As System.Windows.Forms.Label
    Friend WithEvents lblSamSupVeh As System.Windows.Forms.Label
    Friend WithEvents lblSamCapable As System.Windows.Forms.Label
    Friend WithEvents numNameRandome As System.Windows.Forms.NumericUpDown
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cboFilter As System.Windows.Forms.ComboBox
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblInService As System.Windows.Forms.Label
End Class
End Namespace
