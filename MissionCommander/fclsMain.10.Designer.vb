Namespace MissionCommander
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        Me.chbSamCapOnly.Text = "SAM Cap flag"
        Me.chbSamCapOnly.UseVisualStyleBackColor = True
        '
        'tabMapUni
        '
        Me.tabMapUni.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabMapUni.Controls.Add(Me.chbFilterUnitsMoving)
        Me.tabMapUni.Controls.Add(Me.chbShowInactiveOnly)
        Me.tabMapUni.Controls.Add(Me.chbDoubleBatOnObj)
        Me.tabMapUni.Controls.Add(Me.tabMapUnitSelection)
        Me.tabMapUni.Controls.Add(Me.chbShowAobj)
        Me.tabMapUni.Controls.Add(Me.btnAdvUnitOptions)
        Me.tabMapUni.Controls.Add(Me.grpAirDef)
        Me.tabMapUni.Location = New System.Drawing.Point(4, 22)
        Me.tabMapUni.Name = "tabMapUni"
        Me.tabMapUni.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMapUni.Size = New System.Drawing.Size(601, 608)
        Me.tabMapUni.TabIndex = 1
        Me.tabMapUni.Text = "UNITS"
        '
        'chbFilterUnitsMoving
        '
        Me.chbFilterUnitsMoving.Location = New System.Drawing.Point(373, 579)
        Me.chbFilterUnitsMoving.Name = "chbFilterUnitsMoving"
        Me.chbFilterUnitsMoving.Size = New System.Drawing.Size(164, 18)
        Me.chbFilterUnitsMoving.TabIndex = 515
        Me.chbFilterUnitsMoving.Text = "Filter Ground Units Moving"
        Me.chbFilterUnitsMoving.UseVisualStyleBackColor = True
        '
        'chbShowInactiveOnly
        '
        Me.chbShowInactiveOnly.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbShowInactiveOnly.Location = New System.Drawing.Point(384, 18)
        Me.chbShowInactiveOnly.Name = "chbShowInactiveOnly"
        Me.chbShowInactiveOnly.Size = New System.Drawing.Size(193, 17)
        Me.chbShowInactiveOnly.TabIndex = 514
        Me.chbShowInactiveOnly.Text = "Show Inactive Only"
        Me.chbShowInactiveOnly.UseVisualStyleBackColor = True
        '
        'chbDoubleBatOnObj
        '
        Me.chbDoubleBatOnObj.Location = New System.Drawing.Point(373, 555)
        Me.chbDoubleBatOnObj.Name = "chbDoubleBatOnObj"
        Me.chbDoubleBatOnObj.Size = New System.Drawing.Size(164, 18)
        Me.chbDoubleBatOnObj.TabIndex = 513
        Me.chbDoubleBatOnObj.Text = "Filter Double Battalion on Obj"
        Me.chbDoubleBatOnObj.UseVisualStyleBackColor = True
        '
        'btnRulerColor
        '
        Me.btnRulerColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRulerColor.Location = New System.Drawing.Point(394, 84)
        Me.btnRulerColor.Name = "btnRulerColor"
        Me.btnRulerColor.Size = New System.Drawing.Size(28, 26)
        Me.btnRulerColor.TabIndex = 527
        Me.btnRulerColor.Text = "C"
        Me.btnRulerColor.UseVisualStyleBackColor = True
        '
        'btnRuler
        '
        Me.btnRuler.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRuler.Location = New System.Drawing.Point(316, 84)
        Me.btnRuler.Name = "btnRuler"
        Me.btnRuler.Size = New System.Drawing.Size(77, 26)
        Me.btnRuler.TabIndex = 526
        Me.btnRuler.Text = "Ruler OFF"
        Me.btnRuler.UseVisualStyleBackColor = True
        '
        'lblTileType
        '
        Me.lblTileType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTileType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTileType.Location = New System.Drawing.Point(346, 139)
        Me.lblTileType.Name = "lblTileType"
        Me.lblTileType.Size = New System.Drawing.Size(90, 16)
        Me.lblTileType.TabIndex = 525
        Me.lblTileType.Text = "0"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(309, 139)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 16)
        Me.Label4.TabIndex = 524
        Me.Label4.Text = "Type"
        '
        'lblTileName
        '
        Me.lblTileName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTileName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTileName.Location = New System.Drawing.Point(346, 121)
        Me.lblTileName.Name = "lblTileName"
        Me.lblTileName.Size = New System.Drawing.Size(90, 16)
        Me.lblTileName.TabIndex = 523
        Me.lblTileName.Text = "0"
        '
        'lblTile
        '
        Me.lblTile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTile.Location = New System.Drawing.Point(309, 121)
        Me.lblTile.Name = "lblTile"
        Me.lblTile.Size = New System.Drawing.Size(34, 16)
        Me.lblTile.TabIndex = 522
        Me.lblTile.Text = "Tile"
        '
        'lblZoom
        '
        Me.lblZoom.Location = New System.Drawing.Point(278, 60)
        Me.lblZoom.Name = "lblZoom"
        Me.lblZoom.Size = New System.Drawing.Size(36, 12)
        Me.lblZoom.TabIndex = 521
        Me.lblZoom.Text = "Zoom"
        '
        'btnZoomOut
        '
        Me.btnZoomOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnZoomOut.Location = New System.Drawing.Point(347, 52)
        Me.btnZoomOut.Name = "btnZoomOut"
        Me.btnZoomOut.Size = New System.Drawing.Size(28, 28)
        Me.btnZoomOut.TabIndex = 520
        Me.btnZoomOut.Text = "-"
        Me.btnZoomOut.UseVisualStyleBackColor = True
        '
        'btnZoomIn
        '
        Me.btnZoomIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnZoomIn.Location = New System.Drawing.Point(316, 52)
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.Size = New System.Drawing.Size(28, 28)
        Me.btnZoomIn.TabIndex = 519
        Me.btnZoomIn.Text = "+"
        Me.btnZoomIn.UseVisualStyleBackColor = True
        '
        'lblCoverType
        '
        Me.lblCoverType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCoverType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCoverType.Location = New System.Drawing.Point(225, 139)
        Me.lblCoverType.Name = "lblCoverType"
        Me.lblCoverType.Size = New System.Drawing.Size(80, 16)
        Me.lblCoverType.TabIndex = 518
        Me.lblCoverType.Text = "0"
        '
        'lblCover
        '
        Me.lblCover.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCover.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCover.Location = New System.Drawing.Point(179, 139)
        Me.lblCover.Name = "lblCover"
        Me.lblCover.Size = New System.Drawing.Size(42, 16)
        Me.lblCover.TabIndex = 517
        Me.lblCover.Text = "Cover"
        '
        'chbParentNames
        '
        Me.chbParentNames.Checked = True
        Me.chbParentNames.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbParentNames.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbParentNames.Location = New System.Drawing.Point(13, 80)
        Me.chbParentNames.Name = "chbParentNames"
        Me.chbParentNames.Size = New System.Drawing.Size(125, 17)
        Me.chbParentNames.TabIndex = 516
        Me.chbParentNames.Text = "Parent Names"
        Me.chbParentNames.UseVisualStyleBackColor = True
        '
        'btnGetHighestElv
        '
        Me.btnGetHighestElv.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnGetHighestElv.Enabled = False
        Me.btnGetHighestElv.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGetHighestElv.Location = New System.Drawing.Point(438, 111)
        Me.btnGetHighestElv.Name = "btnGetHighestElv"
        Me.btnGetHighestElv.Size = New System.Drawing.Size(118, 21)
        Me.btnGetHighestElv.TabIndex = 515
        Me.btnGetHighestElv.Text = "Highest Elv"
        Me.btnGetHighestElv.UseVisualStyleBackColor = True
        '
        'lblOwner
        '
        Me.lblOwner.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOwner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOwner.Location = New System.Drawing.Point(225, 121)
        Me.lblOwner.Name = "lblOwner"
        Me.lblOwner.Size = New System.Drawing.Size(80, 16)
        Me.lblOwner.TabIndex = 514
        Me.lblOwner.Text = "0"
        '
        'lblOwn
        '
        Me.lblOwn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOwn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOwn.Location = New System.Drawing.Point(179, 121)
        Me.lblOwn.Name = "lblOwn"
        Me.lblOwn.Size = New System.Drawing.Size(42, 16)
        Me.lblOwn.TabIndex = 513
        Me.lblOwn.Text = "Owner"
        '
        'btnHeightMap
        '
        Me.btnHeightMap.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnHeightMap.Enabled = False
        Me.btnHeightMap.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHeightMap.Location = New System.Drawing.Point(438, 84)
        Me.btnHeightMap.Name = "btnHeightMap"
        Me.btnHeightMap.Size = New System.Drawing.Size(118, 21)
        Me.btnHeightMap.TabIndex = 512
        Me.btnHeightMap.Text = "Create Map"
        Me.btnHeightMap.UseVisualStyleBackColor = True
        '
        'lblElv
        '
        Me.lblElv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblElv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblElv.Location = New System.Drawing.Point(225, 104)
        Me.lblElv.Name = "lblElv"
        Me.lblElv.Size = New System.Drawing.Size(80, 16)
        Me.lblElv.TabIndex = 511
        Me.lblElv.Text = "0"
        '
        'lblElevation
        '
        Me.lblElevation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblElevation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblElevation.Location = New System.Drawing.Point(179, 104)
        Me.lblElevation.Name = "lblElevation"
        Me.lblElevation.Size = New System.Drawing.Size(42, 16)
        Me.lblElevation.TabIndex = 510
        Me.lblElevation.Text = "Elv"
        '
        'lblYPos
        '
        Me.lblYPos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblYPos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblYPos.Location = New System.Drawing.Point(111, 104)
        Me.lblYPos.Name = "lblYPos"
        Me.lblYPos.Size = New System.Drawing.Size(16, 16)
        Me.lblYPos.TabIndex = 509
        Me.lblYPos.Text = "Y"
        '
        'lblXPos
        '
        Me.lblXPos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblXPos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblXPos.Location = New System.Drawing.Point(13, 104)
        Me.lblXPos.Name = "lblXPos"
        Me.lblXPos.Size = New System.Drawing.Size(16, 16)
        Me.lblXPos.TabIndex = 508
        Me.lblXPos.Text = "X"
        '
        'lblPosY
        '
        Me.lblPosY.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPosY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPosY.Location = New System.Drawing.Point(127, 104)
        Me.lblPosY.Name = "lblPosY"
        Me.lblPosY.Size = New System.Drawing.Size(46, 16)
        Me.lblPosY.TabIndex = 507
        Me.lblPosY.Text = "lblPosY"
        '
        'btnFind
        '
        Me.btnFind.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFind.Location = New System.Drawing.Point(14, 8)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(100, 24)
        Me.btnFind.TabIndex = 506
        Me.btnFind.Text = "Find Items"
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'lblCntH
        '
        Me.lblCntH.Location = New System.Drawing.Point(211, 72)
        Me.lblCntH.Name = "lblCntH"
        Me.lblCntH.Size = New System.Drawing.Size(55, 13)
        Me.lblCntH.TabIndex = 505
        Me.lblCntH.Text = "H:"
        Me.lblCntH.Visible = False
        '
        'chbUseFilter
        '
        Me.chbUseFilter.Location = New System.Drawing.Point(223, 6)
        Me.chbUseFilter.Name = "chbUseFilter"
        Me.chbUseFilter.Size = New System.Drawing.Size(72, 16)
        Me.chbUseFilter.TabIndex = 502
        Me.chbUseFilter.Text = "Use Filter"
        Me.chbUseFilter.UseVisualStyleBackColor = True
        '
        'cboDrawFilter
        '
        Me.cboDrawFilter.FormattingEnabled = True
        Me.cboDrawFilter.Items.AddRange(New Object() {"White", "Green", "Blue", "Brown", "Orange", "Yellow", "Red", "Gray"})
        Me.cboDrawFilter.Location = New System.Drawing.Point(301, 4)
        Me.cboDrawFilter.Name = "cboDrawFilter"
        Me.cboDrawFilter.Size = New System.Drawing.Size(121, 21)
        Me.cboDrawFilter.TabIndex = 501
        '
        'lblCntW
        '
        Me.lblCntW.Location = New System.Drawing.Point(211, 55)
        Me.lblCntW.Name = "lblCntW"
        Me.lblCntW.Size = New System.Drawing.Size(55, 13)
        Me.lblCntW.TabIndex = 504
        Me.lblCntW.Text = "W:"
        Me.lblCntW.Visible = False
        '
        'btnOwnMap
        '
        Me.btnOwnMap.ForeColor = System.Drawing.Color.Black
        Me.btnOwnMap.Location = New System.Drawing.Point(438, 2)
        Me.btnOwnMap.Name = "btnOwnMap"
        Me.btnOwnMap.Size = New System.Drawing.Size(118, 23)
        Me.btnOwnMap.TabIndex = 44
        Me.btnOwnMap.Text = "Browse  Own Map"
        Me.btnOwnMap.UseVisualStyleBackColor = True
        '
        'tabCamp
        '
        Me.tabCamp.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabCamp.Controls.Add(Me.btnApplyChange)
        Me.tabCamp.Controls.Add(Me.txtSavedName)
        Me.tabCamp.Controls.Add(Me.txtTheater)
        Me.tabCamp.Controls.Add(Me.lblSavedName)
        Me.tabCamp.Controls.Add(Me.tabCampaign)
        Me.tabCamp.Controls.Add(Me.txtScenario)
        Me.tabCamp.Controls.Add(Me.lblTheater)
        Me.tabCamp.Controls.Add(Me.lblScenario)
        Me.tabCamp.Location = New System.Drawing.Point(4, 22)
        Me.tabCamp.Name = "tabCamp"
        Me.tabCamp.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCamp.Size = New System.Drawing.Size(1461, 810)
        Me.tabCamp.TabIndex = 1
        Me.tabCamp.Text = "Campaign"
        '
        'tabTeam
        '
        Me.tabTeam.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabTeam.Controls.Add(Me.btnAsTeNew)
        Me.tabTeam.Controls.Add(Me.btnResetTeamIDs)
        Me.tabTeam.Controls.Add(Me.lblChangeTeamName)
        Me.tabTeam.Controls.Add(Me.btnDelTeam)
        Me.tabTeam.Controls.Add(Me.btnIdList)
        Me.tabTeam.Controls.Add(Me.btnAddTeam)
        Me.tabTeam.Controls.Add(Me.btnApplyTeams)
        Me.tabTeam.Controls.Add(Me.txtTeamNr)
        Me.tabTeam.Controls.Add(Me.txtCountry)
        Me.tabTeam.Controls.Add(Me.lblTeamNr)
        Me.tabTeam.Controls.Add(Me.tabTeams)
        Me.tabTeam.Controls.Add(Me.lblCountry)
        Me.tabTeam.Controls.Add(Me.cboCountry)
        Me.tabTeam.Location = New System.Drawing.Point(4, 22)
        Me.tabTeam.Name = "tabTeam"
        Me.tabTeam.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTeam.Size = New System.Drawing.Size(1461, 810)
        Me.tabTeam.TabIndex = 2
        Me.tabTeam.Text = "Teams"
        '
        'btnAsTeNew
        '
        Me.btnAsTeNew.Location = New System.Drawing.Point(1053, 199)
        Me.btnAsTeNew.Name = "btnAsTeNew"
        Me.btnAsTeNew.Size = New System.Drawing.Size(142, 24)
        Me.btnAsTeNew.TabIndex = 13
        Me.btnAsTeNew.Text = "Teams as in te_new.tac"
        Me.btnAsTeNew.UseVisualStyleBackColor = True
        '
        'btnResetTeamIDs
        '
        Me.btnResetTeamIDs.Location = New System.Drawing.Point(1053, 170)
        Me.btnResetTeamIDs.Name = "btnResetTeamIDs"
        Me.btnResetTeamIDs.Size = New System.Drawing.Size(142, 24)
        Me.btnResetTeamIDs.TabIndex = 12
        Me.btnResetTeamIDs.Text = "Reset Team IDs"
        Me.btnResetTeamIDs.UseVisualStyleBackColor = True
        '
        'lblChangeTeamName
        '
        Me.lblChangeTeamName.AutoSize = True
        Me.lblChangeTeamName.Location = New System.Drawing.Point(230, 19)
        Me.lblChangeTeamName.Name = "lblChangeTeamName"
        Me.lblChangeTeamName.Size = New System.Drawing.Size(105, 13)
        Me.lblChangeTeamName.TabIndex = 11
        Me.lblChangeTeamName.Text = "Change Team Name"
        '
        'btnDelTeam
        '
        Me.btnDelTeam.Location = New System.Drawing.Point(1053, 100)
        Me.btnDelTeam.Name = "btnDelTeam"
        Me.btnDelTeam.Size = New System.Drawing.Size(142, 24)
        Me.btnDelTeam.TabIndex = 10
        Me.btnDelTeam.Text = "Delete Team"
        Me.btnDelTeam.UseVisualStyleBackColor = True
        '
        'btnIdList
        '
        Me.btnIdList.Location = New System.Drawing.Point(1053, 129)
        Me.btnIdList.Name = "btnIdList"
        Me.btnIdList.Size = New System.Drawing.Size(142, 24)
        Me.btnIdList.TabIndex = 9
        Me.btnIdList.Text = "IdList"
        Me.btnIdList.UseVisualStyleBackColor = True
        Me.btnIdList.Visible = False
        '
        'btnAddTeam
        '
        Me.btnAddTeam.Location = New System.Drawing.Point(1053, 71)
        Me.btnAddTeam.Name = "btnAddTeam"
        Me.btnAddTeam.Size = New System.Drawing.Size(142, 24)
        Me.btnAddTeam.TabIndex = 8
        Me.btnAddTeam.Text = "Add New Team"
        Me.btnAddTeam.UseVisualStyleBackColor = True
        '
        'tabUnit
        '
        Me.tabUnit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabUnit.Controls.Add(Me.chbCheckFltComm)
        Me.tabUnit.Controls.Add(Me.chbParentsOnly)
        Me.tabUnit.Controls.Add(Me.chbSecondCtry)
        Me.tabUnit.Controls.Add(Me.grpUnitAdd)
        Me.tabUnit.Controls.Add(Me.btnViewUnitColors)
        Me.tabUnit.Controls.Add(Me.grpUnitColors)
        Me.tabUnit.Controls.Add(Me.btnTaskforces)
        Me.tabUnit.Controls.Add(Me.btnBattalions)
        Me.tabUnit.Controls.Add(Me.btnBrigades)
        Me.tabUnit.Controls.Add(Me.btnAllLand)
        Me.tabUnit.Controls.Add(Me.btnFlights)
        Me.tabUnit.Controls.Add(Me.btnPackages)
        Me.tabUnit.Controls.Add(Me.btnSquadrons)
        Me.tabUnit.Controls.Add(Me.btnAllAir)
        Me.tabUnit.Controls.Add(Me.btnAllUnits)
        Me.tabUnit.Controls.Add(Me.btnAdvUnitOpt)
        Me.tabUnit.Controls.Add(Me.lblUnitCount)
        Me.tabUnit.Controls.Add(Me.cboType)
        Me.tabUnit.Controls.Add(Me.lblTotalGndVehVal)
        Me.tabUnit.Controls.Add(Me.cboUnitCountry)
        Me.tabUnit.Controls.Add(Me.lblTotalGndVeh)
        Me.tabUnit.Controls.Add(Me.dgvUnits)
        Me.tabUnit.Controls.Add(Me.lblCntry)
        Me.tabUnit.Controls.Add(Me.lblType)
        Me.tabUnit.Controls.Add(Me.cboUnitCountry2)
        Me.tabUnit.Location = New System.Drawing.Point(4, 22)
        Me.tabUnit.Name = "tabUnit"
        Me.tabUnit.Padding = New System.Windows.Forms.Padding(3)
        Me.tabUnit.Size = New System.Drawing.Size(1461, 810)
        Me.tabUnit.TabIndex = 3
        Me.tabUnit.Text = "Units"
        '
        'chbCheckFltComm
        '
        Me.chbCheckFltComm.AutoSize = True
        Me.chbCheckFltComm.Location = New System.Drawing.Point(28, 170)
        Me.chbCheckFltComm.Name = "chbCheckFltComm"
        Me.chbCheckFltComm.Size = New System.Drawing.Size(103, 17)
        Me.chbCheckFltComm.TabIndex = 59
        Me.chbCheckFltComm.Text = "Check Flt Comm"
        Me.chbCheckFltComm.UseVisualStyleBackColor = True
        '
        'chbParentsOnly
        '
        Me.chbParentsOnly.AutoSize = True
        Me.chbParentsOnly.Location = New System.Drawing.Point(664, 13)
        Me.chbParentsOnly.Name = "chbParentsOnly"
        Me.chbParentsOnly.Size = New System.Drawing.Size(86, 17)
        Me.chbParentsOnly.TabIndex = 64
        Me.chbParentsOnly.Text = "Parents Only"
        Me.chbParentsOnly.UseVisualStyleBackColor = True
        '
        'chbSecondCtry
        '
        Me.chbSecondCtry.Location = New System.Drawing.Point(324, 14)
        Me.chbSecondCtry.Name = "chbSecondCtry"
        Me.chbSecondCtry.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chbSecondCtry.Size = New System.Drawing.Size(44, 16)
        Me.chbSecondCtry.TabIndex = 63
        Me.chbSecondCtry.Text = "and"
        Me.chbSecondCtry.UseVisualStyleBackColor = True
        '
        'grpUnitAdd
        '
        Me.grpUnitAdd.BackColor = System.Drawing.Color.Transparent
        Me.grpUnitAdd.Controls.Add(Me.btnAddSquadron)
        Me.grpUnitAdd.Controls.Add(Me.btnAddBattalion)
        Me.grpUnitAdd.Controls.Add(Me.btnAddTaskforce)
        Me.grpUnitAdd.Controls.Add(Me.btnAddBrigade)
        Me.grpUnitAdd.ForeColor = System.Drawing.Color.Black
        Me.grpUnitAdd.Location = New System.Drawing.Point(6, 342)
        Me.grpUnitAdd.Name = "grpUnitAdd"
        Me.grpUnitAdd.Size = New System.Drawing.Size(131, 136)
        Me.grpUnitAdd.TabIndex = 61
        Me.grpUnitAdd.TabStop = False
        Me.grpUnitAdd.Text = "Add Unit"
        '
        'btnAddBrigade
        '
        Me.btnAddBrigade.Enabled = False
        Me.btnAddBrigade.Location = New System.Drawing.Point(6, 75)
        Me.btnAddBrigade.Name = "btnAddBrigade"
        Me.btnAddBrigade.Size = New System.Drawing.Size(117, 23)
        Me.btnAddBrigade.TabIndex = 58
        Me.btnAddBrigade.Text = "Add Brigade"
        Me.btnAddBrigade.UseVisualStyleBackColor = True
        '
        'btnViewUnitColors
        '
        Me.btnViewUnitColors.Location = New System.Drawing.Point(1094, 8)
        Me.btnViewUnitColors.Name = "btnViewUnitColors"
        Me.btnViewUnitColors.Size = New System.Drawing.Size(140, 23)
        Me.btnViewUnitColors.TabIndex = 60
        Me.btnViewUnitColors.Text = "View Unit error colors"
        Me.btnViewUnitColors.UseVisualStyleBackColor = True
        '
        'grpUnitColors
        '
        Me.grpUnitColors.BackColor = System.Drawing.SystemColors.Control
        Me.grpUnitColors.Controls.Add(Me.grpSingleField)
        Me.grpUnitColors.Controls.Add(Me.grpFullLIne)
        Me.grpUnitColors.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpUnitColors.ForeColor = System.Drawing.Color.Black
        Me.grpUnitColors.Location = New System.Drawing.Point(402, 87)
        Me.grpUnitColors.Name = "grpUnitColors"
        Me.grpUnitColors.Size = New System.Drawing.Size(578, 427)
        Me.grpUnitColors.TabIndex = 59
        Me.grpUnitColors.TabStop = False
        Me.grpUnitColors.Text = "Unit Error Color meaning"
        Me.grpUnitColors.Visible = False
        '
        'grpSingleField
        '
        Me.grpSingleField.Controls.Add(Me.lblSingleIsFine)
        Me.grpSingleField.Controls.Add(Me.lblSingleCheckField)
        Me.grpSingleField.Location = New System.Drawing.Point(15, 314)
        Me.grpSingleField.Name = "grpSingleField"
        Me.grpSingleField.Size = New System.Drawing.Size(534, 85)
        Me.grpSingleField.TabIndex = 40
        Me.grpSingleField.TabStop = False
        Me.grpSingleField.Text = "Single Field colored"
        '
        'lblSingleIsFine
        '
        Me.lblSingleIsFine.BackColor = System.Drawing.Color.White
        Me.lblSingleIsFine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSingleIsFine.Location = New System.Drawing.Point(27, 29)
        Me.lblSingleIsFine.Name = "lblSingleIsFine"
        Me.lblSingleIsFine.Size = New System.Drawing.Size(236, 20)
        Me.lblSingleIsFine.TabIndex = 4
        Me.lblSingleIsFine.Text = "Is fine "
        '
        'lblSingleCheckField
        '
        Me.lblSingleCheckField.BackColor = System.Drawing.Color.Orange
        Me.lblSingleCheckField.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSingleCheckField.Location = New System.Drawing.Point(27, 52)
        Me.lblSingleCheckField.Name = "lblSingleCheckField"
        Me.lblSingleCheckField.Size = New System.Drawing.Size(236, 20)
        Me.lblSingleCheckField.TabIndex = 3
        Me.lblSingleCheckField.Text = "Specifc item must be checked"
        '
        'grpFullLIne
        '
        Me.grpFullLIne.BackColor = System.Drawing.SystemColors.Control
        Me.grpFullLIne.Controls.Add(Me.grpPackage)
        Me.grpFullLIne.Controls.Add(Me.grpTaskforce)
        Me.grpFullLIne.Controls.Add(Me.grpFlight)
        Me.grpFullLIne.Controls.Add(Me.grpBrigadeColors)
        Me.grpFullLIne.Controls.Add(Me.grpSquadron)
        Me.grpFullLIne.Location = New System.Drawing.Point(15, 21)
        Me.grpFullLIne.Name = "grpFullLIne"
        Me.grpFullLIne.Size = New System.Drawing.Size(534, 287)
        Me.grpFullLIne.TabIndex = 39
        Me.grpFullLIne.TabStop = False
        Me.grpFullLIne.Text = "Full Line colored"
        '
        'grpBrigadeColors
        '
        Me.grpBrigadeColors.Controls.Add(Me.lblBrigadeBadElem)
        Me.grpBrigadeColors.Controls.Add(Me.lblBrigadeFine)
        Me.grpBrigadeColors.Controls.Add(Me.lblBrigadeDiffTeam)
        Me.grpBrigadeColors.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBrigadeColors.ForeColor = System.Drawing.Color.Black
        Me.grpBrigadeColors.Location = New System.Drawing.Point(275, 111)
        Me.grpBrigadeColors.Name = "grpBrigadeColors"
        Me.grpBrigadeColors.Size = New System.Drawing.Size(250, 89)
        Me.grpBrigadeColors.TabIndex = 37
        Me.grpBrigadeColors.TabStop = False
        Me.grpBrigadeColors.Text = "Brigade colors"
        '
        'lblBrigadeBadElem
        '
        Me.lblBrigadeBadElem.BackColor = System.Drawing.Color.Red
        Me.lblBrigadeBadElem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBrigadeBadElem.Location = New System.Drawing.Point(8, 64)
        Me.lblBrigadeBadElem.Name = "lblBrigadeBadElem"
        Me.lblBrigadeBadElem.Size = New System.Drawing.Size(236, 20)
        Me.lblBrigadeBadElem.TabIndex = 3
        Me.lblBrigadeBadElem.Text = "Has a bad Element, needs to be fixed"
        '
        'lblBrigadeFine
        '
        Me.lblBrigadeFine.BackColor = System.Drawing.Color.White
        Me.lblBrigadeFine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBrigadeFine.Location = New System.Drawing.Point(8, 19)
        Me.lblBrigadeFine.Name = "lblBrigadeFine"
        Me.lblBrigadeFine.Size = New System.Drawing.Size(236, 20)
        Me.lblBrigadeFine.TabIndex = 2
        Me.lblBrigadeFine.Text = "Is fine "
        '
        'lblBrigadeDiffTeam
        '
        Me.lblBrigadeDiffTeam.BackColor = System.Drawing.Color.Orange
        Me.lblBrigadeDiffTeam.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBrigadeDiffTeam.Location = New System.Drawing.Point(8, 42)
        Me.lblBrigadeDiffTeam.Name = "lblBrigadeDiffTeam"
        Me.lblBrigadeDiffTeam.Size = New System.Drawing.Size(236, 20)
        Me.lblBrigadeDiffTeam.TabIndex = 1
        Me.lblBrigadeDiffTeam.Text = "Has battalion from different team"
        '
        'grpSquadron
        '
        Me.grpSquadron.Controls.Add(Me.lblSquadronMissingInfoTable)
        Me.grpSquadron.Controls.Add(Me.Label3)
        Me.grpSquadron.Controls.Add(Me.lblSquadronCampIdError)
        Me.grpSquadron.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSquadron.ForeColor = System.Drawing.Color.Black
        Me.grpSquadron.Location = New System.Drawing.Point(275, 19)
        Me.grpSquadron.Name = "grpSquadron"
        Me.grpSquadron.Size = New System.Drawing.Size(250, 87)
        Me.grpSquadron.TabIndex = 38
        Me.grpSquadron.TabStop = False
        Me.grpSquadron.Text = "Squadron colors"
        '
        'lblSquadronMissingInfoTable
        '
        Me.lblSquadronMissingInfoTable.BackColor = System.Drawing.Color.Orange
        Me.lblSquadronMissingInfoTable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSquadronMissingInfoTable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSquadronMissingInfoTable.Location = New System.Drawing.Point(8, 41)
        Me.lblSquadronMissingInfoTable.Name = "lblSquadronMissingInfoTable"
        Me.lblSquadronMissingInfoTable.Size = New System.Drawing.Size(236, 20)
        Me.lblSquadronMissingInfoTable.TabIndex = 3
        Me.lblSquadronMissingInfoTable.Text = "Squadron not found in Info Table"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(8, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(236, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Is fine "
        '
        'lblSquadronCampIdError
        '
        Me.lblSquadronCampIdError.BackColor = System.Drawing.Color.Red
        Me.lblSquadronCampIdError.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSquadronCampIdError.Location = New System.Drawing.Point(8, 61)
        Me.lblSquadronCampIdError.Name = "lblSquadronCampIdError"
        Me.lblSquadronCampIdError.Size = New System.Drawing.Size(236, 20)
        Me.lblSquadronCampIdError.TabIndex = 1
        Me.lblSquadronCampIdError.Text = "CampId error"
        '
        'btnTaskforces
        '
        Me.btnTaskforces.Location = New System.Drawing.Point(14, 299)
        Me.btnTaskforces.Name = "btnTaskforces"
        Me.btnTaskforces.Size = New System.Drawing.Size(117, 23)
        Me.btnTaskforces.TabIndex = 57
        Me.btnTaskforces.Text = "Taskforces"
        Me.btnTaskforces.UseVisualStyleBackColor = True
        '
        'btnBattalions
        '
        Me.btnBattalions.Location = New System.Drawing.Point(51, 255)
        Me.btnBattalions.Name = "btnBattalions"
        Me.btnBattalions.Size = New System.Drawing.Size(80, 26)
        Me.btnBattalions.TabIndex = 56
        Me.btnBattalions.Text = "Battalions"
        Me.btnBattalions.UseVisualStyleBackColor = True
        '
        'btnBrigades
        '
        Me.btnBrigades.Location = New System.Drawing.Point(51, 226)
        Me.btnBrigades.Name = "btnBrigades"
        Me.btnBrigades.Size = New System.Drawing.Size(80, 26)
        Me.btnBrigades.TabIndex = 55
        Me.btnBrigades.Text = "Brigades"
        Me.btnBrigades.UseVisualStyleBackColor = True
        '
        'btnAllLand
        '
        Me.btnAllLand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAllLand.Location = New System.Drawing.Point(14, 197)
        Me.btnAllLand.Name = "btnAllLand"
        Me.btnAllLand.Size = New System.Drawing.Size(117, 23)
        Me.btnAllLand.TabIndex = 54
        Me.btnAllLand.Text = "All Land"
        Me.btnAllLand.UseVisualStyleBackColor = True
        '
        'btnFlights
        '
        Me.btnFlights.Location = New System.Drawing.Point(51, 134)
        Me.btnFlights.Name = "btnFlights"
        Me.btnFlights.Size = New System.Drawing.Size(80, 26)
        Me.btnFlights.TabIndex = 53
        Me.btnFlights.Text = "Flights"
        Me.btnFlights.UseVisualStyleBackColor = True
        '
        'btnPackages
        '
        Me.btnPackages.Location = New System.Drawing.Point(51, 105)
        Me.btnPackages.Name = "btnPackages"
        Me.btnPackages.Size = New System.Drawing.Size(80, 26)
        Me.btnPackages.TabIndex = 52
        Me.btnPackages.Text = "Packages"
        Me.btnPackages.UseVisualStyleBackColor = True
        '
        'btnSquadrons
        '
        Me.btnSquadrons.Location = New System.Drawing.Point(51, 76)
        Me.btnSquadrons.Name = "btnSquadrons"
        Me.btnSquadrons.Size = New System.Drawing.Size(80, 26)
        Me.btnSquadrons.TabIndex = 51
        Me.btnSquadrons.Text = "Squadrons"
        Me.btnSquadrons.UseVisualStyleBackColor = True
        '
        'btnAllAir
        '
        Me.btnAllAir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAllAir.Location = New System.Drawing.Point(14, 47)
        Me.btnAllAir.Name = "btnAllAir"
        Me.btnAllAir.Size = New System.Drawing.Size(117, 23)
        Me.btnAllAir.TabIndex = 50
        Me.btnAllAir.Text = "All Air"
        Me.btnAllAir.UseVisualStyleBackColor = True
        '
        'btnAllUnits
        '
        Me.btnAllUnits.BackColor = System.Drawing.Color.Gainsboro
        Me.btnAllUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAllUnits.Location = New System.Drawing.Point(14, 10)
        Me.btnAllUnits.Name = "btnAllUnits"
        Me.btnAllUnits.Size = New System.Drawing.Size(117, 23)
        Me.btnAllUnits.TabIndex = 49
        Me.btnAllUnits.Text = "All Units"
        Me.btnAllUnits.UseVisualStyleBackColor = False
        '
        'cboUnitCountry2
        '
        Me.cboUnitCountry2.FormattingEnabled = True
        Me.cboUnitCountry2.Location = New System.Drawing.Point(370, 11)
        Me.cboUnitCountry2.Name = "cboUnitCountry2"
        Me.cboUnitCountry2.Size = New System.Drawing.Size(122, 21)
        Me.cboUnitCountry2.TabIndex = 62
        '
        'tabObj
        '
        Me.tabObj.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabObj.Controls.Add(Me.btnCreateAptCharts)
        Me.tabObj.Controls.Add(Me.lblObjType)
        Me.tabObj.Controls.Add(Me.cboObjType)
        Me.tabObj.Controls.Add(Me.chbDetails)
        Me.tabObj.Controls.Add(Me.lblCountryVsOwner)
        Me.tabObj.Controls.Add(Me.cboObjCountry)
        Me.tabObj.Controls.Add(Me.lblObjCountry)
        Me.tabObj.Controls.Add(Me.chbObjColors)
        Me.tabObj.Controls.Add(Me.numObjRangeHigh)
        Me.tabObj.Controls.Add(Me.numObjRangeLow)
        Me.tabObj.Controls.Add(Me.chbObjRange)
        Me.tabObj.Controls.Add(Me.lblObjMax)
        Me.tabObj.Controls.Add(Me.btnAdvObjOpt)
        Me.tabObj.Controls.Add(Me.cboObjectivesSecond)
        Me.tabObj.Controls.Add(Me.btnObjBottom)
        Me.tabObj.Controls.Add(Me.btnObjTop)
        Me.tabObj.Controls.Add(Me.btnObjDown)
        Me.tabObj.Controls.Add(Me.btnObjUp)
        Me.tabObj.Controls.Add(Me.btnRemoveThousand)
        Me.tabObj.Controls.Add(Me.btnAddthousand)
        Me.tabObj.Controls.Add(Me.chbIncludeHighway)
        Me.tabObj.Controls.Add(Me.btnDeleteAllObj)
        Me.tabObj.Controls.Add(Me.btnObjQuickSettings)
        Me.tabObj.Controls.Add(Me.chbTacEditNaming)
        Me.tabObj.Controls.Add(Me.btnRepairAllObj)
        Me.tabObj.Controls.Add(Me.btnFreeCampId)
        Me.tabObj.Controls.Add(Me.lblObjButtonsInfo)
        Me.tabObj.Controls.Add(Me.btnDeleteObj)
        Me.tabObj.Controls.Add(Me.btnAddObj)
        Me.tabObj.Controls.Add(Me.lblObjVisible)
        Me.tabObj.Controls.Add(Me.cboObjectives)
        Me.tabObj.Controls.Add(Me.dgvObjectives)
        Me.tabObj.Location = New System.Drawing.Point(4, 22)
        Me.tabObj.Name = "tabObj"
        Me.tabObj.Padding = New System.Windows.Forms.Padding(3)
        Me.tabObj.Size = New System.Drawing.Size(1461, 810)
        Me.tabObj.TabIndex = 4
        Me.tabObj.Text = "Objectives"
        '
        'btnCreateAptCharts
        '
        Me.btnCreateAptCharts.BackColor = System.Drawing.SystemColors.Control
        Me.btnCreateAptCharts.ForeColor = System.Drawing.Color.Black
        Me.btnCreateAptCharts.Location = New System.Drawing.Point(6, 368)
        Me.btnCreateAptCharts.Name = "btnCreateAptCharts"
        Me.btnCreateAptCharts.Size = New System.Drawing.Size(150, 23)
        Me.btnCreateAptCharts.TabIndex = 87
        Me.btnCreateAptCharts.Text = "Create all Apt Charts"
        Me.btnCreateAptCharts.UseVisualStyleBackColor = False
        Me.btnCreateAptCharts.Visible = False
        '
        'lblObjType
        '
        Me.lblObjType.AutoSize = True
        Me.lblObjType.Location = New System.Drawing.Point(460, 13)
        Me.lblObjType.Name = "lblObjType"
        Me.lblObjType.Size = New System.Drawing.Size(31, 13)
        Me.lblObjType.TabIndex = 86
        Me.lblObjType.Text = "Type"
        '
        'cboObjType
        '
        Me.cboObjType.FormattingEnabled = True
        Me.cboObjType.Location = New System.Drawing.Point(497, 10)
        Me.cboObjType.Name = "cboObjType"
        Me.cboObjType.Size = New System.Drawing.Size(158, 21)
        Me.cboObjType.TabIndex = 85
        '
        'chbDetails
        '
        Me.chbDetails.AutoSize = True
        Me.chbDetails.Location = New System.Drawing.Point(11, 240)
        Me.chbDetails.Name = "chbDetails"
        Me.chbDetails.Size = New System.Drawing.Size(114, 17)
        Me.chbDetails.TabIndex = 84
        Me.chbDetails.Text = "Details On (slower)"
        Me.chbDetails.UseVisualStyleBackColor = True
        '
        'lblCountryVsOwner
        '
        Me.lblCountryVsOwner.AutoSize = True
        Me.lblCountryVsOwner.Location = New System.Drawing.Point(661, 41)
        Me.lblCountryVsOwner.Name = "lblCountryVsOwner"
        Me.lblCountryVsOwner.Size = New System.Drawing.Size(81, 13)
        Me.lblCountryVsOwner.TabIndex = 83
        Me.lblCountryVsOwner.Text = "(Current Owner)"
        '
        'cboObjCountry
        '
        Me.cboObjCountry.FormattingEnabled = True
        Me.cboObjCountry.Location = New System.Drawing.Point(497, 37)
        Me.cboObjCountry.Name = "cboObjCountry"
        Me.cboObjCountry.Size = New System.Drawing.Size(158, 21)
        Me.cboObjCountry.TabIndex = 81
        '
        'lblObjCountry
        '
        Me.lblObjCountry.AutoSize = True
        Me.lblObjCountry.Location = New System.Drawing.Point(460, 41)
        Me.lblObjCountry.Name = "lblObjCountry"
        Me.lblObjCountry.Size = New System.Drawing.Size(34, 13)
        Me.lblObjCountry.TabIndex = 82
        Me.lblObjCountry.Text = "Team"
        '
        'chbObjColors
        '
        Me.chbObjColors.AutoSize = True
        Me.chbObjColors.Location = New System.Drawing.Point(11, 263)
        Me.chbObjColors.Name = "chbObjColors"
        Me.chbObjColors.Size = New System.Drawing.Size(149, 17)
        Me.chbObjColors.TabIndex = 80
        Me.chbObjColors.Text = "Country colors On (slower)"
        Me.chbObjColors.UseVisualStyleBackColor = True
        '
        'numObjRangeHigh
        '
        Me.numObjRangeHigh.Location = New System.Drawing.Point(934, 38)
        Me.numObjRangeHigh.Maximum = New Decimal(New Integer() {7999, 0, 0, 0})
        Me.numObjRangeHigh.Name = "numObjRangeHigh"
        Me.numObjRangeHigh.Size = New System.Drawing.Size(50, 20)
        Me.numObjRangeHigh.TabIndex = 79
        Me.numObjRangeHigh.Value = New Decimal(New Integer() {7999, 0, 0, 0})
        '
        'numObjRangeLow
        '
        Me.numObjRangeLow.Location = New System.Drawing.Point(878, 38)
        Me.numObjRangeLow.Maximum = New Decimal(New Integer() {7999, 0, 0, 0})
        Me.numObjRangeLow.Name = "numObjRangeLow"
        Me.numObjRangeLow.Size = New System.Drawing.Size(50, 20)
        Me.numObjRangeLow.TabIndex = 78
        '
        'chbObjRange
        '
        Me.chbObjRange.AutoSize = True
        Me.chbObjRange.Location = New System.Drawing.Point(784, 39)
        Me.chbObjRange.Name = "chbObjRange"
        Me.chbObjRange.Size = New System.Drawing.Size(88, 17)
        Me.chbObjRange.TabIndex = 77
        Me.chbObjRange.Text = "Show Range"
        Me.chbObjRange.UseVisualStyleBackColor = True
        '
        'lblObjMax
        '
        Me.lblObjMax.AutoSize = True
        Me.lblObjMax.Location = New System.Drawing.Point(936, 11)
        Me.lblObjMax.Name = "lblObjMax"
        Me.lblObjMax.Size = New System.Drawing.Size(57, 13)
        Me.lblObjMax.TabIndex = 76
        Me.lblObjMax.Text = "Max: 8000"
        '
        'btnAdvObjOpt
        '
        Me.btnAdvObjOpt.BackColor = System.Drawing.SystemColors.Control
        Me.btnAdvObjOpt.ForeColor = System.Drawing.Color.Black
        Me.btnAdvObjOpt.Location = New System.Drawing.Point(6, 315)
        Me.btnAdvObjOpt.Name = "btnAdvObjOpt"
        Me.btnAdvObjOpt.Size = New System.Drawing.Size(150, 23)
        Me.btnAdvObjOpt.TabIndex = 75
        Me.btnAdvObjOpt.Text = "Advanced Options"
        Me.btnAdvObjOpt.UseVisualStyleBackColor = False
        '
        'cboObjectivesSecond
        '
        Me.cboObjectivesSecond.DropDownHeight = 506
        Me.cboObjectivesSecond.FormattingEnabled = True
        Me.cboObjectivesSecond.IntegralHeight = False
        Me.cboObjectivesSecond.Location = New System.Drawing.Point(170, 37)
        Me.cboObjectivesSecond.Name = "cboObjectivesSecond"
        Me.cboObjectivesSecond.Size = New System.Drawing.Size(158, 21)
        Me.cboObjectivesSecond.TabIndex = WM_COPYDATA
        '
        'btnObjBottom
        '
        Me.btnObjBottom.BackColor = System.Drawing.SystemColors.Control
        Me.btnObjBottom.ForeColor = System.Drawing.Color.Black
        Me.btnObjBottom.Location = New System.Drawing.Point(1375, 189)
        Me.btnObjBottom.Name = "btnObjBottom"
        Me.btnObjBottom.Size = New System.Drawing.Size(60, 23)
        Me.btnObjBottom.TabIndex = 71
        Me.btnObjBottom.Text = "Bottom"
        Me.btnObjBottom.UseVisualStyleBackColor = False
        '
        'btnObjTop
        '
        Me.btnObjTop.BackColor = System.Drawing.SystemColors.Control
        Me.btnObjTop.ForeColor = System.Drawing.Color.Black
        Me.btnObjTop.Location = New System.Drawing.Point(1375, 78)
        Me.btnObjTop.Name = "btnObjTop"
        Me.btnObjTop.Size = New System.Drawing.Size(60, 23)
        Me.btnObjTop.TabIndex = 70
        Me.btnObjTop.Text = "Top"
        Me.btnObjTop.UseVisualStyleBackColor = False
        '
        'btnObjDown
        '
        Me.btnObjDown.BackColor = System.Drawing.SystemColors.Control
        Me.btnObjDown.ForeColor = System.Drawing.Color.Black
        Me.btnObjDown.Location = New System.Drawing.Point(1375, 147)
        Me.btnObjDown.Name = "btnObjDown"
        Me.btnObjDown.Size = New System.Drawing.Size(60, 23)
        Me.btnObjDown.TabIndex = 69
        Me.btnObjDown.Text = "Down"
        Me.btnObjDown.UseVisualStyleBackColor = False
        '
        'btnObjUp
        '
        Me.btnObjUp.BackColor = System.Drawing.SystemColors.Control
        Me.btnObjUp.ForeColor = System.Drawing.Color.Black
        Me.btnObjUp.Location = New System.Drawing.Point(1375, 118)
        Me.btnObjUp.Name = "btnObjUp"
        Me.btnObjUp.Size = New System.Drawing.Size(60, 23)
        Me.btnObjUp.TabIndex = 68
        Me.btnObjUp.Text = "Up"
        Me.btnObjUp.UseVisualStyleBackColor = False
        '
        'btnRemoveThousand
        '
        Me.btnRemoveThousand.BackColor = System.Drawing.SystemColors.Control
        Me.btnRemoveThousand.ForeColor = System.Drawing.Color.Black
        Me.btnRemoveThousand.Location = New System.Drawing.Point(82, 520)
        Me.btnRemoveThousand.Name = "btnRemoveThousand"
        Me.btnRemoveThousand.Size = New System.Drawing.Size(WM_COPYDATA, 23)
        Me.btnRemoveThousand.TabIndex = 64
        Me.btnRemoveThousand.Text = "Remove Thousand"
        Me.btnRemoveThousand.UseVisualStyleBackColor = False
        Me.btnRemoveThousand.Visible = False
        '
        'btnAddthousand
        '
        Me.btnAddthousand.BackColor = System.Drawing.SystemColors.Control
        Me.btnAddthousand.ForeColor = System.Drawing.Color.Black
        Me.btnAddthousand.Location = New System.Drawing.Point(6, 520)
        Me.btnAddthousand.Name = "btnAddthousand"
        Me.btnAddthousand.Size = New System.Drawing.Size(WM_COPYDATA, 23)
        Me.btnAddthousand.TabIndex = 63
        Me.btnAddthousand.Text = "Add Thousand"
        Me.btnAddthousand.UseVisualStyleBackColor = False
        Me.btnAddthousand.Visible = False
        '
        'chbIncludeHighway
        '
        Me.chbIncludeHighway.AutoSize = True
        Me.chbIncludeHighway.Location = New System.Drawing.Point(334, 12)
        Me.chbIncludeHighway.Name = "chbIncludeHighway"
        Me.chbIncludeHighway.Size = New System.Drawing.Size(99, 17)
        Me.chbIncludeHighway.TabIndex = 62
        Me.chbIncludeHighway.Text = "Include airstrips"
        Me.chbIncludeHighway.UseVisualStyleBackColor = True
        '
        'btnDeleteAllObj
        '
        Me.btnDeleteAllObj.BackColor = System.Drawing.SystemColors.Control
        Me.btnDeleteAllObj.Enabled = False
        Me.btnDeleteAllObj.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteAllObj.Location = New System.Drawing.Point(6, 98)
        Me.btnDeleteAllObj.Name = "btnDeleteAllObj"
        Me.btnDeleteAllObj.Size = New System.Drawing.Size(150, 23)
        Me.btnDeleteAllObj.TabIndex = 60
        Me.btnDeleteAllObj.Text = "Delete All Objectives"
        Me.btnDeleteAllObj.UseVisualStyleBackColor = False
        '
        'btnObjQuickSettings
        '
        Me.btnObjQuickSettings.BackColor = System.Drawing.SystemColors.Control
        Me.btnObjQuickSettings.ForeColor = System.Drawing.Color.Black
        Me.btnObjQuickSettings.Location = New System.Drawing.Point(6, 172)
        Me.btnObjQuickSettings.Name = "btnObjQuickSettings"
        Me.btnObjQuickSettings.Size = New System.Drawing.Size(150, 23)
        Me.btnObjQuickSettings.TabIndex = 58
        Me.btnObjQuickSettings.Text = "Objective Quick Settings"
        Me.btnObjQuickSettings.UseVisualStyleBackColor = False
        '
        'chbTacEditNaming
        '
        Me.chbTacEditNaming.AutoSize = True
        Me.chbTacEditNaming.Location = New System.Drawing.Point(11, 289)
        Me.chbTacEditNaming.Name = "chbTacEditNaming"
        Me.chbTacEditNaming.Size = New System.Drawing.Size(124, 17)
        Me.chbTacEditNaming.TabIndex = 57
        Me.chbTacEditNaming.Text = "Use TacEdit Naming"
        Me.chbTacEditNaming.UseVisualStyleBackColor = True
        Me.chbTacEditNaming.Visible = False
        '
        'btnRepairAllObj
        '
        Me.btnRepairAllObj.BackColor = System.Drawing.SystemColors.Control
        Me.btnRepairAllObj.Enabled = False
        Me.btnRepairAllObj.ForeColor = System.Drawing.Color.Black
        Me.btnRepairAllObj.Location = New System.Drawing.Point(6, 201)
        Me.btnRepairAllObj.Name = "btnRepairAllObj"
        Me.btnRepairAllObj.Size = New System.Drawing.Size(150, 23)
        Me.btnRepairAllObj.TabIndex = 49
        Me.btnRepairAllObj.Text = "Repair All Objectives"
        Me.btnRepairAllObj.UseVisualStyleBackColor = False
        '
        'btnFreeCampId
        '
        Me.btnFreeCampId.BackColor = System.Drawing.SystemColors.Control
        Me.btnFreeCampId.Enabled = False
        Me.btnFreeCampId.ForeColor = System.Drawing.Color.Black
        Me.btnFreeCampId.Location = New System.Drawing.Point(6, 135)
        Me.btnFreeCampId.Name = "btnFreeCampId"
        Me.btnFreeCampId.Size = New System.Drawing.Size(150, 23)
        Me.btnFreeCampId.TabIndex = 47
        Me.btnFreeCampId.Text = "Check for Free CampId"
        Me.btnFreeCampId.UseVisualStyleBackColor = False
        '
        'lblObjButtonsInfo
        '
        Me.lblObjButtonsInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblObjButtonsInfo.Location = New System.Drawing.Point(6, 10)
        Me.lblObjButtonsInfo.Name = "lblObjButtonsInfo"
        Me.lblObjButtonsInfo.Size = New System.Drawing.Size(150, 28)
        Me.lblObjButtonsInfo.TabIndex = 45
        Me.lblObjButtonsInfo.Text = "Only available for saveX.cam or te_new.tac files "
        '
        'btnDeleteObj
        '
        Me.btnDeleteObj.BackColor = System.Drawing.SystemColors.Control
        Me.btnDeleteObj.Enabled = False
        Me.btnDeleteObj.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteObj.Location = New System.Drawing.Point(6, 70)
        Me.btnDeleteObj.Name = "btnDeleteObj"
        Me.btnDeleteObj.Size = New System.Drawing.Size(150, 23)
        Me.btnDeleteObj.TabIndex = 44
        Me.btnDeleteObj.Text = "Delete Objective"
        Me.btnDeleteObj.UseVisualStyleBackColor = False
        '
        'btnAddObj
        '
        Me.btnAddObj.BackColor = System.Drawing.SystemColors.Control
        Me.btnAddObj.Enabled = False
        Me.btnAddObj.ForeColor = System.Drawing.Color.Black
        Me.btnAddObj.Location = New System.Drawing.Point(6, 41)
        Me.btnAddObj.Name = "btnAddObj"
        Me.btnAddObj.Size = New System.Drawing.Size(150, 23)
        Me.btnAddObj.TabIndex = 43
        Me.btnAddObj.Text = "Add Objective"
        Me.btnAddObj.UseVisualStyleBackColor = False
        '
        'tabObjDelta
        '
        Me.tabObjDelta.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabObjDelta.Controls.Add(Me.btnCleanObjDelta)
        Me.tabObjDelta.Controls.Add(Me.grpObjDeltaColors)
        Me.tabObjDelta.Controls.Add(Me.btnImportObjDeltas)
        Me.tabObjDelta.Controls.Add(Me.btnExportObjDeltas)
        Me.tabObjDelta.Controls.Add(Me.btnClearDeltas)
        Me.tabObjDelta.Controls.Add(Me.lblDeltaTotal)
        Me.tabObjDelta.Controls.Add(Me.dgvObjDeltas)
        Me.tabObjDelta.Location = New System.Drawing.Point(4, 22)
        Me.tabObjDelta.Name = "tabObjDelta"
        Me.tabObjDelta.Padding = New System.Windows.Forms.Padding(3)
        Me.tabObjDelta.Size = New System.Drawing.Size(1461, 810)
        Me.tabObjDelta.TabIndex = 5
        Me.tabObjDelta.Text = "Objective Delta"
        '
        'btnCleanObjDelta
        '
        Me.btnCleanObjDelta.Location = New System.Drawing.Point(691, 197)
        Me.btnCleanObjDelta.Name = "btnCleanObjDelta"
        Me.btnCleanObjDelta.Size = New System.Drawing.Size(150, 24)
        Me.btnCleanObjDelta.TabIndex = 44
        Me.btnCleanObjDelta.Text = "Clean Obj Deltas"
        Me.btnCleanObjDelta.UseVisualStyleBackColor = True
        '
        'grpObjDeltaColors
        '
        Me.grpObjDeltaColors.Controls.Add(Me.lblObjIsFine)
        Me.grpObjDeltaColors.Controls.Add(Me.lblObjDeltaOwner)
        Me.grpObjDeltaColors.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpObjDeltaColors.ForeColor = System.Drawing.Color.Black
        Me.grpObjDeltaColors.Location = New System.Drawing.Point(683, 98)
        Me.grpObjDeltaColors.Name = "grpObjDeltaColors"
        Me.grpObjDeltaColors.Size = New System.Drawing.Size(220, 72)
        Me.grpObjDeltaColors.TabIndex = 43
        Me.grpObjDeltaColors.TabStop = False
        Me.grpObjDeltaColors.Text = "Objective Delta colors"
        '
        'lblObjIsFine
        '
        Me.lblObjIsFine.BackColor = System.Drawing.Color.White
        Me.lblObjIsFine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblObjIsFine.Location = New System.Drawing.Point(8, 19)
        Me.lblObjIsFine.Name = "lblObjIsFine"
        Me.lblObjIsFine.Size = New System.Drawing.Size(200, 20)
        Me.lblObjIsFine.TabIndex = 2
        Me.lblObjIsFine.Text = "Is fine "
        '
        'lblObjDeltaOwner
        '
        Me.lblObjDeltaOwner.BackColor = System.Drawing.Color.Red
        Me.lblObjDeltaOwner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblObjDeltaOwner.Location = New System.Drawing.Point(8, 42)
        Me.lblObjDeltaOwner.Name = "lblObjDeltaOwner"
        Me.lblObjDeltaOwner.Size = New System.Drawing.Size(200, 20)
        Me.lblObjDeltaOwner.TabIndex = 1
        Me.lblObjDeltaOwner.Text = "Does not belong to a valid team"
        '
        'tabPersist
        '
        Me.tabPersist.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabPersist.Controls.Add(Me.lblPersTotal)
        Me.tabPersist.Controls.Add(Me.btnRemovePst)
        Me.tabPersist.Controls.Add(Me.dgvPersistant)
        Me.tabPersist.Location = New System.Drawing.Point(4, 22)
        Me.tabPersist.Name = "tabPersist"
        Me.tabPersist.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPersist.Size = New System.Drawing.Size(1461, 810)
        Me.tabPersist.TabIndex = 6
        Me.tabPersist.Text = "Persistant Object"
        '
        'tabPilots
        '
        Me.tabPilots.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabPilots.Controls.Add(Me.grpUpdateUsage)
        Me.tabPilots.Controls.Add(Me.btnClearSpecificCallsigns)
        Me.tabPilots.Controls.Add(Me.btnExpandPilots)
        Me.tabPilots.Controls.Add(Me.btnUpdateCallsigns)
        Me.tabPilots.Controls.Add(Me.grpEditCallsigns)
        Me.tabPilots.Controls.Add(Me.btnImportPilots)
        Me.tabPilots.Controls.Add(Me.btnExportPilots)
        Me.tabPilots.Controls.Add(Me.dgvCallsings)
        Me.tabPilots.Controls.Add(Me.btnClearCallsigns)
        Me.tabPilots.Controls.Add(Me.numPilot)
        Me.tabPilots.Controls.Add(Me.btnClearPilots)
        Me.tabPilots.Controls.Add(Me.dgvPilots)
        Me.tabPilots.Controls.Add(Me.lblPilots)
        Me.tabPilots.Controls.Add(Me.lblCallsigns)
        Me.tabPilots.Controls.Add(Me.picPilot)
        Me.tabPilots.Location = New System.Drawing.Point(4, 22)
        Me.tabPilots.Name = "tabPilots"
        Me.tabPilots.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPilots.Size = New System.Drawing.Size(1461, 810)
        Me.tabPilots.TabIndex = 7
        Me.tabPilots.Text = "Pilots"
        '
        'grpUpdateUsage
        '
        Me.grpUpdateUsage.Controls.Add(Me.txtCallsignUsing)
        Me.grpUpdateUsage.Controls.Add(Me.lblUsage8)
        Me.grpUpdateUsage.Controls.Add(Me.chbUsage8)
        Me.grpUpdateUsage.Controls.Add(Me.lblUsage7)
        Me.grpUpdateUsage.Controls.Add(Me.chbUsage7)
        Me.grpUpdateUsage.Controls.Add(Me.lblUsage6)
        Me.grpUpdateUsage.Controls.Add(Me.chbUsage6)
        Me.grpUpdateUsage.Controls.Add(Me.lblUsage5)
        Me.grpUpdateUsage.Controls.Add(Me.chbUsage5)
        Me.grpUpdateUsage.Controls.Add(Me.lblUsage4)
        Me.grpUpdateUsage.Controls.Add(Me.chbUsage4)
        Me.grpUpdateUsage.Controls.Add(Me.lblUsage3)
        Me.grpUpdateUsage.Controls.Add(Me.chbUsage3)
        Me.grpUpdateUsage.Controls.Add(Me.lblUsage2)
        Me.grpUpdateUsage.Controls.Add(Me.chbUsage2)
        Me.grpUpdateUsage.Controls.Add(Me.lblUsage1)
        Me.grpUpdateUsage.Controls.Add(Me.chbUsage1)
        Me.grpUpdateUsage.Location = New System.Drawing.Point(884, 258)
        Me.grpUpdateUsage.Name = "grpUpdateUsage"
        Me.grpUpdateUsage.Size = New System.Drawing.Size(217, 116)
        Me.grpUpdateUsage.TabIndex = 43
        Me.grpUpdateUsage.TabStop = False
        Me.grpUpdateUsage.Text = "Callsign Usage"
        '
        'txtCallsignUsing
        '
        Me.txtCallsignUsing.Enabled = False
        Me.txtCallsignUsing.Location = New System.Drawing.Point(23, 28)
        Me.txtCallsignUsing.Name = "txtCallsignUsing"
        Me.txtCallsignUsing.Size = New System.Drawing.Size(100, 20)
        Me.txtCallsignUsing.TabIndex = 20
        '
        'lblUsage8
        '
        Me.lblUsage8.AutoSize = True
        Me.lblUsage8.Location = New System.Drawing.Point(167, 65)
        Me.lblUsage8.Name = "lblUsage8"
        Me.lblUsage8.Size = New System.Drawing.Size(13, 13)
        Me.lblUsage8.TabIndex = 19
        Me.lblUsage8.Text = "8"
        '
        'chbUsage8
        '
        Me.chbUsage8.AutoSize = True
        Me.chbUsage8.Enabled = False
        Me.chbUsage8.Location = New System.Drawing.Point(168, 82)
        Me.chbUsage8.Name = "chbUsage8"
        Me.chbUsage8.Size = New System.Drawing.Size(15, 14)
        Me.chbUsage8.TabIndex = 18
        Me.chbUsage8.UseVisualStyleBackColor = True
        '
        'lblUsage7
        '
        Me.lblUsage7.AutoSize = True
        Me.lblUsage7.Location = New System.Drawing.Point(146, 65)
        Me.lblUsage7.Name = "lblUsage7"
        Me.lblUsage7.Size = New System.Drawing.Size(13, 13)
        Me.lblUsage7.TabIndex = 17
        Me.lblUsage7.Text = "7"
        '
        'chbUsage7
        '
        Me.chbUsage7.AutoSize = True
        Me.chbUsage7.Enabled = False
        Me.chbUsage7.Location = New System.Drawing.Point(147, 82)
        Me.chbUsage7.Name = "chbUsage7"
        Me.chbUsage7.Size = New System.Drawing.Size(15, 14)
        Me.chbUsage7.TabIndex = 16
        Me.chbUsage7.UseVisualStyleBackColor = True
        '
        'lblUsage6
        '
        Me.lblUsage6.AutoSize = True
        Me.lblUsage6.Location = New System.Drawing.Point(125, 65)
        Me.lblUsage6.Name = "lblUsage6"
        Me.lblUsage6.Size = New System.Drawing.Size(13, 13)
        Me.lblUsage6.TabIndex = 15
        Me.lblUsage6.Text = "6"
        '
        'chbUsage6
        '
        Me.chbUsage6.AutoSize = True
        Me.chbUsage6.Enabled = False
        Me.chbUsage6.Location = New System.Drawing.Point(126, 82)
        Me.chbUsage6.Name = "chbUsage6"
        Me.chbUsage6.Size = New System.Drawing.Size(15, 14)
        Me.chbUsage6.TabIndex = 14
        Me.chbUsage6.UseVisualStyleBackColor = True
        '
        'lblUsage5
        '
        Me.lblUsage5.AutoSize = True
        Me.lblUsage5.Location = New System.Drawing.Point(104, 65)
        Me.lblUsage5.Name = "lblUsage5"
        Me.lblUsage5.Size = New System.Drawing.Size(13, 13)
        Me.lblUsage5.TabIndex = 13
        Me.lblUsage5.Text = "5"
        '
        'chbUsage5
        '
        Me.chbUsage5.AutoSize = True
        Me.chbUsage5.Enabled = False
        Me.chbUsage5.Location = New System.Drawing.Point(105, 82)
        Me.chbUsage5.Name = "chbUsage5"
        Me.chbUsage5.Size = New System.Drawing.Size(15, 14)
        Me.chbUsage5.TabIndex = 12
        Me.chbUsage5.UseVisualStyleBackColor = True
        '
        'lblUsage4
        '
        Me.lblUsage4.AutoSize = True
        Me.lblUsage4.Location = New System.Drawing.Point(83, 65)
        Me.lblUsage4.Name = "lblUsage4"
        Me.lblUsage4.Size = New System.Drawing.Size(13, 13)
        Me.lblUsage4.TabIndex = 11
        Me.lblUsage4.Text = "4"
        '
        'chbUsage4
        '
        Me.chbUsage4.AutoSize = True
        Me.chbUsage4.Enabled = False
        Me.chbUsage4.Location = New System.Drawing.Point(84, 82)
        Me.chbUsage4.Name = "chbUsage4"
        Me.chbUsage4.Size = New System.Drawing.Size(15, 14)
        Me.chbUsage4.TabIndex = 10
        Me.chbUsage4.UseVisualStyleBackColor = True
        '
        'lblUsage3
        '
        Me.lblUsage3.AutoSize = True
        Me.lblUsage3.Location = New System.Drawing.Point(62, 65)
        Me.lblUsage3.Name = "lblUsage3"
        Me.lblUsage3.Size = New System.Drawing.Size(13, 13)
        Me.lblUsage3.TabIndex = 9
        Me.lblUsage3.Text = "3"
        '
        'chbUsage3
        '
        Me.chbUsage3.AutoSize = True
        Me.chbUsage3.Enabled = False
        Me.chbUsage3.Location = New System.Drawing.Point(63, 82)
        Me.chbUsage3.Name = "chbUsage3"
        Me.chbUsage3.Size = New System.Drawing.Size(15, 14)
        Me.chbUsage3.TabIndex = 8
        Me.chbUsage3.UseVisualStyleBackColor = True
        '
        'lblUsage2
        '
        Me.lblUsage2.AutoSize = True
        Me.lblUsage2.Location = New System.Drawing.Point(41, 65)
        Me.lblUsage2.Name = "lblUsage2"
    End Sub

End Class
End Namespace
