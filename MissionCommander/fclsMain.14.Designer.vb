Namespace MissionCommander
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart15()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fclsMain))
        Dim DataGridViewCellStyle158 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle159 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle160 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle161 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle162 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle163 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle164 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle165 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle166 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle167 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle168 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle169 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle170 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle171 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle172 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle173 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle174 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle175 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle176 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle177 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle178 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle179 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle180 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle181 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle182 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle183 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle184 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle185 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle186 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle187 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle188 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle189 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle190 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle191 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle192 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle193 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle194 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle195 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle196 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle197 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle198 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle199 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle200 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle201 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle202 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle203 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle204 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle205 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle206 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle207 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle208 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle209 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle210 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle211 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle212 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle213 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle214 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle215 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle216 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle217 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.clmTacAAID.Name = "clmTacAAID"
        Me.clmTacAAID.Width = 40
        Me.clmTacAAName.HeaderText = "Name"
        Me.clmTacAAName.Name = "clmTacAAName"
        Me.clmTacAAName.Width = 180
        Me.clmTacAATeam.HeaderText = "Team"
        Me.clmTacAATeam.Name = "clmTacAATeam"
        Me.clmTacAADomain.HeaderText = "Domain"
        Me.clmTacAADomain.Name = "clmTacAADomain"
        Me.clmTacAAUnitType.HeaderText = "UnitType"
        Me.clmTacAAUnitType.Name = "clmTacAAUnitType"
        Me.clmTacAAMinRngToDest.HeaderText = "MinRngToDest"
        Me.clmTacAAMinRngToDest.Name = "clmTacAAMinRngToDest"
        Me.clmTacAAMaxRngToDest.HeaderText = "MaxRngToDest"
        Me.clmTacAAMaxRngToDest.Name = "clmTacAAMaxRngToDest"
        Me.clmTacAADistToFront.HeaderText = "DistToFront"
        Me.clmTacAADistToFront.Name = "clmTacAADistToFront"
        Me.clmTacAAActionList.HeaderText = "ActionList"
        Me.clmTacAAActionList.Name = "clmTacAAActionList"
        Me.clmTacAABroken.HeaderText = "Broken"
        Me.clmTacAABroken.Name = "clmTacAABroken"
        Me.clmTacAAEngaged.HeaderText = "Engaged"
        Me.clmTacAAEngaged.Name = "clmTacAAEngaged"
        Me.clmTacAACombat.HeaderText = "Combat"
        Me.clmTacAACombat.Name = "clmTacAACombat"
        Me.clmTacAALosses.HeaderText = "Losses"
        Me.clmTacAALosses.Name = "clmTacAALosses"
        Me.clmTacAARetreating.HeaderText = "Retreating"
        Me.clmTacAARetreating.Name = "clmTacAARetreating"
        Me.clmTacAAOwned.HeaderText = "Owned"
        Me.clmTacAAOwned.Name = "clmTacAAOwned"
        Me.clmTacAAAirborne.HeaderText = "Airborne"
        Me.clmTacAAAirborne.Name = "clmTacAAAirborne"
        Me.clmTacAAMarine.HeaderText = "Marine"
        Me.clmTacAAMarine.Name = "clmTacAAMarine"
        Me.clmTacAAMinOdds.HeaderText = "MinOdds"
        Me.clmTacAAMinOdds.Name = "clmTacAAMinOdds"
        Me.clmTacAARole.HeaderText = "Role"
        Me.clmTacAARole.Name = "clmTacAARole"
        Me.clmTacAAFuel.HeaderText = "Fuel"
        Me.clmTacAAFuel.Name = "clmTacAAFuel"
        Me.clmTacAAWeapons.HeaderText = "Weapons"
        Me.clmTacAAWeapons.Name = "clmTacAAWeapons"
        Me.clmTacAAPriority.HeaderText = "Priority"
        Me.clmTacAAPriority.Name = "clmTacAAPriority"
        Me.clmTacAAFormation.HeaderText = "Formation"
        Me.clmTacAAFormation.Name = "clmTacAAFormation"
        Me.clmTacAASpecial.HeaderText = "Special"
        Me.clmTacAASpecial.Name = "clmTacAASpecial"
        Me.grpTacNoPlan.Controls.Add(Me.dgvTacNoPlan)
        Me.grpTacNoPlan.Location = New System.Drawing.Point(107, 14)
        Me.grpTacNoPlan.Name = "grpTacNoPlan"
        Me.grpTacNoPlan.Size = New System.Drawing.Size(1268, 87)
        Me.grpTacNoPlan.TabIndex = 1
        Me.grpTacNoPlan.TabStop = False
        Me.grpTacNoPlan.Text = "No Plan"
        '
        'dgvTacNoPlan
        '
        Me.dgvTacNoPlan.AllowUserToAddRows = False
        Me.dgvTacNoPlan.AllowUserToDeleteRows = False
        DataGridViewCellStyle158.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle158.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle158.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle158.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle158.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle158.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle158.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTacNoPlan.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle158
        Me.dgvTacNoPlan.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTacNoPlan.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmTacNoPlanNr, Me.clmTacNoPlanID, Me.clmTacNoPlanName, Me.clmTacNoPlanTeam, Me.clmTacNoPlanDomain, Me.clmTacNoPlanUnitType, Me.clmTacNoPlanMinRngToDest, Me.clmTacNoPlanMaxRngToDest, Me.clmTacNoPlanDistToFront, Me.clmTacNoPlanActionList, Me.clmTacNoPlanBroken, Me.clmTacNoPlanEngaged, Me.clmTacNoPlanCombat, Me.clmTacNoPlanLosses, Me.clmTacNoPlanRetreating, Me.clmTacNoPlanOwned, Me.clmTacNoPlanAirborne, Me.clmTacNoPlanMarine, Me.clmTacNoPlanMinOdds, Me.clmTacNoPlanRole, Me.clmTacNoPlanFuel, Me.clmTacNoPlanclmTacNoPlanWeapons, Me.clmTacNoPlanPriority, Me.clmTacNoPlanFormation, Me.clmTacNoPlanSpecial})
        DataGridViewCellStyle159.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle159.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle159.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle159.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle159.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle159.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle159.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTacNoPlan.DefaultCellStyle = DataGridViewCellStyle159
        Me.dgvTacNoPlan.Location = New System.Drawing.Point(6, 19)
        Me.dgvTacNoPlan.Name = "dgvTacNoPlan"
        DataGridViewCellStyle160.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle160.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle160.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle160.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle160.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle160.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle160.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTacNoPlan.RowHeadersDefaultCellStyle = DataGridViewCellStyle160
        Me.dgvTacNoPlan.RowHeadersVisible = False
        Me.dgvTacNoPlan.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTacNoPlan.Size = New System.Drawing.Size(1242, 60)
        Me.dgvTacNoPlan.TabIndex = 0
        '
        'clmTacNoPlanNr
        '
        Me.clmTacNoPlanNr.HeaderText = "Nr"
        Me.clmTacNoPlanNr.Name = "clmTacNoPlanNr"
        Me.clmTacNoPlanNr.Width = 40
        '
        'clmTacNoPlanID
        '
        Me.clmTacNoPlanID.HeaderText = "ID"
        Me.clmTacNoPlanID.Name = "clmTacNoPlanID"
        Me.clmTacNoPlanID.Width = 40
        '
        'clmTacNoPlanName
        '
        Me.clmTacNoPlanName.HeaderText = "Name"
        Me.clmTacNoPlanName.Name = "clmTacNoPlanName"
        Me.clmTacNoPlanName.Width = 180
        '
        'clmTacNoPlanTeam
        '
        Me.clmTacNoPlanTeam.HeaderText = "Team"
        Me.clmTacNoPlanTeam.Name = "clmTacNoPlanTeam"
        '
        'clmTacNoPlanDomain
        '
        Me.clmTacNoPlanDomain.HeaderText = "Domain"
        Me.clmTacNoPlanDomain.Name = "clmTacNoPlanDomain"
        '
        'clmTacNoPlanUnitType
        '
        Me.clmTacNoPlanUnitType.HeaderText = "UnitType"
        Me.clmTacNoPlanUnitType.Name = "clmTacNoPlanUnitType"
        '
        'clmTacNoPlanMinRngToDest
        '
        Me.clmTacNoPlanMinRngToDest.HeaderText = "MinRngToDest"
        Me.clmTacNoPlanMinRngToDest.Name = "clmTacNoPlanMinRngToDest"
        '
        'clmTacNoPlanMaxRngToDest
        '
        Me.clmTacNoPlanMaxRngToDest.HeaderText = "MaxRngToDest"
        Me.clmTacNoPlanMaxRngToDest.Name = "clmTacNoPlanMaxRngToDest"
        '
        'clmTacNoPlanDistToFront
        '
        Me.clmTacNoPlanDistToFront.HeaderText = "DistToFront"
        Me.clmTacNoPlanDistToFront.Name = "clmTacNoPlanDistToFront"
        '
        'clmTacNoPlanActionList
        '
        Me.clmTacNoPlanActionList.HeaderText = "ActionList"
        Me.clmTacNoPlanActionList.Name = "clmTacNoPlanActionList"
        '
        'clmTacNoPlanBroken
        '
        Me.clmTacNoPlanBroken.HeaderText = "Broken"
        Me.clmTacNoPlanBroken.Name = "clmTacNoPlanBroken"
        '
        'clmTacNoPlanEngaged
        '
        Me.clmTacNoPlanEngaged.HeaderText = "Engaged"
        Me.clmTacNoPlanEngaged.Name = "clmTacNoPlanEngaged"
        '
        'clmTacNoPlanCombat
        '
        Me.clmTacNoPlanCombat.HeaderText = "Combat"
        Me.clmTacNoPlanCombat.Name = "clmTacNoPlanCombat"
        '
        'clmTacNoPlanLosses
        '
        Me.clmTacNoPlanLosses.HeaderText = "Losses"
        Me.clmTacNoPlanLosses.Name = "clmTacNoPlanLosses"
        '
        'clmTacNoPlanRetreating
        '
        Me.clmTacNoPlanRetreating.HeaderText = "Retreating"
        Me.clmTacNoPlanRetreating.Name = "clmTacNoPlanRetreating"
        '
        'clmTacNoPlanOwned
        '
        Me.clmTacNoPlanOwned.HeaderText = "Owned"
        Me.clmTacNoPlanOwned.Name = "clmTacNoPlanOwned"
        '
        'clmTacNoPlanAirborne
        '
        Me.clmTacNoPlanAirborne.HeaderText = "Airborne"
        Me.clmTacNoPlanAirborne.Name = "clmTacNoPlanAirborne"
        '
        'clmTacNoPlanMarine
        '
        Me.clmTacNoPlanMarine.HeaderText = "Marine"
        Me.clmTacNoPlanMarine.Name = "clmTacNoPlanMarine"
        '
        'clmTacNoPlanMinOdds
        '
        Me.clmTacNoPlanMinOdds.HeaderText = "MinOdds"
        Me.clmTacNoPlanMinOdds.Name = "clmTacNoPlanMinOdds"
        '
        'clmTacNoPlanRole
        '
        Me.clmTacNoPlanRole.HeaderText = "Role"
        Me.clmTacNoPlanRole.Name = "clmTacNoPlanRole"
        '
        'clmTacNoPlanFuel
        '
        Me.clmTacNoPlanFuel.HeaderText = "Fuel"
        Me.clmTacNoPlanFuel.Name = "clmTacNoPlanFuel"
        '
        'clmTacNoPlanclmTacNoPlanWeapons
        '
        Me.clmTacNoPlanclmTacNoPlanWeapons.HeaderText = "Weapons"
        Me.clmTacNoPlanclmTacNoPlanWeapons.Name = "clmTacNoPlanclmTacNoPlanWeapons"
        '
        'clmTacNoPlanPriority
        '
        Me.clmTacNoPlanPriority.HeaderText = "Priority"
        Me.clmTacNoPlanPriority.Name = "clmTacNoPlanPriority"
        '
        'clmTacNoPlanFormation
        '
        Me.clmTacNoPlanFormation.HeaderText = "Formation"
        Me.clmTacNoPlanFormation.Name = "clmTacNoPlanFormation"
        '
        'clmTacNoPlanSpecial
        '
        Me.clmTacNoPlanSpecial.HeaderText = "Special"
        Me.clmTacNoPlanSpecial.Name = "clmTacNoPlanSpecial"
        '
        'tabMissionData
        '
        Me.tabMissionData.Controls.Add(Me.btnMissionDataCopyAll)
        Me.tabMissionData.Controls.Add(Me.btnMissionDataBrowse)
        Me.tabMissionData.Controls.Add(Me.lblMissionDataFile)
        Me.tabMissionData.Controls.Add(Me.lblMissionDataTeam)
        Me.tabMissionData.Controls.Add(Me.cboMissionDataTeam)
        Me.tabMissionData.Controls.Add(Me.dgvMissionData)
        Me.tabMissionData.Location = New System.Drawing.Point(4, 22)
        Me.tabMissionData.Name = "tabMissionData"
        Me.tabMissionData.Size = New System.Drawing.Size(1461, 810)
        Me.tabMissionData.TabIndex = 20
        Me.tabMissionData.Text = "Mission Data"
        Me.tabMissionData.UseVisualStyleBackColor = True
        '
        'btnMissionDataCopyAll
        '
        Me.btnMissionDataCopyAll.Location = New System.Drawing.Point(65, 40)
        Me.btnMissionDataCopyAll.Name = "btnMissionDataCopyAll"
        Me.btnMissionDataCopyAll.Size = New System.Drawing.Size(185, 23)
        Me.btnMissionDataCopyAll.TabIndex = 12
        Me.btnMissionDataCopyAll.Text = "Copy from Default to all Teams"
        Me.btnMissionDataCopyAll.UseVisualStyleBackColor = True
        '
        'btnMissionDataBrowse
        '
        Me.btnMissionDataBrowse.Location = New System.Drawing.Point(194, 12)
        Me.btnMissionDataBrowse.Name = "btnMissionDataBrowse"
        Me.btnMissionDataBrowse.Size = New System.Drawing.Size(56, 23)
        Me.btnMissionDataBrowse.TabIndex = 11
        Me.btnMissionDataBrowse.Text = "Browse"
        Me.btnMissionDataBrowse.UseVisualStyleBackColor = True
        '
        'lblMissionDataFile
        '
        Me.lblMissionDataFile.Location = New System.Drawing.Point(252, 17)
        Me.lblMissionDataFile.Name = "lblMissionDataFile"
        Me.lblMissionDataFile.Size = New System.Drawing.Size(1006, 16)
        Me.lblMissionDataFile.TabIndex = 10
        Me.lblMissionDataFile.Text = "File"
        '
        'lblMissionDataTeam
        '
        Me.lblMissionDataTeam.Location = New System.Drawing.Point(19, 16)
        Me.lblMissionDataTeam.Name = "lblMissionDataTeam"
        Me.lblMissionDataTeam.Size = New System.Drawing.Size(40, 16)
        Me.lblMissionDataTeam.TabIndex = 8
        Me.lblMissionDataTeam.Text = "Team"
        Me.lblMissionDataTeam.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboMissionDataTeam
        '
        Me.cboMissionDataTeam.FormattingEnabled = True
        Me.cboMissionDataTeam.Items.AddRange(New Object() {"Default", "Team 0", "Team 1", "Team 2", "Team 3", "Team 4", "Team 5", "Team 6", "Team 7"})
        Me.cboMissionDataTeam.Location = New System.Drawing.Point(65, 13)
        Me.cboMissionDataTeam.Name = "cboMissionDataTeam"
        Me.cboMissionDataTeam.Size = New System.Drawing.Size(121, 21)
        Me.cboMissionDataTeam.TabIndex = 7
        '
        'dgvMissionData
        '
        Me.dgvMissionData.AllowUserToAddRows = False
        Me.dgvMissionData.AllowUserToDeleteRows = False
        Me.dgvMissionData.AllowUserToResizeColumns = False
        Me.dgvMissionData.AllowUserToResizeRows = False
        Me.dgvMissionData.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle161.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle161.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle161.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle161.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle161.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle161.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle161.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMissionData.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle161
        Me.dgvMissionData.ColumnHeadersHeight = 50
        Me.dgvMissionData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvMissionData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn155, Me.Note, Me.DataGridViewTextBoxColumn156, Me.TgtType, Me.Role, Me.MisProfile, Me.TgtProfile, Me.TgtDesc, Me.RouteWPType, Me.TgtWPType, Me.TgtMinAlt, Me.TgtMaxAlt, Me.MisAlt, Me.MisAltLow, Me.SeparationTime, Me.LoiterTime, Me.MisStrength, Me.MinPlanTime, Me.MaxPlanTime, Me.EscortType, Me.MinDistSimilar, Me.MinTimeSimilar, Me.SpecialCapapilities, Me.Flags, Me.ReqAWACS, Me.ReqJSTAR, Me.ReqECM, Me.ReqBDA, Me.ReqCaEsc, Me.ReqSead, Me.TriggerEnemyBarcap, Me.TriggerEnemySweep, Me.TriggerFriendlyOCA, Me.AddTanker, Me.NeedTanker, Me.ReqFac, Me.AddEnemyIntercept, Me.NoThreat, Me.AvoidThreat, Me.HighThreat, Me.Immediate, Me.MatchSpeed, Me.TargetOnly, Me.NoBreakPt, Me.DontCoord, Me.DontUseHelis, Me.DontUseAc, Me.NPCOnly, Me.FudgeRange, Me.ExpectDivert, Me.AssignedTar, Me.NoDistBonus, Me.NoTargetAbort, Me.FlyAlways, Me.HelpRequest})
        DataGridViewCellStyle162.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle162.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle162.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle162.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle162.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle162.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle162.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMissionData.DefaultCellStyle = DataGridViewCellStyle162
        Me.dgvMissionData.Location = New System.Drawing.Point(10, 69)
        Me.dgvMissionData.MultiSelect = False
        Me.dgvMissionData.Name = "dgvMissionData"
        Me.dgvMissionData.ReadOnly = True
        DataGridViewCellStyle163.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle163.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle163.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle163.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle163.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle163.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle163.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMissionData.RowHeadersDefaultCellStyle = DataGridViewCellStyle163
        Me.dgvMissionData.RowHeadersVisible = False
        Me.dgvMissionData.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvMissionData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMissionData.Size = New System.Drawing.Size(1404, 719)
        Me.dgvMissionData.TabIndex = 6
        '
        'DataGridViewTextBoxColumn155
        '
        DataGridViewCellStyle164.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn155.DefaultCellStyle = DataGridViewCellStyle164
        Me.DataGridViewTextBoxColumn155.Frozen = True
        Me.DataGridViewTextBoxColumn155.HeaderText = "No"
        Me.DataGridViewTextBoxColumn155.Name = "DataGridViewTextBoxColumn155"
        Me.DataGridViewTextBoxColumn155.ReadOnly = True
        Me.DataGridViewTextBoxColumn155.Width = 26
        '
        'Note
        '
        DataGridViewCellStyle165.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Note.DefaultCellStyle = DataGridViewCellStyle165
        Me.Note.Frozen = True
        Me.Note.HeaderText = "Note"
        Me.Note.Name = "Note"
        Me.Note.ReadOnly = True
        Me.Note.Width = 120
        '
        'DataGridViewTextBoxColumn156
        '
        DataGridViewCellStyle166.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn156.DefaultCellStyle = DataGridViewCellStyle166
        Me.DataGridViewTextBoxColumn156.Frozen = True
        Me.DataGridViewTextBoxColumn156.HeaderText = "Mis Type"
        Me.DataGridViewTextBoxColumn156.Name = "DataGridViewTextBoxColumn156"
        Me.DataGridViewTextBoxColumn156.ReadOnly = True
        Me.DataGridViewTextBoxColumn156.ToolTipText = "Mission Type"
        Me.DataGridViewTextBoxColumn156.Width = 34
        '
        'TgtType
        '
        DataGridViewCellStyle167.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgtType.DefaultCellStyle = DataGridViewCellStyle167
        Me.TgtType.HeaderText = "Tgt Type"
        Me.TgtType.Name = "TgtType"
        Me.TgtType.ReadOnly = True
        Me.TgtType.ToolTipText = "Target type"
        Me.TgtType.Width = 38
        '
        'Role
        '
        DataGridViewCellStyle168.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Role.DefaultCellStyle = DataGridViewCellStyle168
        Me.Role.HeaderText = "Mis Role"
        Me.Role.Name = "Role"
        Me.Role.ReadOnly = True
        Me.Role.ToolTipText = "Primary skill to look for"
        '
        'MisProfile
        '
        DataGridViewCellStyle169.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MisProfile.DefaultCellStyle = DataGridViewCellStyle169
        Me.MisProfile.HeaderText = "Mis Profile"
        Me.MisProfile.Name = "MisProfile"
        Me.MisProfile.ReadOnly = True
        Me.MisProfile.ToolTipText = "Allowable mission profiles"
        Me.MisProfile.Width = 38
        '
        'TgtProfile
        '
        DataGridViewCellStyle170.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgtProfile.DefaultCellStyle = DataGridViewCellStyle170
        Me.TgtProfile.HeaderText = "Tgt Profile"
        Me.TgtProfile.Name = "TgtProfile"
        Me.TgtProfile.ReadOnly = True
        Me.TgtProfile.ToolTipText = "Type of target profile"
        Me.TgtProfile.Width = 38
        '
        'TgtDesc
        '
        DataGridViewCellStyle171.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgtDesc.DefaultCellStyle = DataGridViewCellStyle171
        Me.TgtDesc.HeaderText = "Tgt Desc"
        Me.TgtDesc.Name = "TgtDesc"
        Me.TgtDesc.ReadOnly = True
        Me.TgtDesc.ToolTipText = "When to use our target action (target area/whole mission/etc)"
        Me.TgtDesc.Width = 38
        '
        'RouteWPType
        '
        DataGridViewCellStyle172.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RouteWPType.DefaultCellStyle = DataGridViewCellStyle172
        Me.RouteWPType.HeaderText = "Route WP Type"
        Me.RouteWPType.Name = "RouteWPType"
        Me.RouteWPType.ReadOnly = True
        Me.RouteWPType.ToolTipText = "Waypoint type along route"
        Me.RouteWPType.Width = 44
        '
        'TgtWPType
        '
        DataGridViewCellStyle173.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgtWPType.DefaultCellStyle = DataGridViewCellStyle173
        Me.TgtWPType.HeaderText = "Tgt WP Type"
        Me.TgtWPType.Name = "TgtWPType"
        Me.TgtWPType.ReadOnly = True
        Me.TgtWPType.ToolTipText = "What to do at target location"
        Me.TgtWPType.Width = 38
        '
        'TgtMinAlt
        '
        DataGridViewCellStyle174.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgtMinAlt.DefaultCellStyle = DataGridViewCellStyle174
        Me.TgtMinAlt.HeaderText = "Tgt Min Alt"
        Me.TgtMinAlt.Name = "TgtMinAlt"
        Me.TgtMinAlt.ReadOnly = True
        Me.TgtMinAlt.ToolTipText = "Minimum alt at target (in hundreds of feet)"
        Me.TgtMinAlt.Width = 38
        '
        'TgtMaxAlt
        '
        DataGridViewCellStyle175.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgtMaxAlt.DefaultCellStyle = DataGridViewCellStyle175
        Me.TgtMaxAlt.HeaderText = "Tgt Max Alt"
        Me.TgtMaxAlt.Name = "TgtMaxAlt"
        Me.TgtMaxAlt.ReadOnly = True
        Me.TgtMaxAlt.ToolTipText = "Maximum alt at target (in hundreds of feet)"
        Me.TgtMaxAlt.Width = 38
        '
        'MisAlt
        '
        DataGridViewCellStyle176.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MisAlt.DefaultCellStyle = DataGridViewCellStyle176
        Me.MisAlt.HeaderText = "Mis Alt High"
        Me.MisAlt.Name = "MisAlt"
        Me.MisAlt.ReadOnly = True
        Me.MisAlt.ToolTipText = "Suggested mission altitude (in hundreds of feet) if on a high profile mission"
        Me.MisAlt.Width = 38
        '
        'MisAltLow
        '
        Me.MisAltLow.HeaderText = "Mis Alt Low"
        Me.MisAltLow.Name = "MisAltLow"
        Me.MisAltLow.ReadOnly = True
        Me.MisAltLow.ToolTipText = "Suggested mission altitude (in hundreds of feet) if on a low profile mission"
        Me.MisAltLow.Width = 38
        '
        'SeparationTime
        '
        DataGridViewCellStyle177.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeparationTime.DefaultCellStyle = DataGridViewCellStyle177
        Me.SeparationTime.HeaderText = "Sep Time"
        Me.SeparationTime.Name = "SeparationTime"
        Me.SeparationTime.ReadOnly = True
        Me.SeparationTime.ToolTipText = "Seperation from main flight, in seconds"
        Me.SeparationTime.Width = 38
        '
        'LoiterTime
        '
        DataGridViewCellStyle178.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoiterTime.DefaultCellStyle = DataGridViewCellStyle178
        Me.LoiterTime.HeaderText = "Loiter Time"
        Me.LoiterTime.Name = "LoiterTime"
        Me.LoiterTime.ReadOnly = True
        Me.LoiterTime.ToolTipText = "Loiter time in minutes"
        Me.LoiterTime.Width = 38
        '
        'MisStrength
        '
        DataGridViewCellStyle179.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MisStrength.DefaultCellStyle = DataGridViewCellStyle179
        Me.MisStrength.HeaderText = "Strenght"
        Me.MisStrength.Name = "MisStrength"
        Me.MisStrength.ReadOnly = True
        Me.MisStrength.ToolTipText = "Aircraft strength typically assigned"
        Me.MisStrength.Width = 38
        '
        'MinPlanTime
        '
        DataGridViewCellStyle180.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinPlanTime.DefaultCellStyle = DataGridViewCellStyle180
        Me.MinPlanTime.HeaderText = "Min Plan Time"
        Me.MinPlanTime.Name = "MinPlanTime"
        Me.MinPlanTime.ReadOnly = True
        Me.MinPlanTime.ToolTipText = "Minimum # of minutes in advance to consider a planned mission"
        Me.MinPlanTime.Width = 38
        '
        'MaxPlanTime
        '
        DataGridViewCellStyle181.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxPlanTime.DefaultCellStyle = DataGridViewCellStyle181
        Me.MaxPlanTime.HeaderText = "Max Plan Time"
        Me.MaxPlanTime.Name = "MaxPlanTime"
        Me.MaxPlanTime.ReadOnly = True
        Me.MaxPlanTime.ToolTipText = "Maximum # of minutes in advance to consider a planned mission"
        Me.MaxPlanTime.Width = 38
        '
        'EscortType
        '
        DataGridViewCellStyle182.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EscortType.DefaultCellStyle = DataGridViewCellStyle182
        Me.EscortType.HeaderText = "Esc Type"
        Me.EscortType.Name = "EscortType"
        Me.EscortType.ReadOnly = True
        Me.EscortType.ToolTipText = "What sort of mission to build for an escort"
        Me.EscortType.Width = 38
        '
        'MinDistSimilar
        '
        DataGridViewCellStyle183.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinDistSimilar.DefaultCellStyle = DataGridViewCellStyle183
        Me.MinDistSimilar.HeaderText = "Min Dist Similar"
        Me.MinDistSimilar.Name = "MinDistSimilar"
        Me.MinDistSimilar.ReadOnly = True
        Me.MinDistSimilar.ToolTipText = "Minimum distance between two similar missions"
        Me.MinDistSimilar.Width = 44
        '
        'MinTimeSimilar
        '
        DataGridViewCellStyle184.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinTimeSimilar.DefaultCellStyle = DataGridViewCellStyle184
        Me.MinTimeSimilar.HeaderText = "Min Time Similar"
        Me.MinTimeSimilar.Name = "MinTimeSimilar"
        Me.MinTimeSimilar.ReadOnly = True
        Me.MinTimeSimilar.ToolTipText = "Minimum time between missions of similar types"
        Me.MinTimeSimilar.Width = 44
        '
        'SpecialCapapilities
        '
        DataGridViewCellStyle185.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpecialCapapilities.DefaultCellStyle = DataGridViewCellStyle185
        Me.SpecialCapapilities.HeaderText = "Special Cap"
        Me.SpecialCapapilities.Name = "SpecialCapapilities"
        Me.SpecialCapapilities.ReadOnly = True
        Me.SpecialCapapilities.ToolTipText = "Special capibilities required (stealth, navy, etc)"
        Me.SpecialCapapilities.Width = 38
        '
        'Flags
        '
        DataGridViewCellStyle186.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Flags.DefaultCellStyle = DataGridViewCellStyle186
        Me.Flags.HeaderText = "Flags"
        Me.Flags.Name = "Flags"
        Me.Flags.ReadOnly = True
        Me.Flags.Width = 80
        '
        'ReqAWACS
        '
        DataGridViewCellStyle187.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle187.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReqAWACS.DefaultCellStyle = DataGridViewCellStyle187
        Me.ReqAWACS.HeaderText = "0      Req AWACS"
        Me.ReqAWACS.Name = "ReqAWACS"
        Me.ReqAWACS.ReadOnly = True
        Me.ReqAWACS.Width = 50
        '
        'ReqJSTAR
        '
        DataGridViewCellStyle188.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle188.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReqJSTAR.DefaultCellStyle = DataGridViewCellStyle188
        Me.ReqJSTAR.HeaderText = "1      Req JSTAR"
        Me.ReqJSTAR.Name = "ReqJSTAR"
        Me.ReqJSTAR.ReadOnly = True
        Me.ReqJSTAR.Width = 44
        '
        'ReqECM
        '
        DataGridViewCellStyle189.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle189.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReqECM.DefaultCellStyle = DataGridViewCellStyle189
        Me.ReqECM.HeaderText = "2     Req ECM"
        Me.ReqECM.Name = "ReqECM"
        Me.ReqECM.ReadOnly = True
        Me.ReqECM.Width = 38
        '
        'ReqBDA
        '
        DataGridViewCellStyle190.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle190.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReqBDA.DefaultCellStyle = DataGridViewCellStyle190
        Me.ReqBDA.HeaderText = "3     Req BDA"
        Me.ReqBDA.Name = "ReqBDA"
        Me.ReqBDA.ReadOnly = True
        Me.ReqBDA.Width = 38
        '
        'ReqCaEsc
        '
        DataGridViewCellStyle191.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle191.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReqCaEsc.DefaultCellStyle = DataGridViewCellStyle191
        Me.ReqCaEsc.HeaderText = "4      Req    Ca Esc"
        Me.ReqCaEsc.Name = "ReqCaEsc"
        Me.ReqCaEsc.ReadOnly = True
        Me.ReqCaEsc.Width = 50
        '
        'ReqSead
        '
        DataGridViewCellStyle192.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle192.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReqSead.DefaultCellStyle = DataGridViewCellStyle192
        Me.ReqSead.HeaderText = "5      Req SEAD"
        Me.ReqSead.Name = "ReqSead"
        Me.ReqSead.ReadOnly = True
        Me.ReqSead.Width = 44
        '
        'TriggerEnemyBarcap
        '
        DataGridViewCellStyle193.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle193.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TriggerEnemyBarcap.DefaultCellStyle = DataGridViewCellStyle193
        Me.TriggerEnemyBarcap.HeaderText = "6          Tri Enemy  BARCAP"
        Me.TriggerEnemyBarcap.Name = "TriggerEnemyBarcap"
        Me.TriggerEnemyBarcap.ReadOnly = True
        Me.TriggerEnemyBarcap.Width = 60
        '
        'TriggerEnemySweep
        '
        DataGridViewCellStyle194.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle194.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TriggerEnemySweep.DefaultCellStyle = DataGridViewCellStyle194
        Me.TriggerEnemySweep.HeaderText = "7          Tri Enemy  SWEEP"
        Me.TriggerEnemySweep.Name = "TriggerEnemySweep"
        Me.TriggerEnemySweep.ReadOnly = True
        Me.TriggerEnemySweep.Width = 60
        '
        'TriggerFriendlyOCA
        '
        DataGridViewCellStyle195.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle195.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TriggerFriendlyOCA.DefaultCellStyle = DataGridViewCellStyle195
        Me.TriggerFriendlyOCA.HeaderText = "8          Tri Frndly  OCA"
        Me.TriggerFriendlyOCA.Name = "TriggerFriendlyOCA"
        Me.TriggerFriendlyOCA.ReadOnly = True
        Me.TriggerFriendlyOCA.Width = 60
        '
        'AddTanker
        '
        DataGridViewCellStyle196.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle196.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddTanker.DefaultCellStyle = DataGridViewCellStyle196
        Me.AddTanker.HeaderText = "9      Add Tanker"
        Me.AddTanker.Name = "AddTanker"
        Me.AddTanker.ReadOnly = True
        Me.AddTanker.Width = 44
        '
        'NeedTanker
        '
        DataGridViewCellStyle197.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle197.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NeedTanker.DefaultCellStyle = DataGridViewCellStyle197
        Me.NeedTanker.HeaderText = "10     Need Tanker"
        Me.NeedTanker.Name = "NeedTanker"
        Me.NeedTanker.ReadOnly = True
        Me.NeedTanker.Width = 44
        '
        'ReqFac
        '
        DataGridViewCellStyle198.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle198.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReqFac.DefaultCellStyle = DataGridViewCellStyle198
        Me.ReqFac.HeaderText = "11     Req FAC"
        Me.ReqFac.Name = "ReqFac"
        Me.ReqFac.ReadOnly = True
        Me.ReqFac.Width = 38
        '
        'AddEnemyIntercept
        '
        DataGridViewCellStyle199.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle199.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddEnemyIntercept.DefaultCellStyle = DataGridViewCellStyle199
        Me.AddEnemyIntercept.HeaderText = "12           Add Enemy  Intcpt"
        Me.AddEnemyIntercept.Name = "AddEnemyIntercept"
        Me.AddEnemyIntercept.ReadOnly = True
        Me.AddEnemyIntercept.Width = 70
        '
        'NoThreat
        '
        DataGridViewCellStyle200.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle200.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoThreat.DefaultCellStyle = DataGridViewCellStyle200
        Me.NoThreat.HeaderText = "13     No Threat"
        Me.NoThreat.Name = "NoThreat"
        Me.NoThreat.ReadOnly = True
        Me.NoThreat.Width = 44
        '
        'AvoidThreat
        '
        DataGridViewCellStyle201.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle201.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AvoidThreat.DefaultCellStyle = DataGridViewCellStyle201
        Me.AvoidThreat.HeaderText = "14     Avoid Threat"
        Me.AvoidThreat.Name = "AvoidThreat"
        Me.AvoidThreat.ReadOnly = True
        Me.AvoidThreat.Width = 44
        '
        'HighThreat
        '
        DataGridViewCellStyle202.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle202.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HighThreat.DefaultCellStyle = DataGridViewCellStyle202
        Me.HighThreat.HeaderText = "15     High Threat"
        Me.HighThreat.Name = "HighThreat"
        Me.HighThreat.ReadOnly = True
        Me.HighThreat.Width = 44
        '
        'Immediate
        '
        DataGridViewCellStyle203.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle203.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Immediate.DefaultCellStyle = DataGridViewCellStyle203
        Me.Immediate.HeaderText = "16     Immediate"
        Me.Immediate.Name = "Immediate"
        Me.Immediate.ReadOnly = True
        Me.Immediate.Width = 60
        '
        'MatchSpeed
        '
        DataGridViewCellStyle204.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle204.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MatchSpeed.DefaultCellStyle = DataGridViewCellStyle204
        Me.MatchSpeed.HeaderText = "17     Match Speed"
        Me.MatchSpeed.Name = "MatchSpeed"
        Me.MatchSpeed.ReadOnly = True
        Me.MatchSpeed.Width = 50
        '
        'TargetOnly
        '
        DataGridViewCellStyle205.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle205.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TargetOnly.DefaultCellStyle = DataGridViewCellStyle205
        Me.TargetOnly.HeaderText = "18     Target Only"
        Me.TargetOnly.Name = "TargetOnly"
        Me.TargetOnly.ReadOnly = True
        Me.TargetOnly.Width = 50
        '
        'NoBreakPt
        '
        DataGridViewCellStyle206.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle206.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoBreakPt.DefaultCellStyle = DataGridViewCellStyle206
        Me.NoBreakPt.HeaderText = "19     No BreakPt"
        Me.NoBreakPt.Name = "NoBreakPt"
        Me.NoBreakPt.ReadOnly = True
        Me.NoBreakPt.Width = 50
        '
        'DontCoord
        '
        DataGridViewCellStyle207.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle207.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DontCoord.DefaultCellStyle = DataGridViewCellStyle207
        Me.DontCoord.HeaderText = "20     Don't Coord"
        Me.DontCoord.Name = "DontCoord"
        Me.DontCoord.ReadOnly = True
        Me.DontCoord.Width = 44
        '
        'DontUseHelis
        '
        DataGridViewCellStyle208.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle208.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DontUseHelis.DefaultCellStyle = DataGridViewCellStyle208
        Me.DontUseHelis.HeaderText = "21     Don't Use Helis"
        Me.DontUseHelis.Name = "DontUseHelis"
        Me.DontUseHelis.ReadOnly = True
        Me.DontUseHelis.Width = 60
        '
        'DontUseAc
        '
        DataGridViewCellStyle209.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle209.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DontUseAc.DefaultCellStyle = DataGridViewCellStyle209
        Me.DontUseAc.HeaderText = "22     Don't Use AC"
        Me.DontUseAc.Name = "DontUseAc"
        Me.DontUseAc.ReadOnly = True
        Me.DontUseAc.Width = 50
        '
        'NPCOnly
        '
        DataGridViewCellStyle210.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle210.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NPCOnly.DefaultCellStyle = DataGridViewCellStyle210
        Me.NPCOnly.HeaderText = "23     NPC Only"
        Me.NPCOnly.Name = "NPCOnly"
        Me.NPCOnly.ReadOnly = True
        Me.NPCOnly.Width = 38
        '
        'FudgeRange
        '
        DataGridViewCellStyle211.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle211.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FudgeRange.DefaultCellStyle = DataGridViewCellStyle211
        Me.FudgeRange.HeaderText = "24     Fudge Range"
        Me.FudgeRange.Name = "FudgeRange"
        Me.FudgeRange.ReadOnly = True
        Me.FudgeRange.Width = 44
        '
        'ExpectDivert
        '
        DataGridViewCellStyle212.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle212.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpectDivert.DefaultCellStyle = DataGridViewCellStyle212
        Me.ExpectDivert.HeaderText = "25     Expect Divert"
        Me.ExpectDivert.Name = "ExpectDivert"
        Me.ExpectDivert.ReadOnly = True
        Me.ExpectDivert.Width = 50
        '
        'AssignedTar
        '
        DataGridViewCellStyle213.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle213.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AssignedTar.DefaultCellStyle = DataGridViewCellStyle213
        Me.AssignedTar.HeaderText = "26     Ass Tar"
        Me.AssignedTar.Name = "AssignedTar"
        Me.AssignedTar.ReadOnly = True
        Me.AssignedTar.Width = 38
        '
        'NoDistBonus
        '
        DataGridViewCellStyle214.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle214.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoDistBonus.DefaultCellStyle = DataGridViewCellStyle214
        Me.NoDistBonus.HeaderText = "27     No Dist Bonus"
        Me.NoDistBonus.Name = "NoDistBonus"
        Me.NoDistBonus.ReadOnly = True
        Me.NoDistBonus.Width = 50
        '
        'NoTargetAbort
        '
        DataGridViewCellStyle215.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle215.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoTargetAbort.DefaultCellStyle = DataGridViewCellStyle215
        Me.NoTargetAbort.HeaderText = "28     No Target Abort"
        Me.NoTargetAbort.Name = "NoTargetAbort"
        Me.NoTargetAbort.ReadOnly = True
        Me.NoTargetAbort.Width = 60
        '
        'FlyAlways
        '
        DataGridViewCellStyle216.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle216.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlyAlways.DefaultCellStyle = DataGridViewCellStyle216
        Me.FlyAlways.HeaderText = "29     Fly Always"
        Me.FlyAlways.Name = "FlyAlways"
        Me.FlyAlways.ReadOnly = True
        Me.FlyAlways.Width = 50
        '
        'HelpRequest
        '
        DataGridViewCellStyle217.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle217.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpRequest.DefaultCellStyle = DataGridViewCellStyle217
        Me.HelpRequest.HeaderText = "30     Help Request"
        Me.HelpRequest.Name = "HelpRequest"
        Me.HelpRequest.ReadOnly = True
        Me.HelpRequest.Width = 50
        '
        'cmsUnits
        '
        Me.cmsUnits.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsUnits.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5})
        Me.cmsUnits.Name = "cmsUnits"
        Me.cmsUnits.Size = New System.Drawing.Size(139, 70)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItem3.Text = "Open"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItem4.Text = "Delete"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItem5.Text = "Clone Flight"
        '
        'lblFileVer
        '
        Me.lblFileVer.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblFileVer.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblFileVer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblFileVer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileVer.Name = "lblFileVer"
        Me.lblFileVer.Size = New System.Drawing.Size(68, 27)
        Me.lblFileVer.Text = "File Version:"
        '
        'lblCurrentTimeMain
        '
        Me.lblCurrentTimeMain.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblCurrentTimeMain.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblCurrentTimeMain.Name = "lblCurrentTimeMain"
        Me.lblCurrentTimeMain.Size = New System.Drawing.Size(83, 27)
        Me.lblCurrentTimeMain.Text = "Current Time:"
        '
        'lblCurTheater
        '
        Me.lblCurTheater.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblCurTheater.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblCurTheater.Name = "lblCurTheater"
        Me.lblCurTheater.Size = New System.Drawing.Size(82, 27)
        Me.lblCurTheater.Text = "lblCurTheater"
        '
        'lblCampIdCheck
        '
        Me.lblCampIdCheck.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblCampIdCheck.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblCampIdCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCampIdCheck.Name = "lblCampIdCheck"
        Me.lblCampIdCheck.Size = New System.Drawing.Size(88, 27)
        Me.lblCampIdCheck.Text = "lblCampIdCheck"
        '
        'lblIdCheck
        '
        Me.lblIdCheck.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblIdCheck.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblIdCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdCheck.Name = "lblIdCheck"
        Me.lblIdCheck.Size = New System.Drawing.Size(61, 27)
        Me.lblIdCheck.Text = "lblIdCheck"
        '
        'statusBar
        '
        Me.statusBar.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.statusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblFileVer, Me.lblCurrentTimeMain, Me.lblCurTheater, Me.lblNewTerrain, Me.tlsProgress, Me.lblIdCheck, Me.lblCampIdCheck})
        Me.statusBar.Location = New System.Drawing.Point(0, 929)
        Me.statusBar.Name = "statusBar"
        Me.statusBar.Size = New System.Drawing.Size(1525, 32)
        Me.statusBar.TabIndex = 44
        '
        'lblNewTerrain
        '
        Me.lblNewTerrain.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblNewTerrain.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblNewTerrain.Name = "lblNewTerrain"
        Me.lblNewTerrain.Size = New System.Drawing.Size(83, 27)
        Me.lblNewTerrain.Text = "lblNewTerrain"
        '
        'tlsProgress
        '
        Me.tlsProgress.Name = "tlsProgress"
        Me.tlsProgress.Size = New System.Drawing.Size(500, 26)
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.ExtraToolStripMenuItem, Me.mnuAbout})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1525, 24)
        Me.MenuStrip1.TabIndex = 45
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.AutoSize = False
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpenMission, Me.ToolStripSeparator2, Me.mnuFalconLoc, Me.ToolStripSeparator4, Me.mnuSave, Me.mnuSaveAs, Me.ToolStripSeparator3, Me.mnuRecent0, Me.mnuRecent1, Me.mnuRecent2, Me.mnuRecent3, Me.mnuRecent4, Me.mnuRecent5, Me.mnuRecent6, Me.ToolStripSeparator7, Me.mnuRecent7, Me.mnuRecent8, Me.mnuRecent9, Me.mnuRecent10, Me.mnuRecent11, Me.mnuRecent12, Me.mnuRecent13, Me.mnuRecent14, Me.mnuRecent15, Me.mnuRecent16, Me.ToolStripSeparator5, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(35, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuOpenMission
        '
        Me.mnuOpenMission.Name = "mnuOpenMission"
        Me.mnuOpenMission.Size = New System.Drawing.Size(185, 22)
        Me.mnuOpenMission.Text = "&Open Mission"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(182, 6)
        '
        'mnuFalconLoc
        '
        Me.mnuFalconLoc.Name = "mnuFalconLoc"
        Me.mnuFalconLoc.Size = New System.Drawing.Size(185, 22)
        Me.mnuFalconLoc.Text = "Falcon BMS Location"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(182, 6)
        '
        'mnuSave
        '
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Size = New System.Drawing.Size(185, 22)
        Me.mnuSave.Text = "&Save"
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.Name = "mnuSaveAs"
        Me.mnuSaveAs.Size = New System.Drawing.Size(185, 22)
        Me.mnuSaveAs.Text = "Save as"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(182, 6)
        '
        'mnuRecent0
        '
        Me.mnuRecent0.Name = "mnuRecent0"
        Me.mnuRecent0.Size = New System.Drawing.Size(185, 22)
        Me.mnuRecent0.Text = "1"
        '
        'mnuRecent1
        '
        Me.mnuRecent1.Name = "mnuRecent1"
        Me.mnuRecent1.Size = New System.Drawing.Size(185, 22)
        Me.mnuRecent1.Text = "2"
        '
        'mnuRecent2
        '
        Me.mnuRecent2.Name = "mnuRecent2"
        Me.mnuRecent2.Size = New System.Drawing.Size(185, 22)
        Me.mnuRecent2.Text = "3"
        '
        'mnuRecent3
        '
        Me.mnuRecent3.Name = "mnuRecent3"
        Me.mnuRecent3.Size = New System.Drawing.Size(185, 22)
        Me.mnuRecent3.Text = "4"
        '
        'mnuRecent4
        '
        Me.mnuRecent4.Name = "mnuRecent4"
        Me.mnuRecent4.Size = New System.Drawing.Size(185, 22)
        Me.mnuRecent4.Text = "5"
        '
        'mnuRecent5
        '
        Me.mnuRecent5.Name = "mnuRecent5"
        Me.mnuRecent5.Size = New System.Drawing.Size(185, 22)
        Me.mnuRecent5.Text = "6"
        '
        'mnuRecent6
        '
        Me.mnuRecent6.Name = "mnuRecent6"
        Me.mnuRecent6.Size = New System.Drawing.Size(185, 22)
        Me.mnuRecent6.Text = "7"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(182, 6)
        '
        'mnuRecent7
        '
        Me.mnuRecent7.Name = "mnuRecent7"
        Me.mnuRecent7.Size = New System.Drawing.Size(185, 22)
        Me.mnuRecent7.Text = "1"
        '
        'mnuRecent8
        '
        Me.mnuRecent8.Name = "mnuRecent8"
        Me.mnuRecent8.Size = New System.Drawing.Size(185, 22)
        Me.mnuRecent8.Text = "2"
        '
        'mnuRecent9
        '
        Me.mnuRecent9.Name = "mnuRecent9"
        Me.mnuRecent9.Size = New System.Drawing.Size(185, 22)
        Me.mnuRecent9.Text = "3"
        '
        'mnuRecent10
        '
        Me.mnuRecent10.Name = "mnuRecent10"
        Me.mnuRecent10.Size = New System.Drawing.Size(185, 22)
        Me.mnuRecent10.Text = "4"
        '
        'mnuRecent11
        '
        Me.mnuRecent11.Name = "mnuRecent11"
        Me.mnuRecent11.Size = New System.Drawing.Size(185, 22)
        Me.mnuRecent11.Text = "5"
        '
        'mnuRecent12
        '
        Me.mnuRecent12.Name = "mnuRecent12"
        Me.mnuRecent12.Size = New System.Drawing.Size(185, 22)
        Me.mnuRecent12.Text = "6"
        '
        'mnuRecent13
        '
        Me.mnuRecent13.Name = "mnuRecent13"
        Me.mnuRecent13.Size = New System.Drawing.Size(185, 22)
        Me.mnuRecent13.Text = "7"
        '
        'mnuRecent14
        '
        Me.mnuRecent14.Name = "mnuRecent14"
        Me.mnuRecent14.Size = New System.Drawing.Size(185, 22)
        Me.mnuRecent14.Text = "8"
        '
        'mnuRecent15
        '
        Me.mnuRecent15.Name = "mnuRecent15"
        Me.mnuRecent15.Size = New System.Drawing.Size(185, 22)
        Me.mnuRecent15.Text = "9"
        '
        'mnuRecent16
        '
        Me.mnuRecent16.Name = "mnuRecent16"
        Me.mnuRecent16.Size = New System.Drawing.Size(185, 22)
        Me.mnuRecent16.Text = "10"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(182, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(185, 22)
        Me.mnuExit.Text = "E&xit"
        '
        'ExtraToolStripMenuItem
        '
        Me.ExtraToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReloadDatabase})
        Me.ExtraToolStripMenuItem.Name = "ExtraToolStripMenuItem"
        Me.ExtraToolStripMenuItem.Size = New System.Drawing.Size(45, 20)
        Me.ExtraToolStripMenuItem.Text = "&Extra"
        '
        'mnuReloadDatabase
        '
        Me.mnuReloadDatabase.Name = "mnuReloadDatabase"
        Me.mnuReloadDatabase.Size = New System.Drawing.Size(166, 22)
        Me.mnuReloadDatabase.Text = "Re-load &Database"
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(52, 20)
        Me.mnuAbout.Text = "&About"
        '
        'lblFile
        '
        Me.lblFile.AutoSize = True
        Me.lblFile.Location = New System.Drawing.Point(53, 30)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(54, 13)
        Me.lblFile.TabIndex = 46
        Me.lblFile.Text = "File Name"
        '
        'lblFalconLocation
        '
        Me.lblFalconLocation.AutoSize = True
        Me.lblFalconLocation.Location = New System.Drawing.Point(23, 51)
        Me.lblFalconLocation.Name = "lblFalconLocation"
        Me.lblFalconLocation.Size = New System.Drawing.Size(83, 13)
        Me.lblFalconLocation.TabIndex = 47
        Me.lblFalconLocation.Text = "Falcon Location"
        '
        'bgwLoadMap
        '
        Me.bgwLoadMap.WorkerReportsProgress = True
        '
        'trayicon
        '
        Me.trayicon.Icon = CType(resources.GetObject("trayicon.Icon"), System.Drawing.Icon)
        Me.trayicon.Text = "MC"
        Me.trayicon.Visible = True
        '
        'cmsStations
        '
        Me.cmsStations.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsStations.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7})
        Me.cmsStations.Name = "cmsUnits"
        Me.cmsStations.Size = New System.Drawing.Size(108, 70)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(107, 22)
        Me.ToolStripMenuItem2.Text = "&Open"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(107, 22)
        Me.ToolStripMenuItem6.Text = "&Add"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(107, 22)
        Me.ToolStripMenuItem7.Text = "&Delete"
        '
        'cmsTePlanes
        '
        Me.cmsTePlanes.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsTePlanes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.ToolStripMenuItem10})
        Me.cmsTePlanes.Name = "cmsUnits"
        Me.cmsTePlanes.Size = New System.Drawing.Size(108, 70)
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(107, 22)
        Me.ToolStripMenuItem8.Text = "&Open"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(107, 22)
        Me.ToolStripMenuItem9.Text = "&Add"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(107, 22)
        Me.ToolStripMenuItem10.Text = "&Delete"
        '
        'chbSave73
        '
        Me.chbSave73.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbSave73.AutoSize = True
        Me.chbSave73.Location = New System.Drawing.Point(1331, 29)
        Me.chbSave73.Name = "chbSave73"
        Me.chbSave73.Size = New System.Drawing.Size(66, 17)
        Me.chbSave73.TabIndex = 48
        Me.chbSave73.Text = "Save 73"
        Me.chbSave73.UseVisualStyleBackColor = True
        '
        'chbSave100
        '
        Me.chbSave100.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbSave100.AutoSize = True
        Me.chbSave100.Location = New System.Drawing.Point(1331, 49)
        Me.chbSave100.Name = "chbSave100"
        Me.chbSave100.Size = New System.Drawing.Size(72, 17)
        Me.chbSave100.TabIndex = 49
        Me.chbSave100.Text = "Save 100"
        Me.chbSave100.UseVisualStyleBackColor = True
        '
        'chbSave103
        '
        Me.chbSave103.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbSave103.AutoSize = True
        Me.chbSave103.Location = New System.Drawing.Point(1331, 69)
        Me.chbSave103.Name = "chbSave103"
        Me.chbSave103.Size = New System.Drawing.Size(72, 17)
        Me.chbSave103.TabIndex = 50
        Me.chbSave103.Text = "Save 103"
        Me.chbSave103.UseVisualStyleBackColor = True
        '
        'fclsMain
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1525, 961)
        Me.Controls.Add(Me.chbSave103)
        Me.Controls.Add(Me.chbSave100)
        Me.Controls.Add(Me.chbSave73)
        Me.Controls.Add(Me.lblFalconLocation)
        Me.Controls.Add(Me.lblFile)
        Me.Controls.Add(Me.btnSaveAs)
        Me.Controls.Add(Me.statusBar)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.btnDirInfo)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.lblMissionPathThr)

    End Sub

End Class
End Namespace
