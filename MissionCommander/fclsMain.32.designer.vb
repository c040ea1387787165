Namespace MissionCommander
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridViewTextBoxColumn50 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnShowDoubleReport As System.Windows.Forms.Button
    Friend WithEvents lblTwrGndApp As System.Windows.Forms.Label
    Friend WithEvents lblFoundInStationIls As System.Windows.Forms.Label
    Friend WithEvents chbIncludeType As System.Windows.Forms.CheckBox
    Friend WithEvents lblUiMapName As System.Windows.Forms.Label
    Friend WithEvents lblBatInfoDelete As System.Windows.Forms.Label
    Friend WithEvents bgwCreateNewHDR As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblMagVar As System.Windows.Forms.Label
    Friend WithEvents bgwGetHighElv As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblVar As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents Objective As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ObjNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ObjId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ObjX As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ObjY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Control As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Supply As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fuel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Losses As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Priority As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FirstOwner As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmObjFrontLine As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmObjSecLine As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmObjThirdLine As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmNameId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmParentId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTrkDist As System.Windows.Forms.Label
    Friend WithEvents btnCreateAptCharts As System.Windows.Forms.Button
    Friend WithEvents lblNewTerrain As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents grpFullLIne As System.Windows.Forms.GroupBox
    Friend WithEvents grpSingleField As System.Windows.Forms.GroupBox
    Friend WithEvents lblSingleIsFine As System.Windows.Forms.Label
    Friend WithEvents lblSingleCheckField As System.Windows.Forms.Label
    Friend WithEvents btnInfo As System.Windows.Forms.Button
    Friend WithEvents chbFilterUnitsMoving As System.Windows.Forms.CheckBox
    Friend WithEvents chbNoObjLinks As System.Windows.Forms.CheckBox
    Friend WithEvents chbArmyBaseSubType As System.Windows.Forms.CheckBox
    Friend WithEvents chbAirDefenceSubType As System.Windows.Forms.CheckBox
    Friend WithEvents chbDepotSubType As System.Windows.Forms.CheckBox
    Friend WithEvents lblTotalObjShown As System.Windows.Forms.Label
    Friend WithEvents chbBorder As System.Windows.Forms.CheckBox
    Friend WithEvents grpFilter As System.Windows.Forms.GroupBox
    Friend WithEvents numAirDefenceSubType As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnAddAAA As System.Windows.Forms.Button
    Friend WithEvents btnAddSAM As System.Windows.Forms.Button
    Friend WithEvents grpQuickAddingAD As System.Windows.Forms.GroupBox
    Friend WithEvents chbBatInBrigadeOnly As System.Windows.Forms.CheckBox
    Friend WithEvents cboLandUnitOrders As System.Windows.Forms.ComboBox
End Class
End Namespace
