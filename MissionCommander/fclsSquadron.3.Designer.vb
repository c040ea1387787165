Namespace MissionCommander
Partial Class fclsSquadron
    Inherits System.Windows.Forms.Form

    Friend WithEvents Active As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chbStoresAll As System.Windows.Forms.CheckBox
    Friend WithEvents picFlag As System.Windows.Forms.PictureBox
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PilotName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Skills As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AAKills As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AGKills As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ASKills As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ANKills As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MissionsFlown As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chbHQ As System.Windows.Forms.CheckBox
    Friend WithEvents lblControl As System.Windows.Forms.Label
    Friend WithEvents StoreNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Store As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Count As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Max As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnResupply As System.Windows.Forms.Button
    Friend WithEvents btnClearSchedule As System.Windows.Forms.Button
    Friend WithEvents btnChangeAircraft As System.Windows.Forms.Button
    Friend WithEvents btnClearUsedPilots As System.Windows.Forms.Button
    Friend WithEvents btnClearKilledPilots As System.Windows.Forms.Button
    Friend WithEvents btnAdvOptions As System.Windows.Forms.Button
    Friend WithEvents btnViewModel As System.Windows.Forms.Button
    Friend WithEvents btnViewWpnModel As System.Windows.Forms.Button
    Friend WithEvents lblSkinSet As System.Windows.Forms.Label
    Friend WithEvents grpSkinSet As System.Windows.Forms.GroupBox
    Friend WithEvents lblSkinTotal As System.Windows.Forms.Label
    Friend WithEvents lblSkinInfo As System.Windows.Forms.Label
    Friend WithEvents btnHowTo As System.Windows.Forms.Button
    Friend WithEvents btnHdr As System.Windows.Forms.Button
    Friend WithEvents btnViewSkin As System.Windows.Forms.Button
    Friend WithEvents picStoresError As System.Windows.Forms.PictureBox
    Friend WithEvents cboVehicle As System.Windows.Forms.ComboBox
    Friend WithEvents lblShipAssignment As System.Windows.Forms.Label
    Friend WithEvents btnGetNewPilots As System.Windows.Forms.Button
    Friend WithEvents dgvCampSpecificRating As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblCampSpecificRole As System.Windows.Forms.Label
    Friend WithEvents txtSquadronName As System.Windows.Forms.TextBox
    Friend WithEvents lblRetaskTime As System.Windows.Forms.Label
    Friend WithEvents lblRetaskTimeVal As System.Windows.Forms.Label
    Friend WithEvents lblDay As System.Windows.Forms.Label
    Friend WithEvents lblHour As System.Windows.Forms.Label
    Friend WithEvents numTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMin As System.Windows.Forms.Label
    Friend WithEvents lblSec As System.Windows.Forms.Label
    Friend WithEvents lblShift As System.Windows.Forms.Label
    Friend WithEvents lblNewTime As System.Windows.Forms.Label
    Friend WithEvents grpRetaskTime As System.Windows.Forms.GroupBox
    Friend WithEvents btnRetaskTimeSet As System.Windows.Forms.Button

End Class
End Namespace
