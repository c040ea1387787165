Namespace MissionCommander
Partial Class fclsAddBrigade
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboObjectives As System.Windows.Forms.ComboBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblObjective As System.Windows.Forms.Label
    Friend WithEvents picFlag As System.Windows.Forms.PictureBox
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblNameInfo As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents grpOptions As System.Windows.Forms.GroupBox
    Friend WithEvents lblCoordinates As System.Windows.Forms.Label
    Friend WithEvents lblFeet As System.Windows.Forms.Label

    Friend WithEvents cntAddBrigadeMap As MissionCommander.cntImageControl
    Friend WithEvents lblLocY As System.Windows.Forms.Label
    Friend WithEvents lblLocationY As System.Windows.Forms.Label
    Friend WithEvents lblLocX As System.Windows.Forms.Label
    Friend WithEvents lblLocationX As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents grpAirports As System.Windows.Forms.GroupBox
    Friend WithEvents chbHighwayStrips As System.Windows.Forms.CheckBox
    Friend WithEvents chbAirports As System.Windows.Forms.CheckBox
    Friend WithEvents chbNames As System.Windows.Forms.CheckBox
    Friend WithEvents grpNaval As System.Windows.Forms.GroupBox
    Friend WithEvents chbPort As System.Windows.Forms.CheckBox
    Friend WithEvents grpInfrastructure As System.Windows.Forms.GroupBox
    Friend WithEvents chbBridge As System.Windows.Forms.CheckBox
    Friend WithEvents grpCommand As System.Windows.Forms.GroupBox
    Friend WithEvents chbRadioTower As System.Windows.Forms.CheckBox
    Friend WithEvents chbCCC As System.Windows.Forms.CheckBox
    Friend WithEvents grpLogistic As System.Windows.Forms.GroupBox
    Friend WithEvents chbDepot As System.Windows.Forms.CheckBox
    Friend WithEvents grpCity As System.Windows.Forms.GroupBox
    Friend WithEvents chbVillage As System.Windows.Forms.CheckBox
    Friend WithEvents chbTown As System.Windows.Forms.CheckBox
    Friend WithEvents chbCity As System.Windows.Forms.CheckBox
    Friend WithEvents grpPower As System.Windows.Forms.GroupBox
    Friend WithEvents chbNuclearPlant As System.Windows.Forms.CheckBox
    Friend WithEvents chbPowerPlant As System.Windows.Forms.CheckBox
    Friend WithEvents grpAirDefence As System.Windows.Forms.GroupBox
    Friend WithEvents chbAirDefence As System.Windows.Forms.CheckBox
    Friend WithEvents chbRadar As System.Windows.Forms.CheckBox
End Class
End Namespace
