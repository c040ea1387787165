Imports BMSUtils

Namespace MissionCommander
''' <summary>
''' Campaign tab: the campaign record's boxes, the per-team campaign values, the airbases grid and
''' its menu, the time checks and the time shift.
''' </summary>
Partial Public Class fclsMain

    ''' <summary>True while the Campaign tab is being filled, so its change events do nothing.</summary>
    Private m_blnFillingCamp As Boolean

#Region "Fill"
    ''' <summary>
    ''' Shows CampaignTable(0) in the Campaign tab's boxes, with its teams and airbases.
    ''' </summary>
    Private Sub FillCamp()
        m_blnFillingCamp = True
        Dim c As F4Structs.CampaignClassDataType = CampaignTable(0)
        txtScenario.Text = L.FixName(c.Scenario)
        txtTheater.Text = L.FixName(c.TheaterName)
        txtSavedName.Text = L.FixName(c.SaveFile)
        'Dates
        ShowTime(c.CurrentTime, lblCurrTimeDay, lblCurrTimeHour, lblCurrTimeMin, lblCurrTimeSec)
        ShowTime(c.StartTime, lblStartTimeDay, lblStartTimeHour, lblStartTimeMin, lblStartTimeSec)
        ShowTime(c.TimeLimit, lblEndTimeDay, lblEndTimeHour, lblEndTimeMin, lblEndTimeSec)
        ShowTime(c.lastMajorEvent, lblEventTimeDay, lblEventTimeHour, lblEventTimeMin, lblEventTimeSec)
        ShowTime(c.lastResupply, lblResupplyTimeDay, lblResupplyTimeHour, lblResupplyTimeMin, lblResupplyTimeSec)
        ShowTime(c.lastRepair, lblRepairTimeDay, lblRepairTimeHour, lblRepairTimeMin, lblRepairTimeSec)
        ShowTime(c.lastReinforcement, lblReinforceTimeDay, lblReinforceTimeHour, lblReinforceTimeMin, lblReinforceTimeSec)
        txtDayZero.Text = c.DayZero
        txtCurDay.Text = c.CurrentDay
        lblCurrentTimeMain.Text = "Current Time " & lblCurrTimeDay.Text & ", " & lblCurrTimeHour.Text & ":" & lblCurrTimeMin.Text & ":" & lblCurrTimeSec.Text
        'Teams
        txtNrTeTeams.Text = c.TE_number_teams
        txtActiveTeam.Text = c.ActiveTeams
        'Campaign/TE
        cboTeType.SelectedIndex = If(c.TE_Type >= 1 And c.TE_Type <= cboTeType.Items.Count, c.TE_Type - 1, -1)
        txtSituation.Text = c.Situation
        txtVictoryPoints.Text = c.TE_VictoryPoints
        txtTeFlags.Text = c.TE_flags
        txtExpAd.Text = c.EnemyADExp
        txtExpAir.Text = c.EnemyAirExp
        txtRatioAD.Text = c.AirDefenseRatio
        txtRatioAir.Text = c.AirRatio
        txtRatioGround.Text = c.GroundRatio
        txtRatioNaval.Text = c.NavalRatio
        txtBrief.Text = c.Brief
        txtEndGame.Text = c.EndgameResult
        txtGroup.Text = c.Group
        txtTimeStamp.Text = c.TimeStamp
        'Location
        txtBullName.Text = c.BullseyeName
        txtBullX.Text = c.BullseyeX
        txtBullY.Text = c.BullseyeY
        txtThrX.Text = c.TheaterSizeX
        txtThrY.Text = c.TheaterSizeY
        'Misc
        txtUiName.Text = L.FixName(c.UIName)
        txtTempo.Text = c.Tempo
        txtIP.Text = c.CreatorIP
        txtCTime.Text = c.CreationTime
        txtRand.Text = c.CreationRand
        numLastInd.Value = Math.Max(numLastInd.Minimum, Math.Min(c.LastIndexNum, numLastInd.Maximum))
        'Occupation Map
        txtCampMap.Text = c.CampMapSize
        cboPlayerSquad.Items.Clear()
        For i As Integer = 0 To SquadronTable.Length - 1
            cboPlayerSquad.Items.Add(SquadText(i))
            If SquadronTable(i).id.num_ = c.PlayerSquadronID.num_ Then cboPlayerSquad.SelectedIndex = i
        Next
        FillAirbases()
        m_blnFillingCamp = False
        FillCampTeam()
    End Sub

    ''' <summary>
    ''' Name and id of squadron Nr as the player squadron list shows it: "Name (num)".
    ''' </summary>
    Private Function SquadText(ByVal Nr As Integer) As String
        Dim sq As Squadron = SquadronTable(Nr)
        Return sq.name_id & L.GetNumExt(sq.name_id) & " " & GetUnitTypeText(sq.entityType - ENTITY_TYPE_OFFSET) & " (" & sq.id.num_ & ")"
    End Function

    ''' <summary>
    ''' Name of the unit type of a class table index, "" when it is no unit type.
    ''' </summary>
    Private Function GetUnitTypeText(ByVal ct As Integer) As String
        If ct < 0 Or ct >= classTableEntries.Length Then Return ""
        Dim dt As Integer = classTableEntries(ct).dataType
        If dt < 0 Or dt >= UnitDataEntries.Length Then Return ""
        Return L.FixName(New String(UnitDataEntries(dt).Name))
    End Function

    ''' <summary>
    ''' id.num_ of the squadron a player squadron list entry names, 0 for none.
    ''' </summary>
    Public Function GetPlayerSquad(ByVal Item As Object) As UInteger
        For i As Integer = 0 To SquadronTable.Length - 1
            If SquadText(i) = CStr(Item) Then Return SquadronTable(i).id.num_
        Next
        Return 0
    End Function

    ''' <summary>
    ''' The flag of team Team (its teamFlag's FlagImage); FlagBlank for no such team or while no flag
    ''' art is loaded.
    ''' </summary>
    Public Function GetTeamFlag(ByVal Team As Integer) As Image
        Dim Flags() As Image = {FlagImage0, FlagImage1, FlagImage2, FlagImage3, FlagImage4, FlagImage5, FlagImage6, FlagImage7, FlagImage8,
                                FlagImage9, FlagImage10, FlagImage11, FlagImage12, FlagImage13, FlagImage14, FlagImage15, FlagImage16}
        If Team < 0 OrElse Team >= TeamTable.Length OrElse TeamTable(Team).teamFlag >= Flags.Length Then Return FlagBlank
        Return If(Flags(TeamTable(Team).teamFlag), FlagBlank)
    End Function

    ''' <summary>
    ''' The campaign's squadron list (SquadInfo): one row each, No being its index in the list, with
    ''' the flag of its team and the patch of its squadron.
    ''' </summary>
    Private Sub FillAirbases()
        dgvAirbases.Rows.Clear()
        Dim SquadInfo As F4Structs.SquadUIInfo() = CampaignTable(0).SquadInfo
        If SquadInfo Is Nothing Then SquadInfo = New F4Structs.SquadUIInfo() {}
        For i As Integer = 0 To SquadInfo.Length - 1
            Dim s As F4Structs.SquadUIInfo = SquadInfo(i)
            Dim SqNr As Integer = GetSquadNr(s.id)
            Dim Patch As Image = If(SqNr <> -1, GetSquadronPatch(SquadronTable(SqNr).squadron_patch), Nothing)
            dgvAirbases.Rows.Add(i, L.FixName(s.airbaseName), GetTeamName(s.country), GetTeamFlag(s.country), s.id.num_ & "/" & s.id.creator_, Patch,
                                 s.nameId & L.GetNumExt(s.nameId), GetUnitTypeText(s.descriptionIndex), s.x, s.y, s.specialty, s.currentStrength, "")
        Next
        lblTotalSqVal.Text = SquadInfo.Length
    End Sub

    ''' <summary>
    ''' The campaign values of the team chosen in cboTeam (as ApplyCamp writes them back).
    ''' </summary>
    Public Sub FillCampTeam()
        Dim t As Integer = cboTeam.SelectedIndex
        Dim c As F4Structs.CampaignClassDataType = CampaignTable(0)
        If t < 0 Or c.TE_number_aircraft Is Nothing Then Exit Sub
        If t < c.TE_number_aircraft.Length Then txtNrAc.Text = c.TE_number_aircraft(t)
        If t < c.TE_number_f16s.Length Then txtNrF16.Text = c.TE_number_f16s(t)
        If t < c.TE_team_pts.Length Then txtPoints.Text = c.TE_team_pts(t)
        If t < TeamBasicInfoTable.Length Then
            txtFlag.Text = TeamBasicInfoTable(t).teamFlag
            txtColour.Text = TeamBasicInfoTable(t).teamColor
            txtMotto.Text = L.FixName(TeamBasicInfoTable(t).teamMotto)
        End If
    End Sub

    Private Sub cboTeam_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTeam.SelectedIndexChanged
        FillCampTeam()
    End Sub

    Private Sub btnApplyChange_Click(sender As Object, e As EventArgs) Handles btnApplyChange.Click
        ApplyCamp()
    End Sub

    ''' <summary>
    ''' Another UI map number: its name is shown, and the map is reloaded on Apply Change.
    ''' </summary>
    Private Sub numLastInd_ValueChanged(sender As Object, e As EventArgs) Handles numLastInd.ValueChanged
        If m_blnFillingCamp Then Exit Sub
        lblUiMapName.Text = GetUiMapName(numLastInd.Value, False)
        blnMapLoading = True
    End Sub

    ''' <summary>
    ''' View Large MAP: the occupation map picture, with the occupation drawn over it, at twice its
    ''' size in a window of its own.
    ''' </summary>
    Private Sub btnPicSize_Click(sender As Object, e As EventArgs) Handles btnPicSize.Click
        If picCampMap.BackgroundImage Is Nothing Then Exit Sub
        Dim bmp As New Bitmap(picCampMap.BackgroundImage, picCampMap.Width * 2, picCampMap.Height * 2)
        Using g As Graphics = Graphics.FromImage(bmp)
            If picCampMap.Image IsNot Nothing Then g.DrawImage(picCampMap.Image, 0, 0, bmp.Width, bmp.Height)
        End Using
        Using frm As New Form With {.Text = "Occupation Map", .ClientSize = bmp.Size, .StartPosition = FormStartPosition.CenterParent}
            frm.Controls.Add(New PictureBox With {.Dock = DockStyle.Fill, .Image = bmp})
            frm.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' Resource name of UI map Nr in campmap.idx: -1 is the default map, 0 to 5 the scenario maps.
    ''' </summary>
    Private Function GetMapName(ByVal Nr As Integer) As String
        If Nr < 0 Then Return "BIG_MAP_ID"
        Return "BIG_MAP_ID" & Nr
    End Function
