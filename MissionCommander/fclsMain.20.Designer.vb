Namespace MissionCommander
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtStartStatSupplyLevel As System.Windows.Forms.TextBox
    Friend WithEvents txtStartStatSupply As System.Windows.Forms.TextBox
    Friend WithEvents txtStartStatAirDefence As System.Windows.Forms.TextBox
    Friend WithEvents lblStartStatShips As System.Windows.Forms.Label
    Friend WithEvents lblStartStatAirbases As System.Windows.Forms.Label
    Friend WithEvents lblStartStatGround As System.Windows.Forms.Label
    Friend WithEvents lblStartStatFuelLevel As System.Windows.Forms.Label
    Friend WithEvents lblStartStatFuel As System.Windows.Forms.Label
    Friend WithEvents lblStartStatAircraft As System.Windows.Forms.Label
    Friend WithEvents lblStartStatSupplyLevel As System.Windows.Forms.Label
    Friend WithEvents lblStartStatSupply As System.Windows.Forms.Label
    Friend WithEvents lblStartStatAirDefence As System.Windows.Forms.Label
    Friend WithEvents BonusPriority As System.Windows.Forms.TabPage
    Friend WithEvents Action As System.Windows.Forms.TabPage
    Friend WithEvents dgvUnitPriority As System.Windows.Forms.DataGridView
    Friend WithEvents btnAddSquadron As System.Windows.Forms.Button
    Friend WithEvents lblUnitCount As System.Windows.Forms.Label
    Friend WithEvents lblFlightMagenta As System.Windows.Forms.Label
    Friend WithEvents chbArmyBase As System.Windows.Forms.CheckBox
    Friend WithEvents chbAirDefence As System.Windows.Forms.CheckBox
    Friend WithEvents chbAirports As System.Windows.Forms.CheckBox
    Friend WithEvents lblOrig As System.Windows.Forms.Label
    Friend WithEvents lblPosX As System.Windows.Forms.Label
    Friend WithEvents lblMouse As System.Windows.Forms.Label
    Friend WithEvents lblCoordinates As System.Windows.Forms.Label
    Friend WithEvents lblFeet As System.Windows.Forms.Label
    Friend WithEvents lblInfo0 As System.Windows.Forms.Label
    Friend WithEvents chbPowerPlant As System.Windows.Forms.CheckBox
    Friend WithEvents chbBridge As System.Windows.Forms.CheckBox
    Friend WithEvents lsbSelect As System.Windows.Forms.ListBox
    Friend WithEvents chbCCC As System.Windows.Forms.CheckBox
    Friend WithEvents grpPower As System.Windows.Forms.GroupBox
    Friend WithEvents chbNuclearPlant As System.Windows.Forms.CheckBox
    Friend WithEvents chbNames As System.Windows.Forms.CheckBox
    Friend WithEvents grpAirports As System.Windows.Forms.GroupBox
    Friend WithEvents chbHighwayStrips As System.Windows.Forms.CheckBox
    Friend WithEvents grpArmy As System.Windows.Forms.GroupBox
    Friend WithEvents chbHarts As System.Windows.Forms.CheckBox
    Friend WithEvents grpLogistic As System.Windows.Forms.GroupBox
    Friend WithEvents chbFortification As System.Windows.Forms.CheckBox
    Friend WithEvents grpFactory As System.Windows.Forms.GroupBox
    Friend WithEvents chbChemical As System.Windows.Forms.CheckBox
    Friend WithEvents chbFactory As System.Windows.Forms.CheckBox
    Friend WithEvents chbDepot As System.Windows.Forms.CheckBox
    Friend WithEvents grpCommand As System.Windows.Forms.GroupBox
    Friend WithEvents chbRadar As System.Windows.Forms.CheckBox
    Friend WithEvents chbRadioTower As System.Windows.Forms.CheckBox
    Friend WithEvents grpNaval As System.Windows.Forms.GroupBox
    Friend WithEvents chbPort As System.Windows.Forms.CheckBox
    Friend WithEvents grpInfrastructure As System.Windows.Forms.GroupBox

End Class
End Namespace
