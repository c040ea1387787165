Namespace MissionCommander
Partial Class fclsObjective
    Inherits System.Windows.Forms.Form

    Friend WithEvents objLinkWheeled As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents objLinkTracked As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents objLinkLowAir As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents objLinkAir As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents objLinkNaval As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents objLinkRail As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents objLinkEmpty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grpNewTerrain As System.Windows.Forms.GroupBox
    Friend WithEvents btnAddToShiftList As System.Windows.Forms.Button
    Friend WithEvents grpTilesNewTerrain As System.Windows.Forms.GroupBox
    Friend WithEvents picNewTile As System.Windows.Forms.PictureBox
    Friend WithEvents lblTileNew As System.Windows.Forms.Label
    Friend WithEvents lblShiftListXY As System.Windows.Forms.Label
    Friend WithEvents txtObjTest As System.Windows.Forms.TextBox
    Friend WithEvents rbn7km As System.Windows.Forms.RadioButton
    Friend WithEvents rbn3km As System.Windows.Forms.RadioButton
    Friend WithEvents lblClickToSet As System.Windows.Forms.Label
    Friend WithEvents rbn5km As System.Windows.Forms.RadioButton
    Friend WithEvents btnTerrainElevation As System.Windows.Forms.Button
    Friend WithEvents chbShowGrid As System.Windows.Forms.CheckBox
    Friend WithEvents lblHdg As System.Windows.Forms.Label
    Friend WithEvents numHeading As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnUpdateObjData As System.Windows.Forms.Button
    Friend WithEvents lblObjY As System.Windows.Forms.Label
    Friend WithEvents lblObjX As System.Windows.Forms.Label
    Friend WithEvents lblObjHdg As System.Windows.Forms.Label
    Friend WithEvents btnRadFull As System.Windows.Forms.Button
    Friend WithEvents rbn13km As System.Windows.Forms.RadioButton
    Friend WithEvents rbn9km As System.Windows.Forms.RadioButton
    Friend WithEvents rbn11km As System.Windows.Forms.RadioButton
    Friend WithEvents btnImportCampObjData As System.Windows.Forms.Button
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblEditorVersion As System.Windows.Forms.Label
    Friend WithEvents lblElv As System.Windows.Forms.Label
    Friend WithEvents lblElevation As System.Windows.Forms.Label
    Friend WithEvents lblVar As System.Windows.Forms.Label
    Friend WithEvents lblMagVar As System.Windows.Forms.Label
    Friend WithEvents btnCreateChart As System.Windows.Forms.Button
    Friend WithEvents grpHeliPts As System.Windows.Forms.GroupBox
    Friend WithEvents lblHeliWarning As System.Windows.Forms.Label
    Friend WithEvents lblHeliPtVal As System.Windows.Forms.Label
    Friend WithEvents lblHeliPt As System.Windows.Forms.Label
    Friend WithEvents lblObjBasFlagInfo As System.Windows.Forms.Label
    Friend WithEvents lblOcdNr As System.Windows.Forms.Label
    Friend WithEvents grpObjShift As System.Windows.Forms.GroupBox
End Class
End Namespace
