Imports BMSUtils

Namespace MissionCommander
''' <summary>
''' Teams tab: the team lists, the selected team's boxes, add/delete/apply, ranks, relations,
''' priorities and the tasking managers of the teams.
''' </summary>
Partial Public Class fclsMain

#Region "Team tables"
    ''' <summary>
    ''' Tasking managers of the .tea section, one per team in TeamTable order.
    ''' </summary>
    Public airTaskingManagers(-1) As AirTaskingManager
    Public groundTaskingManagers(-1) As GroundTaskingManager
    Public navalTaskingManagers(-1) As NavalTaskingManager

    ''' <summary>Stance value of an allied team (cboStanceT0..7 list the stances in value order).</summary>
    Private Const STANCE_ALLIED As Short = 1

    Private m_SelTeam As Integer
    ''' <summary>
    ''' Index in TeamTable of the team the Teams tab shows (cboCountry).
    ''' </summary>
    Public Property SelTeam() As Integer
        Get
            Return m_SelTeam
        End Get
        Set(ByVal value As Integer)
            m_SelTeam = value
        End Set
    End Property

    ''' <summary>
    ''' Number of teams of the mission; a new team gets this number.
    ''' </summary>
    Public ReadOnly Property TeamNR() As Integer
        Get
            Return TeamTable.Length
        End Get
    End Property

    ''' <summary>The TeamTable the team lists and the Campaign tab show; a new table (another mission, a team added or deleted) fills them again.</summary>
    Private m_ShownTeamTable As Team()

    ''' <summary>True while the Teams tab is being filled, so the boxes' change events write nothing back.</summary>
    Private m_blnFillingTeams As Boolean
#End Region

