Namespace MissionCommander
Partial Class fclsAddBrigade
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    Friend WithEvents grpArmy As System.Windows.Forms.GroupBox
    Friend WithEvents chbFortification As System.Windows.Forms.CheckBox
    Friend WithEvents chbHarts As System.Windows.Forms.CheckBox
    Friend WithEvents chbArmyBase As System.Windows.Forms.CheckBox
    Friend WithEvents grpFactory As System.Windows.Forms.GroupBox
    Friend WithEvents chbRefinery As System.Windows.Forms.CheckBox
    Friend WithEvents chbFactory As System.Windows.Forms.CheckBox
    Friend WithEvents chbChemical As System.Windows.Forms.CheckBox
    Friend WithEvents chbMaritimePatrol As System.Windows.Forms.CheckBox
    Friend WithEvents chbAllObjectives As System.Windows.Forms.CheckBox
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents lblPosY As System.Windows.Forms.Label
    Friend WithEvents lblPosX As System.Windows.Forms.Label
    Friend WithEvents grpMapOptions As System.Windows.Forms.GroupBox
    Friend WithEvents grpBattalions As System.Windows.Forms.GroupBox
    Friend WithEvents lblName5 As System.Windows.Forms.Label
    Friend WithEvents cboBat5 As System.Windows.Forms.ComboBox
    Friend WithEvents lblName4 As System.Windows.Forms.Label
    Friend WithEvents cboBat4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblName3 As System.Windows.Forms.Label
    Friend WithEvents cboBat3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblName2 As System.Windows.Forms.Label
    Friend WithEvents cboBat2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblName1 As System.Windows.Forms.Label
    Friend WithEvents cboBat1 As System.Windows.Forms.ComboBox
    Friend WithEvents numName As System.Windows.Forms.NumericUpDown
    Friend WithEvents numBatName5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numBatName4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numBatName3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numBatName2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numBatName1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnLoadBri As System.Windows.Forms.Button
    Friend WithEvents btnStoreBri As System.Windows.Forms.Button
    Friend WithEvents lblOrders As System.Windows.Forms.Label
    Friend WithEvents cboOrders As System.Windows.Forms.ComboBox
    Friend WithEvents numDivision As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDiv As System.Windows.Forms.Label
    Friend WithEvents lblDivInfo As System.Windows.Forms.Label
    Friend WithEvents numYearSelected As System.Windows.Forms.NumericUpDown
    Friend WithEvents chbYearFilter As System.Windows.Forms.CheckBox
    Friend WithEvents lblDescription5 As System.Windows.Forms.Label
    Friend WithEvents lblDate5 As System.Windows.Forms.Label
    Friend WithEvents lblDescription4 As System.Windows.Forms.Label
    Friend WithEvents lblDate4 As System.Windows.Forms.Label
    Friend WithEvents lblDescription3 As System.Windows.Forms.Label
    Friend WithEvents lblDate3 As System.Windows.Forms.Label
    Friend WithEvents lblDescription2 As System.Windows.Forms.Label
    Friend WithEvents lblDate2 As System.Windows.Forms.Label
    Friend WithEvents lblDescription1 As System.Windows.Forms.Label
    Friend WithEvents lblDate1 As System.Windows.Forms.Label
    Friend WithEvents ttpInfo As System.Windows.Forms.ToolTip
    Friend WithEvents lblBat5 As System.Windows.Forms.Label
    Friend WithEvents lblBat4 As System.Windows.Forms.Label
    Friend WithEvents lblBat3 As System.Windows.Forms.Label
    Friend WithEvents lblBat2 As System.Windows.Forms.Label
    Friend WithEvents lblBat1 As System.Windows.Forms.Label
#End Region

End Class
End Namespace
