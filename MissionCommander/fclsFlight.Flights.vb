Imports BMSUtils
Imports BMSUtils.F4Structs

Namespace MissionCommander
''' <summary>
''' The flight editor's loading and fill steps, its handlers and Apply. The dialog works on the
''' flight record itself (thisFlight is the record of FlightTable); Apply writes the edited
''' boxes (callsign, mission, fuel, laser and TACAN codes, position, pilots) into it.
''' </summary>
Partial Public Class fclsFlight

#Region "Waypoint flags and times"
    ''' <summary>True when the waypoint flag bit(s) Flag are set in Flags.</summary>
    Public Shared Function GetWptFlag(ByVal Flags As Integer, ByVal Flag As UInteger) As Boolean
        Return (CLng(Flags) And Flag) <> 0
    End Function

    ''' <summary>Flags with bit number Bit (0 = Target ... 14 = Locked, 15 = SpeedLocked) set or cleared.</summary>
    Public Shared Function SetWptFlag(ByVal Flags As Integer, ByVal Bit As Integer, ByVal Value As Boolean) As Integer
        If Value Then Return Flags Or (1 << Bit)
        Return Flags And Not (1 << Bit)
    End Function

    ''' <summary>
    ''' Moves arrival and departure of every waypoint that is not time locked by Shift (campaign
    ''' milliseconds, negative moves earlier). A time that would fall below 0 becomes 0.
    ''' </summary>
    Public Shared Sub ShiftWaypointTimes(ByVal Wpts() As Waypoint, ByVal Shift As Long)
        For Each Wpt As Waypoint In Wpts
            If Not GetWptFlag(Wpt.Flags, WptFlags.Locked) Then
                Wpt.Arrive = CUInt(Math.Max(0, Wpt.Arrive + Shift))
                Wpt.Depart = CUInt(Math.Max(0, Wpt.Depart + Shift))
            End If
        Next
    End Sub

    ''' <summary>Sets or clears flag bit Bit on every waypoint and refills the grid.</summary>
    Private Sub SetAllWptFlags(ByVal Bit As Integer, ByVal Value As Boolean)
        For i As Integer = 0 To m_thisFlight.waypoints.Length - 1
            m_thisFlight.waypoints(i).Flags = SetWptFlag(m_thisFlight.waypoints(i).Flags, Bit, Value)
        Next
        FillSTPT()
    End Sub

    ''' <summary>Heading in degrees (0 = north) of the leg from waypoint Wpt - 1 to Wpt.</summary>
    Private Function FlightHeading(ByVal Wpt As Integer) As Integer
        Dim dx As Double = m_thisFlight.waypoints(Wpt).GridX - m_thisFlight.waypoints(Wpt - 1).GridX
        Dim dy As Double = m_thisFlight.waypoints(Wpt).GridY - m_thisFlight.waypoints(Wpt - 1).GridY
        Return CInt(Math.Round(Math.Atan2(dx, dy) * 180 / Math.PI + 360)) Mod 360
    End Function
#End Region

#Region "Load and fill"
    ''' <summary>
    ''' Reads what the fill steps rest on: the squadron, the aircraft's vehicle, the number of
    ''' aircraft and the pilots as they were.
    ''' </summary>
    Private Sub LoadData()
        Squad = fclsMain.GetSquadNr(m_thisFlight.squadron)
        Dim DataNr As Integer = fclsMain.classTableEntries(m_thisFlight.entityType - ENTITY_TYPE_OFFSET).dataType
        AcIdx = fclsMain.classTableEntries(fclsMain.UnitDataEntries(DataNr).VehicleType(0)).dataType
        NrOfAc = GetNrOfAc()
        numAc.Value = Math.Max(1, NrOfAc)
        OrigPilot1 = m_thisFlight.pilots(0)
        OrigPilot2 = m_thisFlight.pilots(1)
        OrigPilot3 = m_thisFlight.pilots(2)
        OrigPilot4 = m_thisFlight.pilots(3)
    End Sub

    ''' <summary>Aircraft in the flight: the slots whose aircraft status is set (0 = not assigned).</summary>
    Private Function GetNrOfAc() As Integer
        Dim n As Integer = 0
        For i As Integer = 0 To m_thisFlight.plane_stats.Length - 1
            If m_thisFlight.plane_stats(i) <> 0 Then n += 1
        Next
        Return n
    End Function

    ''' <summary>Pilot boxes: the squadron's pilots by name, in the order of its pilot list.</summary>
    Private Sub FillPilotBoxs()
        For Each cbo As ComboBox In New ComboBox() {cboPilot1, cboPilot2, cboPilot3, cboPilot4}
            cbo.Items.Clear()
            If Squad <> -1 Then
                For p As Integer = 0 To fclsMain.SquadronTable(Squad).pilots.Length - 1
                    cbo.Items.Add(fclsMain.PilotsTable(fclsMain.SquadronTable(Squad).pilots(p).pilot_id).Name)
                Next
            End If
        Next
    End Sub

    ''' <summary>Only the boxes of aircraft in the flight are open.</summary>
    Private Sub SetPilotBoxes()
        Dim Boxes() As ComboBox = {cboPilot1, cboPilot2, cboPilot3, cboPilot4}
        Dim Labels() As Label = {lblPilot1, lblPilot2, lblPilot3, lblPilot4}
        For i As Integer = 0 To 3
            Boxes(i).Enabled = i < numAc.Value
            Labels(i).Enabled = i < numAc.Value
        Next
    End Sub

    ''' <summary>Selects each aircraft's pilot (its index in the squadron's pilot list).</summary>
    Private Sub FillPilots()
        Dim Boxes() As ComboBox = {cboPilot1, cboPilot2, cboPilot3, cboPilot4}
        Dim Nrs() As Label = {lblPilotNr1, lblPilotNr2, lblPilotNr3, lblPilotNr4}
        For i As Integer = 0 To 3
            If m_thisFlight.pilots(i) < Boxes(i).Items.Count Then Boxes(i).SelectedIndex = m_thisFlight.pilots(i)
            Nrs(i).Text = CStr(m_thisFlight.pilots(i))
        Next
    End Sub

    ''' <summary>Skin (texture set) boxes: the squadron's texture set.</summary>
    Private Sub FillSkin()
        SkinSet = -1
        If Squad <> -1 Then SkinSet = fclsMain.SquadronTable(Squad).texSet
        For Each num As NumericUpDown In New NumericUpDown() {numTexture1, numTexture2, numTexture3, numTexture4}
            num.Value = Math.Max(num.Minimum, Math.Min(num.Maximum, SkinSet))
        Next
    End Sub

    ''' <summary>Status of each aircraft of the flight.</summary>
    Private Sub FillPlaneStatus()
        Dim Labels() As Label = {lblPlaneStatus1, lblPlaneStatus2, lblPlaneStatus3, lblPlaneStatus4}
        Dim Ac() As Label = {lblAC1, lblAC2, lblAC3, lblAC4}
        For i As Integer = 0 To 3
            Labels(i).Text = "Status: " & CStr(m_thisFlight.plane_stats(i))
            Ac(i).Enabled = m_thisFlight.plane_stats(i) <> 0
        Next
    End Sub

    ''' <summary>The mission box lists the build's air missions.</summary>
    Private Sub FillMissionBoxes()
        cboMission.Items.Clear()
        Dim i As Integer = 0
        Do While fclsMain.GetMissionName(i) <> ""
            cboMission.Items.Add(fclsMain.GetMissionName(i))
            i += 1
        Loop
    End Sub

    ''' <summary>
    ''' CFT boxes: open for the aircraft of the flight. The flight record holds no CFT state, so
    ''' they start unloaded.
    ''' </summary>
    Private Sub FillCft()
        Dim Boxes() As CheckBox = {chbCftLoaded_1, chbCftLoaded_2, chbCftLoaded_3, chbCftLoaded_4}
        For i As Integer = 0 To 3
            Boxes(i).Enabled = i < NrOfAc
        Next
    End Sub

    ''' <summary>UHF and VHF of the flight's callsign from the flight radio table.</summary>
    Private Sub FillFreqs()
        Dim Radio As fclsMain.FLtRad = fclsMain.GetFlightRadio(m_thisFlight)
        lblUHF.Text = "UHF: " & Radio.Uhf
        lblVHF.Text = "VHF: " & Radio.Vhf
    End Sub

    ''' <summary>The flag of the flight's team.</summary>
    Private Sub SetFlagPicture()
        picFlag.Image = fclsMain.GetTeamFlag(OwnerNr)
    End Sub

    ''' <summary>The spotted byte as one mark per team that has spotted the flight.</summary>
    Private Sub ShowSpotted()
        Dim Row(8) As Object
        Row(0) = "Spotted"
        For t As Integer = 0 To 7
            Row(t + 1) = If((m_thisFlight.spotted And (1 << t)) <> 0, "X", "")
        Next
        dgvSpotted.Rows.Clear()
        dgvSpotted.Rows.Add(Row)
    End Sub

    ''' <summary>The time shift starts on its minutes field.</summary>
    Private Sub Minutes()
        SelectShiftField(lblMin)
    End Sub

    ''' <summary>The loadout grid follows the form's width.</summary>
    Private Sub DoResize()
        dgvLoadout.Width = Math.Max(100, ClientSize.Width - dgvLoadout.Left - 19)
    End Sub
#End Region

#Region "Fuel"
    ''' <summary>
    ''' Fuel figures of the four aircraft: full internal fuel (the vehicle's fuel weight), full
    ''' external fuel (the fuel tanks of its loadout) and what it carries (fuel_initial, full load
    ''' when 0), split into internal and external.
    ''' </summary>
    Private Sub SetFuel()
        IntPosFuel1 = fclsMain.VehicleDataEntries(AcIdx).FuelWt : IntPosFuel2 = IntPosFuel1
        IntPosFuel3 = IntPosFuel1 : IntPosFuel4 = IntPosFuel1
        ExtPosFuel1 = GetExtFuel(0) : ExtPosFuel2 = GetExtFuel(1) : ExtPosFuel3 = GetExtFuel(2) : ExtPosFuel4 = GetExtFuel(3)
        TotalPos1 = IntPosFuel1 + ExtPosFuel1 + If(chbCftLoaded_1.Checked, CftFuel, 0)
        TotalPos2 = IntPosFuel2 + ExtPosFuel2 + If(chbCftLoaded_2.Checked, CftFuel, 0)
        TotalPos3 = IntPosFuel3 + ExtPosFuel3 + If(chbCftLoaded_3.Checked, CftFuel, 0)
        TotalPos4 = IntPosFuel4 + ExtPosFuel4 + If(chbCftLoaded_4.Checked, CftFuel, 0)
        Total1 = If(m_thisFlight.fuel_initial(0) > 0, m_thisFlight.fuel_initial(0), TotalPos1)
        Total2 = If(m_thisFlight.fuel_initial(1) > 0, m_thisFlight.fuel_initial(1), TotalPos2)
        Total3 = If(m_thisFlight.fuel_initial(2) > 0, m_thisFlight.fuel_initial(2), TotalPos3)
        Total4 = If(m_thisFlight.fuel_initial(3) > 0, m_thisFlight.fuel_initial(3), TotalPos4)
        ShowFuel()
    End Sub

    ''' <summary>Splits each total into internal and external fuel and shows the figures.</summary>
    Private Sub ShowFuel()
        IntFuel1 = Math.Min(Total1, IntPosFuel1) : ExtFuel1 = Total1 - IntFuel1
        IntFuel2 = Math.Min(Total2, IntPosFuel2) : ExtFuel2 = Total2 - IntFuel2
        IntFuel3 = Math.Min(Total3, IntPosFuel3) : ExtFuel3 = Total3 - IntFuel3
        IntFuel4 = Math.Min(Total4, IntPosFuel4) : ExtFuel4 = Total4 - IntFuel4
        lblIntPosFuel1.Text = CStr(IntPosFuel1) : lblIntPosFuel2.Text = CStr(IntPosFuel2)
        lblIntPosFuel3.Text = CStr(IntPosFuel3) : lblIntPosFuel4.Text = CStr(IntPosFuel4)
        lblExtPosFuel1.Text = CStr(ExtPosFuel1) : lblExtPosFuel2.Text = CStr(ExtPosFuel2)
        lblExtPosFuel3.Text = CStr(ExtPosFuel3) : lblExtPosFuel4.Text = CStr(ExtPosFuel4)
        lblTotalPosFuel1.Text = CStr(TotalPos1) : lblTotalPosFuel2.Text = CStr(TotalPos2)
        lblTotalPosFuel3.Text = CStr(TotalPos3) : lblTotalPosFuel4.Text = CStr(TotalPos4)
        lblIntFuel1.Text = CStr(IntFuel1) : lblIntFuel2.Text = CStr(IntFuel2)
        lblIntFuel3.Text = CStr(IntFuel3) : lblIntFuel4.Text = CStr(IntFuel4)
        lblExtFuel1.Text = CStr(ExtFuel1) : lblExtFuel2.Text = CStr(ExtFuel2)
        lblExtFuel3.Text = CStr(ExtFuel3) : lblExtFuel4.Text = CStr(ExtFuel4)
        lblTotalFuel1.Text = CStr(Total1) : lblTotalFuel2.Text = CStr(Total2)
        lblTotalFuel3.Text = CStr(Total3) : lblTotalFuel4.Text = CStr(Total4)
        lblIntFuelVal.Text = CStr(IntPosFuel1)
        lblExtFuelVal.Text = CStr(ExtPosFuel1)
        lblFullFuelVal.Text = CStr(TotalPos1)
        lblTotalFuelVal.Text = CStr(Total1 - numFuelUsed.Value)
        Dim Bars() As TrackBar = {trbFuel1, trbFuel2, trbFuel3, trbFuel4}
        Dim Totals() As Integer = {Total1, Total2, Total3, Total4}
        Dim Full() As Integer = {TotalPos1, TotalPos2, TotalPos3, TotalPos4}
        For i As Integer = 0 To 3
            If Full(i) > 0 Then Bars(i).Value = Math.Min(Bars(i).Maximum, CInt(Totals(i) * Bars(i).Maximum \ Full(i)))
        Next
    End Sub

    ''' <summary>Fuel in the external tanks of aircraft Ac's loadout (the only loadout when all share one).</summary>
    Private Function GetExtFuel(ByVal Ac As Integer) As Integer
        If m_thisFlight.loadouts = 0 Then Return 0
        Dim Ld As LoadoutStruct = m_thisFlight.loadout(Math.Min(Ac, m_thisFlight.loadouts - 1))
        Dim Fuel As Integer = 0
        For h As Integer = 0 To Ld.WeaponID.Length - 1
            If Ld.WeaponCount(h) = 0 Or Ld.WeaponID(h) >= fclsMain.WeaponDataEntries.Length Then Continue For
            Dim Ct As Integer = fclsMain.WeaponDataEntries(Ld.WeaponID(h)).Index
            If Ct > 0 And Ct < fclsMain.classTableEntries.Length Then
                ' Fuel tanks are weapons of class info 7/4; their Strength is the fuel they hold.
                If fclsMain.classTableEntries(Ct).vuClassData.classInfo_(VU_CLASS) = 7 And fclsMain.classTableEntries(Ct).vuClassData.classInfo_(VU_TYPE) = 4 Then
                    Fuel += fclsMain.WeaponDataEntries(Ld.WeaponID(h)).Strength * Ld.WeaponCount(h)
                End If
            End If
        Next
        Return Fuel
    End Function

    ''' <summary>Aircraft Ac (0 to 3) carries no external fuel.</summary>
    Private Sub EmptyExtTanks(ByVal Ac As Integer)
        Select Case Ac
            Case 0 : Total1 = IntFuel1
            Case 1 : Total2 = IntFuel2
            Case 2 : Total3 = IntFuel3
            Case 3 : Total4 = IntFuel4
        End Select
        m_thisFlight.fuel_initial(Ac) = New Integer() {Total1, Total2, Total3, Total4}(Ac)
        ShowFuel()
    End Sub

    ''' <summary>The fuel bar of aircraft Ac sets its fuel as a part of its full load.</summary>
    Private Sub FuelFromBar(ByVal Ac As Integer, ByVal Bar As TrackBar)
        Dim Full As Integer = New Integer() {TotalPos1, TotalPos2, TotalPos3, TotalPos4}(Ac)
        Dim Fuel As Integer = Full * Bar.Value \ Bar.Maximum
        Select Case Ac
            Case 0 : Total1 = Fuel
            Case 1 : Total2 = Fuel
            Case 2 : Total3 = Fuel
            Case 3 : Total4 = Fuel
        End Select
        m_thisFlight.fuel_initial(Ac) = Fuel
        ShowFuel()
    End Sub

    Private Sub trbFuel_Scroll(sender As Object, e As EventArgs) Handles trbFuel1.Scroll, trbFuel2.Scroll, trbFuel3.Scroll, trbFuel4.Scroll
        FuelFromBar(Array.IndexOf(New TrackBar() {trbFuel1, trbFuel2, trbFuel3, trbFuel4}, sender), DirectCast(sender, TrackBar))
    End Sub

    Private Sub btnEmptyExtTank_Click(sender As Object, e As EventArgs) Handles btnEmptyExtTanks1.Click, btnEmptyExtTank2.Click, btnEmptyExtTank3.Click, btnEmptyExtTank4.Click
        EmptyExtTanks(Array.IndexOf(New Button() {btnEmptyExtTanks1, btnEmptyExtTank2, btnEmptyExtTank3, btnEmptyExtTank4}, sender))
    End Sub

    ''' <summary>Empties the external tanks of every aircraft of the flight.</summary>
    Private Sub btnEmptyExtTanks_Click(sender As Object, e As EventArgs) Handles btnEmptyExtTanks.Click
        For i As Integer = 0 To NrOfAc - 1
            EmptyExtTanks(i)
        Next
    End Sub

    Private Sub chbCftLoaded_Click(sender As Object, e As EventArgs) Handles chbCftLoaded_1.Click, chbCftLoaded_2.Click, chbCftLoaded_3.Click, chbCftLoaded_4.Click
        SetFuel()
    End Sub

    Private Sub btnAdvancedFuel_Click(sender As Object, e As EventArgs) Handles btnAdvancedFuel.Click
        grpFuel.Visible = Not grpFuel.Visible
    End Sub

    Private Sub numFuelUsed_ValueChanged(sender As Object, e As EventArgs) Handles numFuelUsed.ValueChanged
        lblTotalFuelVal.Text = CStr(Total1 - numFuelUsed.Value)
    End Sub
#End Region

#Region "Loadout"
    ''' <summary>
    ''' Most stores of the named weapon hardpoint Hpt of the flight's aircraft takes: from the
    ''' hardpoint's weapon list when its count is 255, else its fixed weapon's count. 0 when the
    ''' weapon does not fit there.
    ''' </summary>
    Private Function GetHptMax(ByVal Hpt As Integer, ByVal WpnName As String) As Integer
        Dim Wpn As Integer = fclsMain.VehicleDataEntries(AcIdx).Weapon(Hpt)
        Dim WpnMax As Integer = fclsMain.VehicleDataEntries(AcIdx).Weapons(Hpt)
        If WpnMax = 255 Then
            If Wpn < fclsMain.WeaponListDataTable.Length Then
                For j As Integer = 0 To fclsMain.WeaponListDataTable(Wpn).WeaponID.Length - 1
                    If WpnName = fclsMain.GetWpnName(fclsMain.WeaponListDataTable(Wpn).WeaponID(j)) Then Return fclsMain.WeaponListDataTable(Wpn).Quantity(j)
                Next
            End If
            Return 0
        End If
        If WpnName = fclsMain.GetWpnName(Wpn) Then Return WpnMax
        Return 0
    End Function

    ''' <summary>Opens the loadout editor; its loadout replaces the flight's on OK.</summary>
    Private Sub btnChangeLoadout_Click(sender As Object, e As EventArgs) Handles btnChangeLoadout.Click
        Dim frm As New fclsLoadout With {.Loadout = m_thisFlight.loadout, .ClassTableEntries = fclsMain.classTableEntries, _
                                         .WeaponDataEntries = fclsMain.WeaponDataEntries, .WeaponListDataTable = fclsMain.WeaponListDataTable, _
                                         .SimWeaponDataEntries = fclsMain.SimWeaponDataEntries, .UnitDataEntries = fclsMain.UnitDataEntries, _
                                         .VehicleDataEntries = fclsMain.VehicleDataEntries, .AcNr = AcIdx, .NrOfAc = Math.Max(1, NrOfAc), _
                                         .Loc = Me.Location, .W = Me.Width, .H = Me.Height, .PilotSeat = 1}
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            m_thisFlight.loadout = frm.Loadout
            m_thisFlight.loadouts = frm.Loadout.Length
            FillLoadout()
            SetFuel()
        End If
        frm.Dispose()
    End Sub

    ''' <summary>Clears the stores of every hardpoint but the gun's (hardpoint 0).</summary>
    Private Sub btnLoadout_Click(sender As Object, e As EventArgs) Handles btnLoadout.Click
        For i As Integer = 0 To m_thisFlight.loadouts - 1
            For h As Integer = 1 To m_thisFlight.loadout(i).WeaponID.Length - 1
                m_thisFlight.loadout(i).WeaponID(h) = 0
                m_thisFlight.loadout(i).WeaponCount(h) = 0
            Next
        Next
        FillLoadout()
        SetFuel()
    End Sub

    ''' <summary>Puts the aircraft's own gun with its full count back on hardpoint 0 of every loadout.</summary>
    Private Sub btnFixGun_Click(sender As Object, e As EventArgs) Handles btnFixGun.Click
        For i As Integer = 0 To m_thisFlight.loadouts - 1
            m_thisFlight.loadout(i).WeaponID(0) = CUShort(fclsMain.VehicleDataEntries(AcIdx).Weapon(0))
            m_thisFlight.loadout(i).WeaponCount(0) = fclsMain.VehicleDataEntries(AcIdx).Weapons(0)
        Next
        FillLoadout()
    End Sub
#End Region

#Region "Time shift"
    ''' <summary>Marks the time shift field Field as the one numTime edits.</summary>
    Private Sub SelectShiftField(ByVal Field As Label)
        For Each lbl As Label In New Label() {lblDay, lblHour, lblMin, lblSec}
            lbl.ForeColor = If(lbl Is Field, fclsMain.TimeColor, Color.Black)
        Next
        numTime.Value = CInt(Field.Text)
        numTime.Focus()
    End Sub

    Private Sub lblDay_Click(sender As Object, e As EventArgs) Handles lblDay.Click
        SelectShiftField(lblDay)
    End Sub

    Private Sub lblHour_Click(sender As Object, e As EventArgs) Handles lblHour.Click
        SelectShiftField(lblHour)
    End Sub

    Private Sub lblMin_Click(sender As Object, e As EventArgs) Handles lblMin.Click
        SelectShiftField(lblMin)
    End Sub

    Private Sub lblSec_Click(sender As Object, e As EventArgs) Handles lblSec.Click
        SelectShiftField(lblSec)
    End Sub

    ''' <summary>
    ''' numTime writes the selected field; hours wrap at 24, minutes and seconds at 60, days stay
    ''' 0 to 60.
    ''' </summary>
    Private Sub numTime_ValueChanged(sender As Object, e As EventArgs) Handles numTime.ValueChanged
        If lblDay.ForeColor = fclsMain.TimeColor Then
            If numTime.Value < 0 Then numTime.Value = 0
            lblDay.Text = CStr(numTime.Value)
        ElseIf lblHour.ForeColor = fclsMain.TimeColor Then
            If numTime.Value = 24 Then numTime.Value = 0 Else If numTime.Value = -1 Then numTime.Value = 23
            lblHour.Text = Format(numTime.Value, "00")
        ElseIf lblMin.ForeColor = fclsMain.TimeColor Then
            If numTime.Value = 60 Then numTime.Value = 0 Else If numTime.Value = -1 Then numTime.Value = 59
            lblMin.Text = Format(numTime.Value, "00")
        ElseIf lblSec.ForeColor = fclsMain.TimeColor Then
            If numTime.Value = 60 Then numTime.Value = 0 Else If numTime.Value = -1 Then numTime.Value = 59
            lblSec.Text = Format(numTime.Value, "00")
        End If
    End Sub

    Private Sub lblAddDeduct_Click(sender As Object, e As EventArgs) Handles lblAddDeduct.Click
        lblAddDeduct.Text = If(lblAddDeduct.Text = "+", "-", "+")
    End Sub

    ''' <summary>Shifts every steerpoint that is not time locked by the time set.</summary>
    Private Sub btnShiftGo_Click(sender As Object, e As EventArgs) Handles btnShiftGo.Click
        Dim Shift As Long = CLng(lblDay.Text) * L.CampaignDay + CLng(lblHour.Text) * L.CampaignHours + _
                            CLng(lblMin.Text) * L.CampaignMinutes + CLng(lblSec.Text) * L.CampaignSeconds
        If lblAddDeduct.Text = "-" Then Shift = -Shift
        ShiftWaypointTimes(m_thisFlight.waypoints, Shift)
        FillSTPT()
    End Sub

    Private Sub btnShiftReset_Click(sender As Object, e As EventArgs) Handles btnShiftReset.Click
        lblDay.Text = "0"
        lblHour.Text = "00"
        lblMin.Text = "00"
        lblSec.Text = "00"
        lblAddDeduct.Text = "+"
        Minutes()
    End Sub

    Private Sub btnLockTimes_Click(sender As Object, e As EventArgs) Handles btnLockTimes.Click
        SetAllWptFlags(14, True)
    End Sub

    Private Sub btnUnlockTimes_Click(sender As Object, e As EventArgs) Handles btnUnlockTimes.Click
        SetAllWptFlags(14, False)
    End Sub

    Private Sub btnLockSpeeds_Click(sender As Object, e As EventArgs) Handles btnLockSpeeds.Click
        SetAllWptFlags(15, True)
    End Sub

    Private Sub btnUnlockSpeeds_Click(sender As Object, e As EventArgs) Handles btnUnlockSpeeds.Click
        SetAllWptFlags(15, False)
    End Sub
#End Region

#Region "Formation, callsign, mission"
    ''' <summary>Gives every steerpoint the chosen formation (the low 4 bits from build 13261 on).</summary>
    Private Sub cboFormations_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFormations.SelectedIndexChanged
        If Not blnLoaded Or CStr(cboFormations.SelectedItem) = "" Then Exit Sub
        Dim Nr As Integer = L.FormationInteger(CStr(cboFormations.SelectedItem))
        For Each Wpt As Waypoint In m_thisFlight.waypoints
            If fclsMain.Build < 13261 Then
                Wpt.Formation = CByte(Nr)
            Else
                Wpt.Formation = CByte((Wpt.Formation And &HF0) Or Nr)
            End If
        Next
        FillSTPT()
    End Sub

    ''' <summary>Gives every steerpoint the chosen spacing (the high 4 bits, biased by 8).</summary>
    Private Sub cboSpaces_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSpaces.SelectedIndexChanged
        If Not blnLoaded Or CStr(cboSpaces.SelectedItem) = "" Then Exit Sub
        Dim Spacing As Integer = CInt(cboSpaces.SelectedItem)
        For Each Wpt As Waypoint In m_thisFlight.waypoints
            Wpt.Formation = CByte((Wpt.Formation And &HF) Or (((Spacing + 8) And &HF) << 4))
        Next
        FillSTPT()
    End Sub

    Private Sub cboCallsign_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCallsign.SelectedIndexChanged
        If Not blnLoaded Then Exit Sub
        lblCsign.Text = "(" & CStr(fclsMain.GetCallsignID(CStr(cboCallsign.SelectedItem))) & ")"
        lblCallsign.Text = "Callsign: " & CStr(cboCallsign.SelectedItem) & CStr(numCallSign.Value)
    End Sub

    Private Sub numCallSign_ValueChanged(sender As Object, e As EventArgs) Handles numCallSign.ValueChanged
        If Not blnLoaded Then Exit Sub
        lblCallsign.Text = "Callsign: " & CStr(cboCallsign.SelectedItem) & CStr(numCallSign.Value)
    End Sub

    Private Sub cboMission_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMission.SelectedIndexChanged
        If Not blnLoaded Then Exit Sub
        SelAmis = cboMission.SelectedIndex
        lblMissionVal.Text = "(" & CStr(SelAmis) & ")"
        lblName.Text = CStr(cboMission.SelectedItem)
    End Sub

    ''' <summary>Aircraft slots below the count are in the flight (status 1 when unset), the rest not.</summary>
    Private Sub numAc_ValueChanged(sender As Object, e As EventArgs) Handles numAc.ValueChanged
        If Not blnLoaded Then Exit Sub
        For i As Integer = 0 To 3
            If i < numAc.Value Then
                If m_thisFlight.plane_stats(i) = 0 Then m_thisFlight.plane_stats(i) = 1
            Else
                m_thisFlight.plane_stats(i) = 0
            End If
        Next
        NrOfAc = GetNrOfAc()
        SetPilotBoxes()
        FillPlaneStatus()
        FillCft()
    End Sub

    ''' <summary>Reset: the aircraft's status becomes 1 (in the flight).</summary>
    Private Sub btnPlaneStatus_Click(sender As Object, e As EventArgs) Handles btnPlaneStatus1.Click, btnPlaneStatus2.Click, btnPlaneStatus3.Click, btnPlaneStatus4.Click
        Dim Ac As Integer = Array.IndexOf(New Button() {btnPlaneStatus1, btnPlaneStatus2, btnPlaneStatus3, btnPlaneStatus4}, sender)
        m_thisFlight.plane_stats(Ac) = 1
        NrOfAc = GetNrOfAc()
        FillPlaneStatus()
    End Sub

    ''' <summary>A laser code outside the range the label names (1511 to 1788) is refused.</summary>
    Private Sub txtLaserCode_Leave(sender As Object, e As EventArgs) Handles txtLaserCode_1.Leave, txtLaserCode_2.Leave, txtLaserCode_3.Leave, txtLaserCode_4.Leave
        Dim Box As TextBox = DirectCast(sender, TextBox)
        Dim Seat As Integer = Array.IndexOf(New TextBox() {txtLaserCode_1, txtLaserCode_2, txtLaserCode_3, txtLaserCode_4}, Box)
        If IsNumeric(Box.Text) AndAlso CInt(Box.Text) >= 1511 AndAlso CInt(Box.Text) <= 1788 Then
            m_thisFlight.laserCode(Seat) = CInt(Box.Text)
        Else
            MessageBox.Show("Laser codes run from 1511 to 1788.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Box.Text = CStr(m_thisFlight.laserCode(Seat))
        End If
    End Sub

    ''' <summary>The position's coordinates follow the X/Y boxes.</summary>
    Private Sub txtXY_TextChanged(sender As Object, e As EventArgs) Handles txtX.TextChanged, txtY.TextChanged
        If Not IsNumeric(txtX.Text) Or Not IsNumeric(txtY.Text) Then Exit Sub
        Dim strCoord As String = objC.FeetToCoordsBoth(CInt((CSng(txtY.Text) + 0.5F) * P.KM_TO_FT), CInt((CSng(txtX.Text) + 0.5F) * P.KM_TO_FT))
        lblCoordinates.Text = "N" & objC.GetNorthDeg(strCoord) & " / E" & objC.GetEastDeg(strCoord)
    End Sub
#End Region

#Region "Other dialogs"
    Private Sub btnAdvOptions_Click(sender As Object, e As EventArgs) Handles btnAdvOptions.Click
        Dim frm As New fclsAdvFltOptions With {.FltNr = FlightNr, .thisFlight = m_thisFlight}
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub btnPackage_Click(sender As Object, e As EventArgs) Handles btnPackage.Click
        If Package = -1 Then Exit Sub
        Dim frm As New fclsAdvPackOptions With {.FltNr = Package, .thisPackage = m_Packages(Package)}
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub btnSquadron_Click(sender As Object, e As EventArgs) Handles btnSquadron.Click
        If Squad = -1 Then Exit Sub
        Dim frm As New fclsSquadron With {.SquadNr = Squad, .OffMapAbList = m_OffMapAbList, .classTableEntries = m_classTableEntries, _
                                          .UnitDataEntries = m_UnitDataEntries, .WeaponDataEntries = m_WeaponDataEntries}
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>Moves the flight into another package of its side that has room.</summary>
    Private Sub btnMoveToPackage_Click(sender As Object, e As EventArgs) Handles btnMoveToPackage.Click
        Dim frm As New fclsChangeFlight With {.ChangeWhat = "Package", .OwnerNr = OwnerNr}
        If Package <> -1 Then frm.PackageName = m_Packages(Package).campId
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            For i As Integer = 0 To fclsMain.PackageTable.Length - 1
                If fclsMain.PackageTable(i).campId = frm.PackageName Then
                    fclsMain.MoveFlightToPackage(FlightNr, i)
                    FillFlight()
                    Exit For
                End If
            Next
        End If
        frm.Dispose()
    End Sub

    ''' <summary>Gives the flight another aircraft type of its kind (a flight class naming that vehicle).</summary>
    Private Sub btnChangeAircraft_Click(sender As Object, e As EventArgs) Handles btnChangeAircraft.Click
        Dim Ct As Integer = m_thisFlight.entityType - ENTITY_TYPE_OFFSET
        Dim frm As New fclsChangeFlight With {.ChangeWhat = "Aircraft", .VehName = VehName, .CT = Ct, _
                                              .classTableEntries = fclsMain.classTableEntries, .UnitDataEntries = fclsMain.UnitDataEntries, _
                                              .YearOn = fclsMain.blnYearOn, .YearSelected = fclsMain.YearSelected}
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            fclsMain.blnYearOn = frm.YearOn
            fclsMain.YearSelected = frm.YearSelected
            Dim Info() As Byte = fclsMain.classTableEntries(Ct).vuClassData.classInfo_
            For i As Integer = 0 To fclsMain.classTableEntries.Length - 1
                Dim Other() As Byte = fclsMain.classTableEntries(i).vuClassData.classInfo_
                If Other(0) = Info(0) And Other(1) = Info(1) And Other(2) = Info(2) AndAlso _
                   fclsMain.GetVehName(fclsMain.classTableEntries(i).dataType) = frm.VehName Then
                    m_thisFlight.entityType = CUShort(i + ENTITY_TYPE_OFFSET)
                    LoadData()
                    FillFlight()
                    Exit For
                End If
            Next
        End If
        frm.Dispose()
    End Sub

    ''' <summary>Gives the flight to another squadron flying its aircraft.</summary>
    Private Sub btnAssignToOtherSq_Click(sender As Object, e As EventArgs) Handles btnAssignToOtherSq.Click
        Dim DataNr As Integer = fclsMain.classTableEntries(m_thisFlight.entityType - ENTITY_TYPE_OFFSET).dataType
        Dim frm As New fclsSelectSq With {.FlightVeh = fclsMain.UnitDataEntries(DataNr).VehicleType(0)}
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso frm.SquadNr <> -1 Then
            m_thisFlight.squadron = fclsMain.SquadronTable(frm.SquadNr).id
            LoadData()
            FillPilotBoxs()
            FillPilots()
            FillFlight()
        End If
        frm.Dispose()
    End Sub

    ''' <summary>Model of the flight's aircraft, by its visual type.</summary>
    Private Function GetVisType() As Integer
        Return fclsMain.classTableEntries(fclsMain.VehicleDataEntries(AcIdx).Index).visType(0)
    End Function

    Private Sub btnViewModel_Click(sender As Object, e As EventArgs) Handles btnViewModel.Click
        Dim VisType As Integer = GetVisType()
        If (fclsMain.MinorPart >= 35) And (fclsMain.Build >= 20413) Then
            Dim model As New clsModelInBms With {.FalconDir = fclsMain.strFalconDir, .Theater = fclsMain.Theater}
            model.ViewModel(VisType, 0)
        Else
            Dim ModelPlayer As New clsOglLod With {.Build = fclsMain.Build, .ProgramPath = fclsMain.ProgramPath, _
                                                   .FalconDir = fclsMain.strFalconDir, .objectdir = fclsMain.objectdir}
            ModelPlayer.ViewModel(fclsMain.HDRTable.Parents(VisType).Lods(0).Nr)
        End If
    End Sub

    ''' <summary>Shows the skins (texture sets) of the aircraft's model.</summary>
    Private Sub ViewSkin()
        Dim VisType As Integer = GetVisType()
        Dim frm As New fclsSkins With {.ParentNr = VisType, .TextSets = Math.Max(1, CInt(fclsMain.HDRTable.Parents(VisType).nTextureSets))}
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub btnViewSkin_Click(sender As Object, e As EventArgs) Handles btnViewSkin1.Click, btnViewSkin2.Click, btnViewSkin3.Click, btnViewSkin4.Click
        ViewSkin()
    End Sub

    Private Sub btnShowFlightplan_Click(sender As Object, e As EventArgs) Handles btnShowFlightplan.Click
        grpFlightplan.Visible = Not grpFlightplan.Visible
    End Sub
#End Region

#Region "Apply, delete, close"
    ''' <summary>Writes the edited boxes into the flight record.</summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        If fclsMain.GetCallsignID(CStr(cboCallsign.SelectedItem)) <> -1 Then
            m_thisFlight.callsign_id = CByte(fclsMain.GetCallsignID(CStr(cboCallsign.SelectedItem)))
        End If
        m_thisFlight.callsign_num = CByte(numCallSign.Value)
        m_thisFlight.mission = CByte(SelAmis)
        m_thisFlight.fuel_burnt = CInt(numFuelUsed.Value)
        If IsNumeric(txtX.Text) Then m_thisFlight.x = CShort(txtX.Text)
        If IsNumeric(txtY.Text) Then m_thisFlight.y = CShort(txtY.Text)
        Dim Boxes() As ComboBox = {cboPilot1, cboPilot2, cboPilot3, cboPilot4}
        For i As Integer = 0 To 3
            If Boxes(i).SelectedIndex <> -1 Then m_thisFlight.pilots(i) = CByte(Boxes(i).SelectedIndex)
        Next
        If fclsMain.MinorPart >= 36 And fclsMain.Build >= 24132 And m_FileVer >= 108 Then
            Dim Chl() As TextBox = {txtTcnChl_1, txtTcnChl_2, txtTcnChl_3, txtTcnChl_4}
            Dim Band() As TextBox = {txtTcnBand_1, txtTcnBand_2, txtTcnBand_3, txtTcnBand_4}
            For i As Integer = 0 To 3
                m_thisFlight.TacanChannel(i) = CByte(If(IsNumeric(Chl(i).Text), CInt(Chl(i).Text), 0))
                If Band(i).Text <> "" Then m_thisFlight.TacanBand(i) = CByte(Asc(Band(i).Text))
            Next
        End If
        fclsMain.FlightTable(FlightNr) = m_thisFlight
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    ''' <summary>Deletes the flight (out of its package too) and closes the dialog.</summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If MessageBox.Show("Are you sure you want to delete this flight?", "Warning", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        fclsMain.DeleteFlight(FlightNr)
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub fclsFlight_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
#End Region

End Class
End Namespace
