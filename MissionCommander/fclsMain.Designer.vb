Namespace MissionCommander
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents dgvMissionData As System.Windows.Forms.DataGridView
    Friend WithEvents TgtType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Role As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MisProfile As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TgtDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RouteWPType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TgtWPType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TgtMinAlt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TgtMaxAlt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MisAltLow As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SeparationTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LoiterTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MisStrength As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MinPlanTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MaxPlanTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EscortType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MinDistSimilar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MinTimeSimilar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SpecialCapapilities As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Flags As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReqAWACS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReqJSTAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReqECM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReqBDA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReqCaEsc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReqSead As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TriggerEnemyBarcap As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TriggerEnemySweep As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TriggerFriendlyOCA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AddTanker As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NeedTanker As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReqFac As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AddEnemyIntercept As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NoThreat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AvoidThreat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HighThreat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Immediate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MatchSpeed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TargetOnly As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NoBreakPt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DontCoord As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DontUseHelis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DontUseAc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FudgeRange As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExpectDivert As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AssignedTar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NoDistBonus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NoTargetAbort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlyAlways As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HelpRequest As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Strength As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents [Type] As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
