Namespace MissionCommander
Partial Class fclsMissionDataXml
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTeam = New System.Windows.Forms.Label()
        Me.txtFlags = New System.Windows.Forms.TextBox()
        Me.lblFlags = New System.Windows.Forms.Label()
        Me.txtFlagDec = New System.Windows.Forms.TextBox()
        Me.grpFlags = New System.Windows.Forms.GroupBox()
        Me.chbBit_31 = New System.Windows.Forms.CheckBox()
        Me.chbBit_30 = New System.Windows.Forms.CheckBox()
        Me.chbBit_24 = New System.Windows.Forms.CheckBox()
        Me.chbBit_29 = New System.Windows.Forms.CheckBox()
        Me.chbBit_28 = New System.Windows.Forms.CheckBox()
        Me.chbBit_27 = New System.Windows.Forms.CheckBox()
        Me.chbBit_26 = New System.Windows.Forms.CheckBox()
        Me.chbBit_25 = New System.Windows.Forms.CheckBox()
        Me.chbBit_23 = New System.Windows.Forms.CheckBox()
        Me.chbBit_22 = New System.Windows.Forms.CheckBox()
        Me.chbBit_21 = New System.Windows.Forms.CheckBox()
        Me.chbBit_20 = New System.Windows.Forms.CheckBox()
        Me.chbBit_19 = New System.Windows.Forms.CheckBox()
        Me.chbBit_18 = New System.Windows.Forms.CheckBox()
        Me.chbBit_17 = New System.Windows.Forms.CheckBox()
        Me.chbBit_16 = New System.Windows.Forms.CheckBox()
        Me.chbBit_15 = New System.Windows.Forms.CheckBox()
        Me.chbBit_14 = New System.Windows.Forms.CheckBox()
        Me.chbBit_13 = New System.Windows.Forms.CheckBox()
        Me.chbBit_12 = New System.Windows.Forms.CheckBox()
        Me.chbBit_11 = New System.Windows.Forms.CheckBox()
        Me.chbBit_10 = New System.Windows.Forms.CheckBox()
        Me.chbBit_9 = New System.Windows.Forms.CheckBox()
        Me.chbBit_8 = New System.Windows.Forms.CheckBox()
        Me.chbBit_7 = New System.Windows.Forms.CheckBox()
        Me.chbBit_6 = New System.Windows.Forms.CheckBox()
        Me.chbBit_5 = New System.Windows.Forms.CheckBox()
        Me.chbBit_4 = New System.Windows.Forms.CheckBox()
        Me.chbBit_3 = New System.Windows.Forms.CheckBox()
        Me.chbBit_2 = New System.Windows.Forms.CheckBox()
        Me.chbBit_1 = New System.Windows.Forms.CheckBox()
        Me.chbBit_0 = New System.Windows.Forms.CheckBox()
        Me.txtNr = New System.Windows.Forms.TextBox()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.txtType = New System.Windows.Forms.TextBox()
        Me.lblType = New System.Windows.Forms.Label()
        Me.txtTgtType = New System.Windows.Forms.TextBox()
        Me.lblTgtType = New System.Windows.Forms.Label()
        Me.txtRole = New System.Windows.Forms.TextBox()
        Me.lblRole = New System.Windows.Forms.Label()
        Me.txtMisProfile = New System.Windows.Forms.TextBox()
        Me.lblMisProfile = New System.Windows.Forms.Label()
        Me.txtTgtProfile = New System.Windows.Forms.TextBox()
        Me.lblTgtProfile = New System.Windows.Forms.Label()
        Me.txtTgtDesc = New System.Windows.Forms.TextBox()
        Me.lblTgtDesc = New System.Windows.Forms.Label()
        Me.txtRouteWpType = New System.Windows.Forms.TextBox()
        Me.lblRouteWpType = New System.Windows.Forms.Label()
        Me.txtTgtWpType = New System.Windows.Forms.TextBox()
        Me.lbl = New System.Windows.Forms.Label()
        Me.lblTgtMinAlt = New System.Windows.Forms.Label()
        Me.lblTgtMaxAlt = New System.Windows.Forms.Label()
        Me.lblMisAltHigh = New System.Windows.Forms.Label()
        Me.lblSeparationTime = New System.Windows.Forms.Label()
        Me.lblLoiterTime = New System.Windows.Forms.Label()
        Me.lblMisStrength = New System.Windows.Forms.Label()
        Me.lblMinPlanTime = New System.Windows.Forms.Label()
        Me.lblMaxPlanTime = New System.Windows.Forms.Label()
        Me.txtEscortType = New System.Windows.Forms.TextBox()
        Me.lblEscortType = New System.Windows.Forms.Label()
        Me.lblMinDistSimilar = New System.Windows.Forms.Label()
        Me.lblMinTimeSimilar = New System.Windows.Forms.Label()
        Me.txtSpecialCapapilities = New System.Windows.Forms.TextBox()
        Me.SpecialCapapilities = New System.Windows.Forms.Label()
        Me.grpSpecialCapabilities = New System.Windows.Forms.GroupBox()
        Me.chbSC_Bit_7 = New System.Windows.Forms.CheckBox()
        Me.chbSC_Bit_6 = New System.Windows.Forms.CheckBox()
        Me.chbSC_Bit_5 = New System.Windows.Forms.CheckBox()
        Me.chbSC_Bit_4 = New System.Windows.Forms.CheckBox()
        Me.chbSC_Bit_3 = New System.Windows.Forms.CheckBox()
        Me.chbSC_Bit_2 = New System.Windows.Forms.CheckBox()
        Me.chbSC_Bit_1 = New System.Windows.Forms.CheckBox()
        Me.chbSC_Bit_0 = New System.Windows.Forms.CheckBox()
        Me.lblTgtMinAltInfo = New System.Windows.Forms.Label()
        Me.lblTgtMaxAltInfo = New System.Windows.Forms.Label()
        Me.lblMisAltHighInfo = New System.Windows.Forms.Label()
        Me.lblSeparationTimeInfo = New System.Windows.Forms.Label()
        Me.lblLoiterTimeInfo = New System.Windows.Forms.Label()
        Me.lblMinPlanTimeInfo = New System.Windows.Forms.Label()
        Me.lblMaxPlanTimeInfo = New System.Windows.Forms.Label()
        Me.lblMinDistSimilarInfo = New System.Windows.Forms.Label()
        Me.lblMinTimeSimilarInfo = New System.Windows.Forms.Label()
        Me.cboTgtType = New System.Windows.Forms.ComboBox()
        Me.cboTgtDesc = New System.Windows.Forms.ComboBox()
        Me.cboTgtProfile = New System.Windows.Forms.ComboBox()
        Me.cboMisProfile = New System.Windows.Forms.ComboBox()
        Me.cboRouteWpType = New System.Windows.Forms.ComboBox()
        Me.cboTgtWpType = New System.Windows.Forms.ComboBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.cboRole = New System.Windows.Forms.ComboBox()
        Me.cboEscortType = New System.Windows.Forms.ComboBox()
        Me.numTgtMinAlt = New System.Windows.Forms.NumericUpDown()
        Me.numTgtMaxAlt = New System.Windows.Forms.NumericUpDown()
        Me.numMisAltHigh = New System.Windows.Forms.NumericUpDown()
        Me.numLoiterTime = New System.Windows.Forms.NumericUpDown()
        Me.numMinPlanTime = New System.Windows.Forms.NumericUpDown()
        Me.numMaxPlanTime = New System.Windows.Forms.NumericUpDown()
        Me.numMinTimeSimilar = New System.Windows.Forms.NumericUpDown()
        Me.numMinDistSimilar = New System.Windows.Forms.NumericUpDown()
        Me.lblMisStrengthInfo = New System.Windows.Forms.Label()
        Me.numMisStrength = New System.Windows.Forms.NumericUpDown()
        Me.numSeparationTime = New System.Windows.Forms.NumericUpDown()
        Me.lblSeparationTimeExtra = New System.Windows.Forms.Label()
        Me.lblMinPlanTimeExtra = New System.Windows.Forms.Label()
        Me.lblMaxPlanTimeExtra = New System.Windows.Forms.Label()
        Me.lblMinTimeSimilarExtra = New System.Windows.Forms.Label()
        Me.numMisAltLow = New System.Windows.Forms.NumericUpDown()
        Me.lblMisAltLowInfo = New System.Windows.Forms.Label()
        Me.lblMisAltLow = New System.Windows.Forms.Label()
        Me.grpLoiter = New System.Windows.Forms.GroupBox()
        Me.lblLoiterOffsetExtra = New System.Windows.Forms.Label()
        Me.cboLoiterDirection = New System.Windows.Forms.ComboBox()
        Me.lblLoiterTrackDistExtra = New System.Windows.Forms.Label()
        Me.lblLoiterDistanceExtra = New System.Windows.Forms.Label()
        Me.lblLoiterTimeEscortFlightExtra = New System.Windows.Forms.Label()
        Me.lblLoiterTimeMinimumExtra = New System.Windows.Forms.Label()
        Me.lblLoiterTimeExtra = New System.Windows.Forms.Label()
        Me.numLoiterTimeEscortFlight = New System.Windows.Forms.NumericUpDown()
        Me.lblLoiterTimeEscortFlight = New System.Windows.Forms.Label()
        Me.lblLoiterTimeEscortFlightInfo = New System.Windows.Forms.Label()
        Me.numLoiterTrackDist = New System.Windows.Forms.NumericUpDown()
        Me.lblLoiterTrackDist = New System.Windows.Forms.Label()
        Me.lblLoiterTrackDistInfo = New System.Windows.Forms.Label()
        Me.numLoiterOffset = New System.Windows.Forms.NumericUpDown()
        Me.lblLoiterOffset = New System.Windows.Forms.Label()
        Me.lblLoiterOffsetInfo = New System.Windows.Forms.Label()
        Me.lblLoiterDirection = New System.Windows.Forms.Label()
        Me.lblLoiterDirectionInfo = New System.Windows.Forms.Label()
        Me.numLoiterDistance = New System.Windows.Forms.NumericUpDown()
        Me.lblLoiterDistance = New System.Windows.Forms.Label()
        Me.lblLoiterDistanceInfo = New System.Windows.Forms.Label()
        Me.numLoiterTimeMinimum = New System.Windows.Forms.NumericUpDown()
        Me.lbLloiterTimeMinimum = New System.Windows.Forms.Label()
        Me.lblLoiterTimeMinimumInfo = New System.Windows.Forms.Label()
        Me.lblMinDistSimilarExtra = New System.Windows.Forms.Label()
        Me.grpFormation = New System.Windows.Forms.GroupBox()
        Me.lblFormationSpacingPostSplitExtra = New System.Windows.Forms.Label()
        Me.numFormationSpacingPostSplit = New System.Windows.Forms.NumericUpDown()
        Me.lblFormationSpacingPostSplit = New System.Windows.Forms.Label()
        Me.lblFormationSpacingPostSplitInfo = New System.Windows.Forms.Label()
        Me.cboFormationTypePostSplit = New System.Windows.Forms.ComboBox()
        Me.lblFormationTypePostSplit = New System.Windows.Forms.Label()
        Me.lblFormationSpacingPostTgtExtra = New System.Windows.Forms.Label()
        Me.numFormationSpacingPostTgt = New System.Windows.Forms.NumericUpDown()
        Me.lblFormationSpacingPostTgt = New System.Windows.Forms.Label()
        Me.lblFormationSpacingPostTgtInfo = New System.Windows.Forms.Label()
        Me.cboFormationTypePostTgt = New System.Windows.Forms.ComboBox()
        Me.lblFormationTypePostTgt = New System.Windows.Forms.Label()
        Me.lblFormationSpacingPreTgtExtra = New System.Windows.Forms.Label()
        Me.numFormationSpacingPreTgt = New System.Windows.Forms.NumericUpDown()
        Me.lblFormationSpacingPreTgt = New System.Windows.Forms.Label()
        Me.lblFormationSpacingPreTgtInfo = New System.Windows.Forms.Label()
        Me.cboFormationTypePreTgt = New System.Windows.Forms.ComboBox()
        Me.lblFormationTypePreTgt = New System.Windows.Forms.Label()
        Me.lblFormationSpacingPrePushExtra = New System.Windows.Forms.Label()
        Me.numFormationSpacingPrePush = New System.Windows.Forms.NumericUpDown()
        Me.lblFormationSpacingPrePush = New System.Windows.Forms.Label()
        Me.lblFormationSpacingPrePushInfo = New System.Windows.Forms.Label()
        Me.cboFormationTypePrePush = New System.Windows.Forms.ComboBox()
        Me.lblFormationTypePrePush = New System.Windows.Forms.Label()
        Me.grpHolding = New System.Windows.Forms.GroupBox()
        Me.lblHoldingDistExtra = New System.Windows.Forms.Label()
        Me.numHoldingDist = New System.Windows.Forms.NumericUpDown()
        Me.lblHoldingDist = New System.Windows.Forms.Label()
        Me.lblHoldingDistInfo = New System.Windows.Forms.Label()
        Me.lblHoldingTimeExtra = New System.Windows.Forms.Label()
        Me.lblHoldingTimeInfo = New System.Windows.Forms.Label()
        Me.numHoldingTime = New System.Windows.Forms.NumericUpDown()
        Me.lblHoldingTime = New System.Windows.Forms.Label()
        Me.grpThreat = New System.Windows.Forms.GroupBox()
        Me.numMaxGndThreat = New System.Windows.Forms.NumericUpDown()
        Me.lblMaxGndThreatInfo = New System.Windows.Forms.Label()
        Me.lblMaxGndThreat = New System.Windows.Forms.Label()
        Me.numMaxAirThreat = New System.Windows.Forms.NumericUpDown()
        Me.lblMaxAirThreatInfo = New System.Windows.Forms.Label()
        Me.lblMaxAirThreat = New System.Windows.Forms.Label()
        Me.grpFlot = New System.Windows.Forms.GroupBox()
        Me.lblMaxDistToFlotExtra = New System.Windows.Forms.Label()
        Me.lblMinDistToFlotExtra = New System.Windows.Forms.Label()
        Me.numMaxDistToFlot = New System.Windows.Forms.NumericUpDown()
        Me.lblMaxDistToFlotInfo = New System.Windows.Forms.Label()
        Me.lblMaxDistToFlot = New System.Windows.Forms.Label()
        Me.numMinDistToFlot = New System.Windows.Forms.NumericUpDown()
        Me.lblMinDistToFlotKm = New System.Windows.Forms.Label()
        Me.lblMinDistToFlot = New System.Windows.Forms.Label()
        Me.grpFlags.SuspendLayout()
        Me.grpSpecialCapabilities.SuspendLayout()
        CType(Me.numTgtMinAlt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTgtMaxAlt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMisAltHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLoiterTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMinPlanTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMaxPlanTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMinTimeSimilar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMinDistSimilar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMisStrength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSeparationTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMisAltLow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLoiter.SuspendLayout()
        CType(Me.numLoiterTimeEscortFlight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLoiterTrackDist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLoiterOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLoiterDistance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLoiterTimeMinimum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFormation.SuspendLayout()
        CType(Me.numFormationSpacingPostSplit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFormationSpacingPostTgt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFormationSpacingPreTgt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFormationSpacingPrePush, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpHolding.SuspendLayout()
        CType(Me.numHoldingDist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHoldingTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpThreat.SuspendLayout()
        CType(Me.numMaxGndThreat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMaxAirThreat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFlot.SuspendLayout()
        CType(Me.numMaxDistToFlot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMinDistToFlot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeam.Location = New System.Drawing.Point(92, 14)
        Me.lblTeam.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(35, 14)
        Me.lblTeam.TabIndex = 0
        Me.lblTeam.Text = "Team:"
        '
        'txtFlags
        '
        Me.txtFlags.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFlags.Location = New System.Drawing.Point(514, 10)
        Me.txtFlags.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFlags.Name = "txtFlags"
        Me.txtFlags.Size = New System.Drawing.Size(148, 20)
        Me.txtFlags.TabIndex = 1
        '
        'lblFlags
        '
        Me.lblFlags.AutoSize = True
        Me.lblFlags.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFlags.Location = New System.Drawing.Point(454, 14)
        Me.lblFlags.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFlags.Name = "lblFlags"
        Me.lblFlags.Size = New System.Drawing.Size(36, 14)
        Me.lblFlags.TabIndex = 2
        Me.lblFlags.Text = "Flags:"
        '
        'txtFlagDec
        '
        Me.txtFlagDec.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFlagDec.Location = New System.Drawing.Point(672, 10)
        Me.txtFlagDec.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFlagDec.Name = "txtFlagDec"
        Me.txtFlagDec.Size = New System.Drawing.Size(148, 20)
        Me.txtFlagDec.TabIndex = 3
        '
        'grpFlags
        '
        Me.grpFlags.Controls.Add(Me.chbBit_31)
        Me.grpFlags.Controls.Add(Me.chbBit_30)
        Me.grpFlags.Controls.Add(Me.chbBit_24)
        Me.grpFlags.Controls.Add(Me.chbBit_29)
        Me.grpFlags.Controls.Add(Me.chbBit_28)
        Me.grpFlags.Controls.Add(Me.chbBit_27)
        Me.grpFlags.Controls.Add(Me.chbBit_26)
        Me.grpFlags.Controls.Add(Me.chbBit_25)
        Me.grpFlags.Controls.Add(Me.chbBit_23)
        Me.grpFlags.Controls.Add(Me.chbBit_22)
        Me.grpFlags.Controls.Add(Me.chbBit_21)
        Me.grpFlags.Controls.Add(Me.chbBit_20)
        Me.grpFlags.Controls.Add(Me.chbBit_19)
        Me.grpFlags.Controls.Add(Me.chbBit_18)
        Me.grpFlags.Controls.Add(Me.chbBit_17)
        Me.grpFlags.Controls.Add(Me.chbBit_16)
        Me.grpFlags.Controls.Add(Me.chbBit_15)
        Me.grpFlags.Controls.Add(Me.chbBit_14)
        Me.grpFlags.Controls.Add(Me.chbBit_13)
        Me.grpFlags.Controls.Add(Me.chbBit_12)
        Me.grpFlags.Controls.Add(Me.chbBit_11)
        Me.grpFlags.Controls.Add(Me.chbBit_10)
        Me.grpFlags.Controls.Add(Me.chbBit_9)
        Me.grpFlags.Controls.Add(Me.chbBit_8)
        Me.grpFlags.Controls.Add(Me.chbBit_7)
        Me.grpFlags.Controls.Add(Me.chbBit_6)
        Me.grpFlags.Controls.Add(Me.chbBit_5)
        Me.grpFlags.Controls.Add(Me.chbBit_4)
        Me.grpFlags.Controls.Add(Me.chbBit_3)
        Me.grpFlags.Controls.Add(Me.chbBit_2)
        Me.grpFlags.Controls.Add(Me.chbBit_1)
        Me.grpFlags.Controls.Add(Me.chbBit_0)
        Me.grpFlags.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFlags.ForeColor = System.Drawing.Color.Black
        Me.grpFlags.Location = New System.Drawing.Point(452, 32)
        Me.grpFlags.Margin = New System.Windows.Forms.Padding(4)
        Me.grpFlags.Name = "grpFlags"
        Me.grpFlags.Padding = New System.Windows.Forms.Padding(4)
        Me.grpFlags.Size = New System.Drawing.Size(800, 450)
        Me.grpFlags.TabIndex = 4
        Me.grpFlags.TabStop = False
        Me.grpFlags.Text = "Flags"
        '
        'chbBit_31
        '
        Me.chbBit_31.AutoSize = True
        Me.chbBit_31.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_31.Location = New System.Drawing.Point(412, 422)
        Me.chbBit_31.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_31.Name = "chbBit_31"
        Me.chbBit_31.Size = New System.Drawing.Size(87, 18)
        Me.chbBit_31.TabIndex = 31
        Me.chbBit_31.Text = "31. Not used"
        Me.chbBit_31.UseVisualStyleBackColor = True
        '
        'chbBit_30
        '
        Me.chbBit_30.AutoSize = True
        Me.chbBit_30.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_30.Location = New System.Drawing.Point(412, 393)
        Me.chbBit_30.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_30.Name = "chbBit_30"
        Me.chbBit_30.Size = New System.Drawing.Size(160, 18)
        Me.chbBit_30.TabIndex = 30
        Me.chbBit_30.Text = "30. It's from an help request"
        Me.chbBit_30.UseVisualStyleBackColor = True
        '
        'chbBit_24
        '
        Me.chbBit_24.AutoSize = True
        Me.chbBit_24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_24.Location = New System.Drawing.Point(412, 234)
        Me.chbBit_24.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_24.Name = "chbBit_24"
        Me.chbBit_24.Size = New System.Drawing.Size(318, 18)
        Me.chbBit_24.TabIndex = 29
        Me.chbBit_24.Text = "24. This mission is always in range - we'll just load more fuel"
        Me.chbBit_24.UseVisualStyleBackColor = True
        '
        'chbBit_29
        '
        Me.chbBit_29.AutoSize = True
        Me.chbBit_29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_29.Location = New System.Drawing.Point(412, 366)
        Me.chbBit_29.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_29.Name = "chbBit_29"
        Me.chbBit_29.Size = New System.Drawing.Size(252, 18)
        Me.chbBit_29.TabIndex = 28
        Me.chbBit_29.Text = "29. Don't restrict percentage of missions flown"
        Me.chbBit_29.UseVisualStyleBackColor = True
        '
        'chbBit_28
        '
        Me.chbBit_28.AutoSize = True
        Me.chbBit_28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_28.Location = New System.Drawing.Point(412, 339)
        Me.chbBit_28.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_28.Name = "chbBit_28"
        Me.chbBit_28.Size = New System.Drawing.Size(288, 18)
        Me.chbBit_28.TabIndex = 27
        Me.chbBit_28.Text = "28. Don't abort after reaching our target - just fly home"
        Me.chbBit_28.UseVisualStyleBackColor = True
        '
        'chbBit_27
        '
        Me.chbBit_27.AutoSize = True
        Me.chbBit_27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_27.Location = New System.Drawing.Point(412, 312)
        Me.chbBit_27.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_27.Name = "chbBit_27"
        Me.chbBit_27.Size = New System.Drawing.Size(355, 18)
        Me.chbBit_27.TabIndex = 26
        Me.chbBit_27.Text = "27. Don't adjust mission priority by distance to front (add a constant)"
        Me.chbBit_27.UseVisualStyleBackColor = True
        '
        'chbBit_26
        '
        Me.chbBit_26.AutoSize = True
        Me.chbBit_26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_26.Location = New System.Drawing.Point(412, 285)
        Me.chbBit_26.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_26.Name = "chbBit_26"
        Me.chbBit_26.Size = New System.Drawing.Size(263, 18)
        Me.chbBit_26.TabIndex = 25
        Me.chbBit_26.Text = "26. Used for diverts with a specific target in mind"
        Me.chbBit_26.UseVisualStyleBackColor = True
        '
        'chbBit_25
        '
        Me.chbBit_25.AutoSize = True
        Me.chbBit_25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_25.Location = New System.Drawing.Point(412, 260)
        Me.chbBit_25.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_25.Name = "chbBit_25"
        Me.chbBit_25.Size = New System.Drawing.Size(266, 18)
        Me.chbBit_25.TabIndex = 24
        Me.chbBit_25.Text = "25. We want to sit around until we're told to divert"
        Me.chbBit_25.UseVisualStyleBackColor = True
        '
        'chbBit_23
        '
        Me.chbBit_23.AutoSize = True
        Me.chbBit_23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_23.Location = New System.Drawing.Point(412, 208)
        Me.chbBit_23.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_23.Name = "chbBit_23"
        Me.chbBit_23.Size = New System.Drawing.Size(168, 18)
        Me.chbBit_23.TabIndex = 23
        Me.chbBit_23.Text = "23. Loiter pattern is a figure 8"
        Me.chbBit_23.UseVisualStyleBackColor = True
        '
        'chbBit_22
        '
        Me.chbBit_22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_22.Location = New System.Drawing.Point(412, 180)
        Me.chbBit_22.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_22.Name = "chbBit_22"
        Me.chbBit_22.Size = New System.Drawing.Size(338, 22)
        Me.chbBit_22.TabIndex = 22
        Me.chbBit_22.Text = "22. Don't subtract aircraft from the squadron"
        Me.chbBit_22.UseVisualStyleBackColor = True
        '
        'chbBit_21
        '
        Me.chbBit_21.AutoSize = True
        Me.chbBit_21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_21.Location = New System.Drawing.Point(412, 156)
        Me.chbBit_21.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_21.Name = "chbBit_21"
        Me.chbBit_21.Size = New System.Drawing.Size(114, 18)
        Me.chbBit_21.TabIndex = 21
        Me.chbBit_21.Text = "21. Don't use helis"
        Me.chbBit_21.UseVisualStyleBackColor = True
        '
        'chbBit_20
        '
        Me.chbBit_20.AutoSize = True
        Me.chbBit_20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_20.Location = New System.Drawing.Point(412, 130)
        Me.chbBit_20.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_20.Name = "chbBit_20"
        Me.chbBit_20.Size = New System.Drawing.Size(297, 18)
        Me.chbBit_20.TabIndex = 20
        Me.chbBit_20.Text = "20. Don't match ingress/egress times with the main flight"
        Me.chbBit_20.UseVisualStyleBackColor = True
        '
        'chbBit_19
        '
        Me.chbBit_19.AutoSize = True
        Me.chbBit_19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_19.Location = New System.Drawing.Point(412, 104)
        Me.chbBit_19.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_19.Name = "chbBit_19"
        Me.chbBit_19.Size = New System.Drawing.Size(222, 18)
        Me.chbBit_19.TabIndex = 19
        Me.chbBit_19.Text = "19. Don't add a breakpoint to this mission"
        Me.chbBit_19.UseVisualStyleBackColor = True
        '
        'chbBit_18
        '
        Me.chbBit_18.AutoSize = True
        Me.chbBit_18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_18.Location = New System.Drawing.Point(412, 78)
        Me.chbBit_18.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_18.Name = "chbBit_18"
        Me.chbBit_18.Size = New System.Drawing.Size(186, 18)
        Me.chbBit_18.TabIndex = 18
        Me.chbBit_18.Text = "18. Go directly to target and back"
        Me.chbBit_18.UseVisualStyleBackColor = True
        '
        'chbBit_17
        '
        Me.chbBit_17.AutoSize = True
        Me.chbBit_17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_17.Location = New System.Drawing.Point(412, 51)
        Me.chbBit_17.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_17.Name = "chbBit_17"
        Me.chbBit_17.Size = New System.Drawing.Size(268, 18)
        Me.chbBit_17.TabIndex = 17
        Me.chbBit_17.Text = "17. Try to build package with equivalent speed a/c"
        Me.chbBit_17.UseVisualStyleBackColor = True
        '
        'chbBit_16
        '
        Me.chbBit_16.AutoSize = True
        Me.chbBit_16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_16.Location = New System.Drawing.Point(412, 26)
        Me.chbBit_16.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_16.Name = "chbBit_16"
        Me.chbBit_16.Size = New System.Drawing.Size(212, 18)
        Me.chbBit_16.TabIndex = 16
        Me.chbBit_16.Text = "16. Set if I'm looking for aircraft in flight"
        Me.chbBit_16.UseVisualStyleBackColor = True
        '
        'chbBit_15
        '
        Me.chbBit_15.AutoSize = True
        Me.chbBit_15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_15.Location = New System.Drawing.Point(14, 422)
        Me.chbBit_15.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_15.Name = "chbBit_15"
        Me.chbBit_15.Size = New System.Drawing.Size(181, 18)
        Me.chbBit_15.TabIndex = 15
        Me.chbBit_15.Text = "15. Abort only  if extreme Threat"
        Me.chbBit_15.UseVisualStyleBackColor = True
        '
        'chbBit_14
        '
        Me.chbBit_14.AutoSize = True
        Me.chbBit_14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_14.Location = New System.Drawing.Point(14, 393)
        Me.chbBit_14.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_14.Name = "chbBit_14"
        Me.chbBit_14.Size = New System.Drawing.Size(131, 18)
        Me.chbBit_14.TabIndex = 14
        Me.chbBit_14.Text = "14. Dodge AD Vertical"
        Me.chbBit_14.UseVisualStyleBackColor = True
        '
        'chbBit_13
        '
        Me.chbBit_13.AutoSize = True
        Me.chbBit_13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_13.Location = New System.Drawing.Point(14, 366)
        Me.chbBit_13.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_13.Name = "chbBit_13"
        Me.chbBit_13.Size = New System.Drawing.Size(252, 18)
        Me.chbBit_13.TabIndex = 13
        Me.chbBit_13.Text = "13. Abort if above the minimum threat threshold"
        Me.chbBit_13.UseVisualStyleBackColor = True
        '
        'chbBit_12
        '
        Me.chbBit_12.AutoSize = True
        Me.chbBit_12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_12.Location = New System.Drawing.Point(14, 338)
        Me.chbBit_12.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_12.Name = "chbBit_12"
        Me.chbBit_12.Size = New System.Drawing.Size(313, 18)
        Me.chbBit_12.TabIndex = 12
        Me.chbBit_12.Text = "12. Add an enemy intercept mission to intercept this mission"
        Me.chbBit_12.UseVisualStyleBackColor = True
        '
        'chbBit_11
        '
        Me.chbBit_11.AutoSize = True
        Me.chbBit_11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_11.Location = New System.Drawing.Point(14, 312)
        Me.chbBit_11.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_11.Name = "chbBit_11"
        Me.chbBit_11.Size = New System.Drawing.Size(106, 18)
        Me.chbBit_11.TabIndex = 11
        Me.chbBit_11.Text = "11. Request FAC"
        Me.chbBit_11.UseVisualStyleBackColor = True
        '
        'chbBit_10
        '
        Me.chbBit_10.AutoSize = True
        Me.chbBit_10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_10.Location = New System.Drawing.Point(14, 285)
        Me.chbBit_10.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_10.Name = "chbBit_10"
        Me.chbBit_10.Size = New System.Drawing.Size(208, 18)
        Me.chbBit_10.TabIndex = 10
        Me.chbBit_10.Text = "10. This mission can't go w/o a tanker"
        Me.chbBit_10.UseVisualStyleBackColor = True
        '
        'chbBit_9
        '
        Me.chbBit_9.AutoSize = True
        Me.chbBit_9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_9.Location = New System.Drawing.Point(14, 260)
        Me.chbBit_9.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_9.Name = "chbBit_9"
        Me.chbBit_9.Size = New System.Drawing.Size(153, 18)
        Me.chbBit_9.TabIndex = 9
        Me.chbBit_9.Text = "9. Add a tanker, if possible"
        Me.chbBit_9.UseVisualStyleBackColor = True
        '
        'chbBit_8
        '
        Me.chbBit_8.AutoSize = True
        Me.chbBit_8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_8.Location = New System.Drawing.Point(14, 234)
        Me.chbBit_8.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_8.Name = "chbBit_8"
        Me.chbBit_8.Size = New System.Drawing.Size(283, 18)
        Me.chbBit_8.TabIndex = 8
        Me.chbBit_8.Text = "8. Trigger friendly OCA Strike vs enemy assets found"
        Me.chbBit_8.UseVisualStyleBackColor = True
        '
        'chbBit_7
        '
        Me.chbBit_7.AutoSize = True
        Me.chbBit_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_7.Location = New System.Drawing.Point(14, 208)
        Me.chbBit_7.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_7.Name = "chbBit_7"
        Me.chbBit_7.Size = New System.Drawing.Size(145, 18)
        Me.chbBit_7.TabIndex = 7
        Me.chbBit_7.Text = "7. Trigger Enemy SWEEP"
        Me.chbBit_7.UseVisualStyleBackColor = True
        '
        'chbBit_6
        '
        Me.chbBit_6.AutoSize = True
        Me.chbBit_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_6.Location = New System.Drawing.Point(14, 183)
        Me.chbBit_6.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_6.Name = "chbBit_6"
        Me.chbBit_6.Size = New System.Drawing.Size(153, 18)
        Me.chbBit_6.TabIndex = 6
        Me.chbBit_6.Text = "6. Trigger Enemy BARCAP"
        Me.chbBit_6.UseVisualStyleBackColor = True
        '
        'chbBit_5
        '
        Me.chbBit_5.AutoSize = True
        Me.chbBit_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_5.Location = New System.Drawing.Point(14, 156)
        Me.chbBit_5.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_5.Name = "chbBit_5"
        Me.chbBit_5.Size = New System.Drawing.Size(252, 18)
        Me.chbBit_5.TabIndex = 5
        Me.chbBit_5.Text = "5. Request SEAD Escort (if enemy AD present)"
        Me.chbBit_5.UseVisualStyleBackColor = True
        '
        'chbBit_4
        '
        Me.chbBit_4.AutoSize = True
        Me.chbBit_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_4.Location = New System.Drawing.Point(14, 130)
        Me.chbBit_4.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_4.Name = "chbBit_4"
        Me.chbBit_4.Size = New System.Drawing.Size(230, 18)
        Me.chbBit_4.TabIndex = 4
        Me.chbBit_4.Text = "4. Request CA Escort (if enemy responds)"
        Me.chbBit_4.UseVisualStyleBackColor = True
        '
        'chbBit_3
        '
        Me.chbBit_3.AutoSize = True
        Me.chbBit_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_3.Location = New System.Drawing.Point(14, 104)
        Me.chbBit_3.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_3.Name = "chbBit_3"
        Me.chbBit_3.Size = New System.Drawing.Size(103, 18)
        Me.chbBit_3.TabIndex = 3
        Me.chbBit_3.Text = "3. Request BDA"
        Me.chbBit_3.UseVisualStyleBackColor = True
        '
        'chbBit_2
        '
        Me.chbBit_2.AutoSize = True
        Me.chbBit_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_2.Location = New System.Drawing.Point(14, 78)
        Me.chbBit_2.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_2.Name = "chbBit_2"
        Me.chbBit_2.Size = New System.Drawing.Size(102, 18)
        Me.chbBit_2.TabIndex = 2
        Me.chbBit_2.Text = "2. Request ECM"
        Me.chbBit_2.UseVisualStyleBackColor = True
        '
        'chbBit_1
        '
        Me.chbBit_1.AutoSize = True
        Me.chbBit_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_1.Location = New System.Drawing.Point(14, 51)
        Me.chbBit_1.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_1.Name = "chbBit_1"
        Me.chbBit_1.Size = New System.Drawing.Size(113, 18)
        Me.chbBit_1.TabIndex = 1
        Me.chbBit_1.Text = "1. Request JSTAR"
        Me.chbBit_1.UseVisualStyleBackColor = True
        '
        'chbBit_0
        '
        Me.chbBit_0.AutoSize = True
        Me.chbBit_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBit_0.Location = New System.Drawing.Point(14, 26)
        Me.chbBit_0.Margin = New System.Windows.Forms.Padding(4)
        Me.chbBit_0.Name = "chbBit_0"
        Me.chbBit_0.Size = New System.Drawing.Size(120, 18)
        Me.chbBit_0.TabIndex = 0
        Me.chbBit_0.Text = "0. Request AWACS"
        Me.chbBit_0.UseVisualStyleBackColor = True
        '
        'txtNr
        '
        Me.txtNr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNr.Location = New System.Drawing.Point(130, 10)
        Me.txtNr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNr.Name = "txtNr"
        Me.txtNr.Size = New System.Drawing.Size(96, 20)
        Me.txtNr.TabIndex = 5
        '
        'txtNote
        '
        Me.txtNote.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.Location = New System.Drawing.Point(130, 35)
        Me.txtNote.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(271, 20)
        Me.txtNote.TabIndex = 7
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.Location = New System.Drawing.Point(96, 38)
        Me.lblNote.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(32, 14)
        Me.lblNote.TabIndex = 6
        Me.lblNote.Text = "Note:"
        '
        'txtType
        '
        Me.txtType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtType.Location = New System.Drawing.Point(130, 60)
        Me.txtType.Margin = New System.Windows.Forms.Padding(4)
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(96, 20)
        Me.txtType.TabIndex = 9
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.Location = New System.Drawing.Point(75, 63)
        Me.lblType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(52, 14)
        Me.lblType.TabIndex = 8
        Me.lblType.Text = "Mis Type:"
        '
        'txtTgtType
        '
        Me.txtTgtType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTgtType.Location = New System.Drawing.Point(271, 85)
        Me.txtTgtType.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTgtType.Name = "txtTgtType"
        Me.txtTgtType.Size = New System.Drawing.Size(43, 20)
        Me.txtTgtType.TabIndex = 11
        '
        'lblTgtType
        '
        Me.lblTgtType.AutoSize = True
        Me.lblTgtType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTgtType.Location = New System.Drawing.Point(76, 88)
        Me.lblTgtType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTgtType.Name = "lblTgtType"
        Me.lblTgtType.Size = New System.Drawing.Size(51, 14)
        Me.lblTgtType.TabIndex = 10
        Me.lblTgtType.Text = "Tgt Type:"
        '
        'txtRole
        '
        Me.txtRole.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRole.Location = New System.Drawing.Point(354, 112)
        Me.txtRole.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRole.Name = "txtRole"
        Me.txtRole.Size = New System.Drawing.Size(43, 22)
        Me.txtRole.TabIndex = 13
        '
        'lblRole
        '
        Me.lblRole.AutoSize = True
        Me.lblRole.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRole.Location = New System.Drawing.Point(78, 116)
        Me.lblRole.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRole.Name = "lblRole"
        Me.lblRole.Size = New System.Drawing.Size(50, 14)
        Me.lblRole.TabIndex = 12
        Me.lblRole.Text = "Mis Role:"
        '
        'txtMisProfile
        '
        Me.txtMisProfile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisProfile.Location = New System.Drawing.Point(270, 194)
        Me.txtMisProfile.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisProfile.Name = "txtMisProfile"
        Me.txtMisProfile.Size = New System.Drawing.Size(43, 20)
        Me.txtMisProfile.TabIndex = 15
        '
        'lblMisProfile
        '
        Me.lblMisProfile.AutoSize = True
        Me.lblMisProfile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMisProfile.Location = New System.Drawing.Point(69, 197)
        Me.lblMisProfile.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMisProfile.Name = "lblMisProfile"
        Me.lblMisProfile.Size = New System.Drawing.Size(59, 14)
        Me.lblMisProfile.TabIndex = 14
        Me.lblMisProfile.Text = "Mis Profile:"
        '
        'txtTgtProfile
        '
        Me.txtTgtProfile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTgtProfile.Location = New System.Drawing.Point(271, 223)
        Me.txtTgtProfile.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTgtProfile.Name = "txtTgtProfile"
        Me.txtTgtProfile.Size = New System.Drawing.Size(43, 20)
        Me.txtTgtProfile.TabIndex = 17
        '
        'lblTgtProfile
        '
        Me.lblTgtProfile.AutoSize = True
        Me.lblTgtProfile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTgtProfile.Location = New System.Drawing.Point(70, 224)
        Me.lblTgtProfile.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTgtProfile.Name = "lblTgtProfile"
        Me.lblTgtProfile.Size = New System.Drawing.Size(58, 14)
        Me.lblTgtProfile.TabIndex = 16
        Me.lblTgtProfile.Text = "Tgt Profile:"
        '
        'txtTgtDesc
        '
        Me.txtTgtDesc.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTgtDesc.Location = New System.Drawing.Point(354, 139)
        Me.txtTgtDesc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTgtDesc.Name = "txtTgtDesc"
        Me.txtTgtDesc.Size = New System.Drawing.Size(43, 22)
        Me.txtTgtDesc.TabIndex = 19
        '
        'lblTgtDesc
        '
        Me.lblTgtDesc.AutoSize = True
        Me.lblTgtDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTgtDesc.Location = New System.Drawing.Point(46, 144)
        Me.lblTgtDesc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTgtDesc.Name = "lblTgtDesc"
        Me.lblTgtDesc.Size = New System.Drawing.Size(82, 14)
        Me.lblTgtDesc.TabIndex = 18
        Me.lblTgtDesc.Text = "Tgt Description:"
        '
        'txtRouteWpType
        '
        Me.txtRouteWpType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRouteWpType.Location = New System.Drawing.Point(271, 251)
        Me.txtRouteWpType.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRouteWpType.Name = "txtRouteWpType"
        Me.txtRouteWpType.Size = New System.Drawing.Size(43, 20)
        Me.txtRouteWpType.TabIndex = 21
        '
        'lblRouteWpType
        '
        Me.lblRouteWpType.AutoSize = True
        Me.lblRouteWpType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRouteWpType.Location = New System.Drawing.Point(44, 252)
        Me.lblRouteWpType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRouteWpType.Name = "lblRouteWpType"
        Me.lblRouteWpType.Size = New System.Drawing.Size(83, 14)
        Me.lblRouteWpType.TabIndex = 20
        Me.lblRouteWpType.Text = "Route WP Type:"
        '
        'txtTgtWpType
        '
        Me.txtTgtWpType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTgtWpType.Location = New System.Drawing.Point(270, 277)
        Me.txtTgtWpType.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTgtWpType.Name = "txtTgtWpType"
        Me.txtTgtWpType.Size = New System.Drawing.Size(43, 20)
        Me.txtTgtWpType.TabIndex = 23
        '
        'lbl
        '
        Me.lbl.AutoSize = True
        Me.lbl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl.Location = New System.Drawing.Point(57, 278)
        Me.lbl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(70, 14)
        Me.lbl.TabIndex = 22
        Me.lbl.Text = "Tgt WP Type:"
        '
        'lblTgtMinAlt
        '
        Me.lblTgtMinAlt.AutoSize = True
        Me.lblTgtMinAlt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTgtMinAlt.Location = New System.Drawing.Point(68, 327)
        Me.lblTgtMinAlt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTgtMinAlt.Name = "lblTgtMinAlt"
        Me.lblTgtMinAlt.Size = New System.Drawing.Size(59, 14)
        Me.lblTgtMinAlt.TabIndex = 24
        Me.lblTgtMinAlt.Text = "Tgt Min Alt:"
        '
        'lblTgtMaxAlt
        '
        Me.lblTgtMaxAlt.AutoSize = True
        Me.lblTgtMaxAlt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTgtMaxAlt.Location = New System.Drawing.Point(64, 352)
        Me.lblTgtMaxAlt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTgtMaxAlt.Name = "lblTgtMaxAlt"
        Me.lblTgtMaxAlt.Size = New System.Drawing.Size(63, 14)
        Me.lblTgtMaxAlt.TabIndex = 26
        Me.lblTgtMaxAlt.Text = "Tgt Max Alt:"
        '
        'lblMisAltHigh
        '
        Me.lblMisAltHigh.AutoSize = True
        Me.lblMisAltHigh.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMisAltHigh.Location = New System.Drawing.Point(62, 377)
        Me.lblMisAltHigh.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMisAltHigh.Name = "lblMisAltHigh"
        Me.lblMisAltHigh.Size = New System.Drawing.Size(65, 14)
        Me.lblMisAltHigh.TabIndex = 28
        Me.lblMisAltHigh.Text = "Mis Alt High:"
        '
        'lblSeparationTime
        '
        Me.lblSeparationTime.AutoSize = True
        Me.lblSeparationTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeparationTime.Location = New System.Drawing.Point(41, 426)
        Me.lblSeparationTime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSeparationTime.Name = "lblSeparationTime"
        Me.lblSeparationTime.Size = New System.Drawing.Size(87, 14)
        Me.lblSeparationTime.TabIndex = 30
        Me.lblSeparationTime.Text = "Separation Time:"
        '
        'lblLoiterTime
        '
        Me.lblLoiterTime.AutoSize = True
        Me.lblLoiterTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoiterTime.Location = New System.Drawing.Point(83, 18)
        Me.lblLoiterTime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLoiterTime.Name = "lblLoiterTime"
        Me.lblLoiterTime.Size = New System.Drawing.Size(32, 14)
        Me.lblLoiterTime.TabIndex = 32
        Me.lblLoiterTime.Text = "Time:"
        '
        'lblMisStrength
        '
        Me.lblMisStrength.AutoSize = True
        Me.lblMisStrength.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMisStrength.Location = New System.Drawing.Point(58, 303)
        Me.lblMisStrength.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMisStrength.Name = "lblMisStrength"
        Me.lblMisStrength.Size = New System.Drawing.Size(70, 14)
        Me.lblMisStrength.TabIndex = 34
        Me.lblMisStrength.Text = "Mis Strength:"
        '
        'lblMinPlanTime
        '
        Me.lblMinPlanTime.AutoSize = True
        Me.lblMinPlanTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinPlanTime.Location = New System.Drawing.Point(54, 652)
        Me.lblMinPlanTime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMinPlanTime.Name = "lblMinPlanTime"
        Me.lblMinPlanTime.Size = New System.Drawing.Size(74, 14)
        Me.lblMinPlanTime.TabIndex = 36
        Me.lblMinPlanTime.Text = "Min Plan Time:"
        '
        'lblMaxPlanTime
        '
        Me.lblMaxPlanTime.AutoSize = True
        Me.lblMaxPlanTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxPlanTime.Location = New System.Drawing.Point(50, 675)
        Me.lblMaxPlanTime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMaxPlanTime.Name = "lblMaxPlanTime"
        Me.lblMaxPlanTime.Size = New System.Drawing.Size(78, 14)
        Me.lblMaxPlanTime.TabIndex = 38
        Me.lblMaxPlanTime.Text = "Max Plan Time:"
        '
        'txtEscortType
        '
        Me.txtEscortType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEscortType.Location = New System.Drawing.Point(354, 166)
        Me.txtEscortType.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEscortType.Name = "txtEscortType"
        Me.txtEscortType.Size = New System.Drawing.Size(43, 22)
        Me.txtEscortType.TabIndex = 41
        '
        'lblEscortType
        '
        Me.lblEscortType.AutoSize = True
        Me.lblEscortType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEscortType.Location = New System.Drawing.Point(60, 170)
        Me.lblEscortType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEscortType.Name = "lblEscortType"
        Me.lblEscortType.Size = New System.Drawing.Size(67, 14)
        Me.lblEscortType.TabIndex = 40
        Me.lblEscortType.Text = "Escort Type:"
        '
        'lblMinDistSimilar
        '
        Me.lblMinDistSimilar.AutoSize = True
        Me.lblMinDistSimilar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinDistSimilar.Location = New System.Drawing.Point(47, 721)
        Me.lblMinDistSimilar.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMinDistSimilar.Name = "lblMinDistSimilar"
        Me.lblMinDistSimilar.Size = New System.Drawing.Size(81, 14)
        Me.lblMinDistSimilar.TabIndex = 42
        Me.lblMinDistSimilar.Text = "Min Dist Similar:"
        '
        'lblMinTimeSimilar
        '
        Me.lblMinTimeSimilar.AutoSize = True
        Me.lblMinTimeSimilar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinTimeSimilar.Location = New System.Drawing.Point(43, 698)
        Me.lblMinTimeSimilar.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMinTimeSimilar.Name = "lblMinTimeSimilar"
        Me.lblMinTimeSimilar.Size = New System.Drawing.Size(85, 14)
        Me.lblMinTimeSimilar.TabIndex = 44
        Me.lblMinTimeSimilar.Text = "Min Time Similar:"
        '
        'txtSpecialCapapilities
        '
        Me.txtSpecialCapapilities.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpecialCapapilities.Location = New System.Drawing.Point(1013, 511)
        Me.txtSpecialCapapilities.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSpecialCapapilities.Name = "txtSpecialCapapilities"
        Me.txtSpecialCapapilities.Size = New System.Drawing.Size(96, 22)
        Me.txtSpecialCapapilities.TabIndex = 47
        '
        'SpecialCapapilities
        '
        Me.SpecialCapapilities.AutoSize = True
        Me.SpecialCapapilities.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpecialCapapilities.Location = New System.Drawing.Point(857, 514)
        Me.SpecialCapapilities.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.SpecialCapapilities.Name = "SpecialCapapilities"
        Me.SpecialCapapilities.Size = New System.Drawing.Size(126, 16)
        Me.SpecialCapapilities.TabIndex = 46
        Me.SpecialCapapilities.Text = "Special Capapilities:"
        '
        'grpSpecialCapabilities
        '
        Me.grpSpecialCapabilities.Controls.Add(Me.chbSC_Bit_7)
        Me.grpSpecialCapabilities.Controls.Add(Me.chbSC_Bit_6)
        Me.grpSpecialCapabilities.Controls.Add(Me.chbSC_Bit_5)
        Me.grpSpecialCapabilities.Controls.Add(Me.chbSC_Bit_4)
        Me.grpSpecialCapabilities.Controls.Add(Me.chbSC_Bit_3)
        Me.grpSpecialCapabilities.Controls.Add(Me.chbSC_Bit_2)
        Me.grpSpecialCapabilities.Controls.Add(Me.chbSC_Bit_1)
        Me.grpSpecialCapabilities.Controls.Add(Me.chbSC_Bit_0)
        Me.grpSpecialCapabilities.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSpecialCapabilities.ForeColor = System.Drawing.Color.Black
        Me.grpSpecialCapabilities.Location = New System.Drawing.Point(855, 541)
        Me.grpSpecialCapabilities.Margin = New System.Windows.Forms.Padding(4)
        Me.grpSpecialCapabilities.Name = "grpSpecialCapabilities"
        Me.grpSpecialCapabilities.Padding = New System.Windows.Forms.Padding(4)
        Me.grpSpecialCapabilities.Size = New System.Drawing.Size(255, 105)
        Me.grpSpecialCapabilities.TabIndex = 48
        Me.grpSpecialCapabilities.TabStop = False
        Me.grpSpecialCapabilities.Text = "Special Capabilities"
        '
        'chbSC_Bit_7
        '
        Me.chbSC_Bit_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbSC_Bit_7.Location = New System.Drawing.Point(141, 78)
        Me.chbSC_Bit_7.Margin = New System.Windows.Forms.Padding(4)
        Me.chbSC_Bit_7.Name = "chbSC_Bit_7"
        Me.chbSC_Bit_7.Size = New System.Drawing.Size(99, 23)
        Me.chbSC_Bit_7.TabIndex = 16
        Me.chbSC_Bit_7.Text = "7. VTOL"
        Me.chbSC_Bit_7.UseVisualStyleBackColor = True
        '
        'chbSC_Bit_6
        '
        Me.chbSC_Bit_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbSC_Bit_6.Location = New System.Drawing.Point(141, 60)
        Me.chbSC_Bit_6.Margin = New System.Windows.Forms.Padding(4)
        Me.chbSC_Bit_6.Name = "chbSC_Bit_6"
        Me.chbSC_Bit_6.Size = New System.Drawing.Size(93, 23)
        Me.chbSC_Bit_6.TabIndex = 15
        Me.chbSC_Bit_6.Text = "6. Night"
        Me.chbSC_Bit_6.UseVisualStyleBackColor = True
        '
        'chbSC_Bit_5
        '
        Me.chbSC_Bit_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbSC_Bit_5.Location = New System.Drawing.Point(141, 42)
        Me.chbSC_Bit_5.Margin = New System.Windows.Forms.Padding(4)
        Me.chbSC_Bit_5.Name = "chbSC_Bit_5"
        Me.chbSC_Bit_5.Size = New System.Drawing.Size(106, 23)
        Me.chbSC_Bit_5.TabIndex = 14
        Me.chbSC_Bit_5.Text = "5. Stealth"
        Me.chbSC_Bit_5.UseVisualStyleBackColor = True
        '
        'chbSC_Bit_4
        '
        Me.chbSC_Bit_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbSC_Bit_4.Location = New System.Drawing.Point(141, 24)
        Me.chbSC_Bit_4.Margin = New System.Windows.Forms.Padding(4)
        Me.chbSC_Bit_4.Name = "chbSC_Bit_4"
        Me.chbSC_Bit_4.Size = New System.Drawing.Size(99, 23)
        Me.chbSC_Bit_4.TabIndex = 13
        Me.chbSC_Bit_4.Text = "4. All Weather"
        Me.chbSC_Bit_4.UseVisualStyleBackColor = True
        '
        'chbSC_Bit_3
        '
        Me.chbSC_Bit_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbSC_Bit_3.Location = New System.Drawing.Point(14, 78)
        Me.chbSC_Bit_3.Margin = New System.Windows.Forms.Padding(4)
        Me.chbSC_Bit_3.Name = "chbSC_Bit_3"
        Me.chbSC_Bit_3.Size = New System.Drawing.Size(96, 23)
        Me.chbSC_Bit_3.TabIndex = 12
        Me.chbSC_Bit_3.Text = "3. Army"
        Me.chbSC_Bit_3.UseVisualStyleBackColor = True
        '
        'chbSC_Bit_2
        '
        Me.chbSC_Bit_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbSC_Bit_2.Location = New System.Drawing.Point(14, 60)
        Me.chbSC_Bit_2.Margin = New System.Windows.Forms.Padding(4)
        Me.chbSC_Bit_2.Name = "chbSC_Bit_2"
        Me.chbSC_Bit_2.Size = New System.Drawing.Size(114, 23)
        Me.chbSC_Bit_2.TabIndex = 11
        Me.chbSC_Bit_2.Text = "2. Marines"
        Me.chbSC_Bit_2.UseVisualStyleBackColor = True
        '
        'chbSC_Bit_1
        '
        Me.chbSC_Bit_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbSC_Bit_1.Location = New System.Drawing.Point(14, 42)
        Me.chbSC_Bit_1.Margin = New System.Windows.Forms.Padding(4)
        Me.chbSC_Bit_1.Name = "chbSC_Bit_1"
        Me.chbSC_Bit_1.Size = New System.Drawing.Size(94, 23)
        Me.chbSC_Bit_1.TabIndex = 10
        Me.chbSC_Bit_1.Text = "1. Navy"
        Me.chbSC_Bit_1.UseVisualStyleBackColor = True
        '
        'chbSC_Bit_0
        '
        Me.chbSC_Bit_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbSC_Bit_0.Location = New System.Drawing.Point(14, 24)
        Me.chbSC_Bit_0.Margin = New System.Windows.Forms.Padding(4)
        Me.chbSC_Bit_0.Name = "chbSC_Bit_0"
        Me.chbSC_Bit_0.Size = New System.Drawing.Size(117, 23)
        Me.chbSC_Bit_0.TabIndex = 9
        Me.chbSC_Bit_0.Text = "0. Airforce"
        Me.chbSC_Bit_0.UseVisualStyleBackColor = True
        '
        'lblTgtMinAltInfo
        '
        Me.lblTgtMinAltInfo.AutoSize = True
        Me.lblTgtMinAltInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTgtMinAltInfo.Location = New System.Drawing.Point(202, 327)
        Me.lblTgtMinAltInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTgtMinAltInfo.Name = "lblTgtMinAltInfo"
        Me.lblTgtMinAltInfo.Size = New System.Drawing.Size(26, 14)
        Me.lblTgtMinAltInfo.TabIndex = 49
        Me.lblTgtMinAltInfo.Text = "feet"
        '
        'lblTgtMaxAltInfo
        '
        Me.lblTgtMaxAltInfo.AutoSize = True
        Me.lblTgtMaxAltInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTgtMaxAltInfo.Location = New System.Drawing.Point(202, 352)
        Me.lblTgtMaxAltInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTgtMaxAltInfo.Name = "lblTgtMaxAltInfo"
        Me.lblTgtMaxAltInfo.Size = New System.Drawing.Size(26, 14)
        Me.lblTgtMaxAltInfo.TabIndex = 50
        Me.lblTgtMaxAltInfo.Text = "feet"
        '
        'lblMisAltHighInfo
        '
        Me.lblMisAltHighInfo.AutoSize = True
        Me.lblMisAltHighInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMisAltHighInfo.Location = New System.Drawing.Point(202, 377)
        Me.lblMisAltHighInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMisAltHighInfo.Name = "lblMisAltHighInfo"
        Me.lblMisAltHighInfo.Size = New System.Drawing.Size(26, 14)
        Me.lblMisAltHighInfo.TabIndex = 51
        Me.lblMisAltHighInfo.Text = "feet"
        '
        'lblSeparationTimeInfo
        '
        Me.lblSeparationTimeInfo.AutoSize = True
        Me.lblSeparationTimeInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeparationTimeInfo.Location = New System.Drawing.Point(202, 426)
        Me.lblSeparationTimeInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSeparationTimeInfo.Name = "lblSeparationTimeInfo"
        Me.lblSeparationTimeInfo.Size = New System.Drawing.Size(25, 14)
        Me.lblSeparationTimeInfo.TabIndex = 52
        Me.lblSeparationTimeInfo.Text = "sec"
        '
        'lblLoiterTimeInfo
        '
        Me.lblLoiterTimeInfo.AutoSize = True
        Me.lblLoiterTimeInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoiterTimeInfo.Location = New System.Drawing.Point(189, 18)
        Me.lblLoiterTimeInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLoiterTimeInfo.Name = "lblLoiterTimeInfo"
        Me.lblLoiterTimeInfo.Size = New System.Drawing.Size(23, 14)
        Me.lblLoiterTimeInfo.TabIndex = 53
        Me.lblLoiterTimeInfo.Text = "min"
        '
        'lblMinPlanTimeInfo
        '
        Me.lblMinPlanTimeInfo.AutoSize = True
        Me.lblMinPlanTimeInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinPlanTimeInfo.Location = New System.Drawing.Point(202, 652)
        Me.lblMinPlanTimeInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMinPlanTimeInfo.Name = "lblMinPlanTimeInfo"
        Me.lblMinPlanTimeInfo.Size = New System.Drawing.Size(23, 14)
        Me.lblMinPlanTimeInfo.TabIndex = 54
        Me.lblMinPlanTimeInfo.Text = "min"
        '
        'lblMaxPlanTimeInfo
        '
        Me.lblMaxPlanTimeInfo.AutoSize = True
        Me.lblMaxPlanTimeInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxPlanTimeInfo.Location = New System.Drawing.Point(201, 675)
        Me.lblMaxPlanTimeInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMaxPlanTimeInfo.Name = "lblMaxPlanTimeInfo"
        Me.lblMaxPlanTimeInfo.Size = New System.Drawing.Size(23, 14)
        Me.lblMaxPlanTimeInfo.TabIndex = 55
        Me.lblMaxPlanTimeInfo.Text = "min"
        '
        'lblMinDistSimilarInfo
        '
        Me.lblMinDistSimilarInfo.AutoSize = True
        Me.lblMinDistSimilarInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinDistSimilarInfo.Location = New System.Drawing.Point(202, 721)
        Me.lblMinDistSimilarInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMinDistSimilarInfo.Name = "lblMinDistSimilarInfo"
        Me.lblMinDistSimilarInfo.Size = New System.Drawing.Size(20, 14)
        Me.lblMinDistSimilarInfo.TabIndex = 56
        Me.lblMinDistSimilarInfo.Text = "km"
        '
        'lblMinTimeSimilarInfo
        '
        Me.lblMinTimeSimilarInfo.AutoSize = True
        Me.lblMinTimeSimilarInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinTimeSimilarInfo.Location = New System.Drawing.Point(202, 698)
        Me.lblMinTimeSimilarInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMinTimeSimilarInfo.Name = "lblMinTimeSimilarInfo"
        Me.lblMinTimeSimilarInfo.Size = New System.Drawing.Size(23, 14)
        Me.lblMinTimeSimilarInfo.TabIndex = 57
        Me.lblMinTimeSimilarInfo.Text = "min"
        '
        'cboTgtType
        '
        Me.cboTgtType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTgtType.FormattingEnabled = True
        Me.cboTgtType.Items.AddRange(New Object() {"NONE", "OBJECTIVE", "UNIT", "LOCATION "})
        Me.cboTgtType.Location = New System.Drawing.Point(130, 85)
        Me.cboTgtType.Margin = New System.Windows.Forms.Padding(4)
        Me.cboTgtType.Name = "cboTgtType"
        Me.cboTgtType.Size = New System.Drawing.Size(133, 22)
        Me.cboTgtType.TabIndex = 58
        '
        'cboTgtDesc
        '
        Me.cboTgtDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTgtDesc.FormattingEnabled = True
        Me.cboTgtDesc.Items.AddRange(New Object() {"None", "Takeoff To Landing", "Assembly To Assembly", "Target Area Only"})
        Me.cboTgtDesc.Location = New System.Drawing.Point(130, 139)
        Me.cboTgtDesc.Margin = New System.Windows.Forms.Padding(4)
        Me.cboTgtDesc.Name = "cboTgtDesc"
        Me.cboTgtDesc.Size = New System.Drawing.Size(217, 22)
        Me.cboTgtDesc.TabIndex = 59
        '
        'cboTgtProfile
        '
        Me.cboTgtProfile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTgtProfile.FormattingEnabled = True
        Me.cboTgtProfile.Items.AddRange(New Object() {"NONE", "ATTACK", "HPATTACK", "LOITER", "TARGET", "AVOID", "SWEEP", "FLYBY", "SEARCH", "LAND", "ONEWAY"})
        Me.cboTgtProfile.Location = New System.Drawing.Point(130, 220)
        Me.cboTgtProfile.Margin = New System.Windows.Forms.Padding(4)
        Me.cboTgtProfile.Name = "cboTgtProfile"
        Me.cboTgtProfile.Size = New System.Drawing.Size(133, 22)
        Me.cboTgtProfile.TabIndex = 60
        '
        'cboMisProfile
        '
        Me.cboMisProfile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMisProfile.FormattingEnabled = True
        Me.cboMisProfile.Items.AddRange(New Object() {"Standard", "Low", "High"})
        Me.cboMisProfile.Location = New System.Drawing.Point(130, 193)
        Me.cboMisProfile.Margin = New System.Windows.Forms.Padding(4)
        Me.cboMisProfile.Name = "cboMisProfile"
        Me.cboMisProfile.Size = New System.Drawing.Size(133, 22)
        Me.cboMisProfile.TabIndex = 61
        '
        'cboRouteWpType
        '
        Me.cboRouteWpType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRouteWpType.FormattingEnabled = True
        Me.cboRouteWpType.Location = New System.Drawing.Point(130, 247)
        Me.cboRouteWpType.Margin = New System.Windows.Forms.Padding(4)
        Me.cboRouteWpType.Name = "cboRouteWpType"
        Me.cboRouteWpType.Size = New System.Drawing.Size(133, 22)
        Me.cboRouteWpType.TabIndex = 62
        '
        'cboTgtWpType
        '
        Me.cboTgtWpType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTgtWpType.FormattingEnabled = True
        Me.cboTgtWpType.Location = New System.Drawing.Point(130, 274)
        Me.cboTgtWpType.Margin = New System.Windows.Forms.Padding(4)
        Me.cboTgtWpType.Name = "cboTgtWpType"
        Me.cboTgtWpType.Size = New System.Drawing.Size(133, 22)
        Me.cboTgtWpType.TabIndex = 63
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(1021, 804)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(112, 30)
        Me.btnCancel.TabIndex = 64
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(1145, 804)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(112, 30)
        Me.btnSave.TabIndex = 65
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'cboRole
        '
        Me.cboRole.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRole.ForeColor = System.Drawing.Color.Black
        Me.cboRole.FormattingEnabled = True
        Me.cboRole.Items.AddRange(New Object() {"NONE", "CAP", "TACTRANS", "STRIKE", "GROUND ATTACK", "STRATBOMB ", "ECM", "SEAD", "ASW", "ANTI SHIP", "RECON", "TRANSPORT", "AWACS", "JSTAR", "TANKER", "FAC"})
        Me.cboRole.Location = New System.Drawing.Point(130, 112)
        Me.cboRole.Margin = New System.Windows.Forms.Padding(4)
        Me.cboRole.Name = "cboRole"
        Me.cboRole.Size = New System.Drawing.Size(217, 22)
        Me.cboRole.TabIndex = 66
        '
        'cboEscortType
        '
        Me.cboEscortType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEscortType.FormattingEnabled = True
        Me.cboEscortType.Items.AddRange(New Object() {"NONE", "BARCAP Area", "BARCAP Border", "HAVCAP", "TARCAP", "RESCAP", "AMBUSH CAP", "SWEEP", "ALERT", "INTERCEPT", "ESCORT", "SEAD STRIKE ", "SEAD ESCORT", "OCA STRIKE ", "INTERDICTION STRIKE ", "STRIKE", "DEEP STRIKE", "STEALTH STRIKE ", "'STRAT BOMB", "FAC", "ON CALL CAS", "'PRE PLANNED CAS", "CAS", "SAD", "INTERDICTION", "BAI", "AWACS", "JSTAR", "TANKER", "RECON", "BDA", "ECM", "AIRCAV", "AIRLIFT", "SAR", "ASW", "ASHIP", "PATROL", "RECON PATROL", "ABORT ", "TRAINING", "OTHER          "})
        Me.cboEscortType.Location = New System.Drawing.Point(130, 166)
        Me.cboEscortType.Margin = New System.Windows.Forms.Padding(4)
        Me.cboEscortType.Name = "cboEscortType"
        Me.cboEscortType.Size = New System.Drawing.Size(217, 22)
        Me.cboEscortType.TabIndex = 67
        '
        'numTgtMinAlt
        '
        Me.numTgtMinAlt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numTgtMinAlt.Increment = New Decimal(New Integer() {500, 0, 0, 0})
        Me.numTgtMinAlt.Location = New System.Drawing.Point(130, 324)
        Me.numTgtMinAlt.Margin = New System.Windows.Forms.Padding(4)
        Me.numTgtMinAlt.Maximum = New Decimal(New Integer() {80000, 0, 0, 0})
        Me.numTgtMinAlt.Name = "numTgtMinAlt"
        Me.numTgtMinAlt.Size = New System.Drawing.Size(70, 20)
        Me.numTgtMinAlt.TabIndex = 68
        Me.numTgtMinAlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTgtMinAlt.Value = New Decimal(New Integer() {15000, 0, 0, 0})
        '
        'numTgtMaxAlt
        '
        Me.numTgtMaxAlt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numTgtMaxAlt.Increment = New Decimal(New Integer() {500, 0, 0, 0})
        Me.numTgtMaxAlt.Location = New System.Drawing.Point(130, 349)
        Me.numTgtMaxAlt.Margin = New System.Windows.Forms.Padding(4)
        Me.numTgtMaxAlt.Maximum = New Decimal(New Integer() {80000, 0, 0, 0})
        Me.numTgtMaxAlt.Name = "numTgtMaxAlt"
        Me.numTgtMaxAlt.Size = New System.Drawing.Size(70, 20)
        Me.numTgtMaxAlt.TabIndex = 69
        Me.numTgtMaxAlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numTgtMaxAlt.Value = New Decimal(New Integer() {15000, 0, 0, 0})
        '
        'numMisAltHigh
        '
        Me.numMisAltHigh.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMisAltHigh.Increment = New Decimal(New Integer() {500, 0, 0, 0})
        Me.numMisAltHigh.Location = New System.Drawing.Point(130, 374)
        Me.numMisAltHigh.Margin = New System.Windows.Forms.Padding(4)
        Me.numMisAltHigh.Maximum = New Decimal(New Integer() {80000, 0, 0, 0})
        Me.numMisAltHigh.Name = "numMisAltHigh"
        Me.numMisAltHigh.Size = New System.Drawing.Size(70, 20)
        Me.numMisAltHigh.TabIndex = 70
        Me.numMisAltHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numMisAltHigh.Value = New Decimal(New Integer() {15000, 0, 0, 0})
        '
        'numLoiterTime
        '
        Me.numLoiterTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numLoiterTime.Location = New System.Drawing.Point(117, 15)
        Me.numLoiterTime.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numLoiterTime.Name = "numLoiterTime"
        Me.numLoiterTime.Size = New System.Drawing.Size(70, 20)
        Me.numLoiterTime.TabIndex = 71
        Me.numLoiterTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numMinPlanTime
        '
        Me.numMinPlanTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMinPlanTime.Location = New System.Drawing.Point(130, 649)
        Me.numMinPlanTime.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numMinPlanTime.Name = "numMinPlanTime"
        Me.numMinPlanTime.Size = New System.Drawing.Size(70, 20)
        Me.numMinPlanTime.TabIndex = 72
        Me.numMinPlanTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numMaxPlanTime
        '
        Me.numMaxPlanTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMaxPlanTime.Location = New System.Drawing.Point(130, 672)
        Me.numMaxPlanTime.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numMaxPlanTime.Name = "numMaxPlanTime"
        Me.numMaxPlanTime.Size = New System.Drawing.Size(70, 20)
        Me.numMaxPlanTime.TabIndex = 73
        Me.numMaxPlanTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numMinTimeSimilar
        '
        Me.numMinTimeSimilar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMinTimeSimilar.Location = New System.Drawing.Point(130, 695)
        Me.numMinTimeSimilar.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.numMinTimeSimilar.Name = "numMinTimeSimilar"
        Me.numMinTimeSimilar.Size = New System.Drawing.Size(70, 20)
        Me.numMinTimeSimilar.TabIndex = 74
        Me.numMinTimeSimilar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numMinDistSimilar
        '
        Me.numMinDistSimilar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMinDistSimilar.Location = New System.Drawing.Point(130, 718)
        Me.numMinDistSimilar.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.numMinDistSimilar.Name = "numMinDistSimilar"
        Me.numMinDistSimilar.Size = New System.Drawing.Size(70, 20)
        Me.numMinDistSimilar.TabIndex = 75
        Me.numMinDistSimilar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMisStrengthInfo
        '
        Me.lblMisStrengthInfo.AutoSize = True
        Me.lblMisStrengthInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMisStrengthInfo.Location = New System.Drawing.Point(201, 303)
        Me.lblMisStrengthInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMisStrengthInfo.Name = "lblMisStrengthInfo"
        Me.lblMisStrengthInfo.Size = New System.Drawing.Size(28, 14)
        Me.lblMisStrengthInfo.TabIndex = 76
        Me.lblMisStrengthInfo.Text = "Ship"
        '
        'numMisStrength
        '
        Me.numMisStrength.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMisStrength.Location = New System.Drawing.Point(130, 300)
        Me.numMisStrength.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.numMisStrength.Name = "numMisStrength"
        Me.numMisStrength.Size = New System.Drawing.Size(70, 20)
        Me.numMisStrength.TabIndex = 77
        Me.numMisStrength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numSeparationTime
        '
        Me.numSeparationTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSeparationTime.Location = New System.Drawing.Point(130, 423)
        Me.numSeparationTime.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numSeparationTime.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.numSeparationTime.Name = "numSeparationTime"
        Me.numSeparationTime.Size = New System.Drawing.Size(70, 20)
        Me.numSeparationTime.TabIndex = 78
        Me.numSeparationTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSeparationTimeExtra
        '
        Me.lblSeparationTimeExtra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeparationTimeExtra.Location = New System.Drawing.Point(238, 426)
        Me.lblSeparationTimeExtra.Name = "lblSeparationTimeExtra"
        Me.lblSeparationTimeExtra.Size = New System.Drawing.Size(172, 18)
        Me.lblSeparationTimeExtra.TabIndex = 79
        Me.lblSeparationTimeExtra.Text = "lblSeparationTimeExtra"
        '
        'lblMinPlanTimeExtra
        '
        Me.lblMinPlanTimeExtra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinPlanTimeExtra.Location = New System.Drawing.Point(239, 652)
        Me.lblMinPlanTimeExtra.Name = "lblMinPlanTimeExtra"
        Me.lblMinPlanTimeExtra.Size = New System.Drawing.Size(172, 18)
        Me.lblMinPlanTimeExtra.TabIndex = 81
        Me.lblMinPlanTimeExtra.Text = "lblMinPlanTimeExtra"
        '
        'lblMaxPlanTimeExtra
        '
        Me.lblMaxPlanTimeExtra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxPlanTimeExtra.Location = New System.Drawing.Point(239, 675)
        Me.lblMaxPlanTimeExtra.Name = "lblMaxPlanTimeExtra"
        Me.lblMaxPlanTimeExtra.Size = New System.Drawing.Size(172, 18)
        Me.lblMaxPlanTimeExtra.TabIndex = 82
        Me.lblMaxPlanTimeExtra.Text = "lblMaxPlanTimeExtra"
        '
        'lblMinTimeSimilarExtra
        '
        Me.lblMinTimeSimilarExtra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinTimeSimilarExtra.Location = New System.Drawing.Point(238, 698)
        Me.lblMinTimeSimilarExtra.Name = "lblMinTimeSimilarExtra"
        Me.lblMinTimeSimilarExtra.Size = New System.Drawing.Size(172, 18)
        Me.lblMinTimeSimilarExtra.TabIndex = 83
        Me.lblMinTimeSimilarExtra.Text = "lblMinTimeSimilarExtra"
        '
        'numMisAltLow
        '
        Me.numMisAltLow.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMisAltLow.Increment = New Decimal(New Integer() {500, 0, 0, 0})
        Me.numMisAltLow.Location = New System.Drawing.Point(130, 399)
        Me.numMisAltLow.Margin = New System.Windows.Forms.Padding(4)
        Me.numMisAltLow.Maximum = New Decimal(New Integer() {80000, 0, 0, 0})
        Me.numMisAltLow.Name = "numMisAltLow"
        Me.numMisAltLow.Size = New System.Drawing.Size(70, 20)
        Me.numMisAltLow.TabIndex = 86
        Me.numMisAltLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numMisAltLow.Value = New Decimal(New Integer() {15000, 0, 0, 0})
        '
        'lblMisAltLowInfo
        '
        Me.lblMisAltLowInfo.AutoSize = True
        Me.lblMisAltLowInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMisAltLowInfo.Location = New System.Drawing.Point(202, 402)
        Me.lblMisAltLowInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMisAltLowInfo.Name = "lblMisAltLowInfo"
        Me.lblMisAltLowInfo.Size = New System.Drawing.Size(26, 14)
        Me.lblMisAltLowInfo.TabIndex = 85
        Me.lblMisAltLowInfo.Text = "feet"
        '
        'lblMisAltLow
        '
        Me.lblMisAltLow.AutoSize = True
        Me.lblMisAltLow.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMisAltLow.Location = New System.Drawing.Point(61, 402)
        Me.lblMisAltLow.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMisAltLow.Name = "lblMisAltLow"
        Me.lblMisAltLow.Size = New System.Drawing.Size(66, 14)
        Me.lblMisAltLow.TabIndex = 84
        Me.lblMisAltLow.Text = "Mis Alt Low:"
        '
        'grpLoiter
        '
        Me.grpLoiter.Controls.Add(Me.lblLoiterOffsetExtra)
        Me.grpLoiter.Controls.Add(Me.cboLoiterDirection)
        Me.grpLoiter.Controls.Add(Me.lblLoiterTrackDistExtra)
        Me.grpLoiter.Controls.Add(Me.lblLoiterDistanceExtra)
        Me.grpLoiter.Controls.Add(Me.lblLoiterTimeEscortFlightExtra)
        Me.grpLoiter.Controls.Add(Me.lblLoiterTimeMinimumExtra)
        Me.grpLoiter.Controls.Add(Me.lblLoiterTimeExtra)
        Me.grpLoiter.Controls.Add(Me.numLoiterTimeEscortFlight)
        Me.grpLoiter.Controls.Add(Me.lblLoiterTimeEscortFlight)
        Me.grpLoiter.Controls.Add(Me.lblLoiterTimeEscortFlightInfo)
        Me.grpLoiter.Controls.Add(Me.numLoiterTrackDist)
        Me.grpLoiter.Controls.Add(Me.lblLoiterTrackDist)
        Me.grpLoiter.Controls.Add(Me.lblLoiterTrackDistInfo)
        Me.grpLoiter.Controls.Add(Me.numLoiterOffset)
        Me.grpLoiter.Controls.Add(Me.lblLoiterOffset)
        Me.grpLoiter.Controls.Add(Me.lblLoiterOffsetInfo)
        Me.grpLoiter.Controls.Add(Me.lblLoiterDirection)
        Me.grpLoiter.Controls.Add(Me.lblLoiterDirectionInfo)
        Me.grpLoiter.Controls.Add(Me.numLoiterDistance)
        Me.grpLoiter.Controls.Add(Me.lblLoiterDistance)
        Me.grpLoiter.Controls.Add(Me.lblLoiterDistanceInfo)
        Me.grpLoiter.Controls.Add(Me.numLoiterTimeMinimum)
        Me.grpLoiter.Controls.Add(Me.lbLloiterTimeMinimum)
        Me.grpLoiter.Controls.Add(Me.lblLoiterTimeMinimumInfo)
        Me.grpLoiter.Controls.Add(Me.numLoiterTime)
        Me.grpLoiter.Controls.Add(Me.lblLoiterTime)
        Me.grpLoiter.Controls.Add(Me.lblLoiterTimeInfo)
        Me.grpLoiter.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLoiter.ForeColor = System.Drawing.Color.Black
        Me.grpLoiter.Location = New System.Drawing.Point(13, 453)
        Me.grpLoiter.Name = "grpLoiter"
        Me.grpLoiter.Size = New System.Drawing.Size(384, 190)
        Me.grpLoiter.TabIndex = 87
        Me.grpLoiter.TabStop = False
        Me.grpLoiter.Text = "Loiter"
        '
        'lblLoiterOffsetExtra
        '
        Me.lblLoiterOffsetExtra.AutoSize = True
        Me.lblLoiterOffsetExtra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoiterOffsetExtra.Location = New System.Drawing.Point(225, 113)
        Me.lblLoiterOffsetExtra.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLoiterOffsetExtra.Name = "lblLoiterOffsetExtra"
        Me.lblLoiterOffsetExtra.Size = New System.Drawing.Size(100, 14)
        Me.lblLoiterOffsetExtra.TabIndex = 113
        Me.lblLoiterOffsetExtra.Text = "lblLoiterOffsetExtra"
        '
        'cboLoiterDirection
        '
        Me.cboLoiterDirection.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLoiterDirection.FormattingEnabled = True
        Me.cboLoiterDirection.Items.AddRange(New Object() {"Away from FLOT", "Parallel to FLOT", "Towards FLOT"})
        Me.cboLoiterDirection.Location = New System.Drawing.Point(117, 85)
        Me.cboLoiterDirection.Margin = New System.Windows.Forms.Padding(4)
        Me.cboLoiterDirection.Name = "cboLoiterDirection"
        Me.cboLoiterDirection.Size = New System.Drawing.Size(110, 22)
        Me.cboLoiterDirection.TabIndex = 90
        '
        'lblLoiterTrackDistExtra
        '
        Me.lblLoiterTrackDistExtra.AutoSize = True
        Me.lblLoiterTrackDistExtra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoiterTrackDistExtra.Location = New System.Drawing.Point(225, 137)
        Me.lblLoiterTrackDistExtra.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLoiterTrackDistExtra.Name = "lblLoiterTrackDistExtra"
        Me.lblLoiterTrackDistExtra.Size = New System.Drawing.Size(114, 14)
        Me.lblLoiterTrackDistExtra.TabIndex = 112
        Me.lblLoiterTrackDistExtra.Text = "lblLoiterTrackDistExtra"
        '
        'lblLoiterDistanceExtra
        '
        Me.lblLoiterDistanceExtra.AutoSize = True
        Me.lblLoiterDistanceExtra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoiterDistanceExtra.Location = New System.Drawing.Point(225, 64)
        Me.lblLoiterDistanceExtra.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLoiterDistanceExtra.Name = "lblLoiterDistanceExtra"
        Me.lblLoiterDistanceExtra.Size = New System.Drawing.Size(111, 14)
        Me.lblLoiterDistanceExtra.TabIndex = 111
        Me.lblLoiterDistanceExtra.Text = "lblLoiterDistanceExtra"
        '
        'lblLoiterTimeEscortFlightExtra
        '
        Me.lblLoiterTimeEscortFlightExtra.AutoSize = True
        Me.lblLoiterTimeEscortFlightExtra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoiterTimeEscortFlightExtra.Location = New System.Drawing.Point(226, 160)
        Me.lblLoiterTimeEscortFlightExtra.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLoiterTimeEscortFlightExtra.Name = "lblLoiterTimeEscortFlightExtra"
        Me.lblLoiterTimeEscortFlightExtra.Size = New System.Drawing.Size(147, 14)
        Me.lblLoiterTimeEscortFlightExtra.TabIndex = 110
        Me.lblLoiterTimeEscortFlightExtra.Text = "lblLoiterTimeEscortFlightExtra"
        '
        'lblLoiterTimeMinimumExtra
        '
        Me.lblLoiterTimeMinimumExtra.AutoSize = True
        Me.lblLoiterTimeMinimumExtra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoiterTimeMinimumExtra.Location = New System.Drawing.Point(225, 41)
        Me.lblLoiterTimeMinimumExtra.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLoiterTimeMinimumExtra.Name = "lblLoiterTimeMinimumExtra"
        Me.lblLoiterTimeMinimumExtra.Size = New System.Drawing.Size(131, 14)
        Me.lblLoiterTimeMinimumExtra.TabIndex = 105
        Me.lblLoiterTimeMinimumExtra.Text = "lblLoiterTimeMinimumExtra"
        '
        'lblLoiterTimeExtra
        '
        Me.lblLoiterTimeExtra.AutoSize = True
        Me.lblLoiterTimeExtra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoiterTimeExtra.Location = New System.Drawing.Point(225, 18)
        Me.lblLoiterTimeExtra.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLoiterTimeExtra.Name = "lblLoiterTimeExtra"
        Me.lblLoiterTimeExtra.Size = New System.Drawing.Size(91, 14)
        Me.lblLoiterTimeExtra.TabIndex = 104
        Me.lblLoiterTimeExtra.Text = "lblLoiterTimeExtra"
        '
        'numLoiterTimeEscortFlight
        '
        Me.numLoiterTimeEscortFlight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numLoiterTimeEscortFlight.Location = New System.Drawing.Point(117, 157)
        Me.numLoiterTimeEscortFlight.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numLoiterTimeEscortFlight.Name = "numLoiterTimeEscortFlight"
        Me.numLoiterTimeEscortFlight.Size = New System.Drawing.Size(70, 20)
        Me.numLoiterTimeEscortFlight.TabIndex = 103
        Me.numLoiterTimeEscortFlight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLoiterTimeEscortFlight
        '
        Me.lblLoiterTimeEscortFlight.AutoSize = True
        Me.lblLoiterTimeEscortFlight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoiterTimeEscortFlight.Location = New System.Drawing.Point(21, 160)
        Me.lblLoiterTimeEscortFlight.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLoiterTimeEscortFlight.Name = "lblLoiterTimeEscortFlight"
        Me.lblLoiterTimeEscortFlight.Size = New System.Drawing.Size(94, 14)
        Me.lblLoiterTimeEscortFlight.TabIndex = 101
        Me.lblLoiterTimeEscortFlight.Text = "Time Escort Flight:"
        '
        'lblLoiterTimeEscortFlightInfo
        '
        Me.lblLoiterTimeEscortFlightInfo.AutoSize = True
        Me.lblLoiterTimeEscortFlightInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoiterTimeEscortFlightInfo.Location = New System.Drawing.Point(189, 160)
        Me.lblLoiterTimeEscortFlightInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLoiterTimeEscortFlightInfo.Name = "lblLoiterTimeEscortFlightInfo"
        Me.lblLoiterTimeEscortFlightInfo.Size = New System.Drawing.Size(23, 14)
        Me.lblLoiterTimeEscortFlightInfo.TabIndex = 102
        Me.lblLoiterTimeEscortFlightInfo.Text = "min"
        '
        'numLoiterTrackDist
        '
        Me.numLoiterTrackDist.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numLoiterTrackDist.Location = New System.Drawing.Point(117, 134)
        Me.numLoiterTrackDist.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numLoiterTrackDist.Name = "numLoiterTrackDist"
        Me.numLoiterTrackDist.Size = New System.Drawing.Size(70, 20)
        Me.numLoiterTrackDist.TabIndex = 99
        Me.numLoiterTrackDist.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLoiterTrackDist
        '
        Me.lblLoiterTrackDist.AutoSize = True
        Me.lblLoiterTrackDist.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoiterTrackDist.Location = New System.Drawing.Point(57, 137)
        Me.lblLoiterTrackDist.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLoiterTrackDist.Name = "lblLoiterTrackDist"
        Me.lblLoiterTrackDist.Size = New System.Drawing.Size(58, 14)
        Me.lblLoiterTrackDist.TabIndex = 97
        Me.lblLoiterTrackDist.Text = "Track Dist:"
        '
        'lblLoiterTrackDistInfo
        '
        Me.lblLoiterTrackDistInfo.AutoSize = True
        Me.lblLoiterTrackDistInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoiterTrackDistInfo.Location = New System.Drawing.Point(189, 137)
        Me.lblLoiterTrackDistInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLoiterTrackDistInfo.Name = "lblLoiterTrackDistInfo"
        Me.lblLoiterTrackDistInfo.Size = New System.Drawing.Size(20, 14)
        Me.lblLoiterTrackDistInfo.TabIndex = 98
        Me.lblLoiterTrackDistInfo.Text = "km"
        '
        'numLoiterOffset
        '
        Me.numLoiterOffset.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numLoiterOffset.Location = New System.Drawing.Point(117, 111)
        Me.numLoiterOffset.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numLoiterOffset.Name = "numLoiterOffset"
        Me.numLoiterOffset.Size = New System.Drawing.Size(70, 20)
        Me.numLoiterOffset.TabIndex = 95
        Me.numLoiterOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLoiterOffset
        '
        Me.lblLoiterOffset.AutoSize = True
        Me.lblLoiterOffset.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoiterOffset.Location = New System.Drawing.Point(74, 114)
        Me.lblLoiterOffset.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLoiterOffset.Name = "lblLoiterOffset"
        Me.lblLoiterOffset.Size = New System.Drawing.Size(41, 14)
        Me.lblLoiterOffset.TabIndex = 93
        Me.lblLoiterOffset.Text = "Offset:"
        '
        'lblLoiterOffsetInfo
        '
        Me.lblLoiterOffsetInfo.AutoSize = True
        Me.lblLoiterOffsetInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoiterOffsetInfo.Location = New System.Drawing.Point(189, 114)
        Me.lblLoiterOffsetInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLoiterOffsetInfo.Name = "lblLoiterOffsetInfo"
        Me.lblLoiterOffsetInfo.Size = New System.Drawing.Size(20, 14)
        Me.lblLoiterOffsetInfo.TabIndex = 94
        Me.lblLoiterOffsetInfo.Text = "km"
        '
        'lblLoiterDirection
        '
        Me.lblLoiterDirection.AutoSize = True
        Me.lblLoiterDirection.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoiterDirection.Location = New System.Drawing.Point(63, 88)
        Me.lblLoiterDirection.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLoiterDirection.Name = "lblLoiterDirection"
        Me.lblLoiterDirection.Size = New System.Drawing.Size(52, 14)
        Me.lblLoiterDirection.TabIndex = 89
        Me.lblLoiterDirection.Text = "Direction:"
        '
        'lblLoiterDirectionInfo
        '
        Me.lblLoiterDirectionInfo.AutoSize = True
        Me.lblLoiterDirectionInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoiterDirectionInfo.Location = New System.Drawing.Point(189, 87)
        Me.lblLoiterDirectionInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLoiterDirectionInfo.Name = "lblLoiterDirectionInfo"
        Me.lblLoiterDirectionInfo.Size = New System.Drawing.Size(16, 14)
        Me.lblLoiterDirectionInfo.TabIndex = 90
        Me.lblLoiterDirectionInfo.Text = "..."
        '
        'numLoiterDistance
        '
        Me.numLoiterDistance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numLoiterDistance.Location = New System.Drawing.Point(117, 61)
        Me.numLoiterDistance.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numLoiterDistance.Name = "numLoiterDistance"
        Me.numLoiterDistance.Size = New System.Drawing.Size(70, 20)
        Me.numLoiterDistance.TabIndex = 87
        Me.numLoiterDistance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLoiterDistance
        '
        Me.lblLoiterDistance.AutoSize = True
        Me.lblLoiterDistance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoiterDistance.Location = New System.Drawing.Point(63, 64)
        Me.lblLoiterDistance.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLoiterDistance.Name = "lblLoiterDistance"
        Me.lblLoiterDistance.Size = New System.Drawing.Size(52, 14)
        Me.lblLoiterDistance.TabIndex = 85
        Me.lblLoiterDistance.Text = "Distance:"
        '
        'lblLoiterDistanceInfo
        '
        Me.lblLoiterDistanceInfo.AutoSize = True
        Me.lblLoiterDistanceInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoiterDistanceInfo.Location = New System.Drawing.Point(189, 64)
        Me.lblLoiterDistanceInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLoiterDistanceInfo.Name = "lblLoiterDistanceInfo"
        Me.lblLoiterDistanceInfo.Size = New System.Drawing.Size(20, 14)
        Me.lblLoiterDistanceInfo.TabIndex = 86
        Me.lblLoiterDistanceInfo.Text = "km"
        '
        'numLoiterTimeMinimum
        '
        Me.numLoiterTimeMinimum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numLoiterTimeMinimum.Location = New System.Drawing.Point(117, 38)
        Me.numLoiterTimeMinimum.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numLoiterTimeMinimum.Name = "numLoiterTimeMinimum"
        Me.numLoiterTimeMinimum.Size = New System.Drawing.Size(70, 20)
        Me.numLoiterTimeMinimum.TabIndex = 83
        Me.numLoiterTimeMinimum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbLloiterTimeMinimum
        '
        Me.lbLloiterTimeMinimum.AutoSize = True
        Me.lbLloiterTimeMinimum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLloiterTimeMinimum.Location = New System.Drawing.Point(64, 42)
        Me.lbLloiterTimeMinimum.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbLloiterTimeMinimum.Name = "lbLloiterTimeMinimum"
        Me.lbLloiterTimeMinimum.Size = New System.Drawing.Size(51, 14)
        Me.lbLloiterTimeMinimum.TabIndex = 81
        Me.lbLloiterTimeMinimum.Text = "Time Min:"
        '
        'lblLoiterTimeMinimumInfo
        '
        Me.lblLoiterTimeMinimumInfo.AutoSize = True
        Me.lblLoiterTimeMinimumInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoiterTimeMinimumInfo.Location = New System.Drawing.Point(189, 41)
        Me.lblLoiterTimeMinimumInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLoiterTimeMinimumInfo.Name = "lblLoiterTimeMinimumInfo"
        Me.lblLoiterTimeMinimumInfo.Size = New System.Drawing.Size(23, 14)
        Me.lblLoiterTimeMinimumInfo.TabIndex = 82
        Me.lblLoiterTimeMinimumInfo.Text = "min"
        '
        'lblMinDistSimilarExtra
        '
        Me.lblMinDistSimilarExtra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinDistSimilarExtra.Location = New System.Drawing.Point(238, 721)
        Me.lblMinDistSimilarExtra.Name = "lblMinDistSimilarExtra"
        Me.lblMinDistSimilarExtra.Size = New System.Drawing.Size(172, 18)
        Me.lblMinDistSimilarExtra.TabIndex = 88
        Me.lblMinDistSimilarExtra.Text = "lblMinDistSimilarExtra"
        '
        'grpFormation
        '
        Me.grpFormation.Controls.Add(Me.lblFormationSpacingPostSplitExtra)
        Me.grpFormation.Controls.Add(Me.numFormationSpacingPostSplit)
        Me.grpFormation.Controls.Add(Me.lblFormationSpacingPostSplit)
        Me.grpFormation.Controls.Add(Me.lblFormationSpacingPostSplitInfo)
        Me.grpFormation.Controls.Add(Me.cboFormationTypePostSplit)
        Me.grpFormation.Controls.Add(Me.lblFormationTypePostSplit)
        Me.grpFormation.Controls.Add(Me.lblFormationSpacingPostTgtExtra)
        Me.grpFormation.Controls.Add(Me.numFormationSpacingPostTgt)
        Me.grpFormation.Controls.Add(Me.lblFormationSpacingPostTgt)
        Me.grpFormation.Controls.Add(Me.lblFormationSpacingPostTgtInfo)
        Me.grpFormation.Controls.Add(Me.cboFormationTypePostTgt)
        Me.grpFormation.Controls.Add(Me.lblFormationTypePostTgt)
        Me.grpFormation.Controls.Add(Me.lblFormationSpacingPreTgtExtra)
        Me.grpFormation.Controls.Add(Me.numFormationSpacingPreTgt)
        Me.grpFormation.Controls.Add(Me.lblFormationSpacingPreTgt)
        Me.grpFormation.Controls.Add(Me.lblFormationSpacingPreTgtInfo)
        Me.grpFormation.Controls.Add(Me.cboFormationTypePreTgt)
        Me.grpFormation.Controls.Add(Me.lblFormationTypePreTgt)
        Me.grpFormation.Controls.Add(Me.lblFormationSpacingPrePushExtra)
        Me.grpFormation.Controls.Add(Me.numFormationSpacingPrePush)
        Me.grpFormation.Controls.Add(Me.lblFormationSpacingPrePush)
        Me.grpFormation.Controls.Add(Me.lblFormationSpacingPrePushInfo)
        Me.grpFormation.Controls.Add(Me.cboFormationTypePrePush)
        Me.grpFormation.Controls.Add(Me.lblFormationTypePrePush)
        Me.grpFormation.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFormation.ForeColor = System.Drawing.Color.Black
        Me.grpFormation.Location = New System.Drawing.Point(452, 489)
        Me.grpFormation.Name = "grpFormation"
        Me.grpFormation.Size = New System.Drawing.Size(310, 253)
        Me.grpFormation.TabIndex = 89
        Me.grpFormation.TabStop = False
        Me.grpFormation.Text = "Formations"
        '
        'lblFormationSpacingPostSplitExtra
        '
        Me.lblFormationSpacingPostSplitExtra.AutoSize = True
        Me.lblFormationSpacingPostSplitExtra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormationSpacingPostSplitExtra.Location = New System.Drawing.Point(209, 208)
        Me.lblFormationSpacingPostSplitExtra.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFormationSpacingPostSplitExtra.Name = "lblFormationSpacingPostSplitExtra"
        Me.lblFormationSpacingPostSplitExtra.Size = New System.Drawing.Size(169, 14)
        Me.lblFormationSpacingPostSplitExtra.TabIndex = 135
        Me.lblFormationSpacingPostSplitExtra.Text = "lblFormationSpacingPostSplitExtra"
        '
        'numFormationSpacingPostSplit
        '
        Me.numFormationSpacingPostSplit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numFormationSpacingPostSplit.Location = New System.Drawing.Point(154, 205)
        Me.numFormationSpacingPostSplit.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.numFormationSpacingPostSplit.Minimum = New Decimal(New Integer() {4, 0, 0, -2147483648})
        Me.numFormationSpacingPostSplit.Name = "numFormationSpacingPostSplit"
        Me.numFormationSpacingPostSplit.Size = New System.Drawing.Size(35, 20)
        Me.numFormationSpacingPostSplit.TabIndex = 134
        Me.numFormationSpacingPostSplit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFormationSpacingPostSplit
        '
        Me.lblFormationSpacingPostSplit.AutoSize = True
        Me.lblFormationSpacingPostSplit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormationSpacingPostSplit.Location = New System.Drawing.Point(10, 208)
        Me.lblFormationSpacingPostSplit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFormationSpacingPostSplit.Name = "lblFormationSpacingPostSplit"
        Me.lblFormationSpacingPostSplit.Size = New System.Drawing.Size(97, 14)
        Me.lblFormationSpacingPostSplit.TabIndex = 132
        Me.lblFormationSpacingPostSplit.Text = "Post-Split Spacing:"
        '
        'lblFormationSpacingPostSplitInfo
        '
        Me.lblFormationSpacingPostSplitInfo.AutoSize = True
        Me.lblFormationSpacingPostSplitInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormationSpacingPostSplitInfo.Location = New System.Drawing.Point(191, 208)
        Me.lblFormationSpacingPostSplitInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFormationSpacingPostSplitInfo.Name = "lblFormationSpacingPostSplitInfo"
        Me.lblFormationSpacingPostSplitInfo.Size = New System.Drawing.Size(16, 14)
        Me.lblFormationSpacingPostSplitInfo.TabIndex = 133
        Me.lblFormationSpacingPostSplitInfo.Text = "..."
        '
        'cboFormationTypePostSplit
        '
        Me.cboFormationTypePostSplit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFormationTypePostSplit.FormattingEnabled = True
        Me.cboFormationTypePostSplit.Location = New System.Drawing.Point(109, 179)
        Me.cboFormationTypePostSplit.Margin = New System.Windows.Forms.Padding(4)
        Me.cboFormationTypePostSplit.Name = "cboFormationTypePostSplit"
        Me.cboFormationTypePostSplit.Size = New System.Drawing.Size(80, 22)
        Me.cboFormationTypePostSplit.TabIndex = 131
        '
        'lblFormationTypePostSplit
        '
        Me.lblFormationTypePostSplit.AutoSize = True
        Me.lblFormationTypePostSplit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormationTypePostSplit.Location = New System.Drawing.Point(25, 183)
        Me.lblFormationTypePostSplit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFormationTypePostSplit.Name = "lblFormationTypePostSplit"
        Me.lblFormationTypePostSplit.Size = New System.Drawing.Size(81, 14)
        Me.lblFormationTypePostSplit.TabIndex = 130
        Me.lblFormationTypePostSplit.Text = "Post-Split Type:"
        '
        'lblFormationSpacingPostTgtExtra
        '
        Me.lblFormationSpacingPostTgtExtra.AutoSize = True
        Me.lblFormationSpacingPostTgtExtra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormationSpacingPostTgtExtra.Location = New System.Drawing.Point(209, 155)
        Me.lblFormationSpacingPostTgtExtra.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFormationSpacingPostTgtExtra.Name = "lblFormationSpacingPostTgtExtra"
        Me.lblFormationSpacingPostTgtExtra.Size = New System.Drawing.Size(164, 14)
        Me.lblFormationSpacingPostTgtExtra.TabIndex = 129
        Me.lblFormationSpacingPostTgtExtra.Text = "lblFormationSpacingPostTgtExtra"
        '
        'numFormationSpacingPostTgt
        '
        Me.numFormationSpacingPostTgt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numFormationSpacingPostTgt.Location = New System.Drawing.Point(154, 152)
        Me.numFormationSpacingPostTgt.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.numFormationSpacingPostTgt.Minimum = New Decimal(New Integer() {4, 0, 0, -2147483648})
        Me.numFormationSpacingPostTgt.Name = "numFormationSpacingPostTgt"
        Me.numFormationSpacingPostTgt.Size = New System.Drawing.Size(35, 20)
        Me.numFormationSpacingPostTgt.TabIndex = 128
        Me.numFormationSpacingPostTgt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFormationSpacingPostTgt
        '
        Me.lblFormationSpacingPostTgt.AutoSize = True
        Me.lblFormationSpacingPostTgt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormationSpacingPostTgt.Location = New System.Drawing.Point(10, 155)
        Me.lblFormationSpacingPostTgt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFormationSpacingPostTgt.Name = "lblFormationSpacingPostTgt"
        Me.lblFormationSpacingPostTgt.Size = New System.Drawing.Size(97, 14)
        Me.lblFormationSpacingPostTgt.TabIndex = 126
        Me.lblFormationSpacingPostTgt.Text = "Post-TGT Spacing:"
        '
        'lblFormationSpacingPostTgtInfo
        '
        Me.lblFormationSpacingPostTgtInfo.AutoSize = True
        Me.lblFormationSpacingPostTgtInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormationSpacingPostTgtInfo.Location = New System.Drawing.Point(191, 155)
        Me.lblFormationSpacingPostTgtInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFormationSpacingPostTgtInfo.Name = "lblFormationSpacingPostTgtInfo"
        Me.lblFormationSpacingPostTgtInfo.Size = New System.Drawing.Size(16, 14)
        Me.lblFormationSpacingPostTgtInfo.TabIndex = 127
        Me.lblFormationSpacingPostTgtInfo.Text = "..."
        '
        'cboFormationTypePostTgt
        '
        Me.cboFormationTypePostTgt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFormationTypePostTgt.FormattingEnabled = True
        Me.cboFormationTypePostTgt.Location = New System.Drawing.Point(109, 126)
        Me.cboFormationTypePostTgt.Margin = New System.Windows.Forms.Padding(4)
        Me.cboFormationTypePostTgt.Name = "cboFormationTypePostTgt"
        Me.cboFormationTypePostTgt.Size = New System.Drawing.Size(80, 22)
        Me.cboFormationTypePostTgt.TabIndex = 125
        '
        'lblFormationTypePostTgt
        '
        Me.lblFormationTypePostTgt.AutoSize = True
        Me.lblFormationTypePostTgt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormationTypePostTgt.Location = New System.Drawing.Point(25, 130)
        Me.lblFormationTypePostTgt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFormationTypePostTgt.Name = "lblFormationTypePostTgt"
        Me.lblFormationTypePostTgt.Size = New System.Drawing.Size(81, 14)
        Me.lblFormationTypePostTgt.TabIndex = 124
        Me.lblFormationTypePostTgt.Text = "Post-TGT Type:"
        '
        'lblFormationSpacingPreTgtExtra
        '
        Me.lblFormationSpacingPreTgtExtra.AutoSize = True
        Me.lblFormationSpacingPreTgtExtra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormationSpacingPreTgtExtra.Location = New System.Drawing.Point(209, 102)
        Me.lblFormationSpacingPreTgtExtra.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFormationSpacingPreTgtExtra.Name = "lblFormationSpacingPreTgtExtra"
        Me.lblFormationSpacingPreTgtExtra.Size = New System.Drawing.Size(159, 14)
        Me.lblFormationSpacingPreTgtExtra.TabIndex = 123
        Me.lblFormationSpacingPreTgtExtra.Text = "lblFormationSpacingPreTgtExtra"
        '
        'numFormationSpacingPreTgt
        '
        Me.numFormationSpacingPreTgt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numFormationSpacingPreTgt.Location = New System.Drawing.Point(154, 99)
        Me.numFormationSpacingPreTgt.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.numFormationSpacingPreTgt.Minimum = New Decimal(New Integer() {4, 0, 0, -2147483648})
        Me.numFormationSpacingPreTgt.Name = "numFormationSpacingPreTgt"
        Me.numFormationSpacingPreTgt.Size = New System.Drawing.Size(35, 20)
        Me.numFormationSpacingPreTgt.TabIndex = 122
        Me.numFormationSpacingPreTgt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFormationSpacingPreTgt
        '
        Me.lblFormationSpacingPreTgt.AutoSize = True
        Me.lblFormationSpacingPreTgt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormationSpacingPreTgt.Location = New System.Drawing.Point(15, 102)
        Me.lblFormationSpacingPreTgt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFormationSpacingPreTgt.Name = "lblFormationSpacingPreTgt"
        Me.lblFormationSpacingPreTgt.Size = New System.Drawing.Size(92, 14)
        Me.lblFormationSpacingPreTgt.TabIndex = 120
        Me.lblFormationSpacingPreTgt.Text = "Pre-TGT Spacing:"
        '
        'lblFormationSpacingPreTgtInfo
        '
        Me.lblFormationSpacingPreTgtInfo.AutoSize = True
        Me.lblFormationSpacingPreTgtInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormationSpacingPreTgtInfo.Location = New System.Drawing.Point(191, 102)
        Me.lblFormationSpacingPreTgtInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFormationSpacingPreTgtInfo.Name = "lblFormationSpacingPreTgtInfo"
        Me.lblFormationSpacingPreTgtInfo.Size = New System.Drawing.Size(16, 14)
        Me.lblFormationSpacingPreTgtInfo.TabIndex = 121
        Me.lblFormationSpacingPreTgtInfo.Text = "..."
        '
        'cboFormationTypePreTgt
        '
        Me.cboFormationTypePreTgt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFormationTypePreTgt.FormattingEnabled = True
        Me.cboFormationTypePreTgt.Location = New System.Drawing.Point(109, 73)
        Me.cboFormationTypePreTgt.Margin = New System.Windows.Forms.Padding(4)
        Me.cboFormationTypePreTgt.Name = "cboFormationTypePreTgt"
        Me.cboFormationTypePreTgt.Size = New System.Drawing.Size(80, 22)
        Me.cboFormationTypePreTgt.TabIndex = 119
        '
        'lblFormationTypePreTgt
        '
        Me.lblFormationTypePreTgt.AutoSize = True
        Me.lblFormationTypePreTgt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormationTypePreTgt.Location = New System.Drawing.Point(30, 77)
        Me.lblFormationTypePreTgt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFormationTypePreTgt.Name = "lblFormationTypePreTgt"
        Me.lblFormationTypePreTgt.Size = New System.Drawing.Size(76, 14)
        Me.lblFormationTypePreTgt.TabIndex = 118
        Me.lblFormationTypePreTgt.Text = "Pre-TGT Type:"
        '
        'lblFormationSpacingPrePushExtra
        '
        Me.lblFormationSpacingPrePushExtra.AutoSize = True
        Me.lblFormationSpacingPrePushExtra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormationSpacingPrePushExtra.Location = New System.Drawing.Point(209, 49)
        Me.lblFormationSpacingPrePushExtra.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFormationSpacingPrePushExtra.Name = "lblFormationSpacingPrePushExtra"
        Me.lblFormationSpacingPrePushExtra.Size = New System.Drawing.Size(168, 14)
        Me.lblFormationSpacingPrePushExtra.TabIndex = 117
        Me.lblFormationSpacingPrePushExtra.Text = "lblFormationSpacingPrePushExtra"
        '
        'numFormationSpacingPrePush
        '
        Me.numFormationSpacingPrePush.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numFormationSpacingPrePush.Location = New System.Drawing.Point(154, 46)
        Me.numFormationSpacingPrePush.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.numFormationSpacingPrePush.Minimum = New Decimal(New Integer() {4, 0, 0, -2147483648})
        Me.numFormationSpacingPrePush.Name = "numFormationSpacingPrePush"
        Me.numFormationSpacingPrePush.Size = New System.Drawing.Size(35, 20)
        Me.numFormationSpacingPrePush.TabIndex = 116
        Me.numFormationSpacingPrePush.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFormationSpacingPrePush
        '
        Me.lblFormationSpacingPrePush.AutoSize = True
        Me.lblFormationSpacingPrePush.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormationSpacingPrePush.Location = New System.Drawing.Point(11, 49)
        Me.lblFormationSpacingPrePush.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFormationSpacingPrePush.Name = "lblFormationSpacingPrePush"
        Me.lblFormationSpacingPrePush.Size = New System.Drawing.Size(96, 14)
        Me.lblFormationSpacingPrePush.TabIndex = 114
        Me.lblFormationSpacingPrePush.Text = "Pre-Push Spacing:"
        '
        'lblFormationSpacingPrePushInfo
        '
        Me.lblFormationSpacingPrePushInfo.AutoSize = True
        Me.lblFormationSpacingPrePushInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormationSpacingPrePushInfo.Location = New System.Drawing.Point(191, 49)
        Me.lblFormationSpacingPrePushInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFormationSpacingPrePushInfo.Name = "lblFormationSpacingPrePushInfo"
        Me.lblFormationSpacingPrePushInfo.Size = New System.Drawing.Size(16, 14)
        Me.lblFormationSpacingPrePushInfo.TabIndex = 115
        Me.lblFormationSpacingPrePushInfo.Text = "..."
        '
        'cboFormationTypePrePush
        '
        Me.cboFormationTypePrePush.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFormationTypePrePush.FormattingEnabled = True
        Me.cboFormationTypePrePush.Location = New System.Drawing.Point(109, 20)
        Me.cboFormationTypePrePush.Margin = New System.Windows.Forms.Padding(4)
        Me.cboFormationTypePrePush.Name = "cboFormationTypePrePush"
        Me.cboFormationTypePrePush.Size = New System.Drawing.Size(80, 22)
        Me.cboFormationTypePrePush.TabIndex = 92
        '
        'lblFormationTypePrePush
        '
        Me.lblFormationTypePrePush.AutoSize = True
        Me.lblFormationTypePrePush.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormationTypePrePush.Location = New System.Drawing.Point(26, 24)
        Me.lblFormationTypePrePush.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFormationTypePrePush.Name = "lblFormationTypePrePush"
        Me.lblFormationTypePrePush.Size = New System.Drawing.Size(80, 14)
        Me.lblFormationTypePrePush.TabIndex = 91
        Me.lblFormationTypePrePush.Text = "Pre-Push Type:"
        '
        'grpHolding
        '
        Me.grpHolding.Controls.Add(Me.lblHoldingDistExtra)
        Me.grpHolding.Controls.Add(Me.numHoldingDist)
        Me.grpHolding.Controls.Add(Me.lblHoldingDist)
        Me.grpHolding.Controls.Add(Me.lblHoldingDistInfo)
        Me.grpHolding.Controls.Add(Me.lblHoldingTimeExtra)
        Me.grpHolding.Controls.Add(Me.lblHoldingTimeInfo)
        Me.grpHolding.Controls.Add(Me.numHoldingTime)
        Me.grpHolding.Controls.Add(Me.lblHoldingTime)
        Me.grpHolding.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpHolding.Location = New System.Drawing.Point(13, 747)
        Me.grpHolding.Name = "grpHolding"
        Me.grpHolding.Size = New System.Drawing.Size(384, 78)
        Me.grpHolding.TabIndex = 90
        Me.grpHolding.TabStop = False
        Me.grpHolding.Text = "Holding"
        '
        'lblHoldingDistExtra
        '
        Me.lblHoldingDistExtra.AutoSize = True
        Me.lblHoldingDistExtra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoldingDistExtra.Location = New System.Drawing.Point(229, 48)
        Me.lblHoldingDistExtra.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHoldingDistExtra.Name = "lblHoldingDistExtra"
        Me.lblHoldingDistExtra.Size = New System.Drawing.Size(95, 14)
        Me.lblHoldingDistExtra.TabIndex = 115
        Me.lblHoldingDistExtra.Text = "lblHoldingDistExtra"
        '
        'numHoldingDist
        '
        Me.numHoldingDist.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numHoldingDist.Location = New System.Drawing.Point(117, 45)
        Me.numHoldingDist.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numHoldingDist.Name = "numHoldingDist"
        Me.numHoldingDist.Size = New System.Drawing.Size(70, 20)
        Me.numHoldingDist.TabIndex = 114
        Me.numHoldingDist.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblHoldingDist
        '
        Me.lblHoldingDist.AutoSize = True
        Me.lblHoldingDist.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoldingDist.Location = New System.Drawing.Point(62, 48)
        Me.lblHoldingDist.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHoldingDist.Name = "lblHoldingDist"
        Me.lblHoldingDist.Size = New System.Drawing.Size(52, 14)
        Me.lblHoldingDist.TabIndex = 112
        Me.lblHoldingDist.Text = "Distance:"
        '
        'lblHoldingDistInfo
        '
        Me.lblHoldingDistInfo.AutoSize = True
        Me.lblHoldingDistInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoldingDistInfo.Location = New System.Drawing.Point(189, 48)
        Me.lblHoldingDistInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHoldingDistInfo.Name = "lblHoldingDistInfo"
        Me.lblHoldingDistInfo.Size = New System.Drawing.Size(20, 14)
        Me.lblHoldingDistInfo.TabIndex = 113
        Me.lblHoldingDistInfo.Text = "km"
        '
        'lblHoldingTimeExtra
        '
        Me.lblHoldingTimeExtra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoldingTimeExtra.Location = New System.Drawing.Point(229, 22)
        Me.lblHoldingTimeExtra.Name = "lblHoldingTimeExtra"
        Me.lblHoldingTimeExtra.Size = New System.Drawing.Size(105, 18)
        Me.lblHoldingTimeExtra.TabIndex = 82
        Me.lblHoldingTimeExtra.Text = "lblHoldingTimeExtra"
        '
        'lblHoldingTimeInfo
        '
        Me.lblHoldingTimeInfo.AutoSize = True
        Me.lblHoldingTimeInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoldingTimeInfo.Location = New System.Drawing.Point(194, 22)
        Me.lblHoldingTimeInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHoldingTimeInfo.Name = "lblHoldingTimeInfo"
        Me.lblHoldingTimeInfo.Size = New System.Drawing.Size(25, 14)
        Me.lblHoldingTimeInfo.TabIndex = 81
        Me.lblHoldingTimeInfo.Text = "sec"
        '
        'numHoldingTime
        '
        Me.numHoldingTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numHoldingTime.Location = New System.Drawing.Point(117, 19)
        Me.numHoldingTime.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numHoldingTime.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.numHoldingTime.Name = "numHoldingTime"
        Me.numHoldingTime.Size = New System.Drawing.Size(70, 20)
        Me.numHoldingTime.TabIndex = 80
        Me.numHoldingTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblHoldingTime
        '
        Me.lblHoldingTime.AutoSize = True
        Me.lblHoldingTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoldingTime.Location = New System.Drawing.Point(82, 22)
        Me.lblHoldingTime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHoldingTime.Name = "lblHoldingTime"
        Me.lblHoldingTime.Size = New System.Drawing.Size(32, 14)
        Me.lblHoldingTime.TabIndex = 79
        Me.lblHoldingTime.Text = "Time:"
        '
        'grpThreat
        '
        Me.grpThreat.Controls.Add(Me.numMaxGndThreat)
        Me.grpThreat.Controls.Add(Me.lblMaxGndThreatInfo)
        Me.grpThreat.Controls.Add(Me.lblMaxGndThreat)
        Me.grpThreat.Controls.Add(Me.numMaxAirThreat)
        Me.grpThreat.Controls.Add(Me.lblMaxAirThreatInfo)
        Me.grpThreat.Controls.Add(Me.lblMaxAirThreat)
        Me.grpThreat.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpThreat.Location = New System.Drawing.Point(452, 748)
        Me.grpThreat.Name = "grpThreat"
        Me.grpThreat.Size = New System.Drawing.Size(310, 78)
        Me.grpThreat.TabIndex = 91
        Me.grpThreat.TabStop = False
        Me.grpThreat.Text = "Threat"
        '
        'numMaxGndThreat
        '
        Me.numMaxGndThreat.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMaxGndThreat.Location = New System.Drawing.Point(119, 45)
        Me.numMaxGndThreat.Name = "numMaxGndThreat"
        Me.numMaxGndThreat.Size = New System.Drawing.Size(70, 20)
        Me.numMaxGndThreat.TabIndex = 83
        Me.numMaxGndThreat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMaxGndThreatInfo
        '
        Me.lblMaxGndThreatInfo.AutoSize = True
        Me.lblMaxGndThreatInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxGndThreatInfo.Location = New System.Drawing.Point(190, 48)
        Me.lblMaxGndThreatInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMaxGndThreatInfo.Name = "lblMaxGndThreatInfo"
        Me.lblMaxGndThreatInfo.Size = New System.Drawing.Size(10, 14)
        Me.lblMaxGndThreatInfo.TabIndex = 82
        Me.lblMaxGndThreatInfo.Text = "."
        '
        'lblMaxGndThreat
        '
        Me.lblMaxGndThreat.AutoSize = True
        Me.lblMaxGndThreat.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxGndThreat.Location = New System.Drawing.Point(30, 48)
        Me.lblMaxGndThreat.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMaxGndThreat.Name = "lblMaxGndThreat"
        Me.lblMaxGndThreat.Size = New System.Drawing.Size(87, 14)
        Me.lblMaxGndThreat.TabIndex = 81
        Me.lblMaxGndThreat.Text = "Max Gnd Threat:"
        '
        'numMaxAirThreat
        '
        Me.numMaxAirThreat.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMaxAirThreat.Location = New System.Drawing.Point(119, 19)
        Me.numMaxAirThreat.Name = "numMaxAirThreat"
        Me.numMaxAirThreat.Size = New System.Drawing.Size(70, 20)
        Me.numMaxAirThreat.TabIndex = 80
        Me.numMaxAirThreat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMaxAirThreatInfo
        '
        Me.lblMaxAirThreatInfo.AutoSize = True
        Me.lblMaxAirThreatInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxAirThreatInfo.Location = New System.Drawing.Point(190, 22)
        Me.lblMaxAirThreatInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMaxAirThreatInfo.Name = "lblMaxAirThreatInfo"
        Me.lblMaxAirThreatInfo.Size = New System.Drawing.Size(10, 14)
        Me.lblMaxAirThreatInfo.TabIndex = 79
        Me.lblMaxAirThreatInfo.Text = "."
        '
        'lblMaxAirThreat
        '
        Me.lblMaxAirThreat.AutoSize = True
        Me.lblMaxAirThreat.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxAirThreat.Location = New System.Drawing.Point(37, 22)
        Me.lblMaxAirThreat.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMaxAirThreat.Name = "lblMaxAirThreat"
        Me.lblMaxAirThreat.Size = New System.Drawing.Size(80, 14)
        Me.lblMaxAirThreat.TabIndex = 78
        Me.lblMaxAirThreat.Text = "Max Air Threat:"
        '
        'grpFlot
        '
        Me.grpFlot.Controls.Add(Me.lblMaxDistToFlotExtra)
        Me.grpFlot.Controls.Add(Me.lblMinDistToFlotExtra)
        Me.grpFlot.Controls.Add(Me.numMaxDistToFlot)
        Me.grpFlot.Controls.Add(Me.lblMaxDistToFlotInfo)
        Me.grpFlot.Controls.Add(Me.lblMaxDistToFlot)
        Me.grpFlot.Controls.Add(Me.numMinDistToFlot)
        Me.grpFlot.Controls.Add(Me.lblMinDistToFlotKm)
        Me.grpFlot.Controls.Add(Me.lblMinDistToFlot)
        Me.grpFlot.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFlot.Location = New System.Drawing.Point(855, 657)
        Me.grpFlot.Name = "grpFlot"
        Me.grpFlot.Size = New System.Drawing.Size(347, 78)
        Me.grpFlot.TabIndex = 92
        Me.grpFlot.TabStop = False
        Me.grpFlot.Text = "FLOT"
        '
        'lblMaxDistToFlotExtra
        '
        Me.lblMaxDistToFlotExtra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxDistToFlotExtra.Location = New System.Drawing.Point(217, 47)
        Me.lblMaxDistToFlotExtra.Name = "lblMaxDistToFlotExtra"
        Me.lblMaxDistToFlotExtra.Size = New System.Drawing.Size(124, 18)
        Me.lblMaxDistToFlotExtra.TabIndex = 90
        Me.lblMaxDistToFlotExtra.Text = "lblMaxDistToFlotExtra"
        '
        'lblMinDistToFlotExtra
        '
        Me.lblMinDistToFlotExtra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinDistToFlotExtra.Location = New System.Drawing.Point(217, 22)
        Me.lblMinDistToFlotExtra.Name = "lblMinDistToFlotExtra"
        Me.lblMinDistToFlotExtra.Size = New System.Drawing.Size(124, 18)
        Me.lblMinDistToFlotExtra.TabIndex = 89
        Me.lblMinDistToFlotExtra.Text = "lblMinDistToFlotExtra"
        '
        'numMaxDistToFlot
        '
        Me.numMaxDistToFlot.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMaxDistToFlot.Location = New System.Drawing.Point(119, 45)
        Me.numMaxDistToFlot.Name = "numMaxDistToFlot"
        Me.numMaxDistToFlot.Size = New System.Drawing.Size(70, 20)
        Me.numMaxDistToFlot.TabIndex = 83
        Me.numMaxDistToFlot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMaxDistToFlotInfo
        '
        Me.lblMaxDistToFlotInfo.AutoSize = True
        Me.lblMaxDistToFlotInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxDistToFlotInfo.Location = New System.Drawing.Point(194, 48)
        Me.lblMaxDistToFlotInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMaxDistToFlotInfo.Name = "lblMaxDistToFlotInfo"
        Me.lblMaxDistToFlotInfo.Size = New System.Drawing.Size(20, 14)
        Me.lblMaxDistToFlotInfo.TabIndex = 82
        Me.lblMaxDistToFlotInfo.Text = "km"
        '
        'lblMaxDistToFlot
        '
        Me.lblMaxDistToFlot.AutoSize = True
        Me.lblMaxDistToFlot.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxDistToFlot.Location = New System.Drawing.Point(30, 48)
        Me.lblMaxDistToFlot.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMaxDistToFlot.Name = "lblMaxDistToFlot"
        Me.lblMaxDistToFlot.Size = New System.Drawing.Size(85, 14)
        Me.lblMaxDistToFlot.TabIndex = 81
        Me.lblMaxDistToFlot.Text = "Max Dist To Flot:"
        '
        'numMinDistToFlot
        '
        Me.numMinDistToFlot.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMinDistToFlot.Location = New System.Drawing.Point(119, 19)
        Me.numMinDistToFlot.Name = "numMinDistToFlot"
        Me.numMinDistToFlot.Size = New System.Drawing.Size(70, 20)
        Me.numMinDistToFlot.TabIndex = 80
        Me.numMinDistToFlot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMinDistToFlotKm
        '
        Me.lblMinDistToFlotKm.AutoSize = True
        Me.lblMinDistToFlotKm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinDistToFlotKm.Location = New System.Drawing.Point(194, 22)
        Me.lblMinDistToFlotKm.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMinDistToFlotKm.Name = "lblMinDistToFlotKm"
        Me.lblMinDistToFlotKm.Size = New System.Drawing.Size(20, 14)
        Me.lblMinDistToFlotKm.TabIndex = 79
        Me.lblMinDistToFlotKm.Text = "km"
        '
        'lblMinDistToFlot
        '
        Me.lblMinDistToFlot.AutoSize = True
        Me.lblMinDistToFlot.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinDistToFlot.Location = New System.Drawing.Point(37, 22)
        Me.lblMinDistToFlot.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMinDistToFlot.Name = "lblMinDistToFlot"
        Me.lblMinDistToFlot.Size = New System.Drawing.Size(81, 14)
        Me.lblMinDistToFlot.TabIndex = 78
        Me.lblMinDistToFlot.Text = "Min Dist To Flot:"
        '
        'fclsMissionDataXml
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1270, 837)
        Me.Controls.Add(Me.grpFlot)
        Me.Controls.Add(Me.grpThreat)
        Me.Controls.Add(Me.grpHolding)
        Me.Controls.Add(Me.grpFormation)
        Me.Controls.Add(Me.lblMinDistSimilarExtra)
        Me.Controls.Add(Me.numMisAltLow)
        Me.Controls.Add(Me.lblMisAltLowInfo)
        Me.Controls.Add(Me.lblMisAltLow)
        Me.Controls.Add(Me.lblMinTimeSimilarExtra)
        Me.Controls.Add(Me.lblMaxPlanTimeExtra)
        Me.Controls.Add(Me.lblMinPlanTimeExtra)
        Me.Controls.Add(Me.lblSeparationTimeExtra)
        Me.Controls.Add(Me.numSeparationTime)
        Me.Controls.Add(Me.numMisStrength)
        Me.Controls.Add(Me.lblMisStrengthInfo)
        Me.Controls.Add(Me.numMinDistSimilar)
        Me.Controls.Add(Me.numMinTimeSimilar)
        Me.Controls.Add(Me.numMaxPlanTime)
        Me.Controls.Add(Me.numMinPlanTime)
        Me.Controls.Add(Me.numMisAltHigh)
        Me.Controls.Add(Me.numTgtMaxAlt)
        Me.Controls.Add(Me.numTgtMinAlt)
        Me.Controls.Add(Me.cboEscortType)
        Me.Controls.Add(Me.cboRole)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.cboTgtWpType)
        Me.Controls.Add(Me.cboRouteWpType)
        Me.Controls.Add(Me.cboMisProfile)
        Me.Controls.Add(Me.cboTgtProfile)
        Me.Controls.Add(Me.cboTgtDesc)
        Me.Controls.Add(Me.cboTgtType)
        Me.Controls.Add(Me.lblMinTimeSimilarInfo)
        Me.Controls.Add(Me.lblMinDistSimilarInfo)
        Me.Controls.Add(Me.lblMaxPlanTimeInfo)
        Me.Controls.Add(Me.lblMinPlanTimeInfo)
        Me.Controls.Add(Me.lblSeparationTimeInfo)
        Me.Controls.Add(Me.lblMisAltHighInfo)
        Me.Controls.Add(Me.lblTgtMaxAltInfo)
        Me.Controls.Add(Me.lblTgtMinAltInfo)
        Me.Controls.Add(Me.txtSpecialCapapilities)
        Me.Controls.Add(Me.SpecialCapapilities)
        Me.Controls.Add(Me.lblMinTimeSimilar)
        Me.Controls.Add(Me.lblMinDistSimilar)
        Me.Controls.Add(Me.txtEscortType)
        Me.Controls.Add(Me.lblEscortType)
        Me.Controls.Add(Me.lblMaxPlanTime)
        Me.Controls.Add(Me.lblMinPlanTime)
        Me.Controls.Add(Me.lblMisStrength)
        Me.Controls.Add(Me.lblSeparationTime)
        Me.Controls.Add(Me.lblMisAltHigh)
        Me.Controls.Add(Me.lblTgtMaxAlt)
        Me.Controls.Add(Me.lblTgtMinAlt)
        Me.Controls.Add(Me.txtTgtWpType)
        Me.Controls.Add(Me.lbl)
        Me.Controls.Add(Me.txtRouteWpType)
        Me.Controls.Add(Me.lblRouteWpType)
        Me.Controls.Add(Me.txtTgtDesc)
        Me.Controls.Add(Me.lblTgtDesc)
        Me.Controls.Add(Me.txtTgtProfile)
        Me.Controls.Add(Me.lblTgtProfile)
        Me.Controls.Add(Me.txtMisProfile)
        Me.Controls.Add(Me.lblMisProfile)
        Me.Controls.Add(Me.txtRole)
        Me.Controls.Add(Me.lblRole)
        Me.Controls.Add(Me.txtTgtType)
        Me.Controls.Add(Me.lblTgtType)
        Me.Controls.Add(Me.txtType)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.txtNr)
        Me.Controls.Add(Me.grpFlags)
        Me.Controls.Add(Me.txtFlagDec)
        Me.Controls.Add(Me.lblFlags)
        Me.Controls.Add(Me.txtFlags)
        Me.Controls.Add(Me.lblTeam)
        Me.Controls.Add(Me.grpSpecialCapabilities)
        Me.Controls.Add(Me.grpLoiter)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsMissionDataXml"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Mission Data XML"
        Me.TopMost = True
        Me.grpFlags.ResumeLayout(False)
        Me.grpFlags.PerformLayout()
        Me.grpSpecialCapabilities.ResumeLayout(False)
        CType(Me.numTgtMinAlt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTgtMaxAlt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMisAltHigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLoiterTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMinPlanTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMaxPlanTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMinTimeSimilar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMinDistSimilar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMisStrength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSeparationTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMisAltLow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLoiter.ResumeLayout(False)
        Me.grpLoiter.PerformLayout()
        CType(Me.numLoiterTimeEscortFlight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLoiterTrackDist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLoiterOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLoiterDistance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLoiterTimeMinimum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFormation.ResumeLayout(False)
        Me.grpFormation.PerformLayout()
        CType(Me.numFormationSpacingPostSplit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFormationSpacingPostTgt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFormationSpacingPreTgt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFormationSpacingPrePush, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpHolding.ResumeLayout(False)
        Me.grpHolding.PerformLayout()
        CType(Me.numHoldingDist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHoldingTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpThreat.ResumeLayout(False)
        Me.grpThreat.PerformLayout()
        CType(Me.numMaxGndThreat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMaxAirThreat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFlot.ResumeLayout(False)
        Me.grpFlot.PerformLayout()
        CType(Me.numMaxDistToFlot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMinDistToFlot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