#End Region

#Region "Team aircraft"
    ''' <summary>
    ''' Aircraft a squadron has: the element counts its roster holds, two bits a slot.
    ''' </summary>
    Public Function GetSquadAcAmount(ByVal id As F4Structs.VU_ID) As Integer
        Dim Nr As Integer = GetSquadNr(id)
        If Nr = -1 Then Return 0
        Dim Amount As Integer = 0
        For slot As Integer = 0 To 15
            Amount += (SquadronTable(Nr).roster >> (2 * slot)) And 3
        Next
        Return Amount
    End Function

    ''' <summary>
    ''' True when the vehicle of class table index ct is an F-16 (its name says so).
    ''' </summary>
    Private Function IsF16(ByVal ct As Integer) As Boolean
        If ct < 0 Or ct >= classTableEntries.Length Then Return False
        Dim dt As Integer = classTableEntries(ct).dataType
        If dt < 0 Or dt >= VehicleDataEntries.Length Then Return False
        Return L.FixName(New String(VehicleDataEntries(dt).Name)).ToUpperInvariant().Contains("F-16")
    End Function
#End Region

#Region "Airbases menu"
    ''' <summary>
    ''' View Airbase opens the airbase objective of the selected row, View Squadron its squadron,
    ''' Delete Squadron deletes the squadron and its row of the squadron list.
    ''' </summary>
    Private Sub cmsCamp_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles cmsCamp.ItemClicked
        If dgvAirbases.CurrentRow Is Nothing Then Exit Sub
        Dim InfoNr As Integer = CInt(dgvAirbases.CurrentRow.Cells(0).Value)
        Dim SqNr As Integer = GetSquadNr(CampaignTable(0).SquadInfo(InfoNr).id)
        cmsCamp.Close()
        If e.ClickedItem Is ViewAirbase Then
            If SqNr <> -1 AndAlso GetObjNr(SquadronTable(SqNr).airbase_id) <> -1 Then OpenObjective(GetObjNr(SquadronTable(SqNr).airbase_id))
        ElseIf e.ClickedItem Is ViewSquad Then
            If SqNr = -1 Then Exit Sub
            Dim frm As New fclsSquadron With {.SquadNr = SqNr, .OffMapAbList = OffMapAbList, .classTableEntries = classTableEntries,
                                              .UnitDataEntries = UnitDataEntries, .WeaponDataEntries = WeaponDataEntries}
            frm.ShowDialog()
            frm.Dispose()
        ElseIf e.ClickedItem Is DeleteSquad Then
            If MessageBox.Show("Delete squadron " & dgvAirbases.CurrentRow.Cells(6).Value & "?", "Caution", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            If SqNr <> -1 Then DeleteSquadron(SqNr)
            RemoveAt(CampaignTable(0).SquadInfo, InfoNr)
            FillUnits()
            Draw()
        End If
        FillAirbases()
    End Sub

    ''' <summary>A right click on a squadron row selects it and opens the airbases menu (cmsCamp).</summary>
    Private Sub dgvAirbases_MouseClick(sender As Object, e As MouseEventArgs) Handles dgvAirbases.MouseClick
        If e.Button <> MouseButtons.Right Then Exit Sub
        Dim Row As Integer = dgvAirbases.HitTest(e.X, e.Y).RowIndex
        If Row = -1 Then Exit Sub
        dgvAirbases.CurrentCell = dgvAirbases.Rows(Row).Cells(0)
        cmsCamp.Show(dgvAirbases, e.Location)
    End Sub
#End Region

#Region "Times"
    ''' <summary>
    ''' Checks the edited times: the current time must lie between start and end time (the
    ''' "Current Time" caption turns red when it does not); the current day follows the current time.
    ''' </summary>
    Private Sub CheckTime()
        If m_blnFillingCamp Then Exit Sub
        Dim Curr As Long = L.TimesToInteger(lblCurrTimeDay.Text, lblCurrTimeHour.Text, lblCurrTimeMin.Text, lblCurrTimeSec.Text)
        Dim Start As Long = L.TimesToInteger(lblStartTimeDay.Text, lblStartTimeHour.Text, lblStartTimeMin.Text, lblStartTimeSec.Text)
        Dim Limit As Long = L.TimesToInteger(lblEndTimeDay.Text, lblEndTimeHour.Text, lblEndTimeMin.Text, lblEndTimeSec.Text)
        lblCurTime.ForeColor = If(Curr < Start Or (Limit > Start And Curr > Limit), Color.Red, Color.Black)
        txtCurDay.Text = Curr \ L.CampaignDay
    End Sub

    ''' <summary>
    ''' "+" adds the shift, "-" deducts it.
    ''' </summary>
    Private Sub lblAddDeduct_Click(sender As Object, e As EventArgs) Handles lblAddDeduct.Click
        lblAddDeduct.Text = If(lblAddDeduct.Text = "+", "-", "+")
    End Sub

    ''' <summary>
    ''' Moves every time of the mission by the shift (lblDay/Hour/Min/Sec, added or deducted as
    ''' lblAddDeduct says): the campaign's times, the units' times and waypoints, the packages' and
    ''' flights' times, the air tasking requests, the teams' actions and bonuses and the objectives'
    ''' repair times. Unset times (0) and INFINITE_TIME stay; a time would not go below 0.
    ''' </summary>
    Public Sub ShiftTime()
        Dim Shift As Long = CLng(lblDay.Text) * L.CampaignDay + CLng(lblHour.Text) * L.CampaignHours + CLng(lblMin.Text) * L.CampaignMinutes + CLng(lblSec.Text) * L.CampaignSeconds
        If lblAddDeduct.Text = "-" Then Shift = -Shift
        If Shift = 0 Then Exit Sub

        With CampaignTable(0)
            .CurrentTime = ShiftedTime(.CurrentTime, Shift, True)
            .StartTime = ShiftedTime(.StartTime, Shift, True)
            .TimeLimit = ShiftedTime(.TimeLimit, Shift, False)
            .lastMajorEvent = ShiftedTime(.lastMajorEvent, Shift, False)
            .lastResupply = ShiftedTime(.lastResupply, Shift, False)
            .lastRepair = ShiftedTime(.lastRepair, Shift, False)
            .lastReinforcement = ShiftedTime(.lastReinforcement, Shift, False)
            .CurrentDay = CByte(Math.Min(255, .CurrentTime \ L.CampaignDay))
        End With
        For Each u As Unit In UnitTable
            u.last_check = ShiftedTime(u.last_check, Shift, False)
            For Each w As Waypoint In u.waypoints
                w.Arrive = ShiftedTime(w.Arrive, Shift, False)
                w.Depart = ShiftedTime(w.Depart, Shift, False)
            Next
            If TypeOf u Is Flight Then
                Dim f As Flight = DirectCast(u, Flight)
                f.last_move = ShiftedTime(f.last_move, Shift, False)
                f.last_combat = ShiftedTime(f.last_combat, Shift, False)
                f.time_on_target = ShiftedTime(f.time_on_target, Shift, False)
                f.mission_over_time = ShiftedTime(f.mission_over_time, Shift, False)
            ElseIf TypeOf u Is Package Then
                Dim p As Package = DirectCast(u, Package)
                p.takeoff = ShiftedTime(p.takeoff, Shift, False)
                p.tp_time = ShiftedTime(p.tp_time, Shift, False)
                p.tot = ShiftedTime(p.tot, Shift, False)
                p.land_time = ShiftedTime(p.land_time, Shift, False)
                p.mis_request.tot = ShiftedTime(p.mis_request.tot, Shift, False)
            End If
        Next
        For Each m As AirTaskingManager In airTaskingManagers
            For Each q As MissionRequest In m.requests
                q.tot = ShiftedTime(q.tot, Shift, False)
            Next
        Next
        For Each t As Team In TeamTable
            t.groundAction.actionTime = ShiftedTime(t.groundAction.actionTime, Shift, False)
            t.groundAction.actionTimeout = ShiftedTime(t.groundAction.actionTimeout, Shift, False)
            For Each a As TeamAirAction In {t.defensiveAirAction, t.offensiveAirAction}
                a.actionStartTime = ShiftedTime(a.actionStartTime, Shift, False)
                a.actionStopTime = ShiftedTime(a.actionStopTime, Shift, False)
            Next
            For i As Integer = 0 To t.bonusTime.Length - 1
                t.bonusTime(i) = ShiftedTime(t.bonusTime(i), Shift, False)
            Next
        Next
        For Each o As Objective In ObjectiveTable
            o.last_repair = ShiftedTime(o.last_repair, Shift, False)
        Next
        FillCamp()
        FillTeams()
    End Sub

    ''' <summary>
    ''' Time moved by Shift, not below 0. blnAlways False leaves 0 (unset) as it is; INFINITE_TIME always stays.
    ''' </summary>
    Private Function ShiftedTime(ByVal Time As UInteger, ByVal Shift As Long, ByVal blnAlways As Boolean) As UInteger
        If Time = L.INFINITE_TIME Or (Time = 0 And Not blnAlways) Then Return Time
        Return CUInt(Math.Min(Math.Max(0L, Time + Shift), CLng(UInteger.MaxValue - 1UI)))
    End Function
#End Region

End Class
End Namespace
