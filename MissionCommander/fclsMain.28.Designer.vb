Imports MBServerFixerTypes
Imports BMSData.TheaterInfo
Imports MissionCommander.clsMain

Namespace MissionCommander
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents pnlIconSeaCarrier As System.Windows.Forms.Panel
    Friend WithEvents pnlIconSeaCruiser As System.Windows.Forms.Panel
    Friend WithEvents pnlIconSeaAmphibious As System.Windows.Forms.Panel
    Friend WithEvents pnlIconSeaTanker As System.Windows.Forms.Panel
    Friend WithEvents pnlIconSeaPatrol As System.Windows.Forms.Panel
    Friend WithEvents pnlIconSeaSupply As System.Windows.Forms.Panel
    Friend WithEvents pnlIconSeaFrigate As System.Windows.Forms.Panel
    Friend WithEvents pnlIconSeaTransport As System.Windows.Forms.Panel
    Friend WithEvents chbSeaTransport As System.Windows.Forms.CheckBox
    Friend WithEvents pnlIconAirFlights As System.Windows.Forms.Panel
    Friend WithEvents pnlIconAirSquadron As System.Windows.Forms.Panel
    Friend WithEvents pnlIconAirAttackHeli As System.Windows.Forms.Panel
    Friend WithEvents pnlIconAirRecon As System.Windows.Forms.Panel
    Friend WithEvents pnlIconAirAntiSub As System.Windows.Forms.Panel
    Friend WithEvents pnlIconAirTransport As System.Windows.Forms.Panel
    Friend WithEvents pnlIconAirBomber As System.Windows.Forms.Panel
    Friend WithEvents pnlIconAirTanker As System.Windows.Forms.Panel
    Friend WithEvents pnlIconAirAttack As System.Windows.Forms.Panel
    Friend WithEvents pnlIconAirAwacs As System.Windows.Forms.Panel
    Friend WithEvents pnlIconAirFighter As System.Windows.Forms.Panel
    Friend WithEvents grpAirHeli As System.Windows.Forms.GroupBox
    Friend WithEvents grpAirType As System.Windows.Forms.GroupBox
    Friend WithEvents pnlIconAirHeli As System.Windows.Forms.Panel
    Friend WithEvents chbHeli As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRecent12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecent13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecent14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecent15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecent16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblStep5Info2 As System.Windows.Forms.Label
    Friend WithEvents lblStep1Info2 As System.Windows.Forms.Label
    Friend WithEvents AddBattalionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddBrigadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tabMissionData As System.Windows.Forms.TabPage
    Friend WithEvents cboMissionDataTeam As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridViewTextBoxColumn155 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Note As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn156 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TgtProfile As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MisAlt As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
