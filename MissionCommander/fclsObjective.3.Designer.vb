Namespace MissionCommander
Partial Class fclsObjective
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmsLink As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EditLinks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteLinks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents ttpObjectives As System.Windows.Forms.ToolTip
    Friend WithEvents chbHasRadarData As System.Windows.Forms.CheckBox
    Friend WithEvents grpRadarMetrics As System.Windows.Forms.GroupBox
    Friend WithEvents chbInterest As System.Windows.Forms.CheckBox
    Friend WithEvents txtBaseFlagsInt As System.Windows.Forms.TextBox
    Friend WithEvents lblBaseFlagsInfo As System.Windows.Forms.Label
    Friend WithEvents rdbObjDelta As System.Windows.Forms.RadioButton
    Friend WithEvents grpDeltas As System.Windows.Forms.GroupBox
    Friend WithEvents rdbObjDeltaHasDiffOwner As System.Windows.Forms.RadioButton
    Friend WithEvents rdbObjDeltaHasDamage As System.Windows.Forms.RadioButton
    Friend WithEvents txtFeatures As System.Windows.Forms.TextBox
    Friend WithEvents grpFeatures As System.Windows.Forms.GroupBox
    Friend WithEvents lblNameId As System.Windows.Forms.Label
    Friend WithEvents btnViewSnapshot As System.Windows.Forms.Button
    Friend WithEvents grpSnapshot As System.Windows.Forms.GroupBox
    Friend WithEvents picSnapshot As System.Windows.Forms.PictureBox
    Friend WithEvents lblRadInfo8 As System.Windows.Forms.Label
    Friend WithEvents lblRadInfo7 As System.Windows.Forms.Label
    Friend WithEvents lblRadInfo6 As System.Windows.Forms.Label
    Friend WithEvents lblRadInfo5 As System.Windows.Forms.Label
    Friend WithEvents lblRadInfo4 As System.Windows.Forms.Label
    Friend WithEvents lblRadInfo3 As System.Windows.Forms.Label
    Friend WithEvents lblRadInfo2 As System.Windows.Forms.Label
    Friend WithEvents lblRadInfo1 As System.Windows.Forms.Label
    Friend WithEvents picRadarMetrics As System.Windows.Forms.PictureBox
    Friend WithEvents btnCalRad As System.Windows.Forms.Button
    Friend WithEvents numIcon As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpInfoOnly As System.Windows.Forms.GroupBox
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents btnStationIls As System.Windows.Forms.Button
    Friend WithEvents lblTile As System.Windows.Forms.Label
    Friend WithEvents lblTileVal As System.Windows.Forms.Label
    Friend WithEvents picTileB1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnViewTiles As System.Windows.Forms.Button
    Friend WithEvents grpTiles As System.Windows.Forms.GroupBox
    Friend WithEvents picTileC3 As System.Windows.Forms.PictureBox
    Friend WithEvents picTileA3 As System.Windows.Forms.PictureBox
    Friend WithEvents picTileB3 As System.Windows.Forms.PictureBox
    Friend WithEvents picTileC2 As System.Windows.Forms.PictureBox
    Friend WithEvents picTileA2 As System.Windows.Forms.PictureBox
    Friend WithEvents picTileB2 As System.Windows.Forms.PictureBox
    Friend WithEvents picTileC1 As System.Windows.Forms.PictureBox
    Friend WithEvents picTileA1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnRefreshTiles As System.Windows.Forms.Button
    Friend WithEvents btnDelAllLinks As System.Windows.Forms.Button
    Friend WithEvents btnBmsEditor As System.Windows.Forms.Button
    Friend WithEvents lblMaxLinks As System.Windows.Forms.Label
    Friend WithEvents objLinkNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents objLinkName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents objLinkNode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDist As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents objLinkStatic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents objLinkFoot As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