#Region "Look-ups"
    ''' <summary>
    ''' Colour of team colour number Nr, in the order of the unit icon colours.
    ''' </summary>
    Public Function GetTeamColor(ByVal Nr As Integer) As Color
        Select Case Nr
            Case 0
                Return Color.White
            Case 1
                Return Color.Green
            Case 2
                Return Color.Blue
            Case 3
                Return Color.Brown
            Case 4
                Return Color.Orange
            Case 5
                Return Color.Yellow
            Case 6
                Return Color.Red
            Case Else
                Return Color.Gray
        End Select
    End Function

    ''' <summary>
    ''' Index in TeamTable of the team with this name, -1 when none has it.
    ''' </summary>
    Public Function GetTeamNrByName(ByVal strName As String) As Integer
        If strName Is Nothing Then Return -1
        For i As Integer = 0 To TeamTable.Length - 1
            If L.FixName(TeamTable(i).name) = L.FixName(strName) Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Equipment number of an equipment name of EquipmentCountryList; "" when it is not listed.
    ''' </summary>
    Public Function GetTeamEquipmentNr(ByVal strName As String) As String
        Dim i As Integer = Array.IndexOf(EquipmentCountryList, strName)
        If i = -1 Then Return ""
        Return CStr(i)
    End Function

    ''' <summary>
    ''' True when the two countries (owners) are on one side: the same country, countries of the
    ''' same team, or a country whose stance towards the other is Allied.
    ''' </summary>
    Public Function IsAllied(ByVal Country1 As Integer, ByVal Country2 As Integer) As Boolean
        If Country1 = Country2 Then Return True
        If Country1 < 0 Or Country1 >= TeamTable.Length Or Country2 < 0 Or Country2 >= TeamTable.Length Then Return False
        If GetTeamNr(Country1) = GetTeamNr(Country2) Then Return True
        Return Country2 < TeamTable(Country1).stance.Length AndAlso TeamTable(Country1).stance(Country2) = STANCE_ALLIED
    End Function
#End Region

#Region "Fill"
    ''' <summary>
    ''' Fills the Teams tab with team SelTeam. For a TeamTable not shown yet (a newly read mission,
    ''' a team added or deleted) the team lists and the Campaign tab are filled first.
    ''' </summary>
    Public Sub FillTeams()
        If TeamTable IsNot m_ShownTeamTable Then
            m_ShownTeamTable = TeamTable
            FillTeamNames()
            FillCamp()
        End If
        If SelTeam < 0 Or SelTeam >= TeamTable.Length Then Exit Sub

        m_blnFillingTeams = True
        Dim t As Team = TeamTable(SelTeam)
        'Info
        txtId.Text = t.id.num_ & "/" & t.id.creator_
        txtEntity.Text = t.entityType
        txtTeamNr.Text = t.who
        txtCountry.Text = L.FixName(t.name)
        numFlag.Value = Math.Min(t.teamFlag, numFlag.Maximum)
        SetFlagPic()
        numTeamColor.Value = Math.Min(t.teamColor, numTeamColor.Maximum)
        txtTeamColorNr.Text = t.teamColor
        txtTeamColorNr.BackColor = GetTeamColor(t.teamColor)
        txtTeamEquipment.Text = t.equipment
        If t.equipment < cboTeamEquipment.Items.Count Then cboTeamEquipment.SelectedIndex = t.equipment
        txtTeamMotto.Text = L.FixName(t.teamMotto)
        txtPlayerRating.Text = t.playerRating
        numFirstColonel.Value = Math.Min(t.firstColonel, numFirstColonel.Maximum)
        numFirstCommander.Value = Math.Min(t.firstCommander, numFirstCommander.Maximum)
        numFirstWingman.Value = Math.Min(t.firstWingman, numFirstWingman.Maximum)
        numLastWingman.Value = Math.Min(t.lastWingman, numLastWingman.Maximum)
        ShowRankNames()
        'Other
        txtTeamReinforcement.Text = t.reinforcement
        txtTeamFuel.Text = t.currentStats.fuelLevel
        txtTeamSupply.Text = t.currentStats.supplyLevel
        txtTeamExpAir.Text = t.airExperience
        txtTeamExpAirDefence.Text = t.airDefenseExperience
        txtTeamExpGround.Text = t.groundExperience
        txtTeamExpNaval.Text = t.navalExperience
        txtTeamMaxVehAir.Text = t.max_vehicle(0)
        txtTeamMaxVehGround.Text = t.max_vehicle(1)
        txtTeamMaxVehAirDef.Text = t.max_vehicle(2)
        txtTeamMaxVehNaval.Text = t.max_vehicle(3)
        'Relations
        If t.cteam < cboTeam_cTeam.Items.Count Then cboTeam_cTeam.SelectedIndex = t.cteam
        Dim chbMember As CheckBox() = {chbTeam0, chbTeam1, chbTeam2, chbTeam3, chbTeam4, chbTeam5, chbTeam6, chbTeam7}
        Dim cboStance As ComboBox() = {cboStanceT0, cboStanceT1, cboStanceT2, cboStanceT3, cboStanceT4, cboStanceT5, cboStanceT6, cboStanceT7}
        For i As Integer = 0 To 7
            chbMember(i).Visible = i < TeamTable.Length
            cboStance(i).Visible = i < TeamTable.Length
            If i < TeamTable.Length Then chbMember(i).Text = L.FixName(TeamTable(i).name)
            If t.stance(i) >= 0 And t.stance(i) < cboStance(i).Items.Count Then cboStance(i).SelectedIndex = t.stance(i)
        Next
        FillMembers()
        chbTEAM_ACTIVE.Checked = (t.flags And 1) <> 0
        chbTEAM_HASSATS.Checked = (t.flags And 2) <> 0
        chbTEAM_UPDATED.Checked = (t.flags And 4) <> 0
        chbTEAM_PLAYERPRIO.Checked = (t.flags And 8) <> 0
        chbTEAM_MEMBER_HASSATS.Checked = (t.flags And 16) <> 0
        txtTeamSettingFlags.Text = t.flags
        'Stats
        FillStats(t.currentStats, txtCurrStatAirDefence, txtCurrStatAircraft, txtCurrStatGround, txtCurrStatShips, txtCurrStatSupply, txtCurrStatFuel, txtCurrStatAirbases, txtCurrStatSupplyLevel, txtCurrStatFuelLevel)
        FillStats(t.startStats, txtStartStatAirDefence, txtStartStatAircraft, txtStartStatGround, txtStartStatShips, txtStartStatSupply, txtStartStatFuel, txtStartStatAirbases, txtStartStatSupplyLevel, txtStartStatFuelLevel)
        'BonusPriority
        dgvBonus.Rows.Clear()
        For i As Integer = 0 To t.bonusObjs.Length - 1
            dgvBonus.Rows.Add(i, GetObjName(t.bonusObjs(i)) & " (" & t.bonusObjs(i).num_ & ")", L.GetTimeDay(t.bonusTime(i)))
        Next
        FillPriority(dgvObjPriority, t.objtype_priority)
        FillPriority(dgvUnitPriority, t.unittype_priority)
        FillPriority(dgvMisPriority, t.mission_priority)
        'Action
        cboTeamGroundActionType.SelectedIndex = If(t.groundAction.actionType >= 1 And t.groundAction.actionType <= cboTeamGroundActionType.Items.Count, t.groundAction.actionType - 1, -1)
        txtTeamGroundActionType.Text = t.groundAction.actionType
        txtTeamGroundActionObjective.Text = t.groundAction.actionObjective.num_
        numTeamGrnTempo.Value = t.groundAction.actionTempo
        txtTeamGroundActionPoints.Text = t.groundAction.actionPoints
        ShowTime(t.groundAction.actionTime, lblGndStartTimeDay, lblGndStartTimeHour, lblGndStartTimeMin, lblGndStartTimeSec)
        ShowTime(t.groundAction.actionTimeout, lblGndEndTimeDay, lblGndEndTimeHour, lblGndEndTimeMin, lblGndEndTimeSec)
        txtTeamGroundActionStart.Text = t.groundAction.actionTime
        txtTeamGroundActionEnd.Text = t.groundAction.actionTimeout
        FillAirAction(t.defensiveAirAction, cboTeamDefAirActionType, txtTeamDefAirActionType, txtTeamDefAirActionStart, txtTeamDefAirActionEnd, txtTeamDefAirActionObjective, txtTeamDefAirActionLast)
        ShowTime(t.defensiveAirAction.actionStartTime, lblDefStartTimeDay, lblDefStartTimeHour, lblDefStartTimeMin, lblDefStartTimeSec)
        ShowTime(t.defensiveAirAction.actionStopTime, lblDefEndTimeDay, lblDefEndTimeHour, lblDefEndTimeMin, lblDefEndTimeSec)
        FillAirAction(t.offensiveAirAction, cboTeamOffAirActionType, txtTeamOffAirActionType, txtTeamOffAirActionStart, txtTeamOffAirActionEnd, txtTeamOffAirActionObjective, txtTeamOffAirActionLast)
        ShowTime(t.offensiveAirAction.actionStartTime, lblOffStartTimeDay, lblOffStartTimeHour, lblOffStartTimeMin, lblOffStartTimeSec)
        ShowTime(t.offensiveAirAction.actionStopTime, lblOffEndTimeDay, lblOffEndTimeHour, lblOffEndTimeMin, lblOffEndTimeSec)
        'Tasking managers
        FillManager(If(SelTeam < groundTaskingManagers.Length, groundTaskingManagers(SelTeam), Nothing), txtGtmID, txtGtmEntity, txtGtmMFlag, txtGtmAFlag, txtGtmOwner, txtGtmOwnerId)
        FillManager(If(SelTeam < navalTaskingManagers.Length, navalTaskingManagers(SelTeam), Nothing), txtNtmID, txtNtmEntity, txtNtmMFlag, txtNtmAFlag, txtNtmOwner, txtNtmOwnerId)
        FillAtmTask()
        FillAtmSchedule()
        m_blnFillingTeams = False
    End Sub

    ''' <summary>
    ''' Puts the team names into every list that offers the teams by their TeamTable index, then
    ''' selects SelTeam in cboCountry (which fills the Teams tab).
    ''' </summary>
    Private Sub FillTeamNames()
        Dim lists As ComboBox() = {cboCountry, cboTeam_cTeam, cboPaintTeam, cboTeam, cboSetOwner}
        ' Emptying cboTeam_cTeam would store "no team" as the selected team's cteam.
        RemoveHandler cboTeam_cTeam.SelectedIndexChanged, AddressOf cboTeam_cTeam_Click
        For Each cbo As ComboBox In lists
            cbo.Items.Clear()
            For i As Integer = 0 To TeamTable.Length - 1
                cbo.Items.Add(L.FixName(TeamTable(i).name))
            Next
        Next
        AddHandler cboTeam_cTeam.SelectedIndexChanged, AddressOf cboTeam_cTeam_Click
        cboTeamEquipment.Items.Clear()
        cboTeamEquipment.Items.AddRange(EquipmentCountryList)
        If SelTeam < 0 Or SelTeam >= TeamTable.Length Then SelTeam = 0
        If TeamTable.Length > 0 Then
            cboCountry.SelectedIndex = SelTeam
            If cboTeam.Items.Count > 0 Then cboTeam.SelectedIndex = 0
        End If
    End Sub

    Private Sub FillStats(ByVal s As TeamStatus, ByVal AirDef As TextBox, ByVal Aircraft As TextBox, ByVal Ground As TextBox, ByVal Ships As TextBox,
                          ByVal Supply As TextBox, ByVal Fuel As TextBox, ByVal Airbases As TextBox, ByVal SupplyLevel As TextBox, ByVal FuelLevel As TextBox)
        AirDef.Text = s.airDefenseVehs
        Aircraft.Text = s.aircraft
        Ground.Text = s.groundVehs
        Ships.Text = s.ships
        Supply.Text = s.supply
        Fuel.Text = s.fuel
        Airbases.Text = s.airbases
        SupplyLevel.Text = s.supplyLevel
        FuelLevel.Text = s.fuelLevel
    End Sub

    ''' <summary>
    ''' One row per priority: its index and its value (edited in place, see dgvPriority_CellValueChanged).
    ''' </summary>
    Private Sub FillPriority(ByVal dgv As DataGridView, ByVal Priority As Byte())
        dgv.Rows.Clear()
        For i As Integer = 0 To Priority.Length - 1
            dgv.Rows.Add(i, Priority(i))
        Next
    End Sub

    Private Sub FillAirAction(ByVal a As TeamAirAction, ByVal cbo As ComboBox, ByVal txtType As TextBox, ByVal txtStart As TextBox, ByVal txtEnd As TextBox,
                              ByVal txtObj As TextBox, ByVal txtLast As TextBox)
        cbo.SelectedIndex = If(a.actionType < cbo.Items.Count, a.actionType, -1)
        txtType.Text = a.actionType
        txtStart.Text = a.actionStartTime
        txtEnd.Text = a.actionStopTime
        txtObj.Text = a.actionObjective.num_
        txtLast.Text = a.lastActionObjective.num_
    End Sub

    Private Sub FillManager(ByVal m As TaskingManager, ByVal txtID As TextBox, ByVal txtEntity As TextBox, ByVal txtMFlag As TextBox, ByVal txtAFlag As TextBox,
                            ByVal txtOwner As TextBox, ByVal txtOwnerId As TextBox)
        If m Is Nothing Then m = New TaskingManager()
        txtID.Text = m.id.num_ & "/" & m.id.creator_
        txtEntity.Text = m.entityType
        txtMFlag.Text = m.managerFlags
        txtAFlag.Text = m.flags
        txtOwner.Text = m.owner
        txtOwnerId.Text = If(m.owner < TeamTable.Length, TeamTable(m.owner).id.num_ & "/" & TeamTable(m.owner).id.creator_, "")
    End Sub

    ''' <summary>
    ''' Shows a campaign time in a day/hour/min/sec label group.
    ''' </summary>
    Private Sub ShowTime(ByVal lngTime As Long, ByVal lblDay As Label, ByVal lblHour As Label, ByVal lblMin As Label, ByVal lblSec As Label)
        lblDay.Text = L.GetDay(lngTime)
        lblHour.Text = L.GetHour(lngTime)
        lblMin.Text = L.GetMin(lngTime)
        lblSec.Text = L.GetSec(lngTime)
    End Sub

    ''' <summary>
    ''' Shows which countries team SelTeam holds as members (chbTeam0..7), and the member names.
    ''' </summary>
    Public Sub FillMembers()
        Dim chbMember As CheckBox() = {chbTeam0, chbTeam1, chbTeam2, chbTeam3, chbTeam4, chbTeam5, chbTeam6, chbTeam7}
        Dim s As String = ""
        For i As Integer = 0 To 7
            chbMember(i).Checked = TeamTable(SelTeam).member(i) <> 0
            If chbMember(i).Checked And i < TeamTable.Length Then s &= L.FixName(TeamTable(i).name) & vbCrLf
        Next
        txtTeamInfo.Text = s
    End Sub

    ''' <summary>
    ''' Makes country SelTeam a member of its cteam only: cleared in every other team's member list.
    ''' </summary>
    Public Sub SetCorrectMember()
        If m_blnFillingTeams Then Exit Sub
        For i As Integer = 0 To TeamTable.Length - 1
            TeamTable(i).member(SelTeam) = If(i = TeamTable(SelTeam).cteam, CByte(1), CByte(0))
        Next
    End Sub

    ''' <summary>
    ''' Names of the pilots at the team's four rank boundaries.
    ''' </summary>
    Private Sub ShowRankNames()
        txtColonel.Text = PilotName(numFirstColonel.Value)
        txtCmdr.Text = PilotName(numFirstCommander.Value)
        txtWingman.Text = PilotName(numFirstWingman.Value)
        txtLastWingman.Text = PilotName(numLastWingman.Value)
    End Sub

    Private Function PilotName(ByVal Nr As Integer) As String
        If Nr < 0 Or Nr >= PilotsTable.Length Then Return ""
        Return L.FixName(PilotsTable(Nr).Name)
    End Function
