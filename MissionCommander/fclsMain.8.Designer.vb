Namespace MissionCommander
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        '
        'btnFileInfo
        '
        Me.btnFileInfo.Name = "btnFileInfo"
        Me.btnFileInfo.Size = New System.Drawing.Size(96, 23)
        Me.btnFileInfo.TabIndex = 27
        Me.btnFileInfo.Text = "Create File Info"
        Me.btnFileInfo.UseVisualStyleBackColor = True
        Me.btnFileInfo.Visible = False
        '
        'btnDirInfo
        '
        Me.btnDirInfo.ForeColor = System.Drawing.Color.Black
        Me.btnDirInfo.Location = New System.Drawing.Point(1046, 71)
        Me.btnDirInfo.Name = "btnDirInfo"
        Me.btnDirInfo.Size = New System.Drawing.Size(96, 23)
        Me.btnDirInfo.TabIndex = 28
        Me.btnDirInfo.Text = "Create Directory Info"
        Me.btnDirInfo.UseVisualStyleBackColor = True
        Me.btnDirInfo.Visible = False
        '
        'cmsCamp
        '
        Me.cmsCamp.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsCamp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewAirbase, Me.ViewSquad, Me.ToolStripSeparator1, Me.DeleteSquad})
        Me.cmsCamp.Name = "cmsUnits"
        Me.cmsCamp.Size = New System.Drawing.Size(162, 76)
        '
        'ViewAirbase
        '
        Me.ViewAirbase.Name = "ViewAirbase"
        Me.ViewAirbase.Size = New System.Drawing.Size(161, 22)
        Me.ViewAirbase.Text = "View Airbase"
        '
        'ViewSquad
        '
        Me.ViewSquad.Name = "ViewSquad"
        Me.ViewSquad.Size = New System.Drawing.Size(161, 22)
        Me.ViewSquad.Text = "View Squadron"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(158, 6)
        '
        'DeleteSquad
        '
        Me.DeleteSquad.Name = "DeleteSquad"
        Me.DeleteSquad.Size = New System.Drawing.Size(161, 22)
        Me.DeleteSquad.Text = "Delete Squadron"
        '
        'lblDatabase
        '
        Me.lblDatabase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDatabase.ForeColor = System.Drawing.Color.Black
        Me.lblDatabase.Location = New System.Drawing.Point(112, 70)
        Me.lblDatabase.Name = "lblDatabase"
        Me.lblDatabase.Size = New System.Drawing.Size(855, 18)
        Me.lblDatabase.TabIndex = 30
        Me.lblDatabase.Text = "lblDatabase"
        Me.lblDatabase.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSaveMap
        '
        Me.btnSaveMap.ForeColor = System.Drawing.Color.Black
        Me.btnSaveMap.Location = New System.Drawing.Point(438, 32)
        Me.btnSaveMap.Name = "btnSaveMap"
        Me.btnSaveMap.Size = New System.Drawing.Size(118, 23)
        Me.btnSaveMap.TabIndex = 32
        Me.btnSaveMap.Text = "Save Map"
        Me.btnSaveMap.UseVisualStyleBackColor = True
        '
        'cmsObjDelta
        '
        Me.cmsObjDelta.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsObjDelta.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsOpenObjDelta, Me.cmsDeleteObjDelta})
        Me.cmsObjDelta.Name = "cmsObjDelta"
        Me.cmsObjDelta.Size = New System.Drawing.Size(108, 48)
        '
        'cmsOpenObjDelta
        '
        Me.cmsOpenObjDelta.Name = "cmsOpenObjDelta"
        Me.cmsOpenObjDelta.Size = New System.Drawing.Size(107, 22)
        Me.cmsOpenObjDelta.Text = "Open"
        '
        'cmsDeleteObjDelta
        '
        Me.cmsDeleteObjDelta.Name = "cmsDeleteObjDelta"
        Me.cmsDeleteObjDelta.Size = New System.Drawing.Size(107, 22)
        Me.cmsDeleteObjDelta.Text = "Delete"
        '
        'lblDat
        '
        Me.lblDat.AutoSize = True
        Me.lblDat.Location = New System.Drawing.Point(9, 71)
        Me.lblDat.Name = "lblDat"
        Me.lblDat.Size = New System.Drawing.Size(97, 13)
        Me.lblDat.TabIndex = 33
        Me.lblDat.Text = "Database Location"
        '
        'cmsPersist
        '
        Me.cmsPersist.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsPersist.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.cmsPersist.Name = "cmsPersist"
        Me.cmsPersist.Size = New System.Drawing.Size(108, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(107, 22)
        Me.ToolStripMenuItem1.Text = "Delete"
        '
        'btnSaveAs
        '
        Me.btnSaveAs.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveAs.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveAs.ForeColor = System.Drawing.Color.Black
        Me.btnSaveAs.Location = New System.Drawing.Point(1414, 54)
        Me.btnSaveAs.Name = "btnSaveAs"
        Me.btnSaveAs.Size = New System.Drawing.Size(100, 28)
        Me.btnSaveAs.TabIndex = 35
        Me.btnSaveAs.Text = "Save as"
        Me.btnSaveAs.UseVisualStyleBackColor = True
        '
        'lblMissionPath
        '
        Me.lblMissionPath.AutoSize = True
        Me.lblMissionPath.Location = New System.Drawing.Point(1043, 35)
        Me.lblMissionPath.Name = "lblMissionPath"
        Me.lblMissionPath.Size = New System.Drawing.Size(WM_COPYDATA, 13)
        Me.lblMissionPath.TabIndex = 36
        Me.lblMissionPath.Text = "lblMissionPath"
        Me.lblMissionPath.Visible = False
        '
        'lblMissionPathThr
        '
        Me.lblMissionPathThr.AutoSize = True
        Me.lblMissionPathThr.Location = New System.Drawing.Point(1043, 55)
        Me.lblMissionPathThr.Name = "lblMissionPathThr"
        Me.lblMissionPathThr.Size = New System.Drawing.Size(90, 13)
        Me.lblMissionPathThr.TabIndex = 37
        Me.lblMissionPathThr.Text = "lblMissionPathThr"
        Me.lblMissionPathThr.Visible = False
        '
        'lsbUnit
        '
        Me.lsbUnit.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lsbUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsbUnit.ForeColor = System.Drawing.Color.White
        Me.lsbUnit.FormattingEnabled = True
        Me.lsbUnit.IntegralHeight = False
        Me.lsbUnit.ItemHeight = 20
        Me.lsbUnit.Items.AddRange(New Object() {"Unit"})
        Me.lsbUnit.Location = New System.Drawing.Point(395, 64)
        Me.lsbUnit.Name = "lsbUnit"
        Me.lsbUnit.Size = New System.Drawing.Size(136, 25)
        Me.lsbUnit.TabIndex = 499
        Me.lsbUnit.Visible = False
        '
        'tabMapUnitSelection
        '
        Me.tabMapUnitSelection.Controls.Add(Me.tabUnitlSelAir)
        Me.tabMapUnitSelection.Controls.Add(Me.tabUnitlSelLand)
        Me.tabMapUnitSelection.Controls.Add(Me.tabUnitlSelSea)
        Me.tabMapUnitSelection.Location = New System.Drawing.Point(7, 41)
        Me.tabMapUnitSelection.Name = "tabMapUnitSelection"
        Me.tabMapUnitSelection.SelectedIndex = 0
        Me.tabMapUnitSelection.Size = New System.Drawing.Size(592, 465)
        Me.tabMapUnitSelection.TabIndex = 512
        '
        'tabUnitlSelAir
        '
        Me.tabUnitlSelAir.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabUnitlSelAir.Controls.Add(Me.grpAirType)
        Me.tabUnitlSelAir.Controls.Add(Me.grpAirHeli)
        Me.tabUnitlSelAir.Controls.Add(Me.chbShowFltRoute)
        Me.tabUnitlSelAir.Controls.Add(Me.chbAllAir)
        Me.tabUnitlSelAir.Controls.Add(Me.grpAirFixedWing)
        Me.tabUnitlSelAir.Location = New System.Drawing.Point(4, 22)
        Me.tabUnitlSelAir.Name = "tabUnitlSelAir"
        Me.tabUnitlSelAir.Padding = New System.Windows.Forms.Padding(3)
        Me.tabUnitlSelAir.Size = New System.Drawing.Size(584, 439)
        Me.tabUnitlSelAir.TabIndex = 0
        Me.tabUnitlSelAir.Text = "AIR"
        '
        'grpAirType
        '
        Me.grpAirType.Controls.Add(Me.pnlIconAirSquadron)
        Me.grpAirType.Controls.Add(Me.chbSquadrons)
        Me.grpAirType.Controls.Add(Me.pnlIconAirFlights)
        Me.grpAirType.Controls.Add(Me.chbFlights)
        Me.grpAirType.Location = New System.Drawing.Point(14, 35)
        Me.grpAirType.Name = "grpAirType"
        Me.grpAirType.Size = New System.Drawing.Size(329, 68)
        Me.grpAirType.TabIndex = 513
        Me.grpAirType.TabStop = False
        Me.grpAirType.Text = "Type"
        '
        'pnlIconAirSquadron
        '
        Me.pnlIconAirSquadron.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconAirSquadron.Location = New System.Drawing.Point(15, 19)
        Me.pnlIconAirSquadron.Name = "pnlIconAirSquadron"
        Me.pnlIconAirSquadron.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconAirSquadron.TabIndex = 508
        '
        'chbSquadrons
        '
        Me.chbSquadrons.Location = New System.Drawing.Point(58, 27)
        Me.chbSquadrons.Name = "chbSquadrons"
        Me.chbSquadrons.Size = New System.Drawing.Size(91, 18)
        Me.chbSquadrons.TabIndex = 103
        Me.chbSquadrons.Text = "Squadrons"
        Me.chbSquadrons.UseVisualStyleBackColor = True
        '
        'pnlIconAirFlights
        '
        Me.pnlIconAirFlights.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconAirFlights.Location = New System.Drawing.Point(164, 19)
        Me.pnlIconAirFlights.Name = "pnlIconAirFlights"
        Me.pnlIconAirFlights.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconAirFlights.TabIndex = 509
        '
        'chbFlights
        '
        Me.chbFlights.Location = New System.Drawing.Point(207, 28)
        Me.chbFlights.Name = "chbFlights"
        Me.chbFlights.Size = New System.Drawing.Size(113, 18)
        Me.chbFlights.TabIndex = 104
        Me.chbFlights.Text = "Flights"
        Me.chbFlights.UseVisualStyleBackColor = True
        '
        'grpAirHeli
        '
        Me.grpAirHeli.Controls.Add(Me.pnlIconAirHeli)
        Me.grpAirHeli.Controls.Add(Me.chbHeli)
        Me.grpAirHeli.Controls.Add(Me.pnlIconAirAttackHeli)
        Me.grpAirHeli.Controls.Add(Me.chbAttackHeli)
        Me.grpAirHeli.Location = New System.Drawing.Point(14, 308)
        Me.grpAirHeli.Name = "grpAirHeli"
        Me.grpAirHeli.Size = New System.Drawing.Size(329, 70)
        Me.grpAirHeli.TabIndex = 512
        Me.grpAirHeli.TabStop = False
        Me.grpAirHeli.Text = "Heli"
        '
        'pnlIconAirHeli
        '
        Me.pnlIconAirHeli.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconAirHeli.Location = New System.Drawing.Point(164, 19)
        Me.pnlIconAirHeli.Name = "pnlIconAirHeli"
        Me.pnlIconAirHeli.Size = New System.Drawing.Size(36, 36)
        Me.pnlIconAirHeli.TabIndex = 513
        '
        'chbHeli
        '
        Me.chbHeli.Location = New System.Drawing.Point(187, 28)
        Me.chbHeli.Name = "chbHeli"
        Me.chbHeli.Size = New System.Drawing.Size(113, 18)
        Me.chbHeli.TabIndex = 512
        Me.chbHeli.Text = "Heli"
        Me.chbHeli.UseVisualStyleBackColor = True
        '
        'pnlIconAirAttackHeli
        '
        Me.pnlIconAirAttackHeli.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconAirAttackHeli.Location = New System.Drawing.Point(15, 19)
        Me.pnlIconAirAttackHeli.Name = "pnlIconAirAttackHeli"
        Me.pnlIconAirAttackHeli.Size = New System.Drawing.Size(36, 36)
        Me.pnlIconAirAttackHeli.TabIndex = 511
        '
        'chbAttackHeli
        '
        Me.chbAttackHeli.Location = New System.Drawing.Point(38, 28)
        Me.chbAttackHeli.Name = "chbAttackHeli"
        Me.chbAttackHeli.Size = New System.Drawing.Size(113, 18)
        Me.chbAttackHeli.TabIndex = 95
        Me.chbAttackHeli.Text = "Attack Heli"
        Me.chbAttackHeli.UseVisualStyleBackColor = True
        '
        'chbShowFltRoute
        '
        Me.chbShowFltRoute.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbShowFltRoute.Location = New System.Drawing.Point(373, 43)
        Me.chbShowFltRoute.Name = "chbShowFltRoute"
        Me.chbShowFltRoute.Size = New System.Drawing.Size(131, 17)
        Me.chbShowFltRoute.TabIndex = 511
        Me.chbShowFltRoute.Text = "Show Flight Route"
        Me.chbShowFltRoute.UseVisualStyleBackColor = True
        '
        'chbAllAir
        '
        Me.chbAllAir.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbAllAir.Location = New System.Drawing.Point(48, 6)
        Me.chbAllAir.Name = "chbAllAir"
        Me.chbAllAir.Size = New System.Drawing.Size(94, 23)
        Me.chbAllAir.TabIndex = 86
        Me.chbAllAir.Text = "All Air"
        Me.chbAllAir.UseVisualStyleBackColor = True
        '
        'grpAirFixedWing
        '
        Me.grpAirFixedWing.Controls.Add(Me.pnlIconAirRecon)
        Me.grpAirFixedWing.Controls.Add(Me.pnlIconAirAntiSub)
        Me.grpAirFixedWing.Controls.Add(Me.pnlIconAirTransport)
        Me.grpAirFixedWing.Controls.Add(Me.pnlIconAirBomber)
        Me.grpAirFixedWing.Controls.Add(Me.pnlIconAirTanker)
        Me.grpAirFixedWing.Controls.Add(Me.pnlIconAirAttack)
        Me.grpAirFixedWing.Controls.Add(Me.pnlIconAirAwacs)
        Me.grpAirFixedWing.Controls.Add(Me.pnlIconAirFighter)
        Me.grpAirFixedWing.Controls.Add(Me.chbAsw)
        Me.grpAirFixedWing.Controls.Add(Me.chbTransport)
        Me.grpAirFixedWing.Controls.Add(Me.chbTanker)
        Me.grpAirFixedWing.Controls.Add(Me.chbAwacsJstarEcm)
        Me.grpAirFixedWing.Controls.Add(Me.chbRecon)
        Me.grpAirFixedWing.Controls.Add(Me.chbBomber)
        Me.grpAirFixedWing.Controls.Add(Me.chbAttack)
        Me.grpAirFixedWing.Controls.Add(Me.chbFighter)
        Me.grpAirFixedWing.ForeColor = System.Drawing.Color.Black
        Me.grpAirFixedWing.Location = New System.Drawing.Point(14, 109)
        Me.grpAirFixedWing.Name = "grpAirFixedWing"
        Me.grpAirFixedWing.Size = New System.Drawing.Size(329, 193)
        Me.grpAirFixedWing.TabIndex = 490
        Me.grpAirFixedWing.TabStop = False
        Me.grpAirFixedWing.Text = "Fixed Wing"
        '
        'pnlIconAirRecon
        '
        Me.pnlIconAirRecon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconAirRecon.Location = New System.Drawing.Point(164, 145)
        Me.pnlIconAirRecon.Name = "pnlIconAirRecon"
        Me.pnlIconAirRecon.Size = New System.Drawing.Size(36, 36)
        Me.pnlIconAirRecon.TabIndex = 516
        '
        'pnlIconAirAntiSub
        '
        Me.pnlIconAirAntiSub.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconAirAntiSub.Location = New System.Drawing.Point(15, 145)
        Me.pnlIconAirAntiSub.Name = "pnlIconAirAntiSub"
        Me.pnlIconAirAntiSub.Size = New System.Drawing.Size(36, 36)
        Me.pnlIconAirAntiSub.TabIndex = 510
        '
        'pnlIconAirTransport
        '
        Me.pnlIconAirTransport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconAirTransport.Location = New System.Drawing.Point(164, 103)
        Me.pnlIconAirTransport.Name = "pnlIconAirTransport"
        Me.pnlIconAirTransport.Size = New System.Drawing.Size(36, 36)
        Me.pnlIconAirTransport.TabIndex = 515
        '
        'pnlIconAirBomber
        '
        Me.pnlIconAirBomber.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconAirBomber.Location = New System.Drawing.Point(15, 103)
        Me.pnlIconAirBomber.Name = "pnlIconAirBomber"
        Me.pnlIconAirBomber.Size = New System.Drawing.Size(36, 36)
        Me.pnlIconAirBomber.TabIndex = 509
        '
        'pnlIconAirTanker
        '
        Me.pnlIconAirTanker.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconAirTanker.Location = New System.Drawing.Point(164, 61)
        Me.pnlIconAirTanker.Name = "pnlIconAirTanker"
        Me.pnlIconAirTanker.Size = New System.Drawing.Size(36, 36)
        Me.pnlIconAirTanker.TabIndex = 518
        '
        'pnlIconAirAttack
        '
        Me.pnlIconAirAttack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconAirAttack.Location = New System.Drawing.Point(15, 61)
        Me.pnlIconAirAttack.Name = "pnlIconAirAttack"
        Me.pnlIconAirAttack.Size = New System.Drawing.Size(36, 36)
        Me.pnlIconAirAttack.TabIndex = 514
        '
        'pnlIconAirAwacs
        '
        Me.pnlIconAirAwacs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconAirAwacs.Location = New System.Drawing.Point(164, 19)
        Me.pnlIconAirAwacs.Name = "pnlIconAirAwacs"
        Me.pnlIconAirAwacs.Size = New System.Drawing.Size(36, 36)
        Me.pnlIconAirAwacs.TabIndex = 517
        '
        'pnlIconAirFighter
        '
        Me.pnlIconAirFighter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconAirFighter.Location = New System.Drawing.Point(15, 19)
        Me.pnlIconAirFighter.Name = "pnlIconAirFighter"
        Me.pnlIconAirFighter.Size = New System.Drawing.Size(36, 36)
        Me.pnlIconAirFighter.TabIndex = 510
        '
        'chbAsw
        '
        Me.chbAsw.Location = New System.Drawing.Point(38, 154)
        Me.chbAsw.Name = "chbAsw"
        Me.chbAsw.Size = New System.Drawing.Size(113, 18)
        Me.chbAsw.TabIndex = 102
        Me.chbAsw.Text = "Anti-Sub"
        Me.chbAsw.UseVisualStyleBackColor = True
        '
        'chbTransport
        '
        Me.chbTransport.Location = New System.Drawing.Point(187, 111)
        Me.chbTransport.Name = "chbTransport"
        Me.chbTransport.Size = New System.Drawing.Size(113, 18)
        Me.chbTransport.TabIndex = 101
        Me.chbTransport.Text = "Transport"
        Me.chbTransport.UseVisualStyleBackColor = True
        '
        'chbTanker
        '
        Me.chbTanker.Location = New System.Drawing.Point(187, 70)
        Me.chbTanker.Name = "chbTanker"
        Me.chbTanker.Size = New System.Drawing.Size(113, 18)
        Me.chbTanker.TabIndex = 100
        Me.chbTanker.Text = "Tanker"
        Me.chbTanker.UseVisualStyleBackColor = True
        '
        'chbAwacsJstarEcm
        '
        Me.chbAwacsJstarEcm.Location = New System.Drawing.Point(187, 28)
        Me.chbAwacsJstarEcm.Name = "chbAwacsJstarEcm"
        Me.chbAwacsJstarEcm.Size = New System.Drawing.Size(113, 18)
        Me.chbAwacsJstarEcm.TabIndex = 99
        Me.chbAwacsJstarEcm.Text = "Awacs Jstar ECM"
        Me.chbAwacsJstarEcm.UseVisualStyleBackColor = True
        '
        'chbRecon
        '
        Me.chbRecon.Location = New System.Drawing.Point(186, 154)
        Me.chbRecon.Name = "chbRecon"
        Me.chbRecon.Size = New System.Drawing.Size(113, 18)
        Me.chbRecon.TabIndex = 98
        Me.chbRecon.Text = "Recon"
        Me.chbRecon.UseVisualStyleBackColor = True
        '
        'chbBomber
        '
        Me.chbBomber.Location = New System.Drawing.Point(38, 111)
        Me.chbBomber.Name = "chbBomber"
        Me.chbBomber.Size = New System.Drawing.Size(113, 18)
        Me.chbBomber.TabIndex = 97
        Me.chbBomber.Text = "Bomber"
        Me.chbBomber.UseVisualStyleBackColor = True
        '
        'chbAttack
        '
        Me.chbAttack.Location = New System.Drawing.Point(38, 70)
        Me.chbAttack.Name = "chbAttack"
        Me.chbAttack.Size = New System.Drawing.Size(113, 18)
        Me.chbAttack.TabIndex = 96
        Me.chbAttack.Text = "Attack"
        Me.chbAttack.UseVisualStyleBackColor = True
        '
        'chbFighter
        '
        Me.chbFighter.Location = New System.Drawing.Point(38, 27)
        Me.chbFighter.Name = "chbFighter"
        Me.chbFighter.Size = New System.Drawing.Size(113, 18)
        Me.chbFighter.TabIndex = 94
        Me.chbFighter.Text = "Fighter"
        Me.chbFighter.UseVisualStyleBackColor = True
        '
        'tabUnitlSelLand
        '
        Me.tabUnitlSelLand.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabUnitlSelLand.Controls.Add(Me.cboLandUnitOrders)
        Me.tabUnitlSelLand.Controls.Add(Me.chbBatInBrigadeOnly)
        Me.tabUnitlSelLand.Controls.Add(Me.grpQuickAddingAD)
        Me.tabUnitlSelLand.Controls.Add(Me.chbShowDivisions)
        Me.tabUnitlSelLand.Controls.Add(Me.chbShowDivAssign)
        Me.tabUnitlSelLand.Controls.Add(Me.chbShowBatRoute)
        Me.tabUnitlSelLand.Controls.Add(Me.grpLand)
        Me.tabUnitlSelLand.Controls.Add(Me.chbAllLand)
        Me.tabUnitlSelLand.Controls.Add(Me.chbShowBatAssign)
        Me.tabUnitlSelLand.Controls.Add(Me.chbBrigade)
        Me.tabUnitlSelLand.Controls.Add(Me.chbShowBriAssign)
        Me.tabUnitlSelLand.Controls.Add(Me.chbBattalion)
        Me.tabUnitlSelLand.Location = New System.Drawing.Point(4, 22)
        Me.tabUnitlSelLand.Name = "tabUnitlSelLand"
        Me.tabUnitlSelLand.Padding = New System.Windows.Forms.Padding(3)
        Me.tabUnitlSelLand.Size = New System.Drawing.Size(584, 439)
        Me.tabUnitlSelLand.TabIndex = 1
        Me.tabUnitlSelLand.Text = "LAND"
        '
        'cboLandUnitOrders
        '
        Me.cboLandUnitOrders.FormattingEnabled = True
        Me.cboLandUnitOrders.Items.AddRange(New Object() {"White", "Green", "Blue", "Brown", "Orange", "Yellow", "Red", "Gray"})
        Me.cboLandUnitOrders.Location = New System.Drawing.Point(410, 209)
        Me.cboLandUnitOrders.Name = "cboLandUnitOrders"
        Me.cboLandUnitOrders.Size = New System.Drawing.Size(121, 21)
        Me.cboLandUnitOrders.TabIndex = 515
        '
        'chbBatInBrigadeOnly
        '
        Me.chbBatInBrigadeOnly.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBatInBrigadeOnly.Location = New System.Drawing.Point(413, 180)
        Me.chbBatInBrigadeOnly.Name = "chbBatInBrigadeOnly"
        Me.chbBatInBrigadeOnly.Size = New System.Drawing.Size(113, 17)
        Me.chbBatInBrigadeOnly.TabIndex = 514
        Me.chbBatInBrigadeOnly.Text = "In Brigade only"
        Me.chbBatInBrigadeOnly.UseVisualStyleBackColor = True
        '
        'grpQuickAddingAD
        '
        Me.grpQuickAddingAD.Controls.Add(Me.btnAddAAA)
        Me.grpQuickAddingAD.Controls.Add(Me.btnAddSAM)
        Me.grpQuickAddingAD.Location = New System.Drawing.Point(384, 301)
        Me.grpQuickAddingAD.Name = "grpQuickAddingAD"
        Me.grpQuickAddingAD.Size = New System.Drawing.Size(192, 84)
        Me.grpQuickAddingAD.TabIndex = 513
        Me.grpQuickAddingAD.TabStop = False
        Me.grpQuickAddingAD.Text = "Quick adding Airdefence"
        '
        'btnAddAAA
        '
        Me.btnAddAAA.Location = New System.Drawing.Point(16, 21)
        Me.btnAddAAA.Name = "btnAddAAA"
        Me.btnAddAAA.Size = New System.Drawing.Size(160, 21)
        Me.btnAddAAA.TabIndex = 511
        Me.btnAddAAA.Text = "Add AAA to Mission"
        Me.btnAddAAA.UseVisualStyleBackColor = True
        '
        'btnAddSAM
        '
        Me.btnAddSAM.Location = New System.Drawing.Point(16, 48)
        Me.btnAddSAM.Name = "btnAddSAM"
        Me.btnAddSAM.Size = New System.Drawing.Size(160, 21)
        Me.btnAddSAM.TabIndex = 512
        Me.btnAddSAM.Text = "Add SAM to Mission"
        Me.btnAddSAM.UseVisualStyleBackColor = True
        '
        'chbShowDivisions
        '
        Me.chbShowDivisions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbShowDivisions.Location = New System.Drawing.Point(393, 118)
        Me.chbShowDivisions.Name = "chbShowDivisions"
        Me.chbShowDivisions.Size = New System.Drawing.Size(92, 17)
        Me.chbShowDivisions.TabIndex = 509
        Me.chbShowDivisions.Text = "Divisions"
        Me.chbShowDivisions.UseVisualStyleBackColor = True
        '
        'chbShowDivAssign
        '
        Me.chbShowDivAssign.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbShowDivAssign.Location = New System.Drawing.Point(393, 10)
        Me.chbShowDivAssign.Name = "chbShowDivAssign"
        Me.chbShowDivAssign.Size = New System.Drawing.Size(183, 17)
        Me.chbShowDivAssign.TabIndex = 509
        Me.chbShowDivAssign.Text = "Show Division Elements"
        Me.chbShowDivAssign.UseVisualStyleBackColor = True
        '
        'chbShowBatRoute
        '
        Me.chbShowBatRoute.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbShowBatRoute.Location = New System.Drawing.Point(393, 79)
        Me.chbShowBatRoute.Name = "chbShowBatRoute"
        Me.chbShowBatRoute.Size = New System.Drawing.Size(183, 17)
        Me.chbShowBatRoute.TabIndex = 510
        Me.chbShowBatRoute.Text = "Show Battalion Route"
        Me.chbShowBatRoute.UseVisualStyleBackColor = True
        '
        'grpLand
        '
        Me.grpLand.Controls.Add(Me.cboEngineerType)
        Me.grpLand.Controls.Add(Me.cboSupplyType)
        Me.grpLand.Controls.Add(Me.cboAaaType)
        Me.grpLand.Controls.Add(Me.cboSamType)
        Me.grpLand.Controls.Add(Me.pnlIconLandAirDefence)
        Me.grpLand.Controls.Add(Me.pnlIconEngineer)
        Me.grpLand.Controls.Add(Me.pnlIconSupply)
        Me.grpLand.Controls.Add(Me.chbLandAAA)
        Me.grpLand.Controls.Add(Me.chbLandSam)
        Me.grpLand.Controls.Add(Me.chbLandEngineer)
        Me.grpLand.Controls.Add(Me.chbLandAirdefence)
        Me.grpLand.Controls.Add(Me.grpLandCombat)
        Me.grpLand.Controls.Add(Me.chbLandSupport)
        Me.grpLand.ForeColor = System.Drawing.Color.Black
        Me.grpLand.Location = New System.Drawing.Point(14, 25)
        Me.grpLand.Name = "grpLand"
        Me.grpLand.Size = New System.Drawing.Size(364, 408)
        Me.grpLand.TabIndex = 491
        Me.grpLand.TabStop = False
        Me.grpLand.Text = "Land"
        '
        'cboEngineerType
        '
        Me.cboEngineerType.FormattingEnabled = True
        Me.cboEngineerType.Location = New System.Drawing.Point(245, 381)
        Me.cboEngineerType.Name = "cboEngineerType"
        Me.cboEngineerType.Size = New System.Drawing.Size(100, 21)
        Me.cboEngineerType.TabIndex = 519
        '
        'cboSupplyType
        '
        Me.cboSupplyType.FormattingEnabled = True
        Me.cboSupplyType.Location = New System.Drawing.Point(76, 381)
        Me.cboSupplyType.Name = "cboSupplyType"
        Me.cboSupplyType.Size = New System.Drawing.Size(100, 21)
        Me.cboSupplyType.TabIndex = 518
        '
        'cboAaaType
        '
        Me.cboAaaType.FormattingEnabled = True
        Me.cboAaaType.Location = New System.Drawing.Point(203, 47)
        Me.cboAaaType.Name = "cboAaaType"
        Me.cboAaaType.Size = New System.Drawing.Size(155, 21)
        Me.cboAaaType.TabIndex = 509
        '
        'cboSamType
        '
        Me.cboSamType.FormattingEnabled = True
        Me.cboSamType.Location = New System.Drawing.Point(203, 20)
        Me.cboSamType.Name = "cboSamType"
        Me.cboSamType.Size = New System.Drawing.Size(155, 21)
        Me.cboSamType.TabIndex = 508
        '
        'pnlIconLandAirDefence
        '
        Me.pnlIconLandAirDefence.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconLandAirDefence.Location = New System.Drawing.Point(16, 21)
        Me.pnlIconLandAirDefence.Name = "pnlIconLandAirDefence"
        Me.pnlIconLandAirDefence.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconLandAirDefence.TabIndex = 507
        '
        'pnlIconEngineer
        '
        Me.pnlIconEngineer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconEngineer.Location = New System.Drawing.Point(186, 366)
        Me.pnlIconEngineer.Name = "pnlIconEngineer"
        Me.pnlIconEngineer.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconEngineer.TabIndex = 506
        '
        'pnlIconSupply
        '
        Me.pnlIconSupply.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconSupply.Location = New System.Drawing.Point(16, 366)
        Me.pnlIconSupply.Name = "pnlIconSupply"
        Me.pnlIconSupply.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconSupply.TabIndex = 505
        '
        'chbLandAAA
        '
        Me.chbLandAAA.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbLandAAA.Location = New System.Drawing.Point(140, 45)
        Me.chbLandAAA.Name = "chbLandAAA"
        Me.chbLandAAA.Size = New System.Drawing.Size(64, 26)
        Me.chbLandAAA.TabIndex = 504
        Me.chbLandAAA.Text = "AAA"
        Me.chbLandAAA.UseVisualStyleBackColor = True
        '
        'chbLandSam
        '
        Me.chbLandSam.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbLandSam.Location = New System.Drawing.Point(140, 19)
        Me.chbLandSam.Name = "chbLandSam"
        Me.chbLandSam.Size = New System.Drawing.Size(64, 26)
        Me.chbLandSam.TabIndex = 503
        Me.chbLandSam.Text = "SAM"
        Me.chbLandSam.UseVisualStyleBackColor = True
        '
        'chbLandEngineer
        '
        Me.chbLandEngineer.Location = New System.Drawing.Point(228, 366)
        Me.chbLandEngineer.Name = "chbLandEngineer"
        Me.chbLandEngineer.Size = New System.Drawing.Size(76, 18)
        Me.chbLandEngineer.TabIndex = 87
        Me.chbLandEngineer.Text = "Engineer"
        Me.chbLandEngineer.UseVisualStyleBackColor = True
        '
        'chbLandAirdefence
        '
        Me.chbLandAirdefence.Location = New System.Drawing.Point(59, 31)
        Me.chbLandAirdefence.Name = "chbLandAirdefence"
        Me.chbLandAirdefence.Size = New System.Drawing.Size(85, 16)
        Me.chbLandAirdefence.TabIndex = 83
        Me.chbLandAirdefence.Text = "Air defence"
        Me.chbLandAirdefence.UseVisualStyleBackColor = True
        '
        'grpLandCombat
        '
        Me.grpLandCombat.Controls.Add(Me.cboMlrsType)
        Me.grpLandCombat.Controls.Add(Me.cboTowedArtType)
        Me.grpLandCombat.Controls.Add(Me.cboSpArtType)
        Me.grpLandCombat.Controls.Add(Me.cboMissileType)
        Me.grpLandCombat.Controls.Add(Me.cboMechType)
        Me.grpLandCombat.Controls.Add(Me.cboMarineType)
        Me.grpLandCombat.Controls.Add(Me.cboInfantryType)
        Me.grpLandCombat.Controls.Add(Me.cboHqType)
        Me.grpLandCombat.Controls.Add(Me.cboArmoredCavType)
        Me.grpLandCombat.Controls.Add(Me.cboAirmobileType)
        Me.grpLandCombat.Controls.Add(Me.cboArmoredType)
        Me.grpLandCombat.Controls.Add(Me.pnlIconMarine)
        Me.grpLandCombat.Controls.Add(Me.pnlIconRockets)
        Me.grpLandCombat.Controls.Add(Me.pnlIconInfantry)
        Me.grpLandCombat.Controls.Add(Me.pnlIconTowedArt)
        Me.grpLandCombat.Controls.Add(Me.pnlIconHq)
        Me.grpLandCombat.Controls.Add(Me.pnlIconSpArt)
        Me.grpLandCombat.Controls.Add(Me.pnlIconArmoredCav)
        Me.grpLandCombat.Controls.Add(Me.pnlIconMissile)
        Me.grpLandCombat.Controls.Add(Me.pnlIconArmored)
        Me.grpLandCombat.Controls.Add(Me.pnlIconMech)
        Me.grpLandCombat.Controls.Add(Me.pnlIconAirMobile)
        Me.grpLandCombat.Controls.Add(Me.chbLandRockets)
        Me.grpLandCombat.Controls.Add(Me.chbLandTowedArt)
        Me.grpLandCombat.Controls.Add(Me.chbLandMissile)
        Me.grpLandCombat.Controls.Add(Me.chbLandMarine)
        Me.grpLandCombat.Controls.Add(Me.chbLandSpArt)
        Me.grpLandCombat.Controls.Add(Me.chbLandHq)
        Me.grpLandCombat.Controls.Add(Me.chbLandArmoredCav)
        Me.grpLandCombat.Controls.Add(Me.chbLandArmor)
        Me.grpLandCombat.Controls.Add(Me.chbLandAirMobile)
        Me.grpLandCombat.Controls.Add(Me.chbLandMech)
        Me.grpLandCombat.Controls.Add(Me.chbLandInfantry)
        Me.grpLandCombat.ForeColor = System.Drawing.Color.Black
        Me.grpLandCombat.Location = New System.Drawing.Point(6, 75)
        Me.grpLandCombat.Name = "grpLandCombat"
        Me.grpLandCombat.Size = New System.Drawing.Size(342, 285)
        Me.grpLandCombat.TabIndex = 86
        Me.grpLandCombat.TabStop = False
        Me.grpLandCombat.Text = "Combat"
        '
        'cboMlrsType
        '
        Me.cboMlrsType.FormattingEnabled = True
        Me.cboMlrsType.Location = New System.Drawing.Point(239, 202)
        Me.cboMlrsType.Name = "cboMlrsType"
        Me.cboMlrsType.Size = New System.Drawing.Size(100, 21)
        Me.cboMlrsType.TabIndex = 527
        '
        'cboTowedArtType
        '
        Me.cboTowedArtType.FormattingEnabled = True
        Me.cboTowedArtType.Location = New System.Drawing.Point(239, 160)
        Me.cboTowedArtType.Name = "cboTowedArtType"
        Me.cboTowedArtType.Size = New System.Drawing.Size(100, 21)
        Me.cboTowedArtType.TabIndex = 526
        '
        'cboSpArtType
        '
        Me.cboSpArtType.FormattingEnabled = True
        Me.cboSpArtType.Location = New System.Drawing.Point(239, 118)
        Me.cboSpArtType.Name = "cboSpArtType"
        Me.cboSpArtType.Size = New System.Drawing.Size(100, 21)
        Me.cboSpArtType.TabIndex = 525
        '
        'cboMissileType
        '
        Me.cboMissileType.FormattingEnabled = True
        Me.cboMissileType.Location = New System.Drawing.Point(239, 77)
        Me.cboMissileType.Name = "cboMissileType"
        Me.cboMissileType.Size = New System.Drawing.Size(100, 21)
        Me.cboMissileType.TabIndex = 524
        '
        'cboMechType
        '
        Me.cboMechType.FormattingEnabled = True
        Me.cboMechType.Location = New System.Drawing.Point(239, 34)
        Me.cboMechType.Name = "cboMechType"
        Me.cboMechType.Size = New System.Drawing.Size(100, 21)
        Me.cboMechType.TabIndex = 523
        '
        'cboMarineType
        '
        Me.cboMarineType.FormattingEnabled = True
        Me.cboMarineType.Location = New System.Drawing.Point(70, 244)
        Me.cboMarineType.Name = "cboMarineType"
        Me.cboMarineType.Size = New System.Drawing.Size(100, 21)
        Me.cboMarineType.TabIndex = 522
        '
        'cboInfantryType
        '
        Me.cboInfantryType.FormattingEnabled = True
        Me.cboInfantryType.Location = New System.Drawing.Point(70, 202)
        Me.cboInfantryType.Name = "cboInfantryType"
        Me.cboInfantryType.Size = New System.Drawing.Size(100, 21)
        Me.cboInfantryType.TabIndex = 521
        '
        'cboHqType
        '
        Me.cboHqType.FormattingEnabled = True
        Me.cboHqType.Location = New System.Drawing.Point(70, 160)
        Me.cboHqType.Name = "cboHqType"
        Me.cboHqType.Size = New System.Drawing.Size(100, 21)
        Me.cboHqType.TabIndex = 520
        '
        'cboArmoredCavType
        '
        Me.cboArmoredCavType.FormattingEnabled = True
        Me.cboArmoredCavType.Location = New System.Drawing.Point(70, 118)
        Me.cboArmoredCavType.Name = "cboArmoredCavType"
        Me.cboArmoredCavType.Size = New System.Drawing.Size(100, 21)
        Me.cboArmoredCavType.TabIndex = 519
        '
        'cboAirmobileType
        '
        Me.cboAirmobileType.FormattingEnabled = True
        Me.cboAirmobileType.Location = New System.Drawing.Point(70, 36)
        Me.cboAirmobileType.Name = "cboAirmobileType"
        Me.cboAirmobileType.Size = New System.Drawing.Size(100, 21)
        Me.cboAirmobileType.TabIndex = 518
        '
        'cboArmoredType
        '
        Me.cboArmoredType.FormattingEnabled = True
        Me.cboArmoredType.Location = New System.Drawing.Point(70, 77)
        Me.cboArmoredType.Name = "cboArmoredType"
        Me.cboArmoredType.Size = New System.Drawing.Size(100, 21)
        Me.cboArmoredType.TabIndex = 517
        '
        'pnlIconMarine
        '
        Me.pnlIconMarine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconMarine.Location = New System.Drawing.Point(10, 229)
        Me.pnlIconMarine.Name = "pnlIconMarine"
        Me.pnlIconMarine.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconMarine.TabIndex = 510
        '
        'pnlIconRockets
        '
        Me.pnlIconRockets.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconRockets.Location = New System.Drawing.Point(180, 187)
        Me.pnlIconRockets.Name = "pnlIconRockets"
        Me.pnlIconRockets.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconRockets.TabIndex = 516
        '
        'pnlIconInfantry
        '
        Me.pnlIconInfantry.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconInfantry.Location = New System.Drawing.Point(10, 187)
        Me.pnlIconInfantry.Name = "pnlIconInfantry"
        Me.pnlIconInfantry.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconInfantry.TabIndex = 510
        '
        'pnlIconTowedArt
        '
        Me.pnlIconTowedArt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconTowedArt.Location = New System.Drawing.Point(180, 145)
        Me.pnlIconTowedArt.Name = "pnlIconTowedArt"
        Me.pnlIconTowedArt.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconTowedArt.TabIndex = 514
        '
        'pnlIconHq
        '
        Me.pnlIconHq.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconHq.Location = New System.Drawing.Point(10, 145)
        Me.pnlIconHq.Name = "pnlIconHq"
        Me.pnlIconHq.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconHq.TabIndex = 509
        '
        'pnlIconSpArt
        '
        Me.pnlIconSpArt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconSpArt.Location = New System.Drawing.Point(180, 103)
        Me.pnlIconSpArt.Name = "pnlIconSpArt"
        Me.pnlIconSpArt.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconSpArt.TabIndex = 513
        '
        'pnlIconArmoredCav
        '
        Me.pnlIconArmoredCav.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconArmoredCav.Location = New System.Drawing.Point(10, 103)
        Me.pnlIconArmoredCav.Name = "pnlIconArmoredCav"
        Me.pnlIconArmoredCav.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconArmoredCav.TabIndex = 508
        '
        'pnlIconMissile
        '
        Me.pnlIconMissile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconMissile.Location = New System.Drawing.Point(180, 61)
        Me.pnlIconMissile.Name = "pnlIconMissile"
        Me.pnlIconMissile.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconMissile.TabIndex = 512
        '
        'pnlIconArmored
        '
        Me.pnlIconArmored.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconArmored.Location = New System.Drawing.Point(10, 61)
        Me.pnlIconArmored.Name = "pnlIconArmored"
        Me.pnlIconArmored.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconArmored.TabIndex = 507
        '
        'pnlIconMech
        '
        Me.pnlIconMech.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconMech.Location = New System.Drawing.Point(180, 19)
        Me.pnlIconMech.Name = "pnlIconMech"
        Me.pnlIconMech.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconMech.TabIndex = 511
        '
        'pnlIconAirMobile
        '
        Me.pnlIconAirMobile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconAirMobile.Location = New System.Drawing.Point(10, 19)
        Me.pnlIconAirMobile.Name = "pnlIconAirMobile"
        Me.pnlIconAirMobile.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconAirMobile.TabIndex = 506
        '
        'chbLandRockets
        '
        Me.chbLandRockets.Location = New System.Drawing.Point(223, 187)
        Me.chbLandRockets.Name = "chbLandRockets"
        Me.chbLandRockets.Size = New System.Drawing.Size(58, 17)
        Me.chbLandRockets.TabIndex = 95
        Me.chbLandRockets.Text = "MLRS"
        Me.chbLandRockets.UseVisualStyleBackColor = True
        '
        'chbLandTowedArt
        '
        Me.chbLandTowedArt.Location = New System.Drawing.Point(223, 145)
        Me.chbLandTowedArt.Name = "chbLandTowedArt"
        Me.chbLandTowedArt.Size = New System.Drawing.Size(78, 16)
        Me.chbLandTowedArt.TabIndex = 94
        Me.chbLandTowedArt.Text = "Towed Art"
        Me.chbLandTowedArt.UseVisualStyleBackColor = True
        '
        'chbLandMissile
        '
        Me.chbLandMissile.Location = New System.Drawing.Point(222, 61)
        Me.chbLandMissile.Name = "chbLandMissile"
        Me.chbLandMissile.Size = New System.Drawing.Size(58, 17)
        Me.chbLandMissile.TabIndex = 93
        Me.chbLandMissile.Text = "Missile"
        Me.chbLandMissile.UseVisualStyleBackColor = True
        '
        'chbLandMarine
        '
        Me.chbLandMarine.Location = New System.Drawing.Point(51, 229)
        Me.chbLandMarine.Name = "chbLandMarine"
        Me.chbLandMarine.Size = New System.Drawing.Size(58, 17)
        Me.chbLandMarine.TabIndex = 92
        Me.chbLandMarine.Text = "Marine"
        Me.chbLandMarine.UseVisualStyleBackColor = True
        '
        'chbLandSpArt
        '
        Me.chbLandSpArt.Location = New System.Drawing.Point(223, 103)
        Me.chbLandSpArt.Name = "chbLandSpArt"
        Me.chbLandSpArt.Size = New System.Drawing.Size(113, 16)
        Me.chbLandSpArt.TabIndex = 91
        Me.chbLandSpArt.Text = "Self Prop Art"
        Me.chbLandSpArt.UseVisualStyleBackColor = True
        '
        'chbLandHq
        '
        Me.chbLandHq.Location = New System.Drawing.Point(53, 145)
        Me.chbLandHq.Name = "chbLandHq"
        Me.chbLandHq.Size = New System.Drawing.Size(90, 17)
        Me.chbLandHq.TabIndex = 90
        Me.chbLandHq.Text = "HQ"
        Me.chbLandHq.UseVisualStyleBackColor = True
        '
        'chbLandArmoredCav
        '
        Me.chbLandArmoredCav.Location = New System.Drawing.Point(53, 104)
        Me.chbLandArmoredCav.Name = "chbLandArmoredCav"
        Me.chbLandArmoredCav.Size = New System.Drawing.Size(90, 17)
        Me.chbLandArmoredCav.TabIndex = 89
        Me.chbLandArmoredCav.Text = "Armored Cav"
        Me.chbLandArmoredCav.UseVisualStyleBackColor = True
        '
        'chbLandArmor
        '
        Me.chbLandArmor.Location = New System.Drawing.Point(51, 61)
        Me.chbLandArmor.Name = "chbLandArmor"
        Me.chbLandArmor.Size = New System.Drawing.Size(73, 17)
        Me.chbLandArmor.TabIndex = 88
        Me.chbLandArmor.Text = "Armored"
        Me.chbLandArmor.UseVisualStyleBackColor = True
        '
        'chbLandAirMobile
        '
        Me.chbLandAirMobile.Location = New System.Drawing.Point(53, 19)
        Me.chbLandAirMobile.Name = "chbLandAirMobile"
        Me.chbLandAirMobile.Size = New System.Drawing.Size(73, 17)
        Me.chbLandAirMobile.TabIndex = 87
        Me.chbLandAirMobile.Text = "Air Mobile"
        Me.chbLandAirMobile.UseVisualStyleBackColor = True
        '
        'chbLandMech
        '
        Me.chbLandMech.Location = New System.Drawing.Point(222, 19)
        Me.chbLandMech.Name = "chbLandMech"
        Me.chbLandMech.Size = New System.Drawing.Size(87, 17)
        Me.chbLandMech.TabIndex = 86
        Me.chbLandMech.Text = "Mechanized"
        Me.chbLandMech.UseVisualStyleBackColor = True
        '
        'chbLandInfantry
        '
        Me.chbLandInfantry.Location = New System.Drawing.Point(53, 187)
        Me.chbLandInfantry.Name = "chbLandInfantry"
        Me.chbLandInfantry.Size = New System.Drawing.Size(63, 17)
        Me.chbLandInfantry.TabIndex = 85
        Me.chbLandInfantry.Text = "Infantry"
        Me.chbLandInfantry.UseVisualStyleBackColor = True
        '
        'chbLandSupport
        '
        Me.chbLandSupport.Location = New System.Drawing.Point(59, 366)
        Me.chbLandSupport.Name = "chbLandSupport"
        Me.chbLandSupport.Size = New System.Drawing.Size(64, 18)
        Me.chbLandSupport.TabIndex = 85
        Me.chbLandSupport.Text = "Supply"
        Me.chbLandSupport.UseVisualStyleBackColor = True
        '
        'chbAllLand
        '
        Me.chbAllLand.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbAllLand.Location = New System.Drawing.Point(48, 6)
        Me.chbAllLand.Name = "chbAllLand"
        Me.chbAllLand.Size = New System.Drawing.Size(94, 20)
        Me.chbAllLand.TabIndex = 500
        Me.chbAllLand.Text = "All Land"
        Me.chbAllLand.UseVisualStyleBackColor = True
        '
        'chbShowBatAssign
        '
        Me.chbShowBatAssign.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbShowBatAssign.Location = New System.Drawing.Point(393, 56)
        Me.chbShowBatAssign.Name = "chbShowBatAssign"
        Me.chbShowBatAssign.Size = New System.Drawing.Size(183, 17)
        Me.chbShowBatAssign.TabIndex = 508
        Me.chbShowBatAssign.Text = "Show Battalion Assignment"
        Me.chbShowBatAssign.UseVisualStyleBackColor = True
        '
        'chbBrigade
        '
        Me.chbBrigade.Checked = True
        Me.chbBrigade.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbBrigade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBrigade.Location = New System.Drawing.Point(393, 140)
        Me.chbBrigade.Name = "chbBrigade"
        Me.chbBrigade.Size = New System.Drawing.Size(76, 17)
        Me.chbBrigade.TabIndex = 498
        Me.chbBrigade.Text = "Brigades"
        Me.chbBrigade.UseVisualStyleBackColor = True
        '
        'chbShowBriAssign
        '
        Me.chbShowBriAssign.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbShowBriAssign.Location = New System.Drawing.Point(393, 33)
        Me.chbShowBriAssign.Name = "chbShowBriAssign"
        Me.chbShowBriAssign.Size = New System.Drawing.Size(183, 17)
        Me.chbShowBriAssign.TabIndex = 507
        Me.chbShowBriAssign.Text = "Show Brigade Elem/Assign"
        Me.chbShowBriAssign.UseVisualStyleBackColor = True
        '
        'chbBattalion
        '
        Me.chbBattalion.Checked = True
        Me.chbBattalion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbBattalion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbBattalion.Location = New System.Drawing.Point(393, 163)
        Me.chbBattalion.Name = "chbBattalion"
        Me.chbBattalion.Size = New System.Drawing.Size(80, 17)
        Me.chbBattalion.TabIndex = 499
        Me.chbBattalion.Text = "Battalions"
        Me.chbBattalion.UseVisualStyleBackColor = True
        '
        'tabUnitlSelSea
        '
        Me.tabUnitlSelSea.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabUnitlSelSea.Controls.Add(Me.chbShowAllTaskforceRoute)
        Me.tabUnitlSelSea.Controls.Add(Me.chbShowTaskforceRoute)
        Me.tabUnitlSelSea.Controls.Add(Me.chbAllSea)
        Me.tabUnitlSelSea.Controls.Add(Me.grpSea)
        Me.tabUnitlSelSea.Location = New System.Drawing.Point(4, 22)
        Me.tabUnitlSelSea.Name = "tabUnitlSelSea"
        Me.tabUnitlSelSea.Size = New System.Drawing.Size(584, 439)
        Me.tabUnitlSelSea.TabIndex = 2
        Me.tabUnitlSelSea.Text = "SEA"
        '
        'chbShowAllTaskforceRoute
        '
        Me.chbShowAllTaskforceRoute.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbShowAllTaskforceRoute.Location = New System.Drawing.Point(347, 52)
        Me.chbShowAllTaskforceRoute.Name = "chbShowAllTaskforceRoute"
        Me.chbShowAllTaskforceRoute.Size = New System.Drawing.Size(131, 17)
        Me.chbShowAllTaskforceRoute.TabIndex = 513
        Me.chbShowAllTaskforceRoute.Text = "Show All Routes"
        Me.chbShowAllTaskforceRoute.UseVisualStyleBackColor = True
        '
        'chbShowTaskforceRoute
        '
        Me.chbShowTaskforceRoute.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbShowTaskforceRoute.Location = New System.Drawing.Point(347, 77)
        Me.chbShowTaskforceRoute.Name = "chbShowTaskforceRoute"
        Me.chbShowTaskforceRoute.Size = New System.Drawing.Size(172, 17)
        Me.chbShowTaskforceRoute.TabIndex = 512
        Me.chbShowTaskforceRoute.Text = "Show Taskforce Route"
        Me.chbShowTaskforceRoute.UseVisualStyleBackColor = True
        '
        'chbAllSea
        '
        Me.chbAllSea.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbAllSea.Location = New System.Drawing.Point(48, 6)
        Me.chbAllSea.Name = "chbAllSea"
        Me.chbAllSea.Size = New System.Drawing.Size(94, 20)
        Me.chbAllSea.TabIndex = 501
        Me.chbAllSea.Text = "All Sea"
        Me.chbAllSea.UseVisualStyleBackColor = True
        '
        'grpSea
        '
        Me.grpSea.Controls.Add(Me.pnlIconSeaTransport)
        Me.grpSea.Controls.Add(Me.chbSeaTransport)
        Me.grpSea.Controls.Add(Me.pnlIconSeaTanker)
        Me.grpSea.Controls.Add(Me.pnlIconSeaDestroyer)
        Me.grpSea.Controls.Add(Me.pnlIconSeaPatrol)
        Me.grpSea.Controls.Add(Me.pnlIconSeaCarrier)
        Me.grpSea.Controls.Add(Me.pnlIconSeaSupply)
        Me.grpSea.Controls.Add(Me.pnlIconSeaCruiser)
        Me.grpSea.Controls.Add(Me.pnlIconSeaFrigate)
        Me.grpSea.Controls.Add(Me.pnlIconSeaAmphibious)
        Me.grpSea.Controls.Add(Me.chbSeaCarrier)
        Me.grpSea.Controls.Add(Me.chbSeaTanker)
        Me.grpSea.Controls.Add(Me.chbSeaPatrol)
        Me.grpSea.Controls.Add(Me.chbSeaFrigate)
        Me.grpSea.Controls.Add(Me.chbSeaCruiser)
        Me.grpSea.Controls.Add(Me.chbSeaAmphibious)
        Me.grpSea.Controls.Add(Me.chbSeaSupply)
        Me.grpSea.Controls.Add(Me.chbSeaDestroyer)
        Me.grpSea.ForeColor = System.Drawing.Color.Black
        Me.grpSea.Location = New System.Drawing.Point(14, 35)
        Me.grpSea.Name = "grpSea"
        Me.grpSea.Size = New System.Drawing.Size(306, 257)
        Me.grpSea.TabIndex = 489
        Me.grpSea.TabStop = False
        Me.grpSea.Text = "Sea"
        '
        'pnlIconSeaTransport
        '
        Me.pnlIconSeaTransport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconSeaTransport.Location = New System.Drawing.Point(149, 151)
        Me.pnlIconSeaTransport.Name = "pnlIconSeaTransport"
        Me.pnlIconSeaTransport.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconSeaTransport.TabIndex = 515
        '
        'chbSeaTransport
        '
        Me.chbSeaTransport.Location = New System.Drawing.Point(192, 159)
        Me.chbSeaTransport.Name = "chbSeaTransport"
        Me.chbSeaTransport.Size = New System.Drawing.Size(87, 18)
        Me.chbSeaTransport.TabIndex = 514
        Me.chbSeaTransport.Text = "Transport"
        Me.chbSeaTransport.UseVisualStyleBackColor = True
        '
        'pnlIconSeaTanker
        '
        Me.pnlIconSeaTanker.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconSeaTanker.Location = New System.Drawing.Point(149, 109)
        Me.pnlIconSeaTanker.Name = "pnlIconSeaTanker"
        Me.pnlIconSeaTanker.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconSeaTanker.TabIndex = 513
        '
        'pnlIconSeaDestroyer
        '
        Me.pnlIconSeaDestroyer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconSeaDestroyer.Location = New System.Drawing.Point(13, 151)
        Me.pnlIconSeaDestroyer.Name = "pnlIconSeaDestroyer"
        Me.pnlIconSeaDestroyer.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconSeaDestroyer.TabIndex = 509
        '
        'pnlIconSeaPatrol
        '
        Me.pnlIconSeaPatrol.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconSeaPatrol.Location = New System.Drawing.Point(149, 24)
        Me.pnlIconSeaPatrol.Name = "pnlIconSeaPatrol"
        Me.pnlIconSeaPatrol.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconSeaPatrol.TabIndex = 511
        '
        'pnlIconSeaCarrier
        '
        Me.pnlIconSeaCarrier.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconSeaCarrier.Location = New System.Drawing.Point(13, 66)
        Me.pnlIconSeaCarrier.Name = "pnlIconSeaCarrier"
        Me.pnlIconSeaCarrier.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconSeaCarrier.TabIndex = 508
        '
        'pnlIconSeaSupply
        '
        Me.pnlIconSeaSupply.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconSeaSupply.Location = New System.Drawing.Point(149, 67)
        Me.pnlIconSeaSupply.Name = "pnlIconSeaSupply"
        Me.pnlIconSeaSupply.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconSeaSupply.TabIndex = 514
        '
        'pnlIconSeaCruiser
        '
        Me.pnlIconSeaCruiser.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconSeaCruiser.Location = New System.Drawing.Point(13, 109)
        Me.pnlIconSeaCruiser.Name = "pnlIconSeaCruiser"
        Me.pnlIconSeaCruiser.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconSeaCruiser.TabIndex = 510
        '
        'pnlIconSeaFrigate
        '
        Me.pnlIconSeaFrigate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconSeaFrigate.Location = New System.Drawing.Point(13, 193)
        Me.pnlIconSeaFrigate.Name = "pnlIconSeaFrigate"
        Me.pnlIconSeaFrigate.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconSeaFrigate.TabIndex = 512
        '
        'pnlIconSeaAmphibious
        '
        Me.pnlIconSeaAmphibious.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIconSeaAmphibious.Location = New System.Drawing.Point(13, 24)
        Me.pnlIconSeaAmphibious.Name = "pnlIconSeaAmphibious"
        Me.pnlIconSeaAmphibious.Size = New System.Drawing.Size(56, 36)
        Me.pnlIconSeaAmphibious.TabIndex = 508
        '
        'chbSeaCarrier
        '
        Me.chbSeaCarrier.Location = New System.Drawing.Point(56, 75)
        Me.chbSeaCarrier.Name = "chbSeaCarrier"
        Me.chbSeaCarrier.Size = New System.Drawing.Size(87, 18)
        Me.chbSeaCarrier.TabIndex = 83
        Me.chbSeaCarrier.Text = "Carrier"
        Me.chbSeaCarrier.UseVisualStyleBackColor = True
        '
        'chbSeaTanker
        '
        Me.chbSeaTanker.Location = New System.Drawing.Point(192, 117)
        Me.chbSeaTanker.Name = "chbSeaTanker"
        Me.chbSeaTanker.Size = New System.Drawing.Size(87, 18)
        Me.chbSeaTanker.TabIndex = 94
        Me.chbSeaTanker.Text = "Tanker"
        Me.chbSeaTanker.UseVisualStyleBackColor = True
        '
        'chbSeaPatrol
        '
        Me.chbSeaPatrol.Location = New System.Drawing.Point(192, 33)
        Me.chbSeaPatrol.Name = "chbSeaPatrol"
        Me.chbSeaPatrol.Size = New System.Drawing.Size(87, 18)
        Me.chbSeaPatrol.TabIndex = 93
        Me.chbSeaPatrol.Text = "Patrol"
        Me.chbSeaPatrol.UseVisualStyleBackColor = True
        '
        'chbSeaFrigate
        '
        Me.chbSeaFrigate.Location = New System.Drawing.Point(56, 202)
        Me.chbSeaFrigate.Name = "chbSeaFrigate"
        Me.chbSeaFrigate.Size = New System.Drawing.Size(87, 18)
        Me.chbSeaFrigate.TabIndex = 92
        Me.chbSeaFrigate.Text = "Frigate"
        Me.chbSeaFrigate.UseVisualStyleBackColor = True
        '
        'chbSeaCruiser
        '
        Me.chbSeaCruiser.Location = New System.Drawing.Point(56, 118)
        Me.chbSeaCruiser.Name = "chbSeaCruiser"
        Me.chbSeaCruiser.Size = New System.Drawing.Size(87, 18)
        Me.chbSeaCruiser.TabIndex = 89
        Me.chbSeaCruiser.Text = "Cruiser"
        Me.chbSeaCruiser.UseVisualStyleBackColor = True
        '
        'chbSeaAmphibious
        '
        Me.chbSeaAmphibious.Location = New System.Drawing.Point(56, 34)
        Me.chbSeaAmphibious.Name = "chbSeaAmphibious"
        Me.chbSeaAmphibious.Size = New System.Drawing.Size(87, 18)
        Me.chbSeaAmphibious.TabIndex = 88
        Me.chbSeaAmphibious.Text = "Amphibious"
        Me.chbSeaAmphibious.UseVisualStyleBackColor = True
        '
        'chbSeaSupply
        '
        Me.chbSeaSupply.Location = New System.Drawing.Point(192, 76)
        Me.chbSeaSupply.Name = "chbSeaSupply"
        Me.chbSeaSupply.Size = New System.Drawing.Size(87, 18)
        Me.chbSeaSupply.TabIndex = 84
        Me.chbSeaSupply.Text = "Supply"
        Me.chbSeaSupply.UseVisualStyleBackColor = True
        '
        'chbSeaDestroyer
        '
        Me.chbSeaDestroyer.Location = New System.Drawing.Point(56, 159)
        Me.chbSeaDestroyer.Name = "chbSeaDestroyer"
        Me.chbSeaDestroyer.Size = New System.Drawing.Size(87, 18)
        Me.chbSeaDestroyer.TabIndex = 91
        Me.chbSeaDestroyer.Text = "Destroyer"
        Me.chbSeaDestroyer.UseVisualStyleBackColor = True
        '
        'grpInfo
        '
        Me.grpInfo.BackColor = System.Drawing.SystemColors.Control
        Me.grpInfo.Controls.Add(Me.lblBatInfoDelete)
        Me.grpInfo.Controls.Add(Me.lblBatInfoMove)
        Me.grpInfo.Controls.Add(Me.lblBatInfoClone)
        Me.grpInfo.Controls.Add(Me.Label5)
        Me.grpInfo.Controls.Add(Me.lblButtonInfo)
        Me.grpInfo.Location = New System.Drawing.Point(614, 19)
        Me.grpInfo.Name = "grpInfo"
        Me.grpInfo.Size = New System.Drawing.Size(215, 139)
        Me.grpInfo.TabIndex = 511
        Me.grpInfo.TabStop = False
        Me.grpInfo.Text = "Info"
        Me.grpInfo.Visible = False
        '
        'lblBatInfoDelete
        '
        Me.lblBatInfoDelete.Location = New System.Drawing.Point(6, 113)
        Me.lblBatInfoDelete.Name = "lblBatInfoDelete"
        Me.lblBatInfoDelete.Size = New System.Drawing.Size(180, 13)
        Me.lblBatInfoDelete.TabIndex = 4
        Me.lblBatInfoDelete.Text = "SHF for Delete"
        '
        'lblBatInfoMove
        '
        Me.lblBatInfoMove.Location = New System.Drawing.Point(6, 97)
        Me.lblBatInfoMove.Name = "lblBatInfoMove"
        Me.lblBatInfoMove.Size = New System.Drawing.Size(180, 13)
        Me.lblBatInfoMove.TabIndex = 3
        Me.lblBatInfoMove.Text = "ALT for Move"
        '
        'lblBatInfoClone
        '
        Me.lblBatInfoClone.Location = New System.Drawing.Point(6, 81)
        Me.lblBatInfoClone.Name = "lblBatInfoClone"
        Me.lblBatInfoClone.Size = New System.Drawing.Size(180, 13)
        Me.lblBatInfoClone.TabIndex = 2
        Me.lblBatInfoClone.Text = "CTL for Clone"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(180, 28)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Left mouse click on Objective to place"
        '
        'lblButtonInfo
        '
        Me.lblButtonInfo.Location = New System.Drawing.Point(6, 17)
        Me.lblButtonInfo.Name = "lblButtonInfo"
        Me.lblButtonInfo.Size = New System.Drawing.Size(203, 28)
        Me.lblButtonInfo.TabIndex = 0
        Me.lblButtonInfo.Text = "Left mouse click while holding CTL, ALT or SHF to select Brigade/Battalion."
        '
        'chbShowAobj
        '
        Me.chbShowAobj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbShowAobj.Location = New System.Drawing.Point(30, 18)
        Me.chbShowAobj.Name = "chbShowAobj"
        Me.chbShowAobj.Size = New System.Drawing.Size(193, 17)
        Me.chbShowAobj.TabIndex = 502
        Me.chbShowAobj.Text = "Show All Assigned objecitve"
        Me.chbShowAobj.UseVisualStyleBackColor = True
        '
        'grpAirDef
        '
        Me.grpAirDef.Controls.Add(Me.chbAirDefMed)
        Me.grpAirDef.Controls.Add(Me.chbAirDefShort)
        Me.grpAirDef.Controls.Add(Me.chbAirDefLong)
        Me.grpAirDef.Controls.Add(Me.cboAirDefTeam)
        Me.grpAirDef.Location = New System.Drawing.Point(25, 512)
        Me.grpAirDef.Name = "grpAirDef"
        Me.grpAirDef.Size = New System.Drawing.Size(271, 90)
        Me.grpAirDef.TabIndex = 503
        Me.grpAirDef.TabStop = False
        Me.grpAirDef.Text = "Air Defence circles"
        '
        'chbAirDefMed
        '
        Me.chbAirDefMed.Checked = True
        Me.chbAirDefMed.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbAirDefMed.Location = New System.Drawing.Point(153, 43)
        Me.chbAirDefMed.Name = "chbAirDefMed"
        Me.chbAirDefMed.Size = New System.Drawing.Size(106, 18)
        Me.chbAirDefMed.TabIndex = 506
        Me.chbAirDefMed.Text = "Medium Range"
        Me.chbAirDefMed.UseVisualStyleBackColor = True
        '
        'chbAirDefShort
        '
        Me.chbAirDefShort.Checked = True
        Me.chbAirDefShort.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbAirDefShort.Location = New System.Drawing.Point(153, 66)
        Me.chbAirDefShort.Name = "chbAirDefShort"
        Me.chbAirDefShort.Size = New System.Drawing.Size(106, 18)
        Me.chbAirDefShort.TabIndex = 505
        Me.chbAirDefShort.Text = "Short Range"
        Me.chbAirDefShort.UseVisualStyleBackColor = True
        '
        'chbAirDefLong
        '
        Me.chbAirDefLong.Checked = True
        Me.chbAirDefLong.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbAirDefLong.Location = New System.Drawing.Point(153, 19)
        Me.chbAirDefLong.Name = "chbAirDefLong"
        Me.chbAirDefLong.Size = New System.Drawing.Size(105, 18)
        Me.chbAirDefLong.TabIndex = 504
        Me.chbAirDefLong.Text = "Long Range"
        Me.chbAirDefLong.UseVisualStyleBackColor = True
        '
        'cboAirDefTeam
        '
        Me.cboAirDefTeam.FormattingEnabled = True
        Me.cboAirDefTeam.Location = New System.Drawing.Point(15, 40)
        Me.cboAirDefTeam.Name = "cboAirDefTeam"
        Me.cboAirDefTeam.Size = New System.Drawing.Size(115, 21)
        Me.cboAirDefTeam.TabIndex = 0
        '
        'btnAdvUnitOptions
        '
        Me.btnAdvUnitOptions.Location = New System.Drawing.Point(373, 512)
        Me.btnAdvUnitOptions.Name = "btnAdvUnitOptions"
        Me.btnAdvUnitOptions.Size = New System.Drawing.Size(117, 23)
        Me.btnAdvUnitOptions.TabIndex = 502
    End Sub

End Class
End Namespace
