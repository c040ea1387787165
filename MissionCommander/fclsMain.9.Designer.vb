Namespace MissionCommander
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()

        Me.btnAdvUnitOptions.Text = "Adv Unit Options"
        Me.btnAdvUnitOptions.UseVisualStyleBackColor = True
        '
        'lblMapRes
        '
        Me.lblMapRes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMapRes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMapRes.Location = New System.Drawing.Point(442, 139)
        Me.lblMapRes.Name = "lblMapRes"
        Me.lblMapRes.Size = New System.Drawing.Size(116, 16)
        Me.lblMapRes.TabIndex = 93
        Me.lblMapRes.Text = "0x0"
        '
        'chbNames
        '
        Me.chbNames.Checked = True
        Me.chbNames.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbNames.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbNames.Location = New System.Drawing.Point(13, 38)
        Me.chbNames.Name = "chbNames"
        Me.chbNames.Size = New System.Drawing.Size(125, 17)
        Me.chbNames.TabIndex = 486
        Me.chbNames.Text = "Show Names"
        Me.chbNames.UseVisualStyleBackColor = True
        '
        'lsbSelect
        '
        Me.lsbSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lsbSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsbSelect.ForeColor = System.Drawing.Color.White
        Me.lsbSelect.FormattingEnabled = True
        Me.lsbSelect.IntegralHeight = False
        Me.lsbSelect.ItemHeight = 20
        Me.lsbSelect.Items.AddRange(New Object() {"LineSelect"})
        Me.lsbSelect.Location = New System.Drawing.Point(395, 26)
        Me.lsbSelect.Name = "lsbSelect"
        Me.lsbSelect.Size = New System.Drawing.Size(136, 25)
        Me.lsbSelect.TabIndex = 483
        Me.lsbSelect.Visible = False
        '
        'lblInfo0
        '
        Me.lblInfo0.AutoSize = True
        Me.lblInfo0.BackColor = System.Drawing.Color.Khaki
        Me.lblInfo0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInfo0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo0.ForeColor = System.Drawing.Color.Black
        Me.lblInfo0.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblInfo0.Location = New System.Drawing.Point(84, 19)
        Me.lblInfo0.Name = "lblInfo0"
        Me.lblInfo0.Size = New System.Drawing.Size(41, 18)
        Me.lblInfo0.TabIndex = 480
        Me.lblInfo0.Text = "Info 0"
        Me.lblInfo0.Visible = False
        '
        'lblCoordinates
        '
        Me.lblCoordinates.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCoordinates.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCoordinates.Location = New System.Drawing.Point(13, 139)
        Me.lblCoordinates.Name = "lblCoordinates"
        Me.lblCoordinates.Size = New System.Drawing.Size(160, 16)
        Me.lblCoordinates.TabIndex = 89
        Me.lblCoordinates.Text = "lblCoordinates"
        '
        'lblFeet
        '
        Me.lblFeet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFeet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFeet.Location = New System.Drawing.Point(13, 121)
        Me.lblFeet.Name = "lblFeet"
        Me.lblFeet.Size = New System.Drawing.Size(160, 16)
        Me.lblFeet.TabIndex = 88
        Me.lblFeet.Text = "lblFeet"
        '
        'lblPosX
        '
        Me.lblPosX.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPosX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPosX.Location = New System.Drawing.Point(29, 104)
        Me.lblPosX.Name = "lblPosX"
        Me.lblPosX.Size = New System.Drawing.Size(46, 16)
        Me.lblPosX.TabIndex = 87
        Me.lblPosX.Text = "lblPosX"
        '
        'lblMouse
        '
        Me.lblMouse.AutoSize = True
        Me.lblMouse.Location = New System.Drawing.Point(567, 2)
        Me.lblMouse.Name = "lblMouse"
        Me.lblMouse.Size = New System.Drawing.Size(49, 13)
        Me.lblMouse.TabIndex = 86
        Me.lblMouse.Text = "lblMouse"
        Me.lblMouse.Visible = False
        '
        'lblOrig
        '
        Me.lblOrig.AutoSize = True
        Me.lblOrig.Location = New System.Drawing.Point(567, 16)
        Me.lblOrig.Name = "lblOrig"
        Me.lblOrig.Size = New System.Drawing.Size(36, 13)
        Me.lblOrig.TabIndex = 85
        Me.lblOrig.Text = "lblOrig"
        Me.lblOrig.Visible = False
        '
        'lblLinkInfo
        '
        Me.lblLinkInfo.AutoSize = True
        Me.lblLinkInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLinkInfo.Location = New System.Drawing.Point(309, 12)
        Me.lblLinkInfo.Name = "lblLinkInfo"
        Me.lblLinkInfo.Size = New System.Drawing.Size(280, 16)
        Me.lblLinkInfo.TabIndex = 522
        Me.lblLinkInfo.Text = "CTL-> Add, ALT -> Delete, SHIFT -> Delete All"
        '
        'rbnLink
        '
        Me.rbnLink.AutoSize = True
        Me.rbnLink.Location = New System.Drawing.Point(230, 31)
        Me.rbnLink.Name = "rbnLink"
        Me.rbnLink.Size = New System.Drawing.Size(77, 17)
        Me.rbnLink.TabIndex = 521
        Me.rbnLink.TabStop = True
        Me.rbnLink.Text = "Link armed"
        Me.rbnLink.UseVisualStyleBackColor = True
        '
        'cboSetOwner
        '
        Me.cboSetOwner.FormattingEnabled = True
        Me.cboSetOwner.Location = New System.Drawing.Point(301, 27)
        Me.cboSetOwner.Name = "cboSetOwner"
        Me.cboSetOwner.Size = New System.Drawing.Size(121, 21)
        Me.cboSetOwner.TabIndex = 520
        '
        'btnSetOwnerMode
        '
        Me.btnSetOwnerMode.ForeColor = System.Drawing.Color.Black
        Me.btnSetOwnerMode.Location = New System.Drawing.Point(214, 26)
        Me.btnSetOwnerMode.Name = "btnSetOwnerMode"
        Me.btnSetOwnerMode.Size = New System.Drawing.Size(81, 23)
        Me.btnSetOwnerMode.TabIndex = 519
        Me.btnSetOwnerMode.Text = "Owner Mode"
        Me.btnSetOwnerMode.UseVisualStyleBackColor = True
        '
        'btnAdvObjOptions
        '
        Me.btnAdvObjOptions.ForeColor = System.Drawing.Color.Black
        Me.btnAdvObjOptions.Location = New System.Drawing.Point(9, 565)
        Me.btnAdvObjOptions.Name = "btnAdvObjOptions"
        Me.btnAdvObjOptions.Size = New System.Drawing.Size(104, 26)
        Me.btnAdvObjOptions.TabIndex = 518
        Me.btnAdvObjOptions.Text = "Adv Obj Options"
        Me.btnAdvObjOptions.UseVisualStyleBackColor = True
        '
        'chbShowPowerGrid
        '
        Me.chbShowPowerGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbShowPowerGrid.Location = New System.Drawing.Point(224, 101)
        Me.chbShowPowerGrid.Name = "chbShowPowerGrid"
        Me.chbShowPowerGrid.Size = New System.Drawing.Size(146, 17)
        Me.chbShowPowerGrid.TabIndex = 517
        Me.chbShowPowerGrid.Text = "Show Power Grid"
        Me.chbShowPowerGrid.UseVisualStyleBackColor = True
        '
        'chbNoName
        '
        Me.chbNoName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbNoName.Location = New System.Drawing.Point(21, 83)
        Me.chbNoName.Name = "chbNoName"
        Me.chbNoName.Size = New System.Drawing.Size(139, 17)
        Me.chbNoName.TabIndex = 516
        Me.chbNoName.Text = "Show NameId 0"
        Me.chbNoName.UseVisualStyleBackColor = True
        '
        'chbShowLinksAll
        '
        Me.chbShowLinksAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbShowLinksAll.Location = New System.Drawing.Point(224, 78)
        Me.chbShowLinksAll.Name = "chbShowLinksAll"
        Me.chbShowLinksAll.Size = New System.Drawing.Size(126, 17)
        Me.chbShowLinksAll.TabIndex = 515
        Me.chbShowLinksAll.Text = "Show All Links"
        Me.chbShowLinksAll.UseVisualStyleBackColor = True
        '
        'chbShowParentAll
        '
        Me.chbShowParentAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbShowParentAll.Location = New System.Drawing.Point(399, 78)
        Me.chbShowParentAll.Name = "chbShowParentAll"
        Me.chbShowParentAll.Size = New System.Drawing.Size(139, 17)
        Me.chbShowParentAll.TabIndex = 514
        Me.chbShowParentAll.Text = "Show Parent All"
        Me.chbShowParentAll.UseVisualStyleBackColor = True
        '
        'chbShowPol
        '
        Me.chbShowPol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbShowPol.Location = New System.Drawing.Point(399, 101)
        Me.chbShowPol.Name = "chbShowPol"
        Me.chbShowPol.Size = New System.Drawing.Size(126, 17)
        Me.chbShowPol.TabIndex = 513
        Me.chbShowPol.Text = "Show Political"
        Me.chbShowPol.UseVisualStyleBackColor = True
        '
        'chbShowParents
        '
        Me.chbShowParents.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbShowParents.Location = New System.Drawing.Point(399, 55)
        Me.chbShowParents.Name = "chbShowParents"
        Me.chbShowParents.Size = New System.Drawing.Size(126, 17)
        Me.chbShowParents.TabIndex = 512
        Me.chbShowParents.Text = "Show Parents"
        Me.chbShowParents.UseVisualStyleBackColor = True
        '
        'btnRefreshMap
        '
        Me.btnRefreshMap.ForeColor = System.Drawing.Color.Black
        Me.btnRefreshMap.Location = New System.Drawing.Point(425, 567)
        Me.btnRefreshMap.Name = "btnRefreshMap"
        Me.btnRefreshMap.Size = New System.Drawing.Size(104, 23)
        Me.btnRefreshMap.TabIndex = 511
        Me.btnRefreshMap.Text = "Refresh Map"
        Me.btnRefreshMap.UseVisualStyleBackColor = True
        '
        'lblPrio
        '
        Me.lblPrio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrio.Location = New System.Drawing.Point(12, 93)
        Me.lblPrio.Name = "lblPrio"
        Me.lblPrio.Size = New System.Drawing.Size(58, 20)
        Me.lblPrio.TabIndex = 510
        Me.lblPrio.Text = "Priority"
        '
        'lblPriority
        '
        Me.lblPriority.Location = New System.Drawing.Point(480, 95)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(32, 12)
        Me.lblPriority.TabIndex = 509
        Me.lblPriority.Text = "0"
        '
        'trbPriority
        '
        Me.trbPriority.AutoSize = False
        Me.trbPriority.BackColor = System.Drawing.Color.WhiteSmoke
        Me.trbPriority.Location = New System.Drawing.Point(77, 93)
        Me.trbPriority.Maximum = 100
        Me.trbPriority.Name = "trbPriority"
        Me.trbPriority.Size = New System.Drawing.Size(397, 19)
        Me.trbPriority.TabIndex = 508
        Me.trbPriority.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'chbThdLine
        '
        Me.chbThdLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbThdLine.Location = New System.Drawing.Point(15, 67)
        Me.chbThdLine.Name = "chbThdLine"
        Me.chbThdLine.Size = New System.Drawing.Size(106, 17)
        Me.chbThdLine.TabIndex = 505
        Me.chbThdLine.Text = "Third Line"
        Me.chbThdLine.UseVisualStyleBackColor = True
        '
        'chbSecLine
        '
        Me.chbSecLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbSecLine.Location = New System.Drawing.Point(15, 44)
        Me.chbSecLine.Name = "chbSecLine"
        Me.chbSecLine.Size = New System.Drawing.Size(126, 17)
        Me.chbSecLine.TabIndex = 504
        Me.chbSecLine.Text = "Second Line"
        Me.chbSecLine.UseVisualStyleBackColor = True
        '
        'chbFrontLine
        '
        Me.chbFrontLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbFrontLine.Location = New System.Drawing.Point(15, 21)
        Me.chbFrontLine.Name = "chbFrontLine"
        Me.chbFrontLine.Size = New System.Drawing.Size(100, 17)
        Me.chbFrontLine.TabIndex = 503
        Me.chbFrontLine.Text = "Front Line"
        Me.chbFrontLine.UseVisualStyleBackColor = True
        '
        'chbObjDeltaOwner
        '
        Me.chbObjDeltaOwner.Checked = True
        Me.chbObjDeltaOwner.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbObjDeltaOwner.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbObjDeltaOwner.Location = New System.Drawing.Point(21, 60)
        Me.chbObjDeltaOwner.Name = "chbObjDeltaOwner"
        Me.chbObjDeltaOwner.Size = New System.Drawing.Size(131, 20)
        Me.chbObjDeltaOwner.TabIndex = 502
        Me.chbObjDeltaOwner.Text = "ObjDelta Owner"
        Me.chbObjDeltaOwner.UseVisualStyleBackColor = True
        '
        'grpNav
        '
        Me.grpNav.Controls.Add(Me.chbVorTac)
        Me.grpNav.ForeColor = System.Drawing.Color.Black
        Me.grpNav.Location = New System.Drawing.Point(410, 307)
        Me.grpNav.Name = "grpNav"
        Me.grpNav.Size = New System.Drawing.Size(126, 91)
        Me.grpNav.TabIndex = 495
        Me.grpNav.TabStop = False
        Me.grpNav.Text = "Nav"
        '
        'chbVorTac
        '
        Me.chbVorTac.Location = New System.Drawing.Point(15, 18)
        Me.chbVorTac.Name = "chbVorTac"
        Me.chbVorTac.Size = New System.Drawing.Size(96, 18)
        Me.chbVorTac.TabIndex = 482
        Me.chbVorTac.Text = "VORTAC"
        Me.chbVorTac.UseVisualStyleBackColor = True
        '
        'grpGeoPoint
        '
        Me.grpGeoPoint.Controls.Add(Me.chbBorder)
        Me.grpGeoPoint.Controls.Add(Me.chbHilltop)
        Me.grpGeoPoint.Controls.Add(Me.chbIntersection)
        Me.grpGeoPoint.ForeColor = System.Drawing.Color.Black
        Me.grpGeoPoint.Location = New System.Drawing.Point(278, 307)
        Me.grpGeoPoint.Name = "grpGeoPoint"
        Me.grpGeoPoint.Size = New System.Drawing.Size(126, 91)
        Me.grpGeoPoint.TabIndex = 494
        Me.grpGeoPoint.TabStop = False
        Me.grpGeoPoint.Text = "GeoPoint"
        '
        'chbBorder
        '
        Me.chbBorder.Location = New System.Drawing.Point(15, 41)
        Me.chbBorder.Name = "chbBorder"
        Me.chbBorder.Size = New System.Drawing.Size(96, 18)
        Me.chbBorder.TabIndex = 484
        Me.chbBorder.Text = "Border"
        Me.chbBorder.UseVisualStyleBackColor = True
        '
        'chbHilltop
        '
        Me.chbHilltop.Location = New System.Drawing.Point(15, 65)
        Me.chbHilltop.Name = "chbHilltop"
        Me.chbHilltop.Size = New System.Drawing.Size(96, 18)
        Me.chbHilltop.TabIndex = 483
        Me.chbHilltop.Text = "Scenery"
        Me.chbHilltop.UseVisualStyleBackColor = True
        '
        'chbIntersection
        '
        Me.chbIntersection.Location = New System.Drawing.Point(15, 18)
        Me.chbIntersection.Name = "chbIntersection"
        Me.chbIntersection.Size = New System.Drawing.Size(96, 18)
        Me.chbIntersection.TabIndex = 482
        Me.chbIntersection.Text = "Intersection"
        Me.chbIntersection.UseVisualStyleBackColor = True
        '
        'chbShowLinks
        '
        Me.chbShowLinks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbShowLinks.Location = New System.Drawing.Point(224, 55)
        Me.chbShowLinks.Name = "chbShowLinks"
        Me.chbShowLinks.Size = New System.Drawing.Size(111, 17)
        Me.chbShowLinks.TabIndex = 501
        Me.chbShowLinks.Text = "Show Links"
        Me.chbShowLinks.UseVisualStyleBackColor = True
        '
        'chbAllObjectives
        '
        Me.chbAllObjectives.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbAllObjectives.Location = New System.Drawing.Point(21, 7)
        Me.chbAllObjectives.Name = "chbAllObjectives"
        Me.chbAllObjectives.Size = New System.Drawing.Size(138, 24)
        Me.chbAllObjectives.TabIndex = 496
        Me.chbAllObjectives.Text = "All Objectives"
        Me.chbAllObjectives.UseVisualStyleBackColor = True
        '
        'grpNaval
        '
        Me.grpNaval.Controls.Add(Me.chbBeach)
        Me.grpNaval.Controls.Add(Me.chbMaritimePatrol)
        Me.grpNaval.Controls.Add(Me.chbPort)
        Me.grpNaval.ForeColor = System.Drawing.Color.Black
        Me.grpNaval.Location = New System.Drawing.Point(410, 208)
        Me.grpNaval.Name = "grpNaval"
        Me.grpNaval.Size = New System.Drawing.Size(126, 90)
        Me.grpNaval.TabIndex = 494
        Me.grpNaval.TabStop = False
        Me.grpNaval.Text = "Naval"
        '
        'chbBeach
        '
        Me.chbBeach.Location = New System.Drawing.Point(15, 65)
        Me.chbBeach.Name = "chbBeach"
        Me.chbBeach.Size = New System.Drawing.Size(96, 18)
        Me.chbBeach.TabIndex = 487
        Me.chbBeach.Text = "Beach (Range)"
        Me.chbBeach.UseVisualStyleBackColor = True
        '
        'chbMaritimePatrol
        '
        Me.chbMaritimePatrol.Location = New System.Drawing.Point(15, 42)
        Me.chbMaritimePatrol.Name = "chbMaritimePatrol"
        Me.chbMaritimePatrol.Size = New System.Drawing.Size(96, 18)
        Me.chbMaritimePatrol.TabIndex = 486
        Me.chbMaritimePatrol.Text = "Maritime Patrol"
        Me.chbMaritimePatrol.UseVisualStyleBackColor = True
        '
        'chbPort
        '
        Me.chbPort.Location = New System.Drawing.Point(15, 18)
        Me.chbPort.Name = "chbPort"
        Me.chbPort.Size = New System.Drawing.Size(96, 18)
        Me.chbPort.TabIndex = 485
        Me.chbPort.Text = "Port"
        Me.chbPort.UseVisualStyleBackColor = True
        '
        'grpInfrastructure
        '
        Me.grpInfrastructure.Controls.Add(Me.chbBridge)
        Me.grpInfrastructure.ForeColor = System.Drawing.Color.Black
        Me.grpInfrastructure.Location = New System.Drawing.Point(142, 330)
        Me.grpInfrastructure.Name = "grpInfrastructure"
        Me.grpInfrastructure.Size = New System.Drawing.Size(126, 68)
        Me.grpInfrastructure.TabIndex = 493
        Me.grpInfrastructure.TabStop = False
        Me.grpInfrastructure.Text = "Infrastructure"
        '
        'chbBridge
        '
        Me.chbBridge.Location = New System.Drawing.Point(15, 18)
        Me.chbBridge.Name = "chbBridge"
        Me.chbBridge.Size = New System.Drawing.Size(96, 18)
        Me.chbBridge.TabIndex = 482
        Me.chbBridge.Text = "Bridge"
        Me.chbBridge.UseVisualStyleBackColor = True
        '
        'grpAirports
        '
        Me.grpAirports.Controls.Add(Me.chbHighwayStrips)
        Me.grpAirports.Controls.Add(Me.chbAirports)
        Me.grpAirports.ForeColor = System.Drawing.Color.Black
        Me.grpAirports.Location = New System.Drawing.Point(6, 137)
        Me.grpAirports.Name = "grpAirports"
        Me.grpAirports.Size = New System.Drawing.Size(126, 70)
        Me.grpAirports.TabIndex = 487
        Me.grpAirports.TabStop = False
        Me.grpAirports.Text = "Airports"
        '
        'chbHighwayStrips
        '
        Me.chbHighwayStrips.Checked = True
        Me.chbHighwayStrips.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbHighwayStrips.Location = New System.Drawing.Point(15, 42)
        Me.chbHighwayStrips.Name = "chbHighwayStrips"
        Me.chbHighwayStrips.Size = New System.Drawing.Size(96, 18)
        Me.chbHighwayStrips.TabIndex = 82
        Me.chbHighwayStrips.Text = "Highway Strips"
        Me.chbHighwayStrips.UseVisualStyleBackColor = True
        '
        'chbAirports
        '
        Me.chbAirports.Checked = True
        Me.chbAirports.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbAirports.Location = New System.Drawing.Point(15, 18)
        Me.chbAirports.Name = "chbAirports"
        Me.chbAirports.Size = New System.Drawing.Size(96, 18)
        Me.chbAirports.TabIndex = 81
        Me.chbAirports.Text = "Airbase"
        Me.chbAirports.UseVisualStyleBackColor = True
        '
        'grpCommand
        '
        Me.grpCommand.Controls.Add(Me.chbRadioTower)
        Me.grpCommand.Controls.Add(Me.chbCCC)
        Me.grpCommand.ForeColor = System.Drawing.Color.Black
        Me.grpCommand.Location = New System.Drawing.Point(410, 137)
        Me.grpCommand.Name = "grpCommand"
        Me.grpCommand.Size = New System.Drawing.Size(126, 70)
        Me.grpCommand.TabIndex = 491
        Me.grpCommand.TabStop = False
        Me.grpCommand.Text = "Command and Control"
        '
        'chbRadioTower
        '
        Me.chbRadioTower.Location = New System.Drawing.Point(15, 42)
        Me.chbRadioTower.Name = "chbRadioTower"
        Me.chbRadioTower.Size = New System.Drawing.Size(96, 18)
        Me.chbRadioTower.TabIndex = 486
        Me.chbRadioTower.Text = "Radio Tower"
        Me.chbRadioTower.UseVisualStyleBackColor = True
        '
        'chbCCC
        '
        Me.chbCCC.Location = New System.Drawing.Point(15, 18)
        Me.chbCCC.Name = "chbCCC"
        Me.chbCCC.Size = New System.Drawing.Size(96, 18)
        Me.chbCCC.TabIndex = 484
        Me.chbCCC.Text = "CCC"
        Me.chbCCC.UseVisualStyleBackColor = True
        '
        'grpLogistic
        '
        Me.grpLogistic.Controls.Add(Me.chbDepotSubType)
        Me.grpLogistic.Controls.Add(Me.chbDepot)
        Me.grpLogistic.ForeColor = System.Drawing.Color.Black
        Me.grpLogistic.Location = New System.Drawing.Point(6, 330)
        Me.grpLogistic.Name = "grpLogistic"
        Me.grpLogistic.Size = New System.Drawing.Size(126, 68)
        Me.grpLogistic.TabIndex = 489
        Me.grpLogistic.TabStop = False
        Me.grpLogistic.Text = "Logistic"
        '
        'chbDepotSubType
        '
        Me.chbDepotSubType.Location = New System.Drawing.Point(31, 42)
        Me.chbDepotSubType.Name = "chbDepotSubType"
        Me.chbDepotSubType.Size = New System.Drawing.Size(79, 18)
        Me.chbDepotSubType.TabIndex = 87
        Me.chbDepotSubType.Text = "SType 255"
        Me.chbDepotSubType.UseVisualStyleBackColor = True
        '
        'chbDepot
        '
        Me.chbDepot.Location = New System.Drawing.Point(15, 18)
        Me.chbDepot.Name = "chbDepot"
        Me.chbDepot.Size = New System.Drawing.Size(96, 18)
        Me.chbDepot.TabIndex = 86
        Me.chbDepot.Text = "Depot"
        Me.chbDepot.UseVisualStyleBackColor = True
        '
        'grpCity
        '
        Me.grpCity.Controls.Add(Me.chbVillage)
        Me.grpCity.Controls.Add(Me.chbTown)
        Me.grpCity.Controls.Add(Me.chbCity)
        Me.grpCity.ForeColor = System.Drawing.Color.Black
        Me.grpCity.Location = New System.Drawing.Point(278, 208)
        Me.grpCity.Name = "grpCity"
        Me.grpCity.Size = New System.Drawing.Size(126, 90)
        Me.grpCity.TabIndex = 495
        Me.grpCity.TabStop = False
        Me.grpCity.Text = "City"
        '
        'chbVillage
        '
        Me.chbVillage.Location = New System.Drawing.Point(15, 66)
        Me.chbVillage.Name = "chbVillage"
        Me.chbVillage.Size = New System.Drawing.Size(96, 18)
        Me.chbVillage.TabIndex = 485
        Me.chbVillage.Text = "Village"
        Me.chbVillage.UseVisualStyleBackColor = True
        '
        'chbTown
        '
        Me.chbTown.Location = New System.Drawing.Point(15, 42)
        Me.chbTown.Name = "chbTown"
        Me.chbTown.Size = New System.Drawing.Size(96, 18)
        Me.chbTown.TabIndex = 484
        Me.chbTown.Text = "Town"
        Me.chbTown.UseVisualStyleBackColor = True
        '
        'chbCity
        '
        Me.chbCity.Location = New System.Drawing.Point(15, 18)
        Me.chbCity.Name = "chbCity"
        Me.chbCity.Size = New System.Drawing.Size(96, 18)
        Me.chbCity.TabIndex = 483
        Me.chbCity.Text = "City"
        Me.chbCity.UseVisualStyleBackColor = True
        '
        'grpPower
        '
        Me.grpPower.Controls.Add(Me.chbNuclearPlant)
        Me.grpPower.Controls.Add(Me.chbPowerPlant)
        Me.grpPower.ForeColor = System.Drawing.Color.Black
        Me.grpPower.Location = New System.Drawing.Point(278, 137)
        Me.grpPower.Name = "grpPower"
        Me.grpPower.Size = New System.Drawing.Size(126, 70)
        Me.grpPower.TabIndex = 485
        Me.grpPower.TabStop = False
        Me.grpPower.Text = "Power Plants"
        '
        'chbNuclearPlant
        '
        Me.chbNuclearPlant.Location = New System.Drawing.Point(15, 42)
        Me.chbNuclearPlant.Name = "chbNuclearPlant"
        Me.chbNuclearPlant.Size = New System.Drawing.Size(96, 18)
        Me.chbNuclearPlant.TabIndex = 482
        Me.chbNuclearPlant.Text = "Nuclear Plant"
        Me.chbNuclearPlant.UseVisualStyleBackColor = True
        '
        'chbPowerPlant
        '
        Me.chbPowerPlant.Location = New System.Drawing.Point(15, 18)
        Me.chbPowerPlant.Name = "chbPowerPlant"
        Me.chbPowerPlant.Size = New System.Drawing.Size(96, 18)
        Me.chbPowerPlant.TabIndex = 481
        Me.chbPowerPlant.Text = "Power Plant"
        Me.chbPowerPlant.UseVisualStyleBackColor = True
        '
        'grpAirDefence
        '
        Me.grpAirDefence.Controls.Add(Me.numAirDefenceSubType)
        Me.grpAirDefence.Controls.Add(Me.chbRadar)
        Me.grpAirDefence.Controls.Add(Me.chbAirDefenceSubType)
        Me.grpAirDefence.Controls.Add(Me.chbAirDefence)
        Me.grpAirDefence.ForeColor = System.Drawing.Color.Black
        Me.grpAirDefence.Location = New System.Drawing.Point(142, 137)
        Me.grpAirDefence.Name = "grpAirDefence"
        Me.grpAirDefence.Size = New System.Drawing.Size(126, 91)
        Me.grpAirDefence.TabIndex = 492
        Me.grpAirDefence.TabStop = False
        Me.grpAirDefence.Text = "Air Defence"
        '
        'numAirDefenceSubType
        '
        Me.numAirDefenceSubType.Location = New System.Drawing.Point(78, 64)
        Me.numAirDefenceSubType.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numAirDefenceSubType.Name = "numAirDefenceSubType"
        Me.numAirDefenceSubType.Size = New System.Drawing.Size(42, 20)
        Me.numAirDefenceSubType.TabIndex = 487
        Me.numAirDefenceSubType.Value = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'chbRadar
        '
        Me.chbRadar.Location = New System.Drawing.Point(15, 18)
        Me.chbRadar.Name = "chbRadar"
        Me.chbRadar.Size = New System.Drawing.Size(96, 18)
        Me.chbRadar.TabIndex = 485
        Me.chbRadar.Text = "EW Radar"
        Me.chbRadar.UseVisualStyleBackColor = True
        '
        'chbAirDefenceSubType
        '
        Me.chbAirDefenceSubType.Location = New System.Drawing.Point(25, 65)
        Me.chbAirDefenceSubType.Name = "chbAirDefenceSubType"
        Me.chbAirDefenceSubType.Size = New System.Drawing.Size(79, 18)
        Me.chbAirDefenceSubType.TabIndex = 486
        Me.chbAirDefenceSubType.Text = "SType 255"
        Me.chbAirDefenceSubType.UseVisualStyleBackColor = True
        '
        'chbAirDefence
        '
        Me.chbAirDefence.Location = New System.Drawing.Point(15, 42)
        Me.chbAirDefence.Name = "chbAirDefence"
        Me.chbAirDefence.Size = New System.Drawing.Size(96, 18)
        Me.chbAirDefence.TabIndex = 82
        Me.chbAirDefence.Text = "Air Defence"
        Me.chbAirDefence.UseVisualStyleBackColor = True
        '
        'grpArmy
        '
        Me.grpArmy.Controls.Add(Me.chbArmyBaseSubType)
        Me.grpArmy.Controls.Add(Me.chbFortification)
        Me.grpArmy.Controls.Add(Me.chbHarts)
        Me.grpArmy.Controls.Add(Me.chbArmyBase)
        Me.grpArmy.ForeColor = System.Drawing.Color.Black
        Me.grpArmy.Location = New System.Drawing.Point(6, 208)
        Me.grpArmy.Name = "grpArmy"
        Me.grpArmy.Size = New System.Drawing.Size(126, 116)
        Me.grpArmy.TabIndex = 488
        Me.grpArmy.TabStop = False
        Me.grpArmy.Text = "Army"
        '
        'chbArmyBaseSubType
        '
        Me.chbArmyBaseSubType.Location = New System.Drawing.Point(32, 41)
        Me.chbArmyBaseSubType.Name = "chbArmyBaseSubType"
        Me.chbArmyBaseSubType.Size = New System.Drawing.Size(79, 18)
        Me.chbArmyBaseSubType.TabIndex = 86
        Me.chbArmyBaseSubType.Text = "SType 255"
        Me.chbArmyBaseSubType.UseVisualStyleBackColor = True
        '
        'chbFortification
        '
        Me.chbFortification.Location = New System.Drawing.Point(15, 89)
        Me.chbFortification.Name = "chbFortification"
        Me.chbFortification.Size = New System.Drawing.Size(96, 18)
        Me.chbFortification.TabIndex = 85
        Me.chbFortification.Text = "Fortification"
        Me.chbFortification.UseVisualStyleBackColor = True
        '
        'chbHarts
        '
        Me.chbHarts.Location = New System.Drawing.Point(15, 65)
        Me.chbHarts.Name = "chbHarts"
        Me.chbHarts.Size = New System.Drawing.Size(96, 18)
        Me.chbHarts.TabIndex = 84
        Me.chbHarts.Text = "HART"
        Me.chbHarts.UseVisualStyleBackColor = True
        '
        'chbArmyBase
        '
        Me.chbArmyBase.Location = New System.Drawing.Point(15, 18)
        Me.chbArmyBase.Name = "chbArmyBase"
        Me.chbArmyBase.Size = New System.Drawing.Size(96, 18)
        Me.chbArmyBase.TabIndex = 83
        Me.chbArmyBase.Text = "Army Base"
        Me.chbArmyBase.UseVisualStyleBackColor = True
        '
        'grpFactory
        '
        Me.grpFactory.Controls.Add(Me.chbRefinery)
        Me.grpFactory.Controls.Add(Me.chbFactory)
        Me.grpFactory.Controls.Add(Me.chbChemical)
        Me.grpFactory.ForeColor = System.Drawing.Color.Black
        Me.grpFactory.Location = New System.Drawing.Point(142, 234)
        Me.grpFactory.Name = "grpFactory"
        Me.grpFactory.Size = New System.Drawing.Size(126, 90)
        Me.grpFactory.TabIndex = 490
        Me.grpFactory.TabStop = False
        Me.grpFactory.Text = "Factory"
        '
        'chbRefinery
        '
        Me.chbRefinery.Location = New System.Drawing.Point(15, 66)
        Me.chbRefinery.Name = "chbRefinery"
        Me.chbRefinery.Size = New System.Drawing.Size(96, 18)
        Me.chbRefinery.TabIndex = 86
        Me.chbRefinery.Text = "Refinery"
        Me.chbRefinery.UseVisualStyleBackColor = True
        '
        'chbFactory
        '
        Me.chbFactory.Location = New System.Drawing.Point(15, 41)
        Me.chbFactory.Name = "chbFactory"
        Me.chbFactory.Size = New System.Drawing.Size(96, 18)
        Me.chbFactory.TabIndex = 85
        Me.chbFactory.Text = "Factory"
        Me.chbFactory.UseVisualStyleBackColor = True
        '
        'chbChemical
        '
        Me.chbChemical.Location = New System.Drawing.Point(15, 18)
        Me.chbChemical.Name = "chbChemical"
        Me.chbChemical.Size = New System.Drawing.Size(96, 18)
        Me.chbChemical.TabIndex = 84
        Me.chbChemical.Text = "Chemical"
        Me.chbChemical.UseVisualStyleBackColor = True
        '
        'btnTerrainTdf
        '
        Me.btnTerrainTdf.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnTerrainTdf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTerrainTdf.Location = New System.Drawing.Point(438, 60)
        Me.btnTerrainTdf.Name = "btnTerrainTdf"
        Me.btnTerrainTdf.Size = New System.Drawing.Size(118, 21)
        Me.btnTerrainTdf.TabIndex = 507
        Me.btnTerrainTdf.Text = "Import OBJ TDF"
        Me.btnTerrainTdf.UseVisualStyleBackColor = True
        Me.btnTerrainTdf.Visible = False
        '
        'grpObjectives
        '
        Me.grpObjectives.Controls.Add(Me.dgvObjText)
        Me.grpObjectives.Controls.Add(Me.dgvObjTextIndex)
        Me.grpObjectives.ForeColor = System.Drawing.Color.Black
        Me.grpObjectives.Location = New System.Drawing.Point(6, 40)
        Me.grpObjectives.Name = "grpObjectives"
        Me.grpObjectives.Size = New System.Drawing.Size(684, 524)
        Me.grpObjectives.TabIndex = 2
        Me.grpObjectives.TabStop = False
        Me.grpObjectives.Text = "Objectives"
        '
        'dgvObjText
        '
        Me.dgvObjText.AllowUserToAddRows = False
        Me.dgvObjText.AllowUserToDeleteRows = False
        Me.dgvObjText.AllowUserToResizeColumns = False
        Me.dgvObjText.AllowUserToResizeRows = False
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvObjText.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.dgvObjText.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvObjText.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ObjTextIndex, Me.ObjTextName, Me.clmCountry, Me.Column83})
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvObjText.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgvObjText.Location = New System.Drawing.Point(184, 17)
        Me.dgvObjText.Name = "dgvObjText"
        Me.dgvObjText.ReadOnly = True
        Me.dgvObjText.RowHeadersVisible = False
        Me.dgvObjText.RowTemplate.Height = 26
        Me.dgvObjText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvObjText.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvObjText.Size = New System.Drawing.Size(487, 500)
        Me.dgvObjText.TabIndex = 1
        '
        'ObjTextIndex
        '
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ObjTextIndex.DefaultCellStyle = DataGridViewCellStyle22
        Me.ObjTextIndex.HeaderText = "Index"
        Me.ObjTextIndex.Name = "ObjTextIndex"
        Me.ObjTextIndex.ReadOnly = True
        Me.ObjTextIndex.Width = 50
        '
        'ObjTextName
        '
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ObjTextName.DefaultCellStyle = DataGridViewCellStyle23
        Me.ObjTextName.HeaderText = "Name"
        Me.ObjTextName.Name = "ObjTextName"
        Me.ObjTextName.ReadOnly = True
        Me.ObjTextName.Width = 250
        '
        'clmCountry
        '
        Me.clmCountry.HeaderText = "Country"
        Me.clmCountry.Name = "clmCountry"
        Me.clmCountry.ReadOnly = True
        Me.clmCountry.Width = 120
        '
        'Column83
        '
        Me.Column83.HeaderText = "Used"
        Me.Column83.Name = "Column83"
        Me.Column83.ReadOnly = True
        Me.Column83.Width = 50
        '
        'dgvObjTextIndex
        '
        Me.dgvObjTextIndex.AllowUserToAddRows = False
        Me.dgvObjTextIndex.AllowUserToDeleteRows = False
        Me.dgvObjTextIndex.AllowUserToResizeColumns = False
        Me.dgvObjTextIndex.AllowUserToResizeRows = False
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvObjTextIndex.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.dgvObjTextIndex.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvObjTextIndex.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TextNr, Me.ObjTextIdx})
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvObjTextIndex.DefaultCellStyle = DataGridViewCellStyle25
        Me.dgvObjTextIndex.Location = New System.Drawing.Point(10, 17)
        Me.dgvObjTextIndex.Name = "dgvObjTextIndex"
        Me.dgvObjTextIndex.ReadOnly = True
        Me.dgvObjTextIndex.RowHeadersVisible = False
        Me.dgvObjTextIndex.RowTemplate.Height = 26
        Me.dgvObjTextIndex.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvObjTextIndex.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvObjTextIndex.Size = New System.Drawing.Size(164, 500)
        Me.dgvObjTextIndex.TabIndex = 0
        '
        'TextNr
        '
        Me.TextNr.HeaderText = "Nr"
        Me.TextNr.Name = "TextNr"
        Me.TextNr.ReadOnly = True
        Me.TextNr.Width = 50
        '
        'ObjTextIdx
        '
        Me.ObjTextIdx.HeaderText = "Obj Idx"
        Me.ObjTextIdx.Name = "ObjTextIdx"
        Me.ObjTextIdx.ReadOnly = True
        Me.ObjTextIdx.Width = 110
        '
        'btnText
        '
        Me.btnText.ForeColor = System.Drawing.Color.Black
        Me.btnText.Location = New System.Drawing.Point(923, 21)
        Me.btnText.Name = "btnText"
        Me.btnText.Size = New System.Drawing.Size(94, 23)
        Me.btnText.TabIndex = 41
        Me.btnText.Text = "Text"
        Me.btnText.UseVisualStyleBackColor = True
        Me.btnText.Visible = False
        '
        'cmsObj
        '
        Me.cmsObj.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsObj.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenObj, Me.DeleteObj, Me.OwnerObj, Me.AddBattalionToolStripMenuItem, Me.AddBrigadeToolStripMenuItem})
        Me.cmsObj.Name = "cmsUnits"
        Me.cmsObj.Size = New System.Drawing.Size(154, 114)
        '
        'OpenObj
        '
        Me.OpenObj.Name = "OpenObj"
        Me.OpenObj.Size = New System.Drawing.Size(153, 22)
        Me.OpenObj.Text = "Open"
        '
        'DeleteObj
        '
        Me.DeleteObj.Name = "DeleteObj"
        Me.DeleteObj.Size = New System.Drawing.Size(153, 22)
        Me.DeleteObj.Text = "Delete"
        '
        'OwnerObj
        '
        Me.OwnerObj.Name = "OwnerObj"
        Me.OwnerObj.Size = New System.Drawing.Size(153, 22)
        Me.OwnerObj.Text = "Change Owner"
        '
        'AddBattalionToolStripMenuItem
        '
        Me.AddBattalionToolStripMenuItem.Name = "AddBattalionToolStripMenuItem"
        Me.AddBattalionToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.AddBattalionToolStripMenuItem.Text = "Add Battalion"
        '
        'AddBrigadeToolStripMenuItem
        '
        Me.AddBrigadeToolStripMenuItem.Name = "AddBrigadeToolStripMenuItem"
        Me.AddBrigadeToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.AddBrigadeToolStripMenuItem.Text = "Add Brigade"
        '
        'ttpInfo
        '
        Me.ttpInfo.AutomaticDelay = 200
        Me.ttpInfo.AutoPopDelay = 20000
        Me.ttpInfo.InitialDelay = 200
        Me.ttpInfo.IsBalloon = True
        Me.ttpInfo.ReshowDelay = 40
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tabMap)
        Me.tabMain.Controls.Add(Me.tabCamp)
        Me.tabMain.Controls.Add(Me.tabTeam)
        Me.tabMain.Controls.Add(Me.tabUnit)
        Me.tabMain.Controls.Add(Me.tabObj)
        Me.tabMain.Controls.Add(Me.tabObjDelta)
        Me.tabMain.Controls.Add(Me.tabPersist)
        Me.tabMain.Controls.Add(Me.tabPilots)
        Me.tabMain.Controls.Add(Me.tabEvents)
        Me.tabMain.Controls.Add(Me.tabPol)
        Me.tabMain.Controls.Add(Me.tabVc)
        Me.tabMain.Controls.Add(Me.tabCamo)
        Me.tabMain.Controls.Add(Me.tabConvert)
        Me.tabMain.Controls.Add(Me.tabObjStrings)
        Me.tabMain.Controls.Add(Me.tabTextStrings)
        Me.tabMain.Controls.Add(Me.tabPlanes)
        Me.tabMain.Controls.Add(Me.tabStationIls)
        Me.tabMain.Controls.Add(Me.tabFltComm)
        Me.tabMain.Controls.Add(Me.tabStats)
        Me.tabMain.Controls.Add(Me.tabTactics)
        Me.tabMain.Controls.Add(Me.tabMissionData)
        Me.tabMain.Location = New System.Drawing.Point(12, 90)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(1469, 836)
        Me.tabMain.TabIndex = 42
        '
        'tabMap
        '
        Me.tabMap.Controls.Add(Me.grpInfo)
        Me.tabMap.Controls.Add(Me.lblTrkDist)
        Me.tabMap.Controls.Add(Me.lblInfo0)
        Me.tabMap.Controls.Add(Me.lsbSelect)
        Me.tabMap.Controls.Add(Me.lsbUnit)
        Me.tabMap.Controls.Add(Me.cntMap)
        Me.tabMap.Controls.Add(Me.pnlMapSelection)
        Me.tabMap.Location = New System.Drawing.Point(4, 22)
        Me.tabMap.Name = "tabMap"
        Me.tabMap.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMap.Size = New System.Drawing.Size(1461, 810)
        Me.tabMap.TabIndex = 0
        Me.tabMap.Text = "Map"
        Me.tabMap.UseVisualStyleBackColor = True
        '
        'lblTrkDist
        '
        Me.lblTrkDist.AutoSize = True
        Me.lblTrkDist.BackColor = System.Drawing.Color.Khaki
        Me.lblTrkDist.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTrkDist.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrkDist.ForeColor = System.Drawing.Color.Black
        Me.lblTrkDist.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTrkDist.Location = New System.Drawing.Point(10, 10)
        Me.lblTrkDist.Name = "lblTrkDist"
        Me.lblTrkDist.Size = New System.Drawing.Size(67, 18)
        Me.lblTrkDist.TabIndex = 507
        Me.lblTrkDist.Text = "lblTrkDist"
        Me.lblTrkDist.Visible = False
        '
        'cntMap
        '
        Me.cntMap.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cntMap.BackColor = System.Drawing.Color.White
        Me.cntMap.ForeColor = System.Drawing.Color.Transparent
        Me.cntMap.Image = Nothing
        Me.cntMap.initialimage = Nothing
        Me.cntMap.Location = New System.Drawing.Point(3, 3)
        Me.cntMap.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cntMap.Name = "cntMap"
        Me.cntMap.Origin = New System.Drawing.Point(0, 0)
        Me.cntMap.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.cntMap.PanMode = True
        Me.cntMap.ScrollbarsVisible = False
        Me.cntMap.Size = New System.Drawing.Size(604, 561)
        Me.cntMap.StretchImageToFit = False
        Me.cntMap.TabIndex = 503
        Me.cntMap.ZoomFactor = 0.29296875R
        Me.cntMap.ZoomLimit = 0.29296875R
        Me.cntMap.ZoomOnMouseWheel = True
        '
        'pnlMapSelection
        '
        Me.pnlMapSelection.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlMapSelection.Controls.Add(Me.btnInfo)
        Me.pnlMapSelection.Controls.Add(Me.lblVar)
        Me.pnlMapSelection.Controls.Add(Me.lblMagVar)
        Me.pnlMapSelection.Controls.Add(Me.chbIncludeType)
        Me.pnlMapSelection.Controls.Add(Me.btnCreateOldTerrain)
        Me.pnlMapSelection.Controls.Add(Me.btnSaveL2O2)
        Me.pnlMapSelection.Controls.Add(Me.btnTextColor)
        Me.pnlMapSelection.Controls.Add(Me.lblZoomLimitVal)
        Me.pnlMapSelection.Controls.Add(Me.lblZoomFactVal)
        Me.pnlMapSelection.Controls.Add(Me.lblMapZoom)
        Me.pnlMapSelection.Controls.Add(Me.tabMapSelection)
        Me.pnlMapSelection.Controls.Add(Me.btnRulerColor)
        Me.pnlMapSelection.Controls.Add(Me.cboSetOwner)
        Me.pnlMapSelection.Controls.Add(Me.btnRuler)
        Me.pnlMapSelection.Controls.Add(Me.lblTileType)
        Me.pnlMapSelection.Controls.Add(Me.btnSetOwnerMode)
        Me.pnlMapSelection.Controls.Add(Me.Label4)
        Me.pnlMapSelection.Controls.Add(Me.lblTileName)
        Me.pnlMapSelection.Controls.Add(Me.lblTile)
        Me.pnlMapSelection.Controls.Add(Me.lblZoom)
        Me.pnlMapSelection.Controls.Add(Me.btnZoomOut)
        Me.pnlMapSelection.Controls.Add(Me.btnZoomIn)
        Me.pnlMapSelection.Controls.Add(Me.lblCoverType)
        Me.pnlMapSelection.Controls.Add(Me.lblCover)
        Me.pnlMapSelection.Controls.Add(Me.chbParentNames)
        Me.pnlMapSelection.Controls.Add(Me.btnGetHighestElv)
        Me.pnlMapSelection.Controls.Add(Me.lblOwner)
        Me.pnlMapSelection.Controls.Add(Me.lblOwn)
        Me.pnlMapSelection.Controls.Add(Me.btnHeightMap)
        Me.pnlMapSelection.Controls.Add(Me.lblElv)
        Me.pnlMapSelection.Controls.Add(Me.lblElevation)
        Me.pnlMapSelection.Controls.Add(Me.lblYPos)
        Me.pnlMapSelection.Controls.Add(Me.lblXPos)
        Me.pnlMapSelection.Controls.Add(Me.lblPosY)
        Me.pnlMapSelection.Controls.Add(Me.btnFind)
        Me.pnlMapSelection.Controls.Add(Me.lblMapRes)
        Me.pnlMapSelection.Controls.Add(Me.lblCntH)
        Me.pnlMapSelection.Controls.Add(Me.btnTerrainTdf)
        Me.pnlMapSelection.Controls.Add(Me.btnSaveMap)
        Me.pnlMapSelection.Controls.Add(Me.lblCoordinates)
        Me.pnlMapSelection.Controls.Add(Me.chbUseFilter)
        Me.pnlMapSelection.Controls.Add(Me.lblFeet)
        Me.pnlMapSelection.Controls.Add(Me.cboDrawFilter)
        Me.pnlMapSelection.Controls.Add(Me.lblPosX)
        Me.pnlMapSelection.Controls.Add(Me.chbNames)
        Me.pnlMapSelection.Controls.Add(Me.lblCntW)
        Me.pnlMapSelection.Controls.Add(Me.lblMouse)
        Me.pnlMapSelection.Controls.Add(Me.lblOrig)
        Me.pnlMapSelection.Controls.Add(Me.btnOwnMap)
        Me.pnlMapSelection.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlMapSelection.Location = New System.Drawing.Point(835, 3)
        Me.pnlMapSelection.Name = "pnlMapSelection"
        Me.pnlMapSelection.Size = New System.Drawing.Size(623, 804)
        Me.pnlMapSelection.TabIndex = 506
        '
        'btnInfo
        '
        Me.btnInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInfo.Location = New System.Drawing.Point(575, 82)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Size = New System.Drawing.Size(32, 32)
        Me.btnInfo.TabIndex = 539
        Me.btnInfo.Text = "?"
        Me.btnInfo.UseVisualStyleBackColor = True
        '
        'lblVar
        '
        Me.lblVar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVar.Location = New System.Drawing.Point(179, 85)
        Me.lblVar.Name = "lblVar"
        Me.lblVar.Size = New System.Drawing.Size(42, 16)
        Me.lblVar.TabIndex = 538
        Me.lblVar.Text = "VAR"
        '
        'lblMagVar
        '
        Me.lblMagVar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMagVar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMagVar.Location = New System.Drawing.Point(225, 85)
        Me.lblMagVar.Name = "lblMagVar"
        Me.lblMagVar.Size = New System.Drawing.Size(80, 16)
        Me.lblMagVar.TabIndex = 537
        Me.lblMagVar.Text = "0"
        '
        'chbIncludeType
        '
        Me.chbIncludeType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbIncludeType.Location = New System.Drawing.Point(13, 56)
        Me.chbIncludeType.Name = "chbIncludeType"
        Me.chbIncludeType.Size = New System.Drawing.Size(125, 19)
        Me.chbIncludeType.TabIndex = 535
        Me.chbIncludeType.Text = "Include Type"
        Me.chbIncludeType.UseVisualStyleBackColor = True
        '
        'btnCreateOldTerrain
        '
        Me.btnCreateOldTerrain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCreateOldTerrain.Enabled = False
        Me.btnCreateOldTerrain.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCreateOldTerrain.Location = New System.Drawing.Point(497, 155)
        Me.btnCreateOldTerrain.Name = "btnCreateOldTerrain"
        Me.btnCreateOldTerrain.Size = New System.Drawing.Size(118, 21)
        Me.btnCreateOldTerrain.TabIndex = 534
        Me.btnCreateOldTerrain.Text = "250m L0"
        Me.btnCreateOldTerrain.UseVisualStyleBackColor = True
        '
        'btnSaveL2O2
        '
        Me.btnSaveL2O2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveL2O2.Location = New System.Drawing.Point(111, 74)
        Me.btnSaveL2O2.Name = "btnSaveL2O2"
        Me.btnSaveL2O2.Size = New System.Drawing.Size(94, 24)
        Me.btnSaveL2O2.TabIndex = 533
        Me.btnSaveL2O2.Text = "Save L2/O2"
        Me.btnSaveL2O2.UseVisualStyleBackColor = True
        Me.btnSaveL2O2.Visible = False
        '
        'btnTextColor
        '
        Me.btnTextColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTextColor.Location = New System.Drawing.Point(141, 44)
        Me.btnTextColor.Name = "btnTextColor"
        Me.btnTextColor.Size = New System.Drawing.Size(64, 24)
        Me.btnTextColor.TabIndex = 532
        Me.btnTextColor.Text = "Color"
        Me.btnTextColor.UseVisualStyleBackColor = True
        '
        'lblZoomLimitVal
        '
        Me.lblZoomLimitVal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblZoomLimitVal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblZoomLimitVal.Location = New System.Drawing.Point(442, 158)
        Me.lblZoomLimitVal.Name = "lblZoomLimitVal"
        Me.lblZoomLimitVal.Size = New System.Drawing.Size(90, 16)
        Me.lblZoomLimitVal.TabIndex = 531
        Me.lblZoomLimitVal.Text = "0"
        '
        'lblZoomFactVal
        '
        Me.lblZoomFactVal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblZoomFactVal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblZoomFactVal.Location = New System.Drawing.Point(346, 158)
        Me.lblZoomFactVal.Name = "lblZoomFactVal"
        Me.lblZoomFactVal.Size = New System.Drawing.Size(90, 16)
        Me.lblZoomFactVal.TabIndex = 530
        Me.lblZoomFactVal.Text = "0"
        '
        'lblMapZoom
        '
        Me.lblMapZoom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMapZoom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMapZoom.Location = New System.Drawing.Point(147, 158)
        Me.lblMapZoom.Name = "lblMapZoom"
        Me.lblMapZoom.Size = New System.Drawing.Size(158, 16)
        Me.lblMapZoom.TabIndex = 529
        Me.lblMapZoom.Text = "0"
        '
        'tabMapSelection
        '
        Me.tabMapSelection.Controls.Add(Me.tabMapObj)
        Me.tabMapSelection.Controls.Add(Me.tabMapUni)
        Me.tabMapSelection.Location = New System.Drawing.Point(10, 167)
        Me.tabMapSelection.Name = "tabMapSelection"
        Me.tabMapSelection.SelectedIndex = 0
        Me.tabMapSelection.Size = New System.Drawing.Size(609, 634)
        Me.tabMapSelection.TabIndex = 528
        '
        'tabMapObj
        '
        Me.tabMapObj.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabMapObj.Controls.Add(Me.lblTotalObjShown)
        Me.tabMapObj.Controls.Add(Me.chbLinkMode)
        Me.tabMapObj.Controls.Add(Me.chbFirstOwner)
        Me.tabMapObj.Controls.Add(Me.lblLinkInfo)
        Me.tabMapObj.Controls.Add(Me.chbAllObjectives)
        Me.tabMapObj.Controls.Add(Me.rbnLink)
        Me.tabMapObj.Controls.Add(Me.grpFactory)
        Me.tabMapObj.Controls.Add(Me.grpArmy)
        Me.tabMapObj.Controls.Add(Me.grpAirDefence)
        Me.tabMapObj.Controls.Add(Me.btnAdvObjOptions)
        Me.tabMapObj.Controls.Add(Me.grpPower)
        Me.tabMapObj.Controls.Add(Me.chbShowPowerGrid)
        Me.tabMapObj.Controls.Add(Me.grpCity)
        Me.tabMapObj.Controls.Add(Me.chbNoName)
        Me.tabMapObj.Controls.Add(Me.grpLogistic)
        Me.tabMapObj.Controls.Add(Me.chbShowLinksAll)
        Me.tabMapObj.Controls.Add(Me.grpCommand)
        Me.tabMapObj.Controls.Add(Me.chbShowParentAll)
        Me.tabMapObj.Controls.Add(Me.grpAirports)
        Me.tabMapObj.Controls.Add(Me.chbShowPol)
        Me.tabMapObj.Controls.Add(Me.grpInfrastructure)
        Me.tabMapObj.Controls.Add(Me.chbShowParents)
        Me.tabMapObj.Controls.Add(Me.grpNaval)
        Me.tabMapObj.Controls.Add(Me.btnRefreshMap)
        Me.tabMapObj.Controls.Add(Me.chbShowLinks)
        Me.tabMapObj.Controls.Add(Me.grpGeoPoint)
        Me.tabMapObj.Controls.Add(Me.grpNav)
        Me.tabMapObj.Controls.Add(Me.chbObjDeltaOwner)
        Me.tabMapObj.Controls.Add(Me.grpFilter)
        Me.tabMapObj.Location = New System.Drawing.Point(4, 22)
        Me.tabMapObj.Name = "tabMapObj"
        Me.tabMapObj.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMapObj.Size = New System.Drawing.Size(601, 608)
        Me.tabMapObj.TabIndex = 0
        Me.tabMapObj.Text = "OBJECTIVES"
        '
        'lblTotalObjShown
        '
        Me.lblTotalObjShown.Location = New System.Drawing.Point(55, 121)
        Me.lblTotalObjShown.Name = "lblTotalObjShown"
        Me.lblTotalObjShown.Size = New System.Drawing.Size(213, 13)
        Me.lblTotalObjShown.TabIndex = 529
        Me.lblTotalObjShown.Text = "Total Obj Shown:"
        '
        'chbLinkMode
        '
        Me.chbLinkMode.AutoSize = True
        Me.chbLinkMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbLinkMode.Location = New System.Drawing.Point(224, 12)
        Me.chbLinkMode.Name = "chbLinkMode"
        Me.chbLinkMode.Size = New System.Drawing.Size(85, 17)
        Me.chbLinkMode.TabIndex = 527
        Me.chbLinkMode.Text = "Link Mode"
        Me.chbLinkMode.UseVisualStyleBackColor = True
        '
        'chbFirstOwner
        '
        Me.chbFirstOwner.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbFirstOwner.Location = New System.Drawing.Point(21, 37)
        Me.chbFirstOwner.Name = "chbFirstOwner"
        Me.chbFirstOwner.Size = New System.Drawing.Size(156, 20)
        Me.chbFirstOwner.TabIndex = 523
        Me.chbFirstOwner.Text = "Show First Owner"
        Me.chbFirstOwner.UseVisualStyleBackColor = True
        '
        'grpFilter
        '
        Me.grpFilter.Controls.Add(Me.chbFrontLine)
        Me.grpFilter.Controls.Add(Me.chbSecLine)
        Me.grpFilter.Controls.Add(Me.chbHideExactLocation)
        Me.grpFilter.Controls.Add(Me.chbNoObjLinks)
        Me.grpFilter.Controls.Add(Me.chbShowExactLocation)
        Me.grpFilter.Controls.Add(Me.chbThdLine)
        Me.grpFilter.Controls.Add(Me.chbSamCapOnly)
        Me.grpFilter.Controls.Add(Me.lblPrio)
        Me.grpFilter.Controls.Add(Me.trbPriority)
        Me.grpFilter.Controls.Add(Me.lblPriority)
        Me.grpFilter.Location = New System.Drawing.Point(6, 404)
        Me.grpFilter.Name = "grpFilter"
        Me.grpFilter.Size = New System.Drawing.Size(530, 125)
        Me.grpFilter.TabIndex = 530
        Me.grpFilter.TabStop = False
        Me.grpFilter.Text = "Filter"
        '
        'chbHideExactLocation
        '
        Me.chbHideExactLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbHideExactLocation.Location = New System.Drawing.Point(287, 44)
        Me.chbHideExactLocation.Name = "chbHideExactLocation"
        Me.chbHideExactLocation.Size = New System.Drawing.Size(165, 17)
        Me.chbHideExactLocation.TabIndex = 526
        Me.chbHideExactLocation.Text = "Hide Exact location"
        Me.chbHideExactLocation.UseVisualStyleBackColor = True
        '
        'chbNoObjLinks
        '
        Me.chbNoObjLinks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbNoObjLinks.Location = New System.Drawing.Point(153, 44)
        Me.chbNoObjLinks.Name = "chbNoObjLinks"
        Me.chbNoObjLinks.Size = New System.Drawing.Size(122, 17)
        Me.chbNoObjLinks.TabIndex = 528
        Me.chbNoObjLinks.Text = "No Links"
        Me.chbNoObjLinks.UseVisualStyleBackColor = True
        '
        'chbShowExactLocation
        '
        Me.chbShowExactLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbShowExactLocation.Location = New System.Drawing.Point(287, 23)
        Me.chbShowExactLocation.Name = "chbShowExactLocation"
        Me.chbShowExactLocation.Size = New System.Drawing.Size(165, 17)
        Me.chbShowExactLocation.TabIndex = 525
        Me.chbShowExactLocation.Text = "Show Exact location"
        Me.chbShowExactLocation.UseVisualStyleBackColor = True
        '
        'chbSamCapOnly
        '
        Me.chbSamCapOnly.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbSamCapOnly.Location = New System.Drawing.Point(153, 21)
        Me.chbSamCapOnly.Name = "chbSamCapOnly"
        Me.chbSamCapOnly.Size = New System.Drawing.Size(122, 20)
        Me.chbSamCapOnly.TabIndex = 524
    End Sub

End Class
End Namespace