#End Region

#Region "Edit"
    Public Sub SetTeamColor()
        If m_blnFillingTeams Or SelTeam >= TeamBasicInfoTable.Length Then Exit Sub
        TeamBasicInfoTable(SelTeam).teamColor = numTeamColor.Value
        txtTeamColorNr.Text = numTeamColor.Value
        txtTeamColorNr.BackColor = GetTeamColor(numTeamColor.Value)
    End Sub

    ''' <summary>
    ''' Team flags from the TEAM_* boxes: ACTIVE 1, HASSATS 2, UPDATED 4, PLAYERPRIO 8, MEMBER_HASSATS 16.
    ''' </summary>
    Public Sub SetTeamFlag()
        Dim f As Short = TeamTable(SelTeam).flags And Not CShort(31)
        If chbTEAM_ACTIVE.Checked Then f = f Or 1S
        If chbTEAM_HASSATS.Checked Then f = f Or 2S
        If chbTEAM_UPDATED.Checked Then f = f Or 4S
        If chbTEAM_PLAYERPRIO.Checked Then f = f Or 8S
        If chbTEAM_MEMBER_HASSATS.Checked Then f = f Or 16S
        TeamTable(SelTeam).flags = f
        txtTeamSettingFlags.Text = f
    End Sub

    ''' <summary>
    ''' Pilot ids of the team's ranks. With "Shift Lower Ranks" checked, a new first colonel moves
    ''' the lower rank boundaries by the same amount.
    ''' </summary>
    Public Sub SetFirstColonel()
        If m_blnFillingTeams Then Exit Sub
        Dim d As Integer = numFirstColonel.Value - TeamTable(SelTeam).firstColonel
        TeamTable(SelTeam).firstColonel = numFirstColonel.Value
        If chbShiftLowerRanks.Checked And d <> 0 Then
            TeamTable(SelTeam).firstCommander += d
            TeamTable(SelTeam).firstWingman += d
            TeamTable(SelTeam).lastWingman += d
            m_blnFillingTeams = True
            numFirstCommander.Value = TeamTable(SelTeam).firstCommander
            numFirstWingman.Value = TeamTable(SelTeam).firstWingman
            numLastWingman.Value = TeamTable(SelTeam).lastWingman
            m_blnFillingTeams = False
        End If
        ShowRankNames()
    End Sub

    Public Sub SetFirstCommander()
        If m_blnFillingTeams Then Exit Sub
        TeamTable(SelTeam).firstCommander = numFirstCommander.Value
        ShowRankNames()
    End Sub

    Public Sub SetFirstWing()
        If m_blnFillingTeams Then Exit Sub
        TeamTable(SelTeam).firstWingman = numFirstWingman.Value
        ShowRankNames()
    End Sub

    Public Sub SetLastWing()
        If m_blnFillingTeams Then Exit Sub
        TeamTable(SelTeam).lastWingman = numLastWingman.Value
        ShowRankNames()
    End Sub

    ''' <summary>
    ''' A priority edited in its grid goes straight into team SelTeam; values outside 0-255 are refused.
    ''' </summary>
    Private Sub dgvPriority_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvMisPriority.CellValueChanged, dgvUnitPriority.CellValueChanged, dgvObjPriority.CellValueChanged
        If m_blnFillingTeams Or e.RowIndex < 0 Or e.ColumnIndex <> 1 Or SelTeam >= TeamTable.Length Then Exit Sub
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim Priority As Byte() = If(dgv Is dgvMisPriority, TeamTable(SelTeam).mission_priority,
                                 If(dgv Is dgvUnitPriority, TeamTable(SelTeam).unittype_priority, TeamTable(SelTeam).objtype_priority))
        Dim v As Object = dgv.Rows(e.RowIndex).Cells(1).Value
        If e.RowIndex < Priority.Length AndAlso IsNumeric(v) AndAlso v >= 0 AndAlso v <= 255 Then
            Priority(e.RowIndex) = CByte(v)
        Else
            dgv.Rows(e.RowIndex).Cells(1).Value = Priority(Math.Min(e.RowIndex, Priority.Length - 1))
        End If
    End Sub

    ''' <summary>
    ''' Copies the Teams tab's boxes into team SelTeam. Numeric boxes with other text keep the stored value.
    ''' </summary>
    Public Sub ApplyTeams()
        If SelTeam < 0 Or SelTeam >= TeamTable.Length Then Exit Sub
        Dim t As Team = TeamTable(SelTeam)
        Dim blnNewName As Boolean = L.FixName(t.name) <> txtCountry.Text
        t.name = txtCountry.Text
        t.teamFlag = numFlag.Value
        t.teamColor = numTeamColor.Value
        If IsNumeric(txtTeamEquipment.Text) Then t.equipment = txtTeamEquipment.Text
        t.teamMotto = txtTeamMotto.Text
        t.firstColonel = numFirstColonel.Value
        t.firstCommander = numFirstCommander.Value
        t.firstWingman = numFirstWingman.Value
        t.lastWingman = numLastWingman.Value
        If IsNumeric(txtTeamExpAir.Text) Then t.airExperience = txtTeamExpAir.Text
        If IsNumeric(txtTeamExpAirDefence.Text) Then t.airDefenseExperience = txtTeamExpAirDefence.Text
        If IsNumeric(txtTeamExpGround.Text) Then t.groundExperience = txtTeamExpGround.Text
        If IsNumeric(txtTeamExpNaval.Text) Then t.navalExperience = txtTeamExpNaval.Text
        If IsNumeric(txtTeamMaxVehAir.Text) Then t.max_vehicle(0) = txtTeamMaxVehAir.Text
        If IsNumeric(txtTeamMaxVehGround.Text) Then t.max_vehicle(1) = txtTeamMaxVehGround.Text
        If IsNumeric(txtTeamMaxVehAirDef.Text) Then t.max_vehicle(2) = txtTeamMaxVehAirDef.Text
        If IsNumeric(txtTeamMaxVehNaval.Text) Then t.max_vehicle(3) = txtTeamMaxVehNaval.Text
        Dim cboStance As ComboBox() = {cboStanceT0, cboStanceT1, cboStanceT2, cboStanceT3, cboStanceT4, cboStanceT5, cboStanceT6, cboStanceT7}
        For i As Integer = 0 To 7
            If cboStance(i).SelectedIndex <> -1 Then t.stance(i) = cboStance(i).SelectedIndex
        Next
        If IsNumeric(txtTeamGroundActionType.Text) Then t.groundAction.actionType = txtTeamGroundActionType.Text
        If IsNumeric(txtTeamGroundActionStart.Text) Then t.groundAction.actionTime = txtTeamGroundActionStart.Text
        If IsNumeric(txtTeamGroundActionEnd.Text) Then t.groundAction.actionTimeout = txtTeamGroundActionEnd.Text
        t.groundAction.actionTempo = numTeamGrnTempo.Value
        ApplyAirAction(t.defensiveAirAction, txtTeamDefAirActionType, txtTeamDefAirActionStart, txtTeamDefAirActionEnd)
        ApplyAirAction(t.offensiveAirAction, txtTeamOffAirActionType, txtTeamOffAirActionStart, txtTeamOffAirActionEnd)
        If SelTeam < TeamBasicInfoTable.Length Then
            TeamBasicInfoTable(SelTeam).teamName = t.name
            TeamBasicInfoTable(SelTeam).teamFlag = t.teamFlag
            TeamBasicInfoTable(SelTeam).teamColor = t.teamColor
        End If
        If blnNewName Then FillTeamNames()
    End Sub

    Private Sub ApplyAirAction(ByVal a As TeamAirAction, ByVal txtType As TextBox, ByVal txtStart As TextBox, ByVal txtEnd As TextBox)
        If IsNumeric(txtType.Text) Then a.actionType = txtType.Text
        If IsNumeric(txtStart.Text) Then a.actionStartTime = txtStart.Text
        If IsNumeric(txtEnd.Text) Then a.actionStopTime = txtEnd.Text
    End Sub
#End Region

#Region "Add and delete"
    ''' <summary>
    ''' Adds a team from fclsAddTeam (name, a free flag and colour, pilot and air defence skill):
    ''' a member of its own team, with empty tasking managers. A mission holds at most 8 teams.
    ''' </summary>
    Public Sub AddTeam()
        If TeamTable.Length >= Team.NUM_COUNS Then
            MessageBox.Show("A mission holds no more than " & Team.NUM_COUNS & " teams", "Caution", MessageBoxButtons.OK)
            Exit Sub
        End If
        Dim frm As New fclsAddTeam
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            AddNewTeam(frm.tName, frm.tFlag, frm.tColor, frm.PilotSkill, frm.AdaSkill)
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Appends a team to TeamTable and its tasking managers, and shows it.
    ''' </summary>
    Private Sub AddNewTeam(ByVal tName As String, ByVal tFlag As Byte, ByVal tColor As Byte, ByVal PilotSkill As Byte, ByVal AdaSkill As Byte)
        Dim Nr As Integer = TeamTable.Length
        Dim t As New Team()
        If Nr > 0 Then
            t.id = TeamTable(Nr - 1).id
            t.id.num_ += 1UI
            t.entityType = TeamTable(Nr - 1).entityType
        End If
        t.who = CByte(Nr)
        t.cteam = CByte(Nr)
        t.member(Nr) = 1
        t.name = tName
        t.teamFlag = tFlag
        t.teamColor = tColor
        t.airExperience = PilotSkill
        t.airDefenseExperience = AdaSkill
        t.groundExperience = AdaSkill
        t.navalExperience = AdaSkill
        t.flags = 1S
        ReDim Preserve TeamTable(Nr)
        TeamTable(Nr) = t
        ReDim Preserve airTaskingManagers(Nr)
        ReDim Preserve groundTaskingManagers(Nr)
        ReDim Preserve navalTaskingManagers(Nr)
        airTaskingManagers(Nr) = New AirTaskingManager With {.owner = CByte(Nr)}
        groundTaskingManagers(Nr) = New GroundTaskingManager With {.owner = CByte(Nr)}
        navalTaskingManagers(Nr) = New NavalTaskingManager With {.owner = CByte(Nr)}
        If Nr < TeamBasicInfoTable.Length Then
            TeamBasicInfoTable(Nr).teamName = tName
            TeamBasicInfoTable(Nr).teamFlag = tFlag
            TeamBasicInfoTable(Nr).teamColor = tColor
        End If
        For i As Integer = 0 To PoliticalTable.Length - 1
            ReDim Preserve PoliticalTable(i).priority(Nr)
        Next
        SelTeam = Nr
        FillTeams()
    End Sub

    ''' <summary>
    ''' Deletes team SelTeam when no unit or objective of the mission belongs to it. The teams after
    ''' it move up one number: their own numbers, members, stances, owners of units and objectives.
    ''' </summary>
    Public Sub DeleteTeam()
        If SelTeam < 0 Or SelTeam >= TeamTable.Length Then Exit Sub
        Dim Nr As Integer = SelTeam
        For Each u As Unit In UnitTable
            If u.owner = Nr Then
                MessageBox.Show("Units of " & L.FixName(TeamTable(Nr).name) & " are still in the mission", "Caution", MessageBoxButtons.OK)
                Exit Sub
            End If
        Next
        For Each o As Objective In ObjectiveTable
            If GetObjCurrentOwner(o.id) = Nr Then
                MessageBox.Show("Objectives of " & L.FixName(TeamTable(Nr).name) & " are still in the mission", "Caution", MessageBoxButtons.OK)
                Exit Sub
            End If
        Next
        If MessageBox.Show("Delete team " & L.FixName(TeamTable(Nr).name) & "?", "Caution", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        RemoveTeam(Nr)
        SelTeam = Math.Max(0, Nr - 1)
        FillTeams()
    End Sub

    ''' <summary>
    ''' Removes team Nr and renumbers the teams after it (see DeleteTeam).
    ''' </summary>
    Private Sub RemoveTeam(ByVal Nr As Integer)
        RemoveAt(TeamTable, Nr)
        RemoveAt(airTaskingManagers, Nr)
        RemoveAt(groundTaskingManagers, Nr)
        RemoveAt(navalTaskingManagers, Nr)
        For Each t As Team In TeamTable
            If t.who > Nr Then t.who -= 1
            If t.cteam > Nr Then t.cteam -= 1 Else If t.cteam = Nr Then t.cteam = t.who
            For i As Integer = Nr To Team.NUM_COUNS - 2
                t.member(i) = t.member(i + 1)
                t.stance(i) = t.stance(i + 1)
            Next
            t.member(Team.NUM_COUNS - 1) = 0
            t.stance(Team.NUM_COUNS - 1) = 0
        Next
        For Each m As TaskingManager In airTaskingManagers.Cast(Of TaskingManager).Concat(groundTaskingManagers).Concat(navalTaskingManagers)
            If m IsNot Nothing AndAlso m.owner > Nr Then m.owner -= 1
        Next
        For Each u As Unit In UnitTable
            If u.owner > Nr Then u.owner -= 1
        Next
        For Each o As Objective In ObjectiveTable
            If o.owner > Nr Then o.owner -= 1
        Next
        For i As Integer = 0 To ObjectiveDeltaTable.Length - 1
            If ObjectiveDeltaTable(i).owner > Nr Then ObjectiveDeltaTable(i).owner -= 1
        Next
        If Nr < TeamBasicInfoTable.Length Then
            For i As Integer = Nr To TeamBasicInfoTable.Length - 2
                TeamBasicInfoTable(i) = TeamBasicInfoTable(i + 1)
            Next
            TeamBasicInfoTable(TeamBasicInfoTable.Length - 1) = New F4Structs.TeamBasicInfo With {.teamName = "", .teamMotto = ""}
        End If
        For i As Integer = 0 To PoliticalTable.Length - 1
            If PoliticalTable(i).priority IsNot Nothing AndAlso Nr < PoliticalTable(i).priority.Length Then
                PoliticalTable(i).priority = PoliticalTable(i).priority.Where(Function(p, k) k <> Nr).ToArray()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Gives the teams the teams of the theater's te_new.tac: teams te_new.tac has beyond this
    ''' mission's are added as they are there, with their tasking managers.
    ''' </summary>
    Public Sub ExpandTeams()
        Dim strFile As String = campaigndir & "\te_new.tac"
        If Not IO.File.Exists(strFile) Then
            MessageBox.Show("Can't find: " & strFile)
            Exit Sub
        End If
        Dim TeNew As MissionArchive = ReadMissionArchive(IO.File.ReadAllBytes(strFile))
        For Nr As Integer = TeamTable.Length To TeNew.Teams.Length - 1
            ReDim Preserve TeamTable(Nr)
            ReDim Preserve airTaskingManagers(Nr)
            ReDim Preserve groundTaskingManagers(Nr)
            ReDim Preserve navalTaskingManagers(Nr)
            TeamTable(Nr) = TeNew.Teams(Nr)
            airTaskingManagers(Nr) = TeNew.AirTaskingManagers(Nr)
            groundTaskingManagers(Nr) = TeNew.GroundTaskingManagers(Nr)
            navalTaskingManagers(Nr) = TeNew.NavalTaskingManagers(Nr)
            If Nr < TeamBasicInfoTable.Length And Nr < TeNew.TeamBasicInfo.Length Then TeamBasicInfoTable(Nr) = TeNew.TeamBasicInfo(Nr)
        Next
        FillTeams()
    End Sub

    ''' <summary>
    ''' Numbers every team in TeamTable order: the team's number and its tasking managers' owner.
    ''' </summary>
    Private Sub btnResetTeamIDs_Click(sender As Object, e As EventArgs) Handles btnResetTeamIDs.Click
        For i As Integer = 0 To TeamTable.Length - 1
            If TeamTable(i).cteam = TeamTable(i).who Then TeamTable(i).cteam = CByte(i)
            TeamTable(i).who = CByte(i)
            If i < airTaskingManagers.Length Then airTaskingManagers(i).owner = CByte(i)
            If i < groundTaskingManagers.Length Then groundTaskingManagers(i).owner = CByte(i)
            If i < navalTaskingManagers.Length Then navalTaskingManagers(i).owner = CByte(i)
        Next
        FillTeams()
    End Sub

    ''' <summary>
    ''' Lists the teams with their numbers and ids.
    ''' </summary>
    Private Sub btnIdList_Click(sender As Object, e As EventArgs) Handles btnIdList.Click
        Dim s As String = ""
        For i As Integer = 0 To TeamTable.Length - 1
            s &= i & ": " & L.FixName(TeamTable(i).name) & "  team " & TeamTable(i).who & "  id " & TeamTable(i).id.num_ & "/" & TeamTable(i).id.creator_ & vbCrLf
        Next
        MessageBox.Show(s, "Team IDs", MessageBoxButtons.OK)
    End Sub

    ''' <summary>
    ''' Gives the pilots of every squadron ids of its team's ranks: position 0 a colonel, 1 to 15
    ''' commanders, the rest wingmen, each a pilot no other squadron of the team has.
    ''' </summary>
    Public Sub ReassignSqPilots()
        For Each sq As Squadron In SquadronTable
            For i As Integer = 0 To sq.pilots.Length - 1
                sq.pilots(i).pilot_id = -1
            Next
        Next
        For Each sq As Squadron In SquadronTable
            If sq.owner >= TeamTable.Length Then Continue For
            Dim t As Team = TeamTable(sq.owner)
            For i As Integer = 0 To sq.pilots.Length - 1
                If i = 0 Then
                    sq.pilots(i).pilot_id = GetAvailablePilot(t.firstColonel, t.firstCommander, sq.owner)
                ElseIf i < 16 Then
                    sq.pilots(i).pilot_id = GetAvailablePilot(t.firstCommander, t.firstWingman, sq.owner)
                Else
                    sq.pilots(i).pilot_id = GetAvailablePilot(t.firstWingman, t.lastWingman, sq.owner)
                End If
            Next
        Next
    End Sub
#End Region

#Region "Tasking managers"
    ''' <summary>
    ''' The air tasking manager of team SelTeam and its mission requests.
    ''' </summary>
    Public Sub FillAtmTask()
        dgvAtmTask.Rows.Clear()
        If SelTeam < 0 Or SelTeam >= airTaskingManagers.Length Then Exit Sub
        Dim m As AirTaskingManager = airTaskingManagers(SelTeam)
        FillManager(m, txtAtmID, txtAtmEntity, txtAtmMFlag, txtAtmAFlag, txtAtmOwner, txtAtmOwnerId)
        txtAtmAverageCAStrength.Text = m.averageCAStrength
        txtAtmAverageCAMissions.Text = m.averageCAMissions
        txtAtmSampleCycle.Text = m.sampleCycles
        For i As Integer = 0 To m.requests.Length - 1
            Dim q As MissionRequest = m.requests(i)
            dgvAtmTask.Rows.Add(i, q.targetID.num_, q.secondaryID.num_, q.pakID.num_, q.who, q.vs, L.GetTimeDay(q.tot), q.tx, q.ty)
        Next
    End Sub

    ''' <summary>
    ''' The air schedules of team SelTeam: per squadron of the team its id and first six schedule words.
    ''' </summary>
    Public Sub FillAtmSchedule()
        dgvAtmSchedule.Rows.Clear()
        For Each sq As Squadron In SquadronTable
            If sq.owner = SelTeam Then
                dgvAtmSchedule.Rows.Add(sq.id.num_ & "/" & sq.id.creator_, sq.schedule(0), sq.schedule(1), sq.schedule(2), sq.schedule(3), sq.schedule(4), sq.schedule(5))
            End If
        Next
    End Sub

    Public Sub DeleteThisAirTasks()
        If SelTeam < airTaskingManagers.Length Then airTaskingManagers(SelTeam).requests = New MissionRequest() {}
    End Sub

    Public Sub DeleteAllAirTasks()
        For Each m As AirTaskingManager In airTaskingManagers
            m.requests = New MissionRequest() {}
        Next
    End Sub

    Public Sub DeleteThisAirSchedules()
        For Each sq As Squadron In SquadronTable
            If sq.owner = SelTeam Then Array.Clear(sq.schedule, 0, sq.schedule.Length)
        Next
    End Sub

    Public Sub DeleteAllAirSchedules()
        For Each sq As Squadron In SquadronTable
            Array.Clear(sq.schedule, 0, sq.schedule.Length)
        Next
    End Sub
#End Region

#Region "Ground action start time"
    Private Sub lblGndStartTimeDay_Click(sender As Object, e As EventArgs) Handles lblGndStartTimeDay.Click
        SelectTimeField(lblGndStartTimeDay, GndStartTimeFields(), TimeColor, numGndStartTime, 1, 15)
    End Sub

    Private Sub lblGndStartTimeHour_Click(sender As Object, e As EventArgs) Handles lblGndStartTimeHour.Click
        SelectTimeField(lblGndStartTimeHour, GndStartTimeFields(), TimeColor, numGndStartTime, -1, 24)
    End Sub

    Private Function GndStartTimeFields() As Label()
        Return New Label() {lblGndStartTimeDay, lblGndStartTimeHour, lblGndStartTimeMin, lblGndStartTimeSec}
    End Function
#End Region

End Class
End Namespace
