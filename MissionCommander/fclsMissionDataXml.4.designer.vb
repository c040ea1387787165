Namespace MissionCommander
Partial Class fclsMissionDataXml
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblMinPlanTimeExtra As System.Windows.Forms.Label
    Friend WithEvents lblMaxPlanTimeExtra As System.Windows.Forms.Label
    Friend WithEvents lblMinTimeSimilarExtra As System.Windows.Forms.Label
    Friend WithEvents numMisAltLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMisAltLowInfo As System.Windows.Forms.Label
    Friend WithEvents lblMisAltLow As System.Windows.Forms.Label
    Friend WithEvents grpLoiter As System.Windows.Forms.GroupBox
    Friend WithEvents numLoiterTimeEscortFlight As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLoiterTimeEscortFlight As System.Windows.Forms.Label
    Friend WithEvents lblLoiterTimeEscortFlightInfo As System.Windows.Forms.Label
    Friend WithEvents numLoiterTrackDist As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLoiterTrackDist As System.Windows.Forms.Label
    Friend WithEvents lblLoiterTrackDistInfo As System.Windows.Forms.Label
    Friend WithEvents numLoiterOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLoiterOffset As System.Windows.Forms.Label
    Friend WithEvents lblLoiterOffsetInfo As System.Windows.Forms.Label
    Friend WithEvents lblLoiterDirection As System.Windows.Forms.Label
    Friend WithEvents lblLoiterDirectionInfo As System.Windows.Forms.Label
    Friend WithEvents numLoiterDistance As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLoiterDistance As System.Windows.Forms.Label
    Friend WithEvents lblLoiterDistanceInfo As System.Windows.Forms.Label
    Friend WithEvents numLoiterTimeMinimum As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbLloiterTimeMinimum As System.Windows.Forms.Label
    Friend WithEvents lblLoiterTimeMinimumInfo As System.Windows.Forms.Label
    Friend WithEvents lblLoiterTimeEscortFlightExtra As System.Windows.Forms.Label
    Friend WithEvents lblLoiterTimeMinimumExtra As System.Windows.Forms.Label
    Friend WithEvents lblLoiterTimeExtra As System.Windows.Forms.Label
    Friend WithEvents lblLoiterTrackDistExtra As System.Windows.Forms.Label
    Friend WithEvents lblLoiterDistanceExtra As System.Windows.Forms.Label
    Friend WithEvents lblMinDistSimilarExtra As System.Windows.Forms.Label
    Friend WithEvents cboLoiterDirection As System.Windows.Forms.ComboBox
    Friend WithEvents grpFormation As System.Windows.Forms.GroupBox
    Friend WithEvents lblLoiterOffsetExtra As System.Windows.Forms.Label
    Friend WithEvents lblFormationSpacingPostSplitExtra As System.Windows.Forms.Label
    Friend WithEvents numFormationSpacingPostSplit As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFormationSpacingPostSplit As System.Windows.Forms.Label
    Friend WithEvents lblFormationSpacingPostSplitInfo As System.Windows.Forms.Label
    Friend WithEvents cboFormationTypePostSplit As System.Windows.Forms.ComboBox
    Friend WithEvents lblFormationTypePostSplit As System.Windows.Forms.Label
    Friend WithEvents lblFormationSpacingPostTgtExtra As System.Windows.Forms.Label
    Friend WithEvents numFormationSpacingPostTgt As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFormationSpacingPostTgt As System.Windows.Forms.Label
    Friend WithEvents lblFormationSpacingPostTgtInfo As System.Windows.Forms.Label
    Friend WithEvents cboFormationTypePostTgt As System.Windows.Forms.ComboBox
    Friend WithEvents lblFormationTypePostTgt As System.Windows.Forms.Label
    Friend WithEvents lblFormationSpacingPreTgtExtra As System.Windows.Forms.Label
    Friend WithEvents numFormationSpacingPreTgt As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFormationSpacingPreTgt As System.Windows.Forms.Label
    Friend WithEvents lblFormationSpacingPreTgtInfo As System.Windows.Forms.Label
    Friend WithEvents cboFormationTypePreTgt As System.Windows.Forms.ComboBox
    Friend WithEvents lblFormationTypePreTgt As System.Windows.Forms.Label
    Friend WithEvents lblFormationSpacingPrePushExtra As System.Windows.Forms.Label
    Friend WithEvents numFormationSpacingPrePush As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFormationSpacingPrePush As System.Windows.Forms.Label
    Friend WithEvents lblFormationSpacingPrePushInfo As System.Windows.Forms.Label
    Friend WithEvents cboFormationTypePrePush As System.Windows.Forms.ComboBox
    Friend WithEvents lblFormationTypePrePush As System.Windows.Forms.Label
    Friend WithEvents grpHolding As System.Windows.Forms.GroupBox
    Friend WithEvents lblHoldingDistExtra As System.Windows.Forms.Label
    Friend WithEvents numHoldingDist As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblHoldingDist As System.Windows.Forms.Label
End Class
End Namespace
