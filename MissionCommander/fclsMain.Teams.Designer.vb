Namespace MissionCommander
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays out the Teams sub-tabs Relations, Stats, BonusPriority and Action and the Other tab's
    ''' availability group: InitializeComponent creates their controls, this part gives them their
    ''' parents and places. It runs between InitializeComponentPart5 and InitializeComponentPart7.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Me.txtTeamExpAir.Size = New System.Drawing.Size(60, 26)
        Me.txtTeamExpAir.TabIndex = 0
        '
        'grpAvailibility
        '
        Me.grpAvailibility.Controls.Add(Me.lblReinforcement)
        Me.grpAvailibility.Controls.Add(Me.txtTeamReinforcement)
        Me.grpAvailibility.Controls.Add(Me.lblReplace)
        Me.grpAvailibility.Controls.Add(Me.txtTeamReplace)
        Me.grpAvailibility.Controls.Add(Me.lblFuel)
        Me.grpAvailibility.Controls.Add(Me.txtTeamFuel)
        Me.grpAvailibility.Controls.Add(Me.lblSupply)
        Me.grpAvailibility.Controls.Add(Me.txtTeamSupply)
        Me.grpAvailibility.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAvailibility.Location = New System.Drawing.Point(32, 31)
        Me.grpAvailibility.Name = "grpAvailibility"
        Me.grpAvailibility.Size = New System.Drawing.Size(359, 102)
        Me.grpAvailibility.TabIndex = 7
        Me.grpAvailibility.TabStop = False
        Me.grpAvailibility.Text = "Availability (0-255)"
        '
        'lblReinforcement
        '
        Me.lblReinforcement.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblReinforcement.Location = New System.Drawing.Point(6, 29)
        Me.lblReinforcement.Name = "lblReinforcement"
        Me.lblReinforcement.Size = New System.Drawing.Size(115, 20)
        Me.lblReinforcement.TabIndex = 1
        Me.lblReinforcement.Text = "Reinforcement"
        '
        'txtTeamReinforcement
        '
        Me.txtTeamReinforcement.Enabled = False
        Me.txtTeamReinforcement.Location = New System.Drawing.Point(121, 26)
        Me.txtTeamReinforcement.Name = "txtTeamReinforcement"
        Me.txtTeamReinforcement.Size = New System.Drawing.Size(50, 26)
        Me.txtTeamReinforcement.TabIndex = 0
        '
        'lblReplace
        '
        Me.lblReplace.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblReplace.Location = New System.Drawing.Point(6, 67)
        Me.lblReplace.Name = "lblReplace"
        Me.lblReplace.Size = New System.Drawing.Size(115, 20)
        Me.lblReplace.TabIndex = 3
        Me.lblReplace.Text = "Replace"
        '
        'txtTeamReplace
        '
        Me.txtTeamReplace.Enabled = False
        Me.txtTeamReplace.Location = New System.Drawing.Point(121, 64)
        Me.txtTeamReplace.Name = "txtTeamReplace"
        Me.txtTeamReplace.Size = New System.Drawing.Size(50, 26)
        Me.txtTeamReplace.TabIndex = 2
        '
        'lblFuel
        '
        Me.lblFuel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblFuel.Location = New System.Drawing.Point(180, 29)
        Me.lblFuel.Name = "lblFuel"
        Me.lblFuel.Size = New System.Drawing.Size(115, 20)
        Me.lblFuel.TabIndex = 5
        Me.lblFuel.Text = "Fuel"
        '
        'txtTeamFuel
        '
        Me.txtTeamFuel.Enabled = False
        Me.txtTeamFuel.Location = New System.Drawing.Point(295, 26)
        Me.txtTeamFuel.Name = "txtTeamFuel"
        Me.txtTeamFuel.Size = New System.Drawing.Size(50, 26)
        Me.txtTeamFuel.TabIndex = 4
        '
        'lblSupply
        '
        Me.lblSupply.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSupply.Location = New System.Drawing.Point(180, 67)
        Me.lblSupply.Name = "lblSupply"
        Me.lblSupply.Size = New System.Drawing.Size(115, 20)
        Me.lblSupply.TabIndex = 7
        Me.lblSupply.Text = "Supply"
        '
        'txtTeamSupply
        '
        Me.txtTeamSupply.Enabled = False
        Me.txtTeamSupply.Location = New System.Drawing.Point(295, 64)
        Me.txtTeamSupply.Name = "txtTeamSupply"
        Me.txtTeamSupply.Size = New System.Drawing.Size(50, 26)
        Me.txtTeamSupply.TabIndex = 6
        '
        'Relations
        '
        Me.Relations.Controls.Add(Me.cboTeam_cTeam)
        Me.Relations.Controls.Add(Me.lblTeamInfo)
        Me.Relations.Controls.Add(Me.txtTeamInfo)
        Me.Relations.Controls.Add(Me.grpTeamFlags)
        Me.Relations.Controls.Add(Me.grpRelation)
        Me.Relations.Location = New System.Drawing.Point(4, 22)
        Me.Relations.Name = "Relations"
        Me.Relations.Padding = New System.Windows.Forms.Padding(3)
        Me.Relations.Size = New System.Drawing.Size(1024, 462)
        Me.Relations.TabIndex = 2
        Me.Relations.Text = "Relations"
        Me.Relations.UseVisualStyleBackColor = True
        '
        'lblTeamInfo
        '
        Me.lblTeamInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTeamInfo.Location = New System.Drawing.Point(20, 23)
        Me.lblTeamInfo.Name = "lblTeamInfo"
        Me.lblTeamInfo.Size = New System.Drawing.Size(60, 13)
        Me.lblTeamInfo.TabIndex = 0
        Me.lblTeamInfo.Text = "cTeam"
        '
        'cboTeam_cTeam
        '
        Me.cboTeam_cTeam.FormattingEnabled = True
        Me.cboTeam_cTeam.Location = New System.Drawing.Point(86, 20)
        Me.cboTeam_cTeam.Name = "cboTeam_cTeam"
        Me.cboTeam_cTeam.Size = New System.Drawing.Size(130, 21)
        Me.cboTeam_cTeam.TabIndex = 1
        '
        'txtTeamInfo
        '
        Me.txtTeamInfo.Enabled = False
        Me.txtTeamInfo.Multiline = True
        Me.txtTeamInfo.Location = New System.Drawing.Point(20, 50)
        Me.txtTeamInfo.Name = "txtTeamInfo"
        Me.txtTeamInfo.Size = New System.Drawing.Size(300, 80)
        Me.txtTeamInfo.TabIndex = 2
        '
        'grpTeamFlags
        '
        Me.grpTeamFlags.Controls.Add(Me.chbTEAM_ACTIVE)
        Me.grpTeamFlags.Controls.Add(Me.chbTEAM_HASSATS)
        Me.grpTeamFlags.Controls.Add(Me.chbTEAM_UPDATED)
        Me.grpTeamFlags.Controls.Add(Me.chbTEAM_PLAYERPRIO)
        Me.grpTeamFlags.Controls.Add(Me.chbTEAM_MEMBER_HASSATS)
        Me.grpTeamFlags.Controls.Add(Me.txtTeamSettingFlags)
        Me.grpTeamFlags.Location = New System.Drawing.Point(20, 145)
        Me.grpTeamFlags.Name = "grpTeamFlags"
        Me.grpTeamFlags.Size = New System.Drawing.Size(300, 185)
        Me.grpTeamFlags.TabIndex = 3
        Me.grpTeamFlags.TabStop = False
        Me.grpTeamFlags.Text = "Team Flags"
        '
        'chbTEAM_ACTIVE
        '
        Me.chbTEAM_ACTIVE.AutoSize = True
        Me.chbTEAM_ACTIVE.UseVisualStyleBackColor = True
        Me.chbTEAM_ACTIVE.Location = New System.Drawing.Point(15, 22)
        Me.chbTEAM_ACTIVE.Name = "chbTEAM_ACTIVE"
        Me.chbTEAM_ACTIVE.Size = New System.Drawing.Size(200, 17)
        Me.chbTEAM_ACTIVE.TabIndex = 0
        Me.chbTEAM_ACTIVE.Text = "TEAM_ACTIVE"
        '
        'chbTEAM_HASSATS
        '
        Me.chbTEAM_HASSATS.AutoSize = True
        Me.chbTEAM_HASSATS.UseVisualStyleBackColor = True
        Me.chbTEAM_HASSATS.Location = New System.Drawing.Point(15, 48)
        Me.chbTEAM_HASSATS.Name = "chbTEAM_HASSATS"
        Me.chbTEAM_HASSATS.Size = New System.Drawing.Size(200, 17)
        Me.chbTEAM_HASSATS.TabIndex = 1
        Me.chbTEAM_HASSATS.Text = "TEAM_HASSATS"
        '
        'chbTEAM_UPDATED
        '
        Me.chbTEAM_UPDATED.AutoSize = True
        Me.chbTEAM_UPDATED.UseVisualStyleBackColor = True
        Me.chbTEAM_UPDATED.Location = New System.Drawing.Point(15, 74)
        Me.chbTEAM_UPDATED.Name = "chbTEAM_UPDATED"
        Me.chbTEAM_UPDATED.Size = New System.Drawing.Size(200, 17)
        Me.chbTEAM_UPDATED.TabIndex = 2
        Me.chbTEAM_UPDATED.Text = "TEAM_UPDATED"
        '
        'chbTEAM_PLAYERPRIO
        '
        Me.chbTEAM_PLAYERPRIO.AutoSize = True
        Me.chbTEAM_PLAYERPRIO.UseVisualStyleBackColor = True
        Me.chbTEAM_PLAYERPRIO.Location = New System.Drawing.Point(15, 100)
        Me.chbTEAM_PLAYERPRIO.Name = "chbTEAM_PLAYERPRIO"
        Me.chbTEAM_PLAYERPRIO.Size = New System.Drawing.Size(200, 17)
        Me.chbTEAM_PLAYERPRIO.TabIndex = 3
        Me.chbTEAM_PLAYERPRIO.Text = "TEAM_PLAYERPRIO"
        '
        'chbTEAM_MEMBER_HASSATS
        '
        Me.chbTEAM_MEMBER_HASSATS.AutoSize = True
        Me.chbTEAM_MEMBER_HASSATS.UseVisualStyleBackColor = True
        Me.chbTEAM_MEMBER_HASSATS.Location = New System.Drawing.Point(15, 126)
        Me.chbTEAM_MEMBER_HASSATS.Name = "chbTEAM_MEMBER_HASSATS"
        Me.chbTEAM_MEMBER_HASSATS.Size = New System.Drawing.Size(200, 17)
        Me.chbTEAM_MEMBER_HASSATS.TabIndex = 4
        Me.chbTEAM_MEMBER_HASSATS.Text = "TEAM_MEMBER_HASSATS"
        '
        'txtTeamSettingFlags
        '
        Me.txtTeamSettingFlags.Enabled = False
        Me.txtTeamSettingFlags.Location = New System.Drawing.Point(15, 154)
        Me.txtTeamSettingFlags.Name = "txtTeamSettingFlags"
        Me.txtTeamSettingFlags.Size = New System.Drawing.Size(100, 20)
        Me.txtTeamSettingFlags.TabIndex = 5
        '
        'grpRelation
        '
        Me.grpRelation.Controls.Add(Me.lblSelTeam)
        Me.grpRelation.Controls.Add(Me.lblVs)
        Me.grpRelation.Controls.Add(Me.lblMember)
        Me.grpRelation.Controls.Add(Me.lblStance)
        Me.grpRelation.Controls.Add(Me.lblTeam0)
        Me.grpRelation.Controls.Add(Me.lblTeam1)
        Me.grpRelation.Controls.Add(Me.lblTeam2)
        Me.grpRelation.Controls.Add(Me.lblTeam3)
        Me.grpRelation.Controls.Add(Me.lblTeam4)
        Me.grpRelation.Controls.Add(Me.lblTeam5)
        Me.grpRelation.Controls.Add(Me.lblTeam6)
        Me.grpRelation.Controls.Add(Me.lblTeam7)
        Me.grpRelation.Controls.Add(Me.chbTeam0)
        Me.grpRelation.Controls.Add(Me.chbTeam1)
        Me.grpRelation.Controls.Add(Me.chbTeam2)
        Me.grpRelation.Controls.Add(Me.chbTeam3)
        Me.grpRelation.Controls.Add(Me.chbTeam4)
        Me.grpRelation.Controls.Add(Me.chbTeam5)
        Me.grpRelation.Controls.Add(Me.chbTeam6)
        Me.grpRelation.Controls.Add(Me.chbTeam7)
        Me.grpRelation.Controls.Add(Me.cboStanceT0)
        Me.grpRelation.Controls.Add(Me.cboStanceT1)
        Me.grpRelation.Controls.Add(Me.cboStanceT2)
        Me.grpRelation.Controls.Add(Me.cboStanceT3)
        Me.grpRelation.Controls.Add(Me.cboStanceT4)
        Me.grpRelation.Controls.Add(Me.cboStanceT5)
        Me.grpRelation.Controls.Add(Me.cboStanceT6)
        Me.grpRelation.Controls.Add(Me.cboStanceT7)
        Me.grpRelation.Location = New System.Drawing.Point(350, 20)
        Me.grpRelation.Name = "grpRelation"
        Me.grpRelation.Size = New System.Drawing.Size(420, 300)
        Me.grpRelation.TabIndex = 4
        Me.grpRelation.TabStop = False
        Me.grpRelation.Text = "Relations"
        '
        'lblSelTeam
        '
        Me.lblSelTeam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelTeam.Location = New System.Drawing.Point(15, 22)
        Me.lblSelTeam.Name = "lblSelTeam"
        Me.lblSelTeam.Size = New System.Drawing.Size(150, 16)
        Me.lblSelTeam.TabIndex = 0
        Me.lblSelTeam.Text = ""
        '
        'lblVs
        '
        Me.lblVs.Location = New System.Drawing.Point(170, 22)
        Me.lblVs.Name = "lblVs"
        Me.lblVs.Size = New System.Drawing.Size(30, 16)
        Me.lblVs.TabIndex = 1
        Me.lblVs.Text = "vs"
        '
        'lblMember
        '
        Me.lblMember.Location = New System.Drawing.Point(170, 44)
        Me.lblMember.Name = "lblMember"
        Me.lblMember.Size = New System.Drawing.Size(60, 13)
        Me.lblMember.TabIndex = 2
        Me.lblMember.Text = "Member"
        '
        'lblStance
        '
        Me.lblStance.Location = New System.Drawing.Point(250, 44)
        Me.lblStance.Name = "lblStance"
        Me.lblStance.Size = New System.Drawing.Size(60, 13)
        Me.lblStance.TabIndex = 3
        Me.lblStance.Text = "Stance"
        '
        'lblTeam0
        '
        Me.lblTeam0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTeam0.Location = New System.Drawing.Point(15, 67)
        Me.lblTeam0.Name = "lblTeam0"
        Me.lblTeam0.Size = New System.Drawing.Size(150, 13)
        Me.lblTeam0.TabIndex = 4
        Me.lblTeam0.Text = "Team 0"
        '
        'chbTeam0
        '
        Me.chbTeam0.UseVisualStyleBackColor = True
        Me.chbTeam0.Location = New System.Drawing.Point(190, 66)
        Me.chbTeam0.Name = "chbTeam0"
        Me.chbTeam0.Size = New System.Drawing.Size(15, 14)
        Me.chbTeam0.TabIndex = 5
        '
        'cboStanceT0
        '
        Me.cboStanceT0.FormattingEnabled = True
        Me.cboStanceT0.Items.AddRange(New Object() {"No Relations", "Allied", "Friendly", "Neutral", "Hostile", "War"})
        Me.cboStanceT0.Location = New System.Drawing.Point(250, 64)
        Me.cboStanceT0.Name = "cboStanceT0"
        Me.cboStanceT0.Size = New System.Drawing.Size(150, 21)
        Me.cboStanceT0.TabIndex = 6
        '
        'lblTeam1
        '
        Me.lblTeam1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTeam1.Location = New System.Drawing.Point(15, 95)
        Me.lblTeam1.Name = "lblTeam1"
        Me.lblTeam1.Size = New System.Drawing.Size(150, 13)
        Me.lblTeam1.TabIndex = 7
        Me.lblTeam1.Text = "Team 1"
        '
        'chbTeam1
        '
        Me.chbTeam1.UseVisualStyleBackColor = True
        Me.chbTeam1.Location = New System.Drawing.Point(190, 94)
        Me.chbTeam1.Name = "chbTeam1"
        Me.chbTeam1.Size = New System.Drawing.Size(15, 14)
        Me.chbTeam1.TabIndex = 8
        '
        'cboStanceT1
        '
        Me.cboStanceT1.FormattingEnabled = True
        Me.cboStanceT1.Items.AddRange(New Object() {"No Relations", "Allied", "Friendly", "Neutral", "Hostile", "War"})
        Me.cboStanceT1.Location = New System.Drawing.Point(250, 92)
        Me.cboStanceT1.Name = "cboStanceT1"
        Me.cboStanceT1.Size = New System.Drawing.Size(150, 21)
        Me.cboStanceT1.TabIndex = 9
        '
        'lblTeam2
        '
        Me.lblTeam2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTeam2.Location = New System.Drawing.Point(15, 123)
        Me.lblTeam2.Name = "lblTeam2"
        Me.lblTeam2.Size = New System.Drawing.Size(150, 13)
        Me.lblTeam2.TabIndex = 10
        Me.lblTeam2.Text = "Team 2"
        '
        'chbTeam2
        '
        Me.chbTeam2.UseVisualStyleBackColor = True
        Me.chbTeam2.Location = New System.Drawing.Point(190, 122)
        Me.chbTeam2.Name = "chbTeam2"
        Me.chbTeam2.Size = New System.Drawing.Size(15, 14)
        Me.chbTeam2.TabIndex = 11
        '
        'cboStanceT2
        '
        Me.cboStanceT2.FormattingEnabled = True
        Me.cboStanceT2.Items.AddRange(New Object() {"No Relations", "Allied", "Friendly", "Neutral", "Hostile", "War"})
        Me.cboStanceT2.Location = New System.Drawing.Point(250, 120)
        Me.cboStanceT2.Name = "cboStanceT2"
        Me.cboStanceT2.Size = New System.Drawing.Size(150, 21)
        Me.cboStanceT2.TabIndex = 12
        '
        'lblTeam3
        '
        Me.lblTeam3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTeam3.Location = New System.Drawing.Point(15, 151)
        Me.lblTeam3.Name = "lblTeam3"
        Me.lblTeam3.Size = New System.Drawing.Size(150, 13)
        Me.lblTeam3.TabIndex = 13
        Me.lblTeam3.Text = "Team 3"
        '
        'chbTeam3
        '
        Me.chbTeam3.UseVisualStyleBackColor = True
        Me.chbTeam3.Location = New System.Drawing.Point(190, 150)
        Me.chbTeam3.Name = "chbTeam3"
        Me.chbTeam3.Size = New System.Drawing.Size(15, 14)
        Me.chbTeam3.TabIndex = 14
        '
        'cboStanceT3
        '
        Me.cboStanceT3.FormattingEnabled = True
        Me.cboStanceT3.Items.AddRange(New Object() {"No Relations", "Allied", "Friendly", "Neutral", "Hostile", "War"})
        Me.cboStanceT3.Location = New System.Drawing.Point(250, 148)
        Me.cboStanceT3.Name = "cboStanceT3"
        Me.cboStanceT3.Size = New System.Drawing.Size(150, 21)
        Me.cboStanceT3.TabIndex = 15
        '
        'lblTeam4
        '
        Me.lblTeam4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTeam4.Location = New System.Drawing.Point(15, 179)
        Me.lblTeam4.Name = "lblTeam4"
        Me.lblTeam4.Size = New System.Drawing.Size(150, 13)
        Me.lblTeam4.TabIndex = 16
        Me.lblTeam4.Text = "Team 4"
        '
        'chbTeam4
        '
        Me.chbTeam4.UseVisualStyleBackColor = True
        Me.chbTeam4.Location = New System.Drawing.Point(190, 178)
        Me.chbTeam4.Name = "chbTeam4"
        Me.chbTeam4.Size = New System.Drawing.Size(15, 14)
        Me.chbTeam4.TabIndex = 17
        '
        'cboStanceT4
        '
        Me.cboStanceT4.FormattingEnabled = True
        Me.cboStanceT4.Items.AddRange(New Object() {"No Relations", "Allied", "Friendly", "Neutral", "Hostile", "War"})
        Me.cboStanceT4.Location = New System.Drawing.Point(250, 176)
        Me.cboStanceT4.Name = "cboStanceT4"
        Me.cboStanceT4.Size = New System.Drawing.Size(150, 21)
        Me.cboStanceT4.TabIndex = 18
        '
        'lblTeam5
        '
        Me.lblTeam5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTeam5.Location = New System.Drawing.Point(15, 207)
        Me.lblTeam5.Name = "lblTeam5"
        Me.lblTeam5.Size = New System.Drawing.Size(150, 13)
        Me.lblTeam5.TabIndex = 19
        Me.lblTeam5.Text = "Team 5"
        '
        'chbTeam5
        '
        Me.chbTeam5.UseVisualStyleBackColor = True
        Me.chbTeam5.Location = New System.Drawing.Point(190, 206)
        Me.chbTeam5.Name = "chbTeam5"
        Me.chbTeam5.Size = New System.Drawing.Size(15, 14)
        Me.chbTeam5.TabIndex = 20
        '
        'cboStanceT5
        '
        Me.cboStanceT5.FormattingEnabled = True
        Me.cboStanceT5.Items.AddRange(New Object() {"No Relations", "Allied", "Friendly", "Neutral", "Hostile", "War"})
        Me.cboStanceT5.Location = New System.Drawing.Point(250, 204)
        Me.cboStanceT5.Name = "cboStanceT5"
        Me.cboStanceT5.Size = New System.Drawing.Size(150, 21)
        Me.cboStanceT5.TabIndex = 21
        '
        'lblTeam6
        '
        Me.lblTeam6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTeam6.Location = New System.Drawing.Point(15, 235)
        Me.lblTeam6.Name = "lblTeam6"
        Me.lblTeam6.Size = New System.Drawing.Size(150, 13)
        Me.lblTeam6.TabIndex = 22
        Me.lblTeam6.Text = "Team 6"
        '
        'chbTeam6
        '
        Me.chbTeam6.UseVisualStyleBackColor = True
        Me.chbTeam6.Location = New System.Drawing.Point(190, 234)
        Me.chbTeam6.Name = "chbTeam6"
        Me.chbTeam6.Size = New System.Drawing.Size(15, 14)
        Me.chbTeam6.TabIndex = 23
        '
        'cboStanceT6
        '
        Me.cboStanceT6.FormattingEnabled = True
        Me.cboStanceT6.Items.AddRange(New Object() {"No Relations", "Allied", "Friendly", "Neutral", "Hostile", "War"})
        Me.cboStanceT6.Location = New System.Drawing.Point(250, 232)
        Me.cboStanceT6.Name = "cboStanceT6"
        Me.cboStanceT6.Size = New System.Drawing.Size(150, 21)
        Me.cboStanceT6.TabIndex = 24
        '
        'lblTeam7
        '
        Me.lblTeam7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTeam7.Location = New System.Drawing.Point(15, 263)
        Me.lblTeam7.Name = "lblTeam7"
        Me.lblTeam7.Size = New System.Drawing.Size(150, 13)
        Me.lblTeam7.TabIndex = 25
        Me.lblTeam7.Text = "Team 7"
        '
        'chbTeam7
        '
        Me.chbTeam7.UseVisualStyleBackColor = True
        Me.chbTeam7.Location = New System.Drawing.Point(190, 262)
        Me.chbTeam7.Name = "chbTeam7"
        Me.chbTeam7.Size = New System.Drawing.Size(15, 14)
        Me.chbTeam7.TabIndex = 26
        '
        'cboStanceT7
        '
        Me.cboStanceT7.FormattingEnabled = True
        Me.cboStanceT7.Items.AddRange(New Object() {"No Relations", "Allied", "Friendly", "Neutral", "Hostile", "War"})
        Me.cboStanceT7.Location = New System.Drawing.Point(250, 260)
        Me.cboStanceT7.Name = "cboStanceT7"
        Me.cboStanceT7.Size = New System.Drawing.Size(150, 21)
        Me.cboStanceT7.TabIndex = 27
        '
        'Stats
        '
        Me.Stats.Controls.Add(Me.grpStartStat)
        Me.Stats.Controls.Add(Me.grpCurrStats)
        Me.Stats.Location = New System.Drawing.Point(4, 22)
        Me.Stats.Name = "Stats"
        Me.Stats.Padding = New System.Windows.Forms.Padding(3)
        Me.Stats.Size = New System.Drawing.Size(1024, 462)
        Me.Stats.TabIndex = 3
        Me.Stats.Text = "Stats"
        Me.Stats.UseVisualStyleBackColor = True
        '
        'grpStartStat
        '
        Me.grpStartStat.Controls.Add(Me.lblStartStatAircraft)
        Me.grpStartStat.Controls.Add(Me.txtStartStatAircraft)
        Me.grpStartStat.Controls.Add(Me.lblStartStatGround)
        Me.grpStartStat.Controls.Add(Me.txtStartStatGround)
        Me.grpStartStat.Controls.Add(Me.lblStartStatAirDefence)
        Me.grpStartStat.Controls.Add(Me.txtStartStatAirDefence)
        Me.grpStartStat.Controls.Add(Me.lblStartStatShips)
        Me.grpStartStat.Controls.Add(Me.txtStartStatShips)
        Me.grpStartStat.Controls.Add(Me.lblStartStatAirbases)
        Me.grpStartStat.Controls.Add(Me.txtStartStatAirbases)
        Me.grpStartStat.Controls.Add(Me.lblStartStatSupply)
        Me.grpStartStat.Controls.Add(Me.txtStartStatSupply)
        Me.grpStartStat.Controls.Add(Me.lblStartStatSupplyLevel)
        Me.grpStartStat.Controls.Add(Me.txtStartStatSupplyLevel)
        Me.grpStartStat.Controls.Add(Me.lblStartStatFuel)
        Me.grpStartStat.Controls.Add(Me.txtStartStatFuel)
        Me.grpStartStat.Controls.Add(Me.lblStartStatFuelLevel)
        Me.grpStartStat.Controls.Add(Me.txtStartStatFuelLevel)
        Me.grpStartStat.Location = New System.Drawing.Point(20, 20)
        Me.grpStartStat.Name = "grpStartStat"
        Me.grpStartStat.Size = New System.Drawing.Size(320, 290)
        Me.grpStartStat.TabIndex = 0
        Me.grpStartStat.TabStop = False
        Me.grpStartStat.Text = "Start Stats"
        '
        'lblStartStatAircraft
        '
        Me.lblStartStatAircraft.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblStartStatAircraft.Location = New System.Drawing.Point(15, 27)
        Me.lblStartStatAircraft.Name = "lblStartStatAircraft"
        Me.lblStartStatAircraft.Size = New System.Drawing.Size(110, 13)
        Me.lblStartStatAircraft.TabIndex = 1
        Me.lblStartStatAircraft.Text = "Aircraft"
        '
        'txtStartStatAircraft
        '
        Me.txtStartStatAircraft.Enabled = False
        Me.txtStartStatAircraft.Location = New System.Drawing.Point(135, 24)
        Me.txtStartStatAircraft.Name = "txtStartStatAircraft"
        Me.txtStartStatAircraft.Size = New System.Drawing.Size(100, 20)
        Me.txtStartStatAircraft.TabIndex = 0
        '
        'lblStartStatGround
        '
        Me.lblStartStatGround.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblStartStatGround.Location = New System.Drawing.Point(15, 55)
        Me.lblStartStatGround.Name = "lblStartStatGround"
        Me.lblStartStatGround.Size = New System.Drawing.Size(110, 13)
        Me.lblStartStatGround.TabIndex = 3
        Me.lblStartStatGround.Text = "Ground"
        '
        'txtStartStatGround
        '
        Me.txtStartStatGround.Enabled = False
        Me.txtStartStatGround.Location = New System.Drawing.Point(135, 52)
        Me.txtStartStatGround.Name = "txtStartStatGround"
        Me.txtStartStatGround.Size = New System.Drawing.Size(100, 20)
        Me.txtStartStatGround.TabIndex = 2
        '
        'lblStartStatAirDefence
        '
        Me.lblStartStatAirDefence.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblStartStatAirDefence.Location = New System.Drawing.Point(15, 83)
        Me.lblStartStatAirDefence.Name = "lblStartStatAirDefence"
        Me.lblStartStatAirDefence.Size = New System.Drawing.Size(110, 13)
        Me.lblStartStatAirDefence.TabIndex = 5
        Me.lblStartStatAirDefence.Text = "Air Defence"
        '
        'txtStartStatAirDefence
        '
        Me.txtStartStatAirDefence.Enabled = False
        Me.txtStartStatAirDefence.Location = New System.Drawing.Point(135, 80)
        Me.txtStartStatAirDefence.Name = "txtStartStatAirDefence"
        Me.txtStartStatAirDefence.Size = New System.Drawing.Size(100, 20)
        Me.txtStartStatAirDefence.TabIndex = 4
        '
        'lblStartStatShips
        '
        Me.lblStartStatShips.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblStartStatShips.Location = New System.Drawing.Point(15, 111)
        Me.lblStartStatShips.Name = "lblStartStatShips"
        Me.lblStartStatShips.Size = New System.Drawing.Size(110, 13)
        Me.lblStartStatShips.TabIndex = 7
        Me.lblStartStatShips.Text = "Ships"
        '
        'txtStartStatShips
        '
        Me.txtStartStatShips.Enabled = False
        Me.txtStartStatShips.Location = New System.Drawing.Point(135, 108)
        Me.txtStartStatShips.Name = "txtStartStatShips"
        Me.txtStartStatShips.Size = New System.Drawing.Size(100, 20)
        Me.txtStartStatShips.TabIndex = 6
        '
        'lblStartStatAirbases
        '
        Me.lblStartStatAirbases.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblStartStatAirbases.Location = New System.Drawing.Point(15, 139)
        Me.lblStartStatAirbases.Name = "lblStartStatAirbases"
        Me.lblStartStatAirbases.Size = New System.Drawing.Size(110, 13)
        Me.lblStartStatAirbases.TabIndex = 9
        Me.lblStartStatAirbases.Text = "Airbases"
        '
        'txtStartStatAirbases
        '
        Me.txtStartStatAirbases.Enabled = False
        Me.txtStartStatAirbases.Location = New System.Drawing.Point(135, 136)
        Me.txtStartStatAirbases.Name = "txtStartStatAirbases"
        Me.txtStartStatAirbases.Size = New System.Drawing.Size(100, 20)
        Me.txtStartStatAirbases.TabIndex = 8
        '
        'lblStartStatSupply
        '
        Me.lblStartStatSupply.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblStartStatSupply.Location = New System.Drawing.Point(15, 167)
        Me.lblStartStatSupply.Name = "lblStartStatSupply"
        Me.lblStartStatSupply.Size = New System.Drawing.Size(110, 13)
        Me.lblStartStatSupply.TabIndex = 11
        Me.lblStartStatSupply.Text = "Supply"
        '
        'txtStartStatSupply
        '
        Me.txtStartStatSupply.Enabled = False
        Me.txtStartStatSupply.Location = New System.Drawing.Point(135, 164)
        Me.txtStartStatSupply.Name = "txtStartStatSupply"
        Me.txtStartStatSupply.Size = New System.Drawing.Size(100, 20)
        Me.txtStartStatSupply.TabIndex = 10
        '
        'lblStartStatSupplyLevel
        '
        Me.lblStartStatSupplyLevel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblStartStatSupplyLevel.Location = New System.Drawing.Point(15, 195)
        Me.lblStartStatSupplyLevel.Name = "lblStartStatSupplyLevel"
        Me.lblStartStatSupplyLevel.Size = New System.Drawing.Size(110, 13)
        Me.lblStartStatSupplyLevel.TabIndex = 13
        Me.lblStartStatSupplyLevel.Text = "Supply Level"
        '
        'txtStartStatSupplyLevel
        '
        Me.txtStartStatSupplyLevel.Enabled = False
        Me.txtStartStatSupplyLevel.Location = New System.Drawing.Point(135, 192)
        Me.txtStartStatSupplyLevel.Name = "txtStartStatSupplyLevel"
        Me.txtStartStatSupplyLevel.Size = New System.Drawing.Size(100, 20)
        Me.txtStartStatSupplyLevel.TabIndex = 12
        '
        'lblStartStatFuel
        '
        Me.lblStartStatFuel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblStartStatFuel.Location = New System.Drawing.Point(15, 223)
        Me.lblStartStatFuel.Name = "lblStartStatFuel"
        Me.lblStartStatFuel.Size = New System.Drawing.Size(110, 13)
        Me.lblStartStatFuel.TabIndex = 15
        Me.lblStartStatFuel.Text = "Fuel"
        '
        'txtStartStatFuel
        '
        Me.txtStartStatFuel.Enabled = False
        Me.txtStartStatFuel.Location = New System.Drawing.Point(135, 220)
        Me.txtStartStatFuel.Name = "txtStartStatFuel"
        Me.txtStartStatFuel.Size = New System.Drawing.Size(100, 20)
        Me.txtStartStatFuel.TabIndex = 14
        '
        'lblStartStatFuelLevel
        '
        Me.lblStartStatFuelLevel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblStartStatFuelLevel.Location = New System.Drawing.Point(15, 251)
        Me.lblStartStatFuelLevel.Name = "lblStartStatFuelLevel"
        Me.lblStartStatFuelLevel.Size = New System.Drawing.Size(110, 13)
        Me.lblStartStatFuelLevel.TabIndex = 17
        Me.lblStartStatFuelLevel.Text = "Fuel Level"
        '
        'txtStartStatFuelLevel
        '
        Me.txtStartStatFuelLevel.Enabled = False
        Me.txtStartStatFuelLevel.Location = New System.Drawing.Point(135, 248)
        Me.txtStartStatFuelLevel.Name = "txtStartStatFuelLevel"
        Me.txtStartStatFuelLevel.Size = New System.Drawing.Size(100, 20)
        Me.txtStartStatFuelLevel.TabIndex = 16
        '
        'grpCurrStats
        '
        Me.grpCurrStats.Controls.Add(Me.lblCurrStatAircraft)
        Me.grpCurrStats.Controls.Add(Me.txtCurrStatAircraft)
        Me.grpCurrStats.Controls.Add(Me.lblCurrStatGround)
        Me.grpCurrStats.Controls.Add(Me.txtCurrStatGround)
        Me.grpCurrStats.Controls.Add(Me.lblCurrStatAirD)
        Me.grpCurrStats.Controls.Add(Me.txtCurrStatAirDefence)
        Me.grpCurrStats.Controls.Add(Me.lblCurrStatShips)
        Me.grpCurrStats.Controls.Add(Me.txtCurrStatShips)
        Me.grpCurrStats.Controls.Add(Me.lblCurrStatAirbase)
        Me.grpCurrStats.Controls.Add(Me.txtCurrStatAirbases)
        Me.grpCurrStats.Controls.Add(Me.lblCurrStatSupply)
        Me.grpCurrStats.Controls.Add(Me.txtCurrStatSupply)
        Me.grpCurrStats.Controls.Add(Me.lblCurrStatSupplyLevel)
        Me.grpCurrStats.Controls.Add(Me.txtCurrStatSupplyLevel)
        Me.grpCurrStats.Controls.Add(Me.lblCurrStatFuel)
        Me.grpCurrStats.Controls.Add(Me.txtCurrStatFuel)
        Me.grpCurrStats.Controls.Add(Me.lblCurrStatFuelLevel)
        Me.grpCurrStats.Controls.Add(Me.txtCurrStatFuelLevel)
        Me.grpCurrStats.Location = New System.Drawing.Point(360, 20)
        Me.grpCurrStats.Name = "grpCurrStats"
        Me.grpCurrStats.Size = New System.Drawing.Size(320, 290)
        Me.grpCurrStats.TabIndex = 1
        Me.grpCurrStats.TabStop = False
        Me.grpCurrStats.Text = "Current Stats"
        '
        'lblCurrStatAircraft
        '
        Me.lblCurrStatAircraft.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCurrStatAircraft.Location = New System.Drawing.Point(15, 27)
        Me.lblCurrStatAircraft.Name = "lblCurrStatAircraft"
        Me.lblCurrStatAircraft.Size = New System.Drawing.Size(110, 13)
        Me.lblCurrStatAircraft.TabIndex = 1
        Me.lblCurrStatAircraft.Text = "Aircraft"
        '
        'txtCurrStatAircraft
        '
        Me.txtCurrStatAircraft.Enabled = False
        Me.txtCurrStatAircraft.Location = New System.Drawing.Point(135, 24)
        Me.txtCurrStatAircraft.Name = "txtCurrStatAircraft"
        Me.txtCurrStatAircraft.Size = New System.Drawing.Size(100, 20)
        Me.txtCurrStatAircraft.TabIndex = 0
        '
        'lblCurrStatGround
        '
        Me.lblCurrStatGround.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCurrStatGround.Location = New System.Drawing.Point(15, 55)
        Me.lblCurrStatGround.Name = "lblCurrStatGround"
        Me.lblCurrStatGround.Size = New System.Drawing.Size(110, 13)
        Me.lblCurrStatGround.TabIndex = 3
        Me.lblCurrStatGround.Text = "Ground"
        '
        'txtCurrStatGround
        '
        Me.txtCurrStatGround.Enabled = False
        Me.txtCurrStatGround.Location = New System.Drawing.Point(135, 52)
        Me.txtCurrStatGround.Name = "txtCurrStatGround"
        Me.txtCurrStatGround.Size = New System.Drawing.Size(100, 20)
        Me.txtCurrStatGround.TabIndex = 2
        '
        'lblCurrStatAirD
        '
        Me.lblCurrStatAirD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCurrStatAirD.Location = New System.Drawing.Point(15, 83)
        Me.lblCurrStatAirD.Name = "lblCurrStatAirD"
        Me.lblCurrStatAirD.Size = New System.Drawing.Size(110, 13)
        Me.lblCurrStatAirD.TabIndex = 5
        Me.lblCurrStatAirD.Text = "Air Defence"
        '
        'txtCurrStatAirDefence
        '
        Me.txtCurrStatAirDefence.Enabled = False
        Me.txtCurrStatAirDefence.Location = New System.Drawing.Point(135, 80)
        Me.txtCurrStatAirDefence.Name = "txtCurrStatAirDefence"
        Me.txtCurrStatAirDefence.Size = New System.Drawing.Size(100, 20)
        Me.txtCurrStatAirDefence.TabIndex = 4
        '
        'lblCurrStatShips
        '
        Me.lblCurrStatShips.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCurrStatShips.Location = New System.Drawing.Point(15, 111)
        Me.lblCurrStatShips.Name = "lblCurrStatShips"
        Me.lblCurrStatShips.Size = New System.Drawing.Size(110, 13)
        Me.lblCurrStatShips.TabIndex = 7
        Me.lblCurrStatShips.Text = "Ships"
        '
        'txtCurrStatShips
        '
        Me.txtCurrStatShips.Enabled = False
        Me.txtCurrStatShips.Location = New System.Drawing.Point(135, 108)
        Me.txtCurrStatShips.Name = "txtCurrStatShips"
        Me.txtCurrStatShips.Size = New System.Drawing.Size(100, 20)
        Me.txtCurrStatShips.TabIndex = 6
        '
        'lblCurrStatAirbase
        '
        Me.lblCurrStatAirbase.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCurrStatAirbase.Location = New System.Drawing.Point(15, 139)
        Me.lblCurrStatAirbase.Name = "lblCurrStatAirbase"
        Me.lblCurrStatAirbase.Size = New System.Drawing.Size(110, 13)
        Me.lblCurrStatAirbase.TabIndex = 9
        Me.lblCurrStatAirbase.Text = "Airbases"
        '
        'txtCurrStatAirbases
        '
        Me.txtCurrStatAirbases.Enabled = False
        Me.txtCurrStatAirbases.Location = New System.Drawing.Point(135, 136)
        Me.txtCurrStatAirbases.Name = "txtCurrStatAirbases"
        Me.txtCurrStatAirbases.Size = New System.Drawing.Size(100, 20)
        Me.txtCurrStatAirbases.TabIndex = 8
        '
        'lblCurrStatSupply
        '
        Me.lblCurrStatSupply.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCurrStatSupply.Location = New System.Drawing.Point(15, 167)
        Me.lblCurrStatSupply.Name = "lblCurrStatSupply"
        Me.lblCurrStatSupply.Size = New System.Drawing.Size(110, 13)
        Me.lblCurrStatSupply.TabIndex = 11
        Me.lblCurrStatSupply.Text = "Supply"
        '
        'txtCurrStatSupply
        '
        Me.txtCurrStatSupply.Enabled = False
        Me.txtCurrStatSupply.Location = New System.Drawing.Point(135, 164)
        Me.txtCurrStatSupply.Name = "txtCurrStatSupply"
        Me.txtCurrStatSupply.Size = New System.Drawing.Size(100, 20)
        Me.txtCurrStatSupply.TabIndex = 10
        '
        'lblCurrStatSupplyLevel
        '
        Me.lblCurrStatSupplyLevel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCurrStatSupplyLevel.Location = New System.Drawing.Point(15, 195)
        Me.lblCurrStatSupplyLevel.Name = "lblCurrStatSupplyLevel"
        Me.lblCurrStatSupplyLevel.Size = New System.Drawing.Size(110, 13)
        Me.lblCurrStatSupplyLevel.TabIndex = 13
        Me.lblCurrStatSupplyLevel.Text = "Supply Level"
        '
        'txtCurrStatSupplyLevel
        '
        Me.txtCurrStatSupplyLevel.Enabled = False
        Me.txtCurrStatSupplyLevel.Location = New System.Drawing.Point(135, 192)
        Me.txtCurrStatSupplyLevel.Name = "txtCurrStatSupplyLevel"
        Me.txtCurrStatSupplyLevel.Size = New System.Drawing.Size(100, 20)
        Me.txtCurrStatSupplyLevel.TabIndex = 12
        '
        'lblCurrStatFuel
        '
        Me.lblCurrStatFuel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCurrStatFuel.Location = New System.Drawing.Point(15, 223)
        Me.lblCurrStatFuel.Name = "lblCurrStatFuel"
        Me.lblCurrStatFuel.Size = New System.Drawing.Size(110, 13)
        Me.lblCurrStatFuel.TabIndex = 15
        Me.lblCurrStatFuel.Text = "Fuel"
        '
        'txtCurrStatFuel
        '
        Me.txtCurrStatFuel.Enabled = False
        Me.txtCurrStatFuel.Location = New System.Drawing.Point(135, 220)
        Me.txtCurrStatFuel.Name = "txtCurrStatFuel"
        Me.txtCurrStatFuel.Size = New System.Drawing.Size(100, 20)
        Me.txtCurrStatFuel.TabIndex = 14
        '
        'lblCurrStatFuelLevel
        '
        Me.lblCurrStatFuelLevel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCurrStatFuelLevel.Location = New System.Drawing.Point(15, 251)
        Me.lblCurrStatFuelLevel.Name = "lblCurrStatFuelLevel"
        Me.lblCurrStatFuelLevel.Size = New System.Drawing.Size(110, 13)
        Me.lblCurrStatFuelLevel.TabIndex = 17
        Me.lblCurrStatFuelLevel.Text = "Fuel Level"
        '
        'txtCurrStatFuelLevel
        '
        Me.txtCurrStatFuelLevel.Enabled = False
        Me.txtCurrStatFuelLevel.Location = New System.Drawing.Point(135, 248)
        Me.txtCurrStatFuelLevel.Name = "txtCurrStatFuelLevel"
        Me.txtCurrStatFuelLevel.Size = New System.Drawing.Size(100, 20)
        Me.txtCurrStatFuelLevel.TabIndex = 16
        '
        'BonusPriority
        '
        Me.BonusPriority.Controls.Add(Me.dgvBonus)
        Me.BonusPriority.Controls.Add(Me.dgvMisPriority)
        Me.BonusPriority.Controls.Add(Me.dgvObjPriority)
        Me.BonusPriority.Controls.Add(Me.dgvUnitPriority)
        Me.BonusPriority.Location = New System.Drawing.Point(4, 22)
        Me.BonusPriority.Name = "BonusPriority"
        Me.BonusPriority.Padding = New System.Windows.Forms.Padding(3)
        Me.BonusPriority.Size = New System.Drawing.Size(1024, 462)
        Me.BonusPriority.TabIndex = 4
        Me.BonusPriority.Text = "BonusPriority"
        Me.BonusPriority.UseVisualStyleBackColor = True
        '
        'dgvBonus
        '
        Me.dgvBonus.AllowUserToAddRows = False
        Me.dgvBonus.AllowUserToDeleteRows = False
        Me.dgvBonus.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBonus.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmBonusNr, Me.clmBonusObj, Me.clmBonusTime})
        Me.dgvBonus.Location = New System.Drawing.Point(15, 15)
        Me.dgvBonus.Name = "dgvBonus"
        Me.dgvBonus.RowHeadersVisible = False
        Me.dgvBonus.Size = New System.Drawing.Size(330, 430)
        Me.dgvBonus.TabIndex = 0
        '
        'clmBonusNr
        '
        Me.clmBonusNr.HeaderText = "Nr"
        Me.clmBonusNr.Name = "clmBonusNr"
        Me.clmBonusNr.ReadOnly = True
        '
        'clmBonusObj
        '
        Me.clmBonusObj.HeaderText = "Objective"
        Me.clmBonusObj.Name = "clmBonusObj"
        Me.clmBonusObj.ReadOnly = True
        '
        'clmBonusTime
        '
        Me.clmBonusTime.HeaderText = "Time"
        Me.clmBonusTime.Name = "clmBonusTime"
        Me.clmBonusTime.ReadOnly = True
        '
        'dgvMisPriority
        '
        Me.dgvMisPriority.AllowUserToAddRows = False
        Me.dgvMisPriority.AllowUserToDeleteRows = False
        Me.dgvMisPriority.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMisPriority.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MisHead, Me.DataGridViewTextBoxColumn20})
        Me.dgvMisPriority.Location = New System.Drawing.Point(360, 15)
        Me.dgvMisPriority.Name = "dgvMisPriority"
        Me.dgvMisPriority.RowHeadersVisible = False
        Me.dgvMisPriority.Size = New System.Drawing.Size(210, 430)
        Me.dgvMisPriority.TabIndex = 1
        '
        'MisHead
        '
        Me.MisHead.HeaderText = "Mission"
        Me.MisHead.Name = "MisHead"
        Me.MisHead.ReadOnly = True
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "Priority"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        '
        'dgvObjPriority
        '
        Me.dgvObjPriority.AllowUserToAddRows = False
        Me.dgvObjPriority.AllowUserToDeleteRows = False
        Me.dgvObjPriority.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvObjPriority.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.objHead, Me.DataGridViewTextBoxColumn16})
        Me.dgvObjPriority.Location = New System.Drawing.Point(585, 15)
        Me.dgvObjPriority.Name = "dgvObjPriority"
        Me.dgvObjPriority.RowHeadersVisible = False
        Me.dgvObjPriority.Size = New System.Drawing.Size(210, 430)
        Me.dgvObjPriority.TabIndex = 2
        '
        'objHead
        '
        Me.objHead.HeaderText = "Objective"
        Me.objHead.Name = "objHead"
        Me.objHead.ReadOnly = True
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "Priority"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        '
        'dgvUnitPriority
        '
        Me.dgvUnitPriority.AllowUserToAddRows = False
        Me.dgvUnitPriority.AllowUserToDeleteRows = False
        Me.dgvUnitPriority.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvUnitPriority.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.UnitsHeader, Me.UnitPriority})
        Me.dgvUnitPriority.Location = New System.Drawing.Point(810, 15)
        Me.dgvUnitPriority.Name = "dgvUnitPriority"
        Me.dgvUnitPriority.RowHeadersVisible = False
        Me.dgvUnitPriority.Size = New System.Drawing.Size(200, 430)
        Me.dgvUnitPriority.TabIndex = 3
        '
        'UnitsHeader
        '
        Me.UnitsHeader.HeaderText = "Unit"
        Me.UnitsHeader.Name = "UnitsHeader"
        Me.UnitsHeader.ReadOnly = True
        '
        'UnitPriority
        '
        Me.UnitPriority.HeaderText = "Priority"
        Me.UnitPriority.Name = "UnitPriority"
        '
        'Action
        '
        Me.Action.Controls.Add(Me.grpTeamGroundAction)
        Me.Action.Controls.Add(Me.grpDefensiveAirAction)
        Me.Action.Controls.Add(Me.grpOffensiveAirAction)
        Me.Action.Location = New System.Drawing.Point(4, 22)
        Me.Action.Name = "Action"
        Me.Action.Padding = New System.Windows.Forms.Padding(3)
        Me.Action.Size = New System.Drawing.Size(1024, 462)
        Me.Action.TabIndex = 5
        Me.Action.Text = "Action"
        Me.Action.UseVisualStyleBackColor = True
        Me.grpOffensiveAirAction.Controls.Add(Me.lblOffEndTimeDay)
        Me.grpOffensiveAirAction.Controls.Add(Me.lblOffEndTimeHour)
        Me.grpOffensiveAirAction.Controls.Add(Me.numOffEndTime)
        Me.grpOffensiveAirAction.Controls.Add(Me.lblOffEndTimeMin)
        Me.grpOffensiveAirAction.Controls.Add(Me.lblOffEndTimeSec)
        Me.grpOffensiveAirAction.Controls.Add(Me.lblOffEndTimeSymbol)
        Me.grpOffensiveAirAction.Controls.Add(Me.txtTeamOffAirActionStart)
        Me.grpOffensiveAirAction.Controls.Add(Me.lblOffStartTimeDay)
        Me.grpOffensiveAirAction.Controls.Add(Me.lblOffStartTimeHour)
        Me.grpOffensiveAirAction.Controls.Add(Me.numOffStartTime)
        Me.grpOffensiveAirAction.Controls.Add(Me.lblOffStartTimeMin)
        Me.grpOffensiveAirAction.Controls.Add(Me.lblOffStartTimeSec)
        Me.grpOffensiveAirAction.Controls.Add(Me.lblOffStartTimeSymbol)
        Me.grpOffensiveAirAction.Controls.Add(Me.cboTeamOffAirActionType)
        Me.grpOffensiveAirAction.Controls.Add(Me.lblTeamOffAirActionObjective)
        Me.grpOffensiveAirAction.Controls.Add(Me.txtTeamOffAirActionObjective)
        Me.grpOffensiveAirAction.Controls.Add(Me.lblTeamOffAirActionEnd)
        Me.grpOffensiveAirAction.Controls.Add(Me.txtTeamOffAirActionEnd)
        Me.grpOffensiveAirAction.Controls.Add(Me.lblTeamOffAirActionStart)
        Me.grpOffensiveAirAction.Controls.Add(Me.lblTeamOffAirActionLast)
        Me.grpOffensiveAirAction.Controls.Add(Me.txtTeamOffAirActionLast)
        Me.grpOffensiveAirAction.Controls.Add(Me.lblTeamOffAirActionType)
        Me.grpOffensiveAirAction.Controls.Add(Me.txtTeamOffAirActionType)
        Me.grpOffensiveAirAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOffensiveAirAction.ForeColor = System.Drawing.Color.Black
        Me.grpOffensiveAirAction.Location = New System.Drawing.Point(11, 261)
        Me.grpOffensiveAirAction.Name = "grpOffensiveAirAction"
        Me.grpOffensiveAirAction.Size = New System.Drawing.Size(530, 102)
        Me.grpOffensiveAirAction.TabIndex = 40
        Me.grpOffensiveAirAction.TabStop = False
        Me.grpOffensiveAirAction.Text = "Offensive Air Action"
        '
        'lblOffEndTimeDay
        '
        Me.lblOffEndTimeDay.BackColor = System.Drawing.Color.Transparent
        Me.lblOffEndTimeDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffEndTimeDay.Location = New System.Drawing.Point(68, 72)
        Me.lblOffEndTimeDay.Name = "lblOffEndTimeDay"
        Me.lblOffEndTimeDay.Size = New System.Drawing.Size(22, 16)
        Me.lblOffEndTimeDay.TabIndex = 135
        Me.lblOffEndTimeDay.Text = "0"
        Me.lblOffEndTimeDay.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblOffEndTimeHour
        '
        Me.lblOffEndTimeHour.BackColor = System.Drawing.Color.Transparent
        Me.lblOffEndTimeHour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffEndTimeHour.Location = New System.Drawing.Point(94, 72)
        Me.lblOffEndTimeHour.Name = "lblOffEndTimeHour"
        Me.lblOffEndTimeHour.Size = New System.Drawing.Size(24, 16)
        Me.lblOffEndTimeHour.TabIndex = 134
        Me.lblOffEndTimeHour.Text = "00"
        '
        'numOffEndTime
        '
        Me.numOffEndTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numOffEndTime.Location = New System.Drawing.Point(174, 70)
        Me.numOffEndTime.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.numOffEndTime.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.numOffEndTime.Name = "numOffEndTime"
        Me.numOffEndTime.Size = New System.Drawing.Size(18, 22)
        Me.numOffEndTime.TabIndex = 130
        '
        'lblOffEndTimeMin
        '
        Me.lblOffEndTimeMin.BackColor = System.Drawing.Color.Transparent
        Me.lblOffEndTimeMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffEndTimeMin.Location = New System.Drawing.Point(121, 72)
        Me.lblOffEndTimeMin.Name = "lblOffEndTimeMin"
        Me.lblOffEndTimeMin.Size = New System.Drawing.Size(24, 16)
        Me.lblOffEndTimeMin.TabIndex = 133
        Me.lblOffEndTimeMin.Text = "00"
        '
        'lblOffEndTimeSec
        '
        Me.lblOffEndTimeSec.BackColor = System.Drawing.Color.Transparent
        Me.lblOffEndTimeSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffEndTimeSec.Location = New System.Drawing.Point(148, 72)
        Me.lblOffEndTimeSec.Name = "lblOffEndTimeSec"
        Me.lblOffEndTimeSec.Size = New System.Drawing.Size(24, 16)
        Me.lblOffEndTimeSec.TabIndex = 132
        Me.lblOffEndTimeSec.Text = "00"
        '
        'lblOffEndTimeSymbol
        '
        Me.lblOffEndTimeSymbol.AutoSize = True
        Me.lblOffEndTimeSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffEndTimeSymbol.Location = New System.Drawing.Point(86, 71)
        Me.lblOffEndTimeSymbol.Name = "lblOffEndTimeSymbol"
        Me.lblOffEndTimeSymbol.Size = New System.Drawing.Size(68, 16)
        Me.lblOffEndTimeSymbol.TabIndex = 131
        Me.lblOffEndTimeSymbol.Text = ",      :      :"
        '
        'txtTeamOffAirActionStart
        '
        Me.txtTeamOffAirActionStart.Enabled = False
        Me.txtTeamOffAirActionStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeamOffAirActionStart.Location = New System.Drawing.Point(198, 45)
        Me.txtTeamOffAirActionStart.Name = "txtTeamOffAirActionStart"
        Me.txtTeamOffAirActionStart.Size = New System.Drawing.Size(70, 20)
        Me.txtTeamOffAirActionStart.TabIndex = 125
        '
        'lblOffStartTimeDay
        '
        Me.lblOffStartTimeDay.BackColor = System.Drawing.Color.Transparent
        Me.lblOffStartTimeDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffStartTimeDay.Location = New System.Drawing.Point(68, 46)
        Me.lblOffStartTimeDay.Name = "lblOffStartTimeDay"
        Me.lblOffStartTimeDay.Size = New System.Drawing.Size(22, 16)
        Me.lblOffStartTimeDay.TabIndex = 129
        Me.lblOffStartTimeDay.Text = "0"
        Me.lblOffStartTimeDay.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblOffStartTimeHour
        '
        Me.lblOffStartTimeHour.BackColor = System.Drawing.Color.Transparent
        Me.lblOffStartTimeHour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffStartTimeHour.Location = New System.Drawing.Point(94, 46)
        Me.lblOffStartTimeHour.Name = "lblOffStartTimeHour"
        Me.lblOffStartTimeHour.Size = New System.Drawing.Size(24, 16)
        Me.lblOffStartTimeHour.TabIndex = 128
        Me.lblOffStartTimeHour.Text = "00"
        '
        'numOffStartTime
        '
        Me.numOffStartTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numOffStartTime.Location = New System.Drawing.Point(174, 44)
        Me.numOffStartTime.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.numOffStartTime.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.numOffStartTime.Name = "numOffStartTime"
        Me.numOffStartTime.Size = New System.Drawing.Size(18, 22)
        Me.numOffStartTime.TabIndex = 124
        '
        'lblOffStartTimeMin
        '
        Me.lblOffStartTimeMin.BackColor = System.Drawing.Color.Transparent
        Me.lblOffStartTimeMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffStartTimeMin.Location = New System.Drawing.Point(121, 46)
        Me.lblOffStartTimeMin.Name = "lblOffStartTimeMin"
        Me.lblOffStartTimeMin.Size = New System.Drawing.Size(24, 16)
        Me.lblOffStartTimeMin.TabIndex = 127
        Me.lblOffStartTimeMin.Text = "00"
        '
        'lblOffStartTimeSec
        '
        Me.lblOffStartTimeSec.BackColor = System.Drawing.Color.Transparent
        Me.lblOffStartTimeSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffStartTimeSec.Location = New System.Drawing.Point(148, 46)
        Me.lblOffStartTimeSec.Name = "lblOffStartTimeSec"
        Me.lblOffStartTimeSec.Size = New System.Drawing.Size(24, 16)
        Me.lblOffStartTimeSec.TabIndex = 126
        Me.lblOffStartTimeSec.Text = "00"
        '
        'lblOffStartTimeSymbol
        '
        Me.lblOffStartTimeSymbol.AutoSize = True
        Me.lblOffStartTimeSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffStartTimeSymbol.Location = New System.Drawing.Point(86, 45)
        Me.lblOffStartTimeSymbol.Name = "lblOffStartTimeSymbol"
        Me.lblOffStartTimeSymbol.Size = New System.Drawing.Size(68, 16)
        Me.lblOffStartTimeSymbol.TabIndex = 125
        Me.lblOffStartTimeSymbol.Text = ",      :      :"
        '
        'cboTeamOffAirActionType
        '
        Me.cboTeamOffAirActionType.FormattingEnabled = True
        Me.cboTeamOffAirActionType.Items.AddRange(New Object() {"Nothing", "DCA ", "OCA", "INTERDICT", "ATTRITION", "CAS"})
        Me.cboTeamOffAirActionType.Location = New System.Drawing.Point(66, 18)
        Me.cboTeamOffAirActionType.Name = "cboTeamOffAirActionType"
        Me.cboTeamOffAirActionType.Size = New System.Drawing.Size(126, 21)
        Me.cboTeamOffAirActionType.TabIndex = 44
        '
        'lblTeamOffAirActionObjective
        '
        Me.lblTeamOffAirActionObjective.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamOffAirActionObjective.Location = New System.Drawing.Point(312, 48)
        Me.lblTeamOffAirActionObjective.Name = "lblTeamOffAirActionObjective"
        Me.lblTeamOffAirActionObjective.Size = New System.Drawing.Size(53, 13)
        Me.lblTeamOffAirActionObjective.TabIndex = 40
        Me.lblTeamOffAirActionObjective.Text = "Objective"
        Me.lblTeamOffAirActionObjective.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTeamOffAirActionObjective
        '
        Me.txtTeamOffAirActionObjective.Enabled = False
        Me.txtTeamOffAirActionObjective.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeamOffAirActionObjective.Location = New System.Drawing.Point(369, 45)
        Me.txtTeamOffAirActionObjective.Name = "txtTeamOffAirActionObjective"
        Me.txtTeamOffAirActionObjective.Size = New System.Drawing.Size(136, 20)
        Me.txtTeamOffAirActionObjective.TabIndex = 39
        '
        'lblTeamOffAirActionEnd
        '
        Me.lblTeamOffAirActionEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamOffAirActionEnd.Location = New System.Drawing.Point(21, WM_COPYDATA)
        Me.lblTeamOffAirActionEnd.Name = "lblTeamOffAirActionEnd"
        Me.lblTeamOffAirActionEnd.Size = New System.Drawing.Size(41, 13)
        Me.lblTeamOffAirActionEnd.TabIndex = 38
        Me.lblTeamOffAirActionEnd.Text = "End"
        Me.lblTeamOffAirActionEnd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTeamOffAirActionEnd
        '
        Me.txtTeamOffAirActionEnd.Enabled = False
        Me.txtTeamOffAirActionEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeamOffAirActionEnd.Location = New System.Drawing.Point(198, 71)
        Me.txtTeamOffAirActionEnd.Name = "txtTeamOffAirActionEnd"
        Me.txtTeamOffAirActionEnd.Size = New System.Drawing.Size(70, 20)
        Me.txtTeamOffAirActionEnd.TabIndex = 37
        '
        'lblTeamOffAirActionStart
        '
        Me.lblTeamOffAirActionStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
End Namespace
