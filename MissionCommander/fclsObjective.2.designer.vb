Namespace MissionCommander
    Partial Class fclsObjective
        Inherits System.Windows.Forms.Form

        Friend WithEvents txtRadar2 As System.Windows.Forms.TextBox
        Friend WithEvents lblRad3 As System.Windows.Forms.Label
        Friend WithEvents txtRadar1 As System.Windows.Forms.TextBox
        Friend WithEvents lblRad2 As System.Windows.Forms.Label
        Friend WithEvents txtRadar0 As System.Windows.Forms.TextBox
        Friend WithEvents lblRad1 As System.Windows.Forms.Label
        Friend WithEvents lblFeetY As System.Windows.Forms.Label
        Friend WithEvents lblFeetX As System.Windows.Forms.Label
        Friend WithEvents lblCoordsE As System.Windows.Forms.Label
        Friend WithEvents lblCoordsN As System.Windows.Forms.Label
        Friend WithEvents numZ As System.Windows.Forms.NumericUpDown
        Friend WithEvents numY As System.Windows.Forms.NumericUpDown
        Friend WithEvents numX As System.Windows.Forms.NumericUpDown
        Friend WithEvents grpSupply As System.Windows.Forms.GroupBox
        Friend WithEvents txtLosses As System.Windows.Forms.TextBox
        Friend WithEvents lblLosses As System.Windows.Forms.Label
        Friend WithEvents lblPriority As System.Windows.Forms.Label
        Friend WithEvents txtSupply As System.Windows.Forms.TextBox
        Friend WithEvents lblSupply As System.Windows.Forms.Label
        Friend WithEvents txtFuel As System.Windows.Forms.TextBox
        Friend WithEvents lblFuel As System.Windows.Forms.Label
        Friend WithEvents lblPriorityVal As System.Windows.Forms.Label
        Friend WithEvents trbPriority As System.Windows.Forms.TrackBar
        Friend WithEvents lblBaseFlagsVal As System.Windows.Forms.Label
        Friend WithEvents lblObjFlagsVal As System.Windows.Forms.Label
        Friend WithEvents lblBaseFlags As System.Windows.Forms.Label
        Friend WithEvents lblObjFlags As System.Windows.Forms.Label
        Friend WithEvents chbEmpty2 As System.Windows.Forms.CheckBox
        Friend WithEvents chbEngineersAssigned As System.Windows.Forms.CheckBox
        Friend WithEvents chbB2 As System.Windows.Forms.CheckBox
        Friend WithEvents chbB1 As System.Windows.Forms.CheckBox
        Friend WithEvents chbJammed As System.Windows.Forms.CheckBox
        Friend WithEvents chbB3 As System.Windows.Forms.CheckBox
        Friend WithEvents grpBaseFlags As System.Windows.Forms.GroupBox
        Friend WithEvents chbBaseEmitting As System.Windows.Forms.CheckBox
        Friend WithEvents chbBaseJammed As System.Windows.Forms.CheckBox
        Friend WithEvents chbHasTcn As System.Windows.Forms.CheckBox
        Friend WithEvents chbAggregate As System.Windows.Forms.CheckBox
        Friend WithEvents chbReservedOnly As System.Windows.Forms.CheckBox
        Friend WithEvents chbInSimList As System.Windows.Forms.CheckBox
        Friend WithEvents chbHasDelta As System.Windows.Forms.CheckBox
        Friend WithEvents chbInPackage As System.Windows.Forms.CheckBox
        Friend WithEvents chbAwake As System.Windows.Forms.CheckBox
        Friend WithEvents chbChecked As System.Windows.Forms.CheckBox
        Friend WithEvents grpSpot As System.Windows.Forms.GroupBox
        Friend WithEvents txtSpotted As System.Windows.Forms.TextBox
        Friend WithEvents lblSpotted As System.Windows.Forms.Label
        Friend WithEvents txtSpotTime As System.Windows.Forms.TextBox
        Friend WithEvents lblSpotTime As System.Windows.Forms.Label
        Friend WithEvents grpLinks As System.Windows.Forms.GroupBox
        Friend WithEvents dgvObjLinks As System.Windows.Forms.DataGridView
        Friend WithEvents btnApply As System.Windows.Forms.Button
        Friend WithEvents lblObjFlagsInt As System.Windows.Forms.Label
        Friend WithEvents cboParentId As System.Windows.Forms.ComboBox
        Friend WithEvents txtLastRepair As System.Windows.Forms.TextBox
        Friend WithEvents lblLastRepair As System.Windows.Forms.Label
        Friend WithEvents btnAddLink As System.Windows.Forms.Button
    End Class
End Namespace
