Namespace MissionCommander
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents tabObjDelta As System.Windows.Forms.TabPage
    Friend WithEvents tabPersist As System.Windows.Forms.TabPage
    Friend WithEvents tabPilots As System.Windows.Forms.TabPage
    Friend WithEvents tabEvents As System.Windows.Forms.TabPage
    Friend WithEvents tabPol As System.Windows.Forms.TabPage
    Friend WithEvents tabVc As System.Windows.Forms.TabPage
    Friend WithEvents tabObjStrings As System.Windows.Forms.TabPage
    Friend WithEvents txtVC As System.Windows.Forms.TextBox
    Friend WithEvents btnTaskforces As System.Windows.Forms.Button
    Friend WithEvents btnBattalions As System.Windows.Forms.Button
    Friend WithEvents btnBrigades As System.Windows.Forms.Button
    Friend WithEvents btnAllLand As System.Windows.Forms.Button
    Friend WithEvents btnFlights As System.Windows.Forms.Button
    Friend WithEvents btnPackages As System.Windows.Forms.Button
    Friend WithEvents btnSquadrons As System.Windows.Forms.Button
    Friend WithEvents btnAllAir As System.Windows.Forms.Button
    Friend WithEvents btnAllUnits As System.Windows.Forms.Button
    Friend WithEvents chbMaritimePatrol As System.Windows.Forms.CheckBox
    Friend WithEvents grpLandCombat As System.Windows.Forms.GroupBox
    Friend WithEvents chbLandMech As System.Windows.Forms.CheckBox
    Friend WithEvents chbLandInfantry As System.Windows.Forms.CheckBox
    Friend WithEvents chbLandAirMobile As System.Windows.Forms.CheckBox
    Friend WithEvents chbLandArmor As System.Windows.Forms.CheckBox
    Friend WithEvents chbLandArmoredCav As System.Windows.Forms.CheckBox
    Friend WithEvents chbLandHq As System.Windows.Forms.CheckBox
    Friend WithEvents chbLandSpArt As System.Windows.Forms.CheckBox
    Friend WithEvents chbLandMarine As System.Windows.Forms.CheckBox
    Friend WithEvents chbLandMissile As System.Windows.Forms.CheckBox
    Friend WithEvents chbLandTowedArt As System.Windows.Forms.CheckBox
    Friend WithEvents chbLandEngineer As System.Windows.Forms.CheckBox
    Friend WithEvents chbSeaPatrol As System.Windows.Forms.CheckBox
    Friend WithEvents chbSeaFrigate As System.Windows.Forms.CheckBox
    Friend WithEvents chbSeaDestroyer As System.Windows.Forms.CheckBox
    Friend WithEvents chbSeaCruiser As System.Windows.Forms.CheckBox
    Friend WithEvents chbSeaAmphibious As System.Windows.Forms.CheckBox
    Friend WithEvents chbLandRockets As System.Windows.Forms.CheckBox
    Friend WithEvents chbAllSea As System.Windows.Forms.CheckBox
    Friend WithEvents chbAllLand As System.Windows.Forms.CheckBox
    Friend WithEvents chbSeaTanker As System.Windows.Forms.CheckBox
    Friend WithEvents chbShowLinks As System.Windows.Forms.CheckBox
    Friend WithEvents grpGeoPoint As System.Windows.Forms.GroupBox
    Friend WithEvents chbIntersection As System.Windows.Forms.CheckBox

End Class
End Namespace
