Namespace MissionCommander
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle104 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle107 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle108 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fclsMain))
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.bgwLoadForestMap = New System.ComponentModel.BackgroundWorker()
        Me.chbSave103 = New System.Windows.Forms.CheckBox()
        Me.bgwCreateNewHDR = New System.ComponentModel.BackgroundWorker()
        Me.bgwGetHighElv = New System.ComponentModel.BackgroundWorker()
        CType(Me.dgvPilots, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCallsings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPilot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTaskforce.SuspendLayout()
        CType(Me.dgvUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPackage.SuspendLayout()
        Me.grpFlight.SuspendLayout()
        Me.tabCampaign.SuspendLayout()
        Me.Airbases.SuspendLayout()
        Me.grpCampSqColors.SuspendLayout()
        Me.grpAirbaseInfo.SuspendLayout()
        CType(Me.dgvAirbases, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Dates.SuspendLayout()
        Me.grpShiftTime.SuspendLayout()
        CType(Me.numTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEndTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numStartTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCurrTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTimeOfLast.SuspendLayout()
        CType(Me.picEndTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStartTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCurrentTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Teams.SuspendLayout()
        Me.grpTeam.SuspendLayout()
        Me.CampTE.SuspendLayout()
        Me.grpExtra.SuspendLayout()
        Me.grpEnemyExp.SuspendLayout()
        Me.grpRatios.SuspendLayout()
        Me.Locations.SuspendLayout()
        Me.grpBullseye.SuspendLayout()
        Me.grpTheater.SuspendLayout()
        Me.Misc.SuspendLayout()
        CType(Me.numLastInd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CampMap.SuspendLayout()
        CType(Me.trbCampMapAlpha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEnterCampMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpWarning.SuspendLayout()
        CType(Me.picCampMap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvEvents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvObjectives, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvObjDeltas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvPersistant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvPolitical, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTeams.SuspendLayout()
        Me.Info.SuspendLayout()
        CType(Me.numTeamColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTeamFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNames.SuspendLayout()
        CType(Me.numLastWingman, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFirstCommander, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFirstWingman, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFirstColonel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Other.SuspendLayout()
        Me.grpMaxVehicles.SuspendLayout()
        Me.grpExperiance.SuspendLayout()
        Me.grpAvailibility.SuspendLayout()
        Me.Relations.SuspendLayout()
        Me.grpTeamFlags.SuspendLayout()
        Me.grpRelation.SuspendLayout()
        Me.Stats.SuspendLayout()
        Me.grpStartStat.SuspendLayout()
        Me.grpCurrStats.SuspendLayout()
        Me.BonusPriority.SuspendLayout()
        CType(Me.dgvBonus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvMisPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvObjPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvUnitPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Action.SuspendLayout()
        Me.grpOffensiveAirAction.SuspendLayout()
        CType(Me.numOffEndTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOffStartTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDefensiveAirAction.SuspendLayout()
        CType(Me.numDefEndTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDefStartTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTeamGroundAction.SuspendLayout()
        CType(Me.numTeamGrnTempo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numGndEndTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numGndStartTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabATM.SuspendLayout()
        CType(Me.dgvAtmSchedule, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAtmTask, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabGTM.SuspendLayout()
        Me.tabNTM.SuspendLayout()
        Me.cmsCamp.SuspendLayout()
        Me.cmsObjDelta.SuspendLayout()
        Me.cmsPersist.SuspendLayout()
        Me.tabMapUnitSelection.SuspendLayout()
        Me.tabUnitlSelAir.SuspendLayout()
        Me.grpAirType.SuspendLayout()
        Me.grpAirHeli.SuspendLayout()
        Me.grpAirFixedWing.SuspendLayout()
        Me.tabUnitlSelLand.SuspendLayout()
        Me.grpQuickAddingAD.SuspendLayout()
        Me.grpLand.SuspendLayout()
        Me.grpLandCombat.SuspendLayout()
        Me.tabUnitlSelSea.SuspendLayout()
        Me.grpSea.SuspendLayout()
        Me.grpInfo.SuspendLayout()
        Me.grpAirDef.SuspendLayout()
        CType(Me.trbPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNav.SuspendLayout()
        Me.grpGeoPoint.SuspendLayout()
        Me.grpNaval.SuspendLayout()
        Me.grpInfrastructure.SuspendLayout()
        Me.grpAirports.SuspendLayout()
        Me.grpCommand.SuspendLayout()
        Me.grpLogistic.SuspendLayout()
        Me.grpCity.SuspendLayout()
        Me.grpPower.SuspendLayout()
        Me.grpAirDefence.SuspendLayout()
        CType(Me.numAirDefenceSubType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpArmy.SuspendLayout()
        Me.grpFactory.SuspendLayout()
        Me.grpObjectives.SuspendLayout()
        CType(Me.dgvObjText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvObjTextIndex, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsObj.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.tabMap.SuspendLayout()
        Me.pnlMapSelection.SuspendLayout()
        Me.tabMapSelection.SuspendLayout()
        Me.tabMapObj.SuspendLayout()
        Me.grpFilter.SuspendLayout()
        Me.tabMapUni.SuspendLayout()
        Me.tabCamp.SuspendLayout()
        Me.tabTeam.SuspendLayout()
        Me.tabUnit.SuspendLayout()
        Me.grpUnitAdd.SuspendLayout()
        Me.grpUnitColors.SuspendLayout()
        Me.grpSingleField.SuspendLayout()
        Me.grpFullLIne.SuspendLayout()
        Me.grpBrigadeColors.SuspendLayout()
        Me.grpSquadron.SuspendLayout()
        Me.tabObj.SuspendLayout()
        CType(Me.numObjRangeHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numObjRangeLow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabObjDelta.SuspendLayout()
        Me.grpObjDeltaColors.SuspendLayout()
        Me.tabPersist.SuspendLayout()
        Me.tabPilots.SuspendLayout()
        Me.grpUpdateUsage.SuspendLayout()
        Me.grpEditCallsigns.SuspendLayout()
        CType(Me.numCallsignAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPilot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabEvents.SuspendLayout()
        Me.tabPol.SuspendLayout()
        Me.tabPolPak.SuspendLayout()
        Me.tabPolList.SuspendLayout()
        Me.tabPak.SuspendLayout()
        CType(Me.picPakMap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbPakBrt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabVc.SuspendLayout()
        Me.tabCamo.SuspendLayout()
        Me.grpSkin.SuspendLayout()
        CType(Me.dgvSkin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSkinInfo.SuspendLayout()
        Me.grpCamo.SuspendLayout()
        Me.grpCamoInfo.SuspendLayout()
        CType(Me.dgvCamo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabConvert.SuspendLayout()
        Me.grpResetStoredList.SuspendLayout()
        Me.grpTranslate.SuspendLayout()
        CType(Me.dgvTranslate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabObjStrings.SuspendLayout()
        Me.grpInfoStrings.SuspendLayout()
        Me.grpTheaterBuilders.SuspendLayout()
        Me.grpStringWarning.SuspendLayout()
        Me.tabTextStrings.SuspendLayout()
        Me.grpTextStringTheaterBuilders.SuspendLayout()
        Me.grpTextStringWarning.SuspendLayout()
        Me.grpTextStrings.SuspendLayout()
        CType(Me.dgvText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTextIndex, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPlanes.SuspendLayout()
        Me.tabPlanesFiles.SuspendLayout()
        Me.tabValidAc.SuspendLayout()
        CType(Me.dgvAvailSquads, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvValidAc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTePlanes.SuspendLayout()
        CType(Me.dgvTePlanes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTeUnis.SuspendLayout()
        CType(Me.dgvTeUnitsElem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTeUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTeNavalUnits.SuspendLayout()
        CType(Me.dgvTeNavalUnitsElem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTeNavalUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabStationIls.SuspendLayout()
        Me.grpFreqError.SuspendLayout()
        CType(Me.dgvStationsNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvStations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFltComm.SuspendLayout()
        CType(Me.dgvFltComm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFreqColors.SuspendLayout()
        Me.tabStats.SuspendLayout()
        Me.tabStatistics.SuspendLayout()
        Me.tabAir.SuspendLayout()
        CType(Me.dgvStatAirVehType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvStatAir, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabGround.SuspendLayout()
        CType(Me.dgvStatGndVehType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvStatGnd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSea.SuspendLayout()
        CType(Me.dgvStatSeaVehType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvStatSea, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpExtraHide.SuspendLayout()
        Me.tabTactics.SuspendLayout()
        Me.grpTacNaval.SuspendLayout()
        CType(Me.dgvTacNaval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTacAG.SuspendLayout()
        CType(Me.dgvTacAG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTacAA.SuspendLayout()
        CType(Me.dgvTacAA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTacNoPlan.SuspendLayout()
        CType(Me.dgvTacNoPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMissionData.SuspendLayout()
        CType(Me.dgvMissionData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsUnits.SuspendLayout()
        Me.statusBar.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.cmsStations.SuspendLayout()
        Me.cmsTePlanes.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFileName
        '
        Me.lblFileName.BackColor = System.Drawing.Color.Transparent
        Me.lblFileName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFileName.ForeColor = System.Drawing.Color.Black
        Me.lblFileName.Location = New System.Drawing.Point(112, 28)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(855, 18)
        Me.lblFileName.TabIndex = 1
        Me.lblFileName.Text = "lblFileName"
        Me.lblFileName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvPilots
        '
        Me.dgvPilots.AllowUserToAddRows = False
        Me.dgvPilots.AllowUserToDeleteRows = False
        Me.dgvPilots.AllowUserToResizeColumns = False
        Me.dgvPilots.AllowUserToResizeRows = False
        Me.dgvPilots.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgvPilots.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle59.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle59.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle59.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle59.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle59.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPilots.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle59
        Me.dgvPilots.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPilots.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Number, Me.Names, Me.Usage, Me.Photo, Me.Voice, Me.DataGridViewTextBoxColumn11})
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle60.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle60.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle60.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle60.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle60.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPilots.DefaultCellStyle = DataGridViewCellStyle60
        Me.dgvPilots.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvPilots.GridColor = System.Drawing.Color.Black
        Me.dgvPilots.Location = New System.Drawing.Point(13, 112)
        Me.dgvPilots.MultiSelect = False
        Me.dgvPilots.Name = "dgvPilots"
        Me.dgvPilots.ReadOnly = True
        Me.dgvPilots.RowHeadersVisible = False
        Me.dgvPilots.RowTemplate.Height = 26
        Me.dgvPilots.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvPilots.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPilots.Size = New System.Drawing.Size(505, 451)
        Me.dgvPilots.TabIndex = 8
        '
        'Number
        '
        Me.Number.HeaderText = "Number"
        Me.Number.Name = "Number"
        Me.Number.ReadOnly = True
        Me.Number.Width = 50
        '
        'Names
        '
        Me.Names.HeaderText = "Names"
        Me.Names.Name = "Names"
        Me.Names.ReadOnly = True
        Me.Names.Width = 140
        '
        'Usage
        '
        Me.Usage.HeaderText = "Usage"
        Me.Usage.Name = "Usage"
        Me.Usage.ReadOnly = True
        '
        'Photo
        '
        Me.Photo.HeaderText = "Photo"
        Me.Photo.Name = "Photo"
        Me.Photo.ReadOnly = True
        '
        'Voice
        '
        Me.Voice.HeaderText = "Voice"
        Me.Voice.Name = "Voice"
        Me.Voice.ReadOnly = True
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = ""
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 16
        '
        'dgvCallsings
        '
        Me.dgvCallsings.AllowUserToAddRows = False
        Me.dgvCallsings.AllowUserToDeleteRows = False
        Me.dgvCallsings.AllowUserToResizeColumns = False
        Me.dgvCallsings.AllowUserToResizeRows = False
        Me.dgvCallsings.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgvCallsings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle61.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle61.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle61.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle61.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle61.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCallsings.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle61
        Me.dgvCallsings.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCallsings.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nr, Me.CallsignId, Me.InUse, Me.Callsign, Me.DataGridViewTextBoxColumn12})
        DataGridViewCellStyle104.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle104.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle104.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle104.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle104.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle104.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle104.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCallsings.DefaultCellStyle = DataGridViewCellStyle104
        Me.dgvCallsings.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvCallsings.Location = New System.Drawing.Point(543, 112)
        Me.dgvCallsings.MultiSelect = False
        Me.dgvCallsings.Name = "dgvCallsings"
        Me.dgvCallsings.ReadOnly = True
        Me.dgvCallsings.RowHeadersVisible = False
        Me.dgvCallsings.RowTemplate.Height = 26
        Me.dgvCallsings.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvCallsings.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCallsings.Size = New System.Drawing.Size(330, 451)
        Me.dgvCallsings.TabIndex = 9
        '
        'Nr
        '
        Me.Nr.HeaderText = "Nr"
        Me.Nr.Name = "Nr"
        Me.Nr.ReadOnly = True
        Me.Nr.Width = 40
        '
        'CallsignId
        '
        Me.CallsignId.HeaderText = "Usage"
        Me.CallsignId.Name = "CallsignId"
        Me.CallsignId.ReadOnly = True
        Me.CallsignId.Width = 50
        '
        'InUse
        '
        Me.InUse.HeaderText = "In Use"
        Me.InUse.Name = "InUse"
        Me.InUse.ReadOnly = True
        Me.InUse.Width = 120
        '
        'Callsign
        '
        Me.Callsign.HeaderText = "Callsign"
        Me.Callsign.Name = "Callsign"
        Me.Callsign.ReadOnly = True
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = ""
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Width = 16
        '
        'btnClearCallsigns
        '
        Me.btnClearCallsigns.ForeColor = System.Drawing.Color.Black
        Me.btnClearCallsigns.Location = New System.Drawing.Point(633, 83)
        Me.btnClearCallsigns.Name = "btnClearCallsigns"
        Me.btnClearCallsigns.Size = New System.Drawing.Size(142, 23)
        Me.btnClearCallsigns.TabIndex = 39
        Me.btnClearCallsigns.Text = "Clear Callsigns Usage"
        Me.btnClearCallsigns.UseVisualStyleBackColor = True
        '
        'btnClearPilots
        '
        Me.btnClearPilots.ForeColor = System.Drawing.Color.Black
        Me.btnClearPilots.Location = New System.Drawing.Point(219, 83)
        Me.btnClearPilots.Name = "btnClearPilots"
        Me.btnClearPilots.Size = New System.Drawing.Size(86, 23)
        Me.btnClearPilots.TabIndex = 38
        Me.btnClearPilots.Text = "Clear Usage"
        Me.btnClearPilots.UseVisualStyleBackColor = True
        '
        'numPilot
        '
        Me.numPilot.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPilot.Location = New System.Drawing.Point(161, 45)
        Me.numPilot.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.numPilot.Name = "numPilot"
        Me.numPilot.Size = New System.Drawing.Size(48, 26)
        Me.numPilot.TabIndex = 13
        '
        'lblCallsigns
        '
        Me.lblCallsigns.AutoSize = True
        Me.lblCallsigns.Location = New System.Drawing.Point(544, 13)
        Me.lblCallsigns.Name = "lblCallsigns"
        Me.lblCallsigns.Size = New System.Drawing.Size(48, 13)
        Me.lblCallsigns.TabIndex = 11
        Me.lblCallsigns.Text = "Callsigns"
        '
        'lblPilots
        '
        Me.lblPilots.AutoSize = True
        Me.lblPilots.Location = New System.Drawing.Point(10, 15)
        Me.lblPilots.Name = "lblPilots"
        Me.lblPilots.Size = New System.Drawing.Size(32, 13)
        Me.lblPilots.TabIndex = 10
        Me.lblPilots.Text = "Pilots"
        '
        'grpTaskforce
        '
        Me.grpTaskforce.Controls.Add(Me.lblTfIsFine)
        Me.grpTaskforce.Controls.Add(Me.lblTfCarrierNotReady)
        Me.grpTaskforce.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTaskforce.ForeColor = System.Drawing.Color.Black
        Me.grpTaskforce.Location = New System.Drawing.Point(275, 206)
        Me.grpTaskforce.Name = "grpTaskforce"
        Me.grpTaskforce.Size = New System.Drawing.Size(250, 72)
        Me.grpTaskforce.TabIndex = 36
        Me.grpTaskforce.TabStop = False
        Me.grpTaskforce.Text = "Taskforce colors"
        '
        'lblTfIsFine
        '
        Me.lblTfIsFine.BackColor = System.Drawing.Color.White
        Me.lblTfIsFine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTfIsFine.Location = New System.Drawing.Point(8, 19)
        Me.lblTfIsFine.Name = "lblTfIsFine"
        Me.lblTfIsFine.Size = New System.Drawing.Size(236, 20)
        Me.lblTfIsFine.TabIndex = 2
        Me.lblTfIsFine.Text = "Is fine "
        '
        'lblTfCarrierNotReady
        '
        Me.lblTfCarrierNotReady.BackColor = System.Drawing.Color.Orange
        Me.lblTfCarrierNotReady.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTfCarrierNotReady.Location = New System.Drawing.Point(8, 42)
        Me.lblTfCarrierNotReady.Name = "lblTfCarrierNotReady"
        Me.lblTfCarrierNotReady.Size = New System.Drawing.Size(236, 20)
        Me.lblTfCarrierNotReady.TabIndex = 1
        Me.lblTfCarrierNotReady.Text = "Carrier not ready for squadron"
        '
        'btnAdvUnitOpt
        '
        Me.btnAdvUnitOpt.Location = New System.Drawing.Point(14, 491)
        Me.btnAdvUnitOpt.Name = "btnAdvUnitOpt"
        Me.btnAdvUnitOpt.Size = New System.Drawing.Size(117, 23)
        Me.btnAdvUnitOpt.TabIndex = 48
        Me.btnAdvUnitOpt.Text = "Advanced Options"
        Me.btnAdvUnitOpt.UseVisualStyleBackColor = True
        '
        'btnAddTaskforce
        '
        Me.btnAddTaskforce.Location = New System.Drawing.Point(6, 104)
        Me.btnAddTaskforce.Name = "btnAddTaskforce"
        Me.btnAddTaskforce.Size = New System.Drawing.Size(117, 23)
        Me.btnAddTaskforce.TabIndex = 47
        Me.btnAddTaskforce.Text = "Add Taskforce"
        Me.btnAddTaskforce.UseVisualStyleBackColor = True
        '
        'btnAddBattalion
        '
        Me.btnAddBattalion.Enabled = False
        Me.btnAddBattalion.Location = New System.Drawing.Point(6, 46)
        Me.btnAddBattalion.Name = "btnAddBattalion"
        Me.btnAddBattalion.Size = New System.Drawing.Size(117, 23)
        Me.btnAddBattalion.TabIndex = 46
        Me.btnAddBattalion.Text = "Add Battalion"
        Me.btnAddBattalion.UseVisualStyleBackColor = True
        '
        'lblTotalGndVehVal
        '
        Me.lblTotalGndVehVal.Location = New System.Drawing.Point(932, 14)
        Me.lblTotalGndVehVal.Name = "lblTotalGndVehVal"
        Me.lblTotalGndVehVal.Size = New System.Drawing.Size(77, 13)
        Me.lblTotalGndVehVal.TabIndex = 45
        Me.lblTotalGndVehVal.Text = "0"
        '
        'lblTotalGndVeh
        '
        Me.lblTotalGndVeh.AutoSize = True
        Me.lblTotalGndVeh.Location = New System.Drawing.Point(818, 14)
        Me.lblTotalGndVeh.Name = "lblTotalGndVeh"
        Me.lblTotalGndVeh.Size = New System.Drawing.Size(115, 13)
        Me.lblTotalGndVeh.TabIndex = 44
        Me.lblTotalGndVeh.Text = "Total Ground Vehicles:"
        '
        'lblUnitCount
        '
        Me.lblUnitCount.AutoSize = True
        Me.lblUnitCount.Location = New System.Drawing.Point(11, 527)
        Me.lblUnitCount.Name = "lblUnitCount"
        Me.lblUnitCount.Size = New System.Drawing.Size(60, 13)
        Me.lblUnitCount.TabIndex = 43
        Me.lblUnitCount.Text = "Units in list:"
        '
        'btnAddSquadron
        '
        Me.btnAddSquadron.Location = New System.Drawing.Point(6, 18)
        Me.btnAddSquadron.Name = "btnAddSquadron"
        Me.btnAddSquadron.Size = New System.Drawing.Size(117, 23)
        Me.btnAddSquadron.TabIndex = 42
        Me.btnAddSquadron.Text = "Add Squadron"
        Me.btnAddSquadron.UseVisualStyleBackColor = True
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Location = New System.Drawing.Point(513, 14)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(31, 13)
        Me.lblType.TabIndex = 38
        Me.lblType.Text = "Type"
        '
        'cboType
        '
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(546, 11)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(100, 21)
        Me.cboType.TabIndex = 37
        '
        'lblCntry
        '
        Me.lblCntry.AutoSize = True
        Me.lblCntry.Location = New System.Drawing.Point(144, 14)
        Me.lblCntry.Name = "lblCntry"
        Me.lblCntry.Size = New System.Drawing.Size(43, 13)
        Me.lblCntry.TabIndex = 30
        Me.lblCntry.Text = "Country"
        '
        'dgvUnits
        '
        Me.dgvUnits.AllowUserToAddRows = False
        Me.dgvUnits.AllowUserToDeleteRows = False
        Me.dgvUnits.AllowUserToOrderColumns = True
        Me.dgvUnits.AllowUserToResizeColumns = False
        Me.dgvUnits.AllowUserToResizeRows = False
        Me.dgvUnits.BackgroundColor = System.Drawing.Color.White
        Me.dgvUnits.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle62.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle62.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle62.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle62.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle62.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvUnits.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle62
        Me.dgvUnits.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvUnits.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.Column1, Me.Column3, Me.Column38, Me.Column4, Me.Column6, Me.Column13, Me.Column18, Me.Elements, Me.Column17, Me.Column5, Me.Column27, Me.clmFltUhf, Me.clmFltVhf, Me.Column21, Me.clmNoPlan, Me.Column39, Me.Column30, Me.Column31, Me.Column32, Me.Column33, Me.Column34, Me.Column35, Me.Column36, Me.Column37, Me.clmReinf, Me.Column40, Me.clmDivision})
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle63.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle63.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle63.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle63.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle63.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvUnits.DefaultCellStyle = DataGridViewCellStyle63
        Me.dgvUnits.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvUnits.Location = New System.Drawing.Point(147, 37)
        Me.dgvUnits.Name = "dgvUnits"
        Me.dgvUnits.ReadOnly = True
        Me.dgvUnits.RowHeadersVisible = False
        Me.dgvUnits.RowTemplate.Height = 26
        Me.dgvUnits.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvUnits.Size = New System.Drawing.Size(1087, 526)
        Me.dgvUnits.TabIndex = 0
        '
        'Column2
        '
        Me.Column2.Frozen = True
        Me.Column2.HeaderText = "Nr"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 40
        '
        'Column1
        '
        Me.Column1.Frozen = True
        Me.Column1.HeaderText = "Name"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 180
        '
        'Column3
        '
        Me.Column3.Frozen = True
        Me.Column3.HeaderText = "Type"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 150
        '
        'Column38
        '
        Me.Column38.Frozen = True
        Me.Column38.HeaderText = "Squad Patch"
        Me.Column38.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Stretch
        Me.Column38.Name = "Column38"
        Me.Column38.ReadOnly = True
        Me.Column38.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column38.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column38.Width = 50
        '
        'Column4
        '
        Me.Column4.Frozen = True
        Me.Column4.HeaderText = "Callsign"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 140
        '
        'Column6
        '
        DataGridViewCellStyle107.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle107.NullValue = Nothing
        DataGridViewCellStyle107.Padding = New System.Windows.Forms.Padding(1)
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle107
        Me.Column6.HeaderText = "Flag"
        Me.Column6.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Stretch
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 50
        '
        'Column13
        '
        Me.Column13.HeaderText = "Info"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        '
        'Column18
        '
        Me.Column18.HeaderText = "Home"
        Me.Column18.Name = "Column18"
        Me.Column18.ReadOnly = True
        Me.Column18.Width = 160
        '
        'Elements
        '
        Me.Elements.HeaderText = "Elements"
        Me.Elements.Name = "Elements"
        Me.Elements.ReadOnly = True
        Me.Elements.Width = 78
        '
        'Column17
        '
        Me.Column17.HeaderText = "Time"
        Me.Column17.Name = "Column17"
        Me.Column17.ReadOnly = True
        Me.Column17.Width = 70
        '
        'Column5
        '
        Me.Column5.HeaderText = "ID"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 60
        '
        'Column27
        '
        Me.Column27.HeaderText = "CampId"
        Me.Column27.Name = "Column27"
        Me.Column27.ReadOnly = True
        Me.Column27.Width = 50
        '
        'clmFltUhf
        '
        Me.clmFltUhf.HeaderText = "UHF"
        Me.clmFltUhf.Name = "clmFltUhf"
        Me.clmFltUhf.ReadOnly = True
        Me.clmFltUhf.Width = 60
        '
        'clmFltVhf
        '
        Me.clmFltVhf.HeaderText = "VHF"
        Me.clmFltVhf.Name = "clmFltVhf"
        Me.clmFltVhf.ReadOnly = True
        Me.clmFltVhf.Width = 60
        '
        'Column21
        '
        Me.Column21.HeaderText = "InActive"
        Me.Column21.Name = "Column21"
        Me.Column21.ReadOnly = True
        Me.Column21.Width = 50
        '
        'clmNoPlan
        '
        Me.clmNoPlan.HeaderText = "NoPlan"
        Me.clmNoPlan.Name = "clmNoPlan"
        Me.clmNoPlan.ReadOnly = True
        Me.clmNoPlan.Width = 50
        '
        'Column39
        '
        Me.Column39.HeaderText = "BaseFlag"
        Me.Column39.Name = "Column39"
        Me.Column39.ReadOnly = True
        Me.Column39.Width = 60
        '
        'Column30
        '
        Me.Column30.HeaderText = "UFlags"
        Me.Column30.Name = "Column30"
        Me.Column30.ReadOnly = True
        Me.Column30.Width = 60
        '
        'Column31
        '
        Me.Column31.HeaderText = "Assigned Obj"
        Me.Column31.Name = "Column31"
        Me.Column31.ReadOnly = True
        Me.Column31.Width = 160
        '
        'Column32
        '
        Me.Column32.HeaderText = "X"
        Me.Column32.Name = "Column32"
        Me.Column32.ReadOnly = True
        Me.Column32.Width = 60
        '
        'Column33
        '
        Me.Column33.HeaderText = "Dest X"
        Me.Column33.Name = "Column33"
        Me.Column33.ReadOnly = True
        Me.Column33.Width = 60
        '
        'Column34
        '
        Me.Column34.HeaderText = "Y"
        Me.Column34.Name = "Column34"
        Me.Column34.ReadOnly = True
        Me.Column34.Width = 60
        '
        'Column35
        '
        Me.Column35.HeaderText = "Dest Y"
        Me.Column35.Name = "Column35"
        Me.Column35.ReadOnly = True
        Me.Column35.Width = 60
        '
        'Column36
        '
        Me.Column36.HeaderText = "Supply"
        Me.Column36.Name = "Column36"
        Me.Column36.ReadOnly = True
        Me.Column36.Width = 60
        '
        'Column37
        '
        Me.Column37.HeaderText = "Fuel"
        Me.Column37.Name = "Column37"
        Me.Column37.ReadOnly = True
        Me.Column37.Width = 60
        '
        'clmReinf
        '
        Me.clmReinf.HeaderText = "Reinf"
        Me.clmReinf.Name = "clmReinf"
        Me.clmReinf.ReadOnly = True
        Me.clmReinf.Width = 60
        '
        'Column40
        '
        Me.Column40.HeaderText = "Order"
        Me.Column40.Name = "Column40"
        Me.Column40.ReadOnly = True
        '
        'clmDivision
        '
        Me.clmDivision.HeaderText = "Division"
        Me.clmDivision.Name = "clmDivision"
        Me.clmDivision.ReadOnly = True
        Me.clmDivision.Width = 200
        '
        'cboUnitCountry
        '
        Me.cboUnitCountry.FormattingEnabled = True
        Me.cboUnitCountry.Location = New System.Drawing.Point(189, 11)
        Me.cboUnitCountry.Name = "cboUnitCountry"
        Me.cboUnitCountry.Size = New System.Drawing.Size(122, 21)
        Me.cboUnitCountry.TabIndex = 29
        '
        'grpPackage
        '
        Me.grpPackage.Controls.Add(Me.lblPackFine)
        Me.grpPackage.Controls.Add(Me.lblRed)
        Me.grpPackage.Controls.Add(Me.lblOrange)
        Me.grpPackage.Controls.Add(Me.lblYellow)
        Me.grpPackage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPackage.ForeColor = System.Drawing.Color.Black
        Me.grpPackage.Location = New System.Drawing.Point(19, 19)
        Me.grpPackage.Name = "grpPackage"
        Me.grpPackage.Size = New System.Drawing.Size(250, 110)
        Me.grpPackage.TabIndex = 34
        Me.grpPackage.TabStop = False
        Me.grpPackage.Text = "Package colors"
        '
        'lblPackFine
        '
        Me.lblPackFine.BackColor = System.Drawing.Color.White
        Me.lblPackFine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPackFine.Location = New System.Drawing.Point(8, 20)
        Me.lblPackFine.Name = "lblPackFine"
        Me.lblPackFine.Size = New System.Drawing.Size(236, 20)
        Me.lblPackFine.TabIndex = 3
        Me.lblPackFine.Text = "Is fine"
        '
        'lblRed
        '
        Me.lblRed.BackColor = System.Drawing.Color.Red
        Me.lblRed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRed.Location = New System.Drawing.Point(8, 83)
        Me.lblRed.Name = "lblRed"
        Me.lblRed.Size = New System.Drawing.Size(236, 20)
        Me.lblRed.TabIndex = 2
        Me.lblRed.Text = "Has more than 5 Flights"
        '
        'lblOrange
        '
        Me.lblOrange.BackColor = System.Drawing.Color.Orange
        Me.lblOrange.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOrange.Location = New System.Drawing.Point(8, 62)
        Me.lblOrange.Name = "lblOrange"
        Me.lblOrange.Size = New System.Drawing.Size(236, 20)
        Me.lblOrange.TabIndex = 1
        Me.lblOrange.Text = "Has a flight that doesn't exist"
        '
        'lblYellow
        '
        Me.lblYellow.BackColor = System.Drawing.Color.Yellow
        Me.lblYellow.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblYellow.Location = New System.Drawing.Point(8, 41)
        Me.lblYellow.Name = "lblYellow"
        Me.lblYellow.Size = New System.Drawing.Size(236, 20)
        Me.lblYellow.TabIndex = 0
        Me.lblYellow.Text = "Has no Flights"
        '
        'grpFlight
        '
        Me.grpFlight.Controls.Add(Me.lblFlightRed)
        Me.grpFlight.Controls.Add(Me.lblFlightMagenta)
        Me.grpFlight.Controls.Add(Me.lblFlightFine)
        Me.grpFlight.Controls.Add(Me.lblFlightOrange)
        Me.grpFlight.Controls.Add(Me.lblFlightYellow)
        Me.grpFlight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFlight.ForeColor = System.Drawing.Color.Black
        Me.grpFlight.Location = New System.Drawing.Point(19, 144)
        Me.grpFlight.Name = "grpFlight"
        Me.grpFlight.Size = New System.Drawing.Size(250, 134)
        Me.grpFlight.TabIndex = 35
        Me.grpFlight.TabStop = False
        Me.grpFlight.Text = "Flight colors"
        '
        'lblFlightRed
        '
        Me.lblFlightRed.BackColor = System.Drawing.Color.Red
        Me.lblFlightRed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFlightRed.Location = New System.Drawing.Point(8, 83)
        Me.lblFlightRed.Name = "lblFlightRed"
        Me.lblFlightRed.Size = New System.Drawing.Size(236, 20)
        Me.lblFlightRed.TabIndex = 4
        Me.lblFlightRed.Text = "Current time exceeds flt landing time"
        '
        'lblFlightMagenta
        '
        Me.lblFlightMagenta.BackColor = System.Drawing.Color.Aqua
        Me.lblFlightMagenta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFlightMagenta.Location = New System.Drawing.Point(8, 104)
        Me.lblFlightMagenta.Name = "lblFlightMagenta"
        Me.lblFlightMagenta.Size = New System.Drawing.Size(236, 20)
        Me.lblFlightMagenta.TabIndex = 3
        Me.lblFlightMagenta.Text = "AC is not the same as Squadron AC"
        '
        'lblFlightFine
        '
        Me.lblFlightFine.BackColor = System.Drawing.Color.White
        Me.lblFlightFine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFlightFine.Location = New System.Drawing.Point(8, 19)
        Me.lblFlightFine.Name = "lblFlightFine"
        Me.lblFlightFine.Size = New System.Drawing.Size(236, 20)
        Me.lblFlightFine.TabIndex = 2
        Me.lblFlightFine.Text = "Is fine "
        '
        'lblFlightOrange
        '
        Me.lblFlightOrange.BackColor = System.Drawing.Color.Orange
        Me.lblFlightOrange.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFlightOrange.Location = New System.Drawing.Point(8, 61)
        Me.lblFlightOrange.Name = "lblFlightOrange"
        Me.lblFlightOrange.Size = New System.Drawing.Size(236, 20)
        Me.lblFlightOrange.TabIndex = 1
        Me.lblFlightOrange.Text = "Has no Squadron"
        '
        'lblFlightYellow
        '
        Me.lblFlightYellow.BackColor = System.Drawing.Color.Yellow
        Me.lblFlightYellow.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFlightYellow.Location = New System.Drawing.Point(8, 40)
        Me.lblFlightYellow.Name = "lblFlightYellow"
        Me.lblFlightYellow.Size = New System.Drawing.Size(236, 20)
        Me.lblFlightYellow.TabIndex = 0
        Me.lblFlightYellow.Text = "Has no Package"
        '
        'btnApplyChange
        '
        Me.btnApplyChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApplyChange.Location = New System.Drawing.Point(689, 10)
        Me.btnApplyChange.Name = "btnApplyChange"
        Me.btnApplyChange.Size = New System.Drawing.Size(142, 32)
        Me.btnApplyChange.TabIndex = 7
        Me.btnApplyChange.Text = "Apply Change"
        Me.btnApplyChange.UseVisualStyleBackColor = True
        '
        'txtSavedName
        '
        Me.txtSavedName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSavedName.Location = New System.Drawing.Point(466, 10)
        Me.txtSavedName.Name = "txtSavedName"
        Me.txtSavedName.Size = New System.Drawing.Size(200, 20)
        Me.txtSavedName.TabIndex = 5
        '
        'lblSavedName
        '
        Me.lblSavedName.AutoSize = True
        Me.lblSavedName.Location = New System.Drawing.Point(391, 13)
        Me.lblSavedName.Name = "lblSavedName"
        Me.lblSavedName.Size = New System.Drawing.Size(69, 13)
        Me.lblSavedName.TabIndex = 4
        Me.lblSavedName.Text = "Saved Name"
        '
        'txtScenario
        '
        Me.txtScenario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScenario.Location = New System.Drawing.Point(248, 10)
        Me.txtScenario.Name = "txtScenario"
        Me.txtScenario.Size = New System.Drawing.Size(113, 20)
        Me.txtScenario.TabIndex = 3
        '
        'lblScenario
        '
        Me.lblScenario.AutoSize = True
        Me.lblScenario.Location = New System.Drawing.Point(193, 13)
        Me.lblScenario.Name = "lblScenario"
        Me.lblScenario.Size = New System.Drawing.Size(49, 13)
        Me.lblScenario.TabIndex = 2
        Me.lblScenario.Text = "Scenario"
        '
        'txtTheater
        '
        Me.txtTheater.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTheater.Location = New System.Drawing.Point(56, 10)
        Me.txtTheater.Name = "txtTheater"
        Me.txtTheater.Size = New System.Drawing.Size(113, 20)
        Me.txtTheater.TabIndex = 1
        '
        'lblTheater
        '
        Me.lblTheater.AutoSize = True
        Me.lblTheater.Location = New System.Drawing.Point(7, 13)
        Me.lblTheater.Name = "lblTheater"
        Me.lblTheater.Size = New System.Drawing.Size(44, 13)
        Me.lblTheater.TabIndex = 0
        Me.lblTheater.Text = "Theater"
        '
        'tabCampaign
        '
        Me.tabCampaign.Controls.Add(Me.Airbases)
        Me.tabCampaign.Controls.Add(Me.Dates)
        Me.tabCampaign.Controls.Add(Me.Teams)
        Me.tabCampaign.Controls.Add(Me.CampTE)
        Me.tabCampaign.Controls.Add(Me.Locations)
        Me.tabCampaign.Controls.Add(Me.Misc)
        Me.tabCampaign.Controls.Add(Me.CampMap)
        Me.tabCampaign.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabCampaign.Location = New System.Drawing.Point(10, 36)
        Me.tabCampaign.Name = "tabCampaign"
        Me.tabCampaign.SelectedIndex = 0
        Me.tabCampaign.Size = New System.Drawing.Size(1421, 527)
        Me.tabCampaign.TabIndex = 6
        '
        'Airbases
        '
        Me.Airbases.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Airbases.Controls.Add(Me.grpCampSqColors)
        Me.Airbases.Controls.Add(Me.lblTotalSqVal)
        Me.Airbases.Controls.Add(Me.lblTotalSq)
        Me.Airbases.Controls.Add(Me.grpAirbaseInfo)
        Me.Airbases.Controls.Add(Me.dgvAirbases)
        Me.Airbases.Location = New System.Drawing.Point(4, 22)
        Me.Airbases.Name = "Airbases"
        Me.Airbases.Padding = New System.Windows.Forms.Padding(3)
        Me.Airbases.Size = New System.Drawing.Size(1413, 501)
        Me.Airbases.TabIndex = 0
        Me.Airbases.Text = "Airbases"
        '
        'grpCampSqColors
        '
        Me.grpCampSqColors.Controls.Add(Me.lblCampUnitNotFound)
        Me.grpCampSqColors.Controls.Add(Me.lblCampAllIsFine)
        Me.grpCampSqColors.Controls.Add(Me.lblCampSqInactive)
        Me.grpCampSqColors.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCampSqColors.ForeColor = System.Drawing.Color.Black
        Me.grpCampSqColors.Location = New System.Drawing.Point(6, 123)
        Me.grpCampSqColors.Name = "grpCampSqColors"
        Me.grpCampSqColors.Size = New System.Drawing.Size(191, 92)
        Me.grpCampSqColors.TabIndex = 38
        Me.grpCampSqColors.TabStop = False
        Me.grpCampSqColors.Text = "Squadron colors"
        '
        'lblCampUnitNotFound
        '
        Me.lblCampUnitNotFound.BackColor = System.Drawing.Color.Orange
        Me.lblCampUnitNotFound.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCampUnitNotFound.Location = New System.Drawing.Point(8, 64)
        Me.lblCampUnitNotFound.Name = "lblCampUnitNotFound"
        Me.lblCampUnitNotFound.Size = New System.Drawing.Size(173, 20)
        Me.lblCampUnitNotFound.TabIndex = 3
        Me.lblCampUnitNotFound.Text = "Unit Not Found"
        '
        'lblCampAllIsFine
        '
        Me.lblCampAllIsFine.BackColor = System.Drawing.Color.White
        Me.lblCampAllIsFine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCampAllIsFine.Location = New System.Drawing.Point(8, 19)
        Me.lblCampAllIsFine.Name = "lblCampAllIsFine"
        Me.lblCampAllIsFine.Size = New System.Drawing.Size(173, 20)
        Me.lblCampAllIsFine.TabIndex = 2
        Me.lblCampAllIsFine.Text = "All is fine "
        '
        'lblCampSqInactive
        '
        Me.lblCampSqInactive.BackColor = System.Drawing.Color.Yellow
        Me.lblCampSqInactive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCampSqInactive.Location = New System.Drawing.Point(8, 42)
        Me.lblCampSqInactive.Name = "lblCampSqInactive"
        Me.lblCampSqInactive.Size = New System.Drawing.Size(173, 20)
        Me.lblCampSqInactive.TabIndex = 1
        Me.lblCampSqInactive.Text = "Squadron is inactive"
        '
        'lblTotalSqVal
        '
        Me.lblTotalSqVal.Location = New System.Drawing.Point(91, 95)
        Me.lblTotalSqVal.Name = "lblTotalSqVal"
        Me.lblTotalSqVal.Size = New System.Drawing.Size(105, 14)
        Me.lblTotalSqVal.TabIndex = 3
        Me.lblTotalSqVal.Text = "lblTotalSqVal"
        '
        'lblTotalSq
        '
        Me.lblTotalSq.Location = New System.Drawing.Point(6, 94)
        Me.lblTotalSq.Name = "lblTotalSq"
        Me.lblTotalSq.Size = New System.Drawing.Size(90, 14)
        Me.lblTotalSq.TabIndex = 2
        Me.lblTotalSq.Text = "Total squadrons:"
        '
        'grpAirbaseInfo
        '
        Me.grpAirbaseInfo.Controls.Add(Me.lblAirportInfo)
        Me.grpAirbaseInfo.ForeColor = System.Drawing.Color.Black
        Me.grpAirbaseInfo.Location = New System.Drawing.Point(6, 6)
        Me.grpAirbaseInfo.Name = "grpAirbaseInfo"
        Me.grpAirbaseInfo.Size = New System.Drawing.Size(190, 85)
        Me.grpAirbaseInfo.TabIndex = 1
        Me.grpAirbaseInfo.TabStop = False
        Me.grpAirbaseInfo.Text = "Airbase Info"
        '
        'lblAirportInfo
        '
        Me.lblAirportInfo.Location = New System.Drawing.Point(15, 15)
        Me.lblAirportInfo.Name = "lblAirportInfo"
        Me.lblAirportInfo.Size = New System.Drawing.Size(166, 65)
        Me.lblAirportInfo.TabIndex = 0
        Me.lblAirportInfo.Text = "Use right mouse click to view the squadron or the airbase.            You can also " & _
    "delete the squadron here."
        '
        'dgvAirbases
        '
        Me.dgvAirbases.AllowUserToAddRows = False
        Me.dgvAirbases.AllowUserToDeleteRows = False
        Me.dgvAirbases.AllowUserToOrderColumns = True
        Me.dgvAirbases.AllowUserToResizeColumns = False
        Me.dgvAirbases.AllowUserToResizeRows = False
        Me.dgvAirbases.BackgroundColor = System.Drawing.Color.White
        Me.dgvAirbases.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle64.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle64.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle64.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle64.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle64.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAirbases.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle64
        Me.dgvAirbases.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAirbases.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.No, Me.Base, Me.TeamNbr, Me.FlagNbr, Me.ID, Me.Column19, Me.SquadName, Me.SquadType, Me.X, Me.Y, Me.Speciality, Me.Strength, Me.Column15})
        DataGridViewCellStyle108.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle108.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle108.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle108.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle108.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle108.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle108.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAirbases.DefaultCellStyle = DataGridViewCellStyle108
        Me.dgvAirbases.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvAirbases.Location = New System.Drawing.Point(203, 6)
        Me.dgvAirbases.Name = "dgvAirbases"
        Me.dgvAirbases.ReadOnly = True
        Me.dgvAirbases.RowHeadersVisible = False
        Me.dgvAirbases.RowTemplate.Height = 26
        Me.dgvAirbases.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvAirbases.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAirbases.Size = New System.Drawing.Size(1030, 494)
        Me.dgvAirbases.TabIndex = 0
        '
        'No
        '
        Me.No.HeaderText = "No"
        Me.No.Name = "No"
        Me.No.ReadOnly = True
        Me.No.Width = 30
        '
        'Base
        '
        Me.Base.HeaderText = "Airbase"
        Me.Base.Name = "Base"
        Me.Base.ReadOnly = True
        Me.Base.Width = 160
        '
        'TeamNbr
        '
        Me.TeamNbr.HeaderText = "Team"
        Me.TeamNbr.Name = "TeamNbr"
        Me.TeamNbr.ReadOnly = True
        '
        'FlagNbr
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.NullValue = resources.GetObject("DataGridViewCellStyle9.NullValue")
        DataGridViewCellStyle15.Padding = New System.Windows.Forms.Padding(1)
        Me.FlagNbr.DefaultCellStyle = DataGridViewCellStyle15
        Me.FlagNbr.HeaderText = "Flag"
        Me.FlagNbr.Name = "FlagNbr"
        Me.FlagNbr.ReadOnly = True
        Me.FlagNbr.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FlagNbr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.FlagNbr.Width = 50
        '
        'ID
        '
        Me.ID.HeaderText = "Squad ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Width = 70
        '
        'Column19
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.NullValue = Nothing
        DataGridViewCellStyle19.Padding = New System.Windows.Forms.Padding(1)
        Me.Column19.DefaultCellStyle = DataGridViewCellStyle19
        Me.Column19.HeaderText = "Patch"
        Me.Column19.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Stretch
        Me.Column19.Name = "Column19"
        Me.Column19.ReadOnly = True
        Me.Column19.Width = 50
        '
        'SquadName
        '
        Me.SquadName.HeaderText = "Squad Name"
        Me.SquadName.Name = "SquadName"
        Me.SquadName.ReadOnly = True
        Me.SquadName.Width = 200
        '
        'SquadType
        '
        Me.SquadType.HeaderText = "Squad Type"
        Me.SquadType.Name = "SquadType"
        Me.SquadType.ReadOnly = True
        '
        'X
        '
        Me.X.HeaderText = "North"
        Me.X.Name = "X"
        Me.X.ReadOnly = True
        Me.X.Width = 66
        '
        'Y
        '
        Me.Y.HeaderText = "East"
        Me.Y.Name = "Y"
        Me.Y.ReadOnly = True
        Me.Y.Width = 66
        '
        'Speciality
        '
        Me.Speciality.HeaderText = "Speciality"
        Me.Speciality.Name = "Speciality"
        Me.Speciality.ReadOnly = True
        Me.Speciality.Width = 60
        '
        'Strength
        '
        Me.Strength.HeaderText = "Strength"
        Me.Strength.Name = "Strength"
        Me.Strength.ReadOnly = True
        Me.Strength.Width = 60
        '
        'Column15
        '
        Me.Column15.HeaderText = ""
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Width = 16
        '
        'Dates
        '
        Me.Dates.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Dates.Controls.Add(Me.grpShiftTime)
        Me.Dates.Controls.Add(Me.lblEndTimeDay)
        Me.Dates.Controls.Add(Me.lblEndTimeHour)
        Me.Dates.Controls.Add(Me.numEndTime)
        Me.Dates.Controls.Add(Me.lblEndTimeMin)
        Me.Dates.Controls.Add(Me.lblEndTimeSec)
        Me.Dates.Controls.Add(Me.lblEndTimeSymbol)
        Me.Dates.Controls.Add(Me.lblStartTimeDay)
        Me.Dates.Controls.Add(Me.lblStartTimeHour)
        Me.Dates.Controls.Add(Me.numStartTime)
        Me.Dates.Controls.Add(Me.lblStartTimeMin)
        Me.Dates.Controls.Add(Me.lblStartTimeSec)
        Me.Dates.Controls.Add(Me.lblStartTimeSymbol)
        Me.Dates.Controls.Add(Me.lblCurrTimeDay)
        Me.Dates.Controls.Add(Me.lblCurrTimeHour)
        Me.Dates.Controls.Add(Me.numCurrTime)
        Me.Dates.Controls.Add(Me.lblCurrTimeMin)
        Me.Dates.Controls.Add(Me.lblCurrTimeSec)
        Me.Dates.Controls.Add(Me.lblCurrTimeSymbol)
        Me.Dates.Controls.Add(Me.grpTimeOfLast)
        Me.Dates.Controls.Add(Me.txtDayZero)
        Me.Dates.Controls.Add(Me.lblDayZero)
        Me.Dates.Controls.Add(Me.txtCurDay)
        Me.Dates.Controls.Add(Me.lblCurDay)
        Me.Dates.Controls.Add(Me.lblEndTime)
        Me.Dates.Controls.Add(Me.lblStartTime)
        Me.Dates.Controls.Add(Me.lblCurTime)
        Me.Dates.Controls.Add(Me.picEndTime)
        Me.Dates.Controls.Add(Me.picStartTime)
        Me.Dates.Controls.Add(Me.picCurrentTime)
        Me.Dates.Location = New System.Drawing.Point(4, 22)
        Me.Dates.Name = "Dates"
        Me.Dates.Padding = New System.Windows.Forms.Padding(3)
        Me.Dates.Size = New System.Drawing.Size(1413, 501)
        Me.Dates.TabIndex = 1
        Me.Dates.Text = "Dates"
        '
        'grpShiftTime
        '
        Me.grpShiftTime.Controls.Add(Me.lblAddDeduct)
        Me.grpShiftTime.Controls.Add(Me.lblShiftExplanation)
        Me.grpShiftTime.Controls.Add(Me.btnShiftTimeGo)
        Me.grpShiftTime.Controls.Add(Me.lblDay)
        Me.grpShiftTime.Controls.Add(Me.lblHour)
        Me.grpShiftTime.Controls.Add(Me.numTime)
        Me.grpShiftTime.Controls.Add(Me.lblMin)
        Me.grpShiftTime.Controls.Add(Me.lblSec)
        Me.grpShiftTime.Controls.Add(Me.lblShift)
        Me.grpShiftTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpShiftTime.ForeColor = System.Drawing.Color.Black
        Me.grpShiftTime.Location = New System.Drawing.Point(393, 192)
        Me.grpShiftTime.Name = "grpShiftTime"
        Me.grpShiftTime.Size = New System.Drawing.Size(230, 87)
        Me.grpShiftTime.TabIndex = 133
        Me.grpShiftTime.TabStop = False
        Me.grpShiftTime.Text = "Shift Times"
        '
        'lblAddDeduct
        '
        Me.lblAddDeduct.BackColor = System.Drawing.Color.Transparent
        Me.lblAddDeduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddDeduct.Location = New System.Drawing.Point(13, 29)
        Me.lblAddDeduct.Name = "lblAddDeduct"
        Me.lblAddDeduct.Size = New System.Drawing.Size(22, 22)
        Me.lblAddDeduct.TabIndex = 114
        Me.lblAddDeduct.Text = "+"
        Me.lblAddDeduct.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblShiftExplanation
        '
        Me.lblShiftExplanation.AutoSize = True
        Me.lblShiftExplanation.Location = New System.Drawing.Point(4, 68)
        Me.lblShiftExplanation.Name = "lblShiftExplanation"
        Me.lblShiftExplanation.Size = New System.Drawing.Size(203, 13)
        Me.lblShiftExplanation.TabIndex = 113
        Me.lblShiftExplanation.Text = "This will shift all Units by the time selected"
        '
        'btnShiftTimeGo
        '
        Me.btnShiftTimeGo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShiftTimeGo.Location = New System.Drawing.Point(165, 29)
        Me.btnShiftTimeGo.Name = "btnShiftTimeGo"
        Me.btnShiftTimeGo.Size = New System.Drawing.Size(46, 24)
        Me.btnShiftTimeGo.TabIndex = 112
        Me.btnShiftTimeGo.Text = "GO"
        Me.btnShiftTimeGo.UseVisualStyleBackColor = True
        '
        'lblDay
        '
        Me.lblDay.BackColor = System.Drawing.Color.Transparent
        Me.lblDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay.Location = New System.Drawing.Point(26, 33)
        Me.lblDay.Name = "lblDay"
        Me.lblDay.Size = New System.Drawing.Size(32, 16)
        Me.lblDay.TabIndex = 111
        Me.lblDay.Text = "0"
        Me.lblDay.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblHour
        '
        Me.lblHour.BackColor = System.Drawing.Color.Transparent
        Me.lblHour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHour.ForeColor = System.Drawing.Color.Black
        Me.lblHour.Location = New System.Drawing.Point(62, 33)
        Me.lblHour.Name = "lblHour"
        Me.lblHour.Size = New System.Drawing.Size(24, 16)
        Me.lblHour.TabIndex = 110
        Me.lblHour.Text = "00"
        '
        'numTime
        '
        Me.numTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numTime.Location = New System.Drawing.Point(141, 30)
        Me.numTime.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.numTime.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.numTime.Name = "numTime"
        Me.numTime.Size = New System.Drawing.Size(18, 22)
        Me.numTime.TabIndex = 104
        '
        'lblMin
        '
        Me.lblMin.BackColor = System.Drawing.Color.Transparent
    End Sub

End Class
End Namespace
