' Fills the steerpoint grid of the flight form with one row per waypoint of m_thisFlight. For each
' waypoint it works out a target label, the heading and leg distance from the previous waypoint,
' hold time, map coordinates, true and calibrated speed, and formation and spacing text, then
' colours the spacing cell. The loop also writes the computed true airspeed back into each
' waypoint's Speed and sets the shared VehName field for air targets. Afterwards the text box and
' the grid selection follow the flight's current waypoint.
Imports System.Math
Imports BMSUtils
Imports BMSUtils.F4Utils
Imports BMSUtils.F4Constants
Imports BMSUtils.F4Structs
Imports BMSUtils.F4Enums

Namespace MissionCommander
Partial Public Class fclsFlight
    Inherits System.Windows.Forms.Form

#Region "Referenzen und Klassenvariablen"
    ' = unit data name from unit data table
#End Region

#Region "STPT Functions"
    '-------------------------------------------------------------------------
    ' STPT Functions
    '-------------------------------------------------------------------------
    Private Sub FillSTPT()
        Dim I, n, wpnr, index As Integer
        Dim distance, tas, cas As Single
        Dim tgtname2, formationStr, upFormation As String
        Dim tgtname, northing, easting, isLocked, isSpeedLocked, distString As String
        Dim dataType As Integer = 0
        Dim formationnr As Byte = 0, spacedepth As SByte = 0
        Dim tempHTime As UInteger
        Dim tgtX, tgtY As Integer
        Dim holdString As String
        Dim isAirbase As Boolean = False

        ' Rows are rebuilt from scratch, so the row index always equals the waypoint index used by
        ' dgvSTPTs(11, wpnr) below.
        dgvSTPTs.Rows.Clear()

        For wpnr = 0 To m_thisFlight.waypoints.Length - 1
            isAirbase = False
            ' A target number of zero means the waypoint has no target, so the label starts empty
            ' and may later carry the hold time instead.
            If m_thisFlight.waypoints(wpnr).TargetID.num_ = 0 Then
                tgtname2 = ""
            Else
                index = fclsMain.GetObjNr(m_thisFlight.waypoints(wpnr).TargetID)
                ' From file version 104 the first designated target is tried first, with TargetID
                ' only as a fallback when it resolves to no objective.
                If m_FileVer >= 104 Then
                    index = fclsMain.GetObjNr(m_thisFlight.waypoints(wpnr).DesignatedTargetID(0))
                    If index < 0 Then index = fclsMain.GetObjNr(m_thisFlight.waypoints(wpnr).TargetID)
                Else
                    index = fclsMain.GetObjNr(m_thisFlight.waypoints(wpnr).TargetID)
                End If

                ' When no objective matches, the ID is looked up as a unit; air units read
                ' "vehicle - unit name", other units read "number, ordinal suffix, unit name,
                ' type".
                If index = -1 Then
                    I = fclsMain.GetUnitNrinUnitTable(m_thisFlight.waypoints(wpnr).TargetID)
                    If I = -1 Then
                        tgtname2 = ""
                    Else
                        n = fclsMain.UnitTable(I).entityType - ENTITY_TYPE_OFFSET
                        dataType = fclsMain.classTableEntries(n).dataType
                        Dim domain As Byte = fclsMain.classTableEntries(n).vuClassData.classInfo_(VU_STYPE)

                        If domain = UnitDomain.Air Then
                            tgtname = L.FixName(fclsMain.UnitDataEntries(dataType).Name)
                            VehName = fclsMain.GetUnitVehName(dataType)
                            tgtname2 = VehName & " - " & tgtname
                        Else
                            tgtname2 = CStr(fclsMain.UnitTable(I).name_id) & L.GetNumExt(CInt(fclsMain.UnitTable(I).name_id)) & " " &
                            L.FixName(fclsMain.UnitDataEntries(dataType).Name) & " " &
                            L.TypeToString(fclsMain.classTableEntries(n).vuClassData.classInfo_(VU_DOMAIN),
                                    fclsMain.classTableEntries(n).vuClassData.classInfo_(VU_CLASS),
                                    fclsMain.classTableEntries(n).vuClassData.classInfo_(VU_TYPE))
                        End If
                    End If
                ElseIf index >= 0 Then
                    If isAirbase Then
                        tgtname2 = fclsMain.GetAirbaseName(fclsMain.ObjectiveTable(index).id)
                    Else
                        tgtname2 = fclsMain.GetObjTName(fclsMain.ObjectiveTable(index).id)
                    End If
                Else
                    tgtname2 = fclsMain.GetTgtName(m_thisFlight.waypoints(wpnr).TargetID) _
                                & " (" & m_thisFlight.waypoints(wpnr).TargetID.num_ & ")"
                End If

            End If

            'Heading
            If wpnr = 0 Then
                ' The first waypoint has no incoming leg, so its heading, distance and speeds stay
                ' 0.
                n = 0
            Else
                n = FlightHeading(wpnr)
            End If

            distance = 0
            If wpnr > 0 Then distance = (L.GridDistance(m_thisFlight.waypoints(wpnr - 1).GridX,
             m_thisFlight.waypoints(wpnr - 1).GridY, m_thisFlight.waypoints(wpnr).GridX, m_thisFlight.waypoints(wpnr).GridY))
            ' The grid distance is divided by P.NM_TO_KM and rounded to one decimal, so a quotient
            ' of 12.345 shows as "12.3".
            distance /= P.NM_TO_KM
            distance = Round(distance, 1)
            distString = Format(distance, "#0.0")

            ' A hold exists only when departure differs from arrival; the unsigned difference is
            ' the hold length, shown with hours only when it reaches L.CampaignHours.
            If m_thisFlight.waypoints(wpnr).Depart = m_thisFlight.waypoints(wpnr).Arrive Then
                holdString = ""
            Else
                holdString = L.GetTimeDay(m_thisFlight.waypoints(wpnr).Depart)
                tempHTime = m_thisFlight.waypoints(wpnr).Depart - m_thisFlight.waypoints(wpnr).Arrive

                ' The hold time replaces the label only for waypoints without a resolved target
                ' name.
                If tgtname2 = "" Then
                    If tempHTime >= L.CampaignHours Then
                        tgtname2 = "Hold time: " & L.GetTime(tempHTime)
                    Else
                        tgtname2 = "Hold time: " & L.GetTimeNoHour(tempHTime)
                    End If
                End If
            End If

            ' Adding 0.5 takes the centre of the grid cell before scaling to feet;
            ' FeetToCoordsBoth takes the Y value first.
            tgtX = CInt((m_thisFlight.waypoints(wpnr).GridX + 0.5F) * P.KM_TO_FT)
            tgtY = CInt((m_thisFlight.waypoints(wpnr).GridY + 0.5F) * P.KM_TO_FT)
            northing = ""
            northing = objC.FeetToCoordsBoth(tgtY, tgtX)
            ' easting receives the text from GetNorthDeg and tgtname the text from GetEastDeg; the
            ' row places them in columns 1 and 2.
            easting = objC.GetNorthDeg(northing)
            tgtname = objC.GetEastDeg(northing)
            If GetWptFlag(m_thisFlight.waypoints(wpnr).Flags, WptFlags.Locked) Then
                isLocked = "Locked"
            Else
                isLocked = ""
            End If

            If wpnr = 0 Then
                tas = 0
                cas = 0
            Else
                ' True airspeed comes from the leg between the previous departure and this
                ' arrival, and calibrated speed is derived from it at altitude GridZ * 10.
                tas = fclsMain.GetTasGrid(m_thisFlight.waypoints(wpnr - 1).GridX, m_thisFlight.waypoints(wpnr - 1).GridY, m_thisFlight.waypoints(wpnr - 1).Depart, _
                                m_thisFlight.waypoints(wpnr).GridX, m_thisFlight.waypoints(wpnr).GridY, m_thisFlight.waypoints(wpnr).Arrive)
                cas = fclsMain.GetCasFromTas(tas, CInt(m_thisFlight.waypoints(wpnr).GridZ * 10))
            End If
            ' Both speeds are rounded up and capped, so 412.3 becomes 413 and 1200 becomes 999.
            tas = CSng(Min(Ceiling(tas), 999))
            cas = CSng(Min(Ceiling(cas), 999))

            ' This writes back into the flight data, so filling the grid changes the waypoint's
            ' stored speed.
            m_thisFlight.waypoints(wpnr).Speed = CUInt(tas)

            If GetWptFlag(m_thisFlight.waypoints(wpnr).Flags, WptFlags.SpeedLocked) Then
                isSpeedLocked = "Locked"
            Else
                isSpeedLocked = ""
            End If

            ' Builds below 13261 show the raw formation byte, and spacedepth keeps its initial 0,
            ' so those spacing cells are painted white.
            If fclsMain.Build < 13261 Then
                formationStr = L.FormationString(m_thisFlight.waypoints(wpnr).Formation) & " (" & m_thisFlight.waypoints(wpnr).Formation & ") "
                upFormation = "(*) Norm"
            Else
                Dim myFormation As Byte = m_thisFlight.waypoints(wpnr).Formation
                ' The low nibble is the formation number and the high nibble minus 8 is a signed
                ' spacing; for example byte 147 (0x93) gives formation 3 and spacing +1, and the
                ' full range is -8 to +7.
                formationnr = CByte(myFormation And 15)
                spacedepth = CSByte(((myFormation >> 4) And 15) - 8)
                formationStr = L.FormationString(formationnr)
                ' The spacing converts to text implicitly; positive values get an explicit plus
                ' sign, so 2 reads "+2" followed by the spacing name.
                upFormation = spacedepth
                If spacedepth > 0 Then
                    upFormation = "+" & spacedepth
                End If
                upFormation &= " " & L.SpacingString(spacedepth)
            End If

            dgvSTPTs.Rows.Add(New Object() {wpnr + 1, easting, tgtname, m_thisFlight.waypoints(wpnr).GridZ * 10, n, _
            distString, L.GetTimeDay(m_thisFlight.waypoints(wpnr).Arrive), isLocked, L.ActionString(CInt(m_thisFlight.waypoints(wpnr).Action)), _
            L.ActionString(CInt(m_thisFlight.waypoints(wpnr).RouteAction)), formationStr, upFormation, m_thisFlight.waypoints(wpnr).Speed, _
            cas, isSpeedLocked, tgtname2, holdString})

            ' Column 11 holds the spacing text; values from -4 to -1 shade from orange to yellow,
            ' 0 is white, 1 to 4 deepen to blue, and any other value keeps the cell's default
            ' colour.
            If spacedepth = -4 Then
                dgvSTPTs.CurrentCell = dgvSTPTs(11, wpnr)
                dgvSTPTs.CurrentCell.Style.BackColor = Color.FromArgb(255, 100, 0)
            ElseIf spacedepth = -3 Then
                dgvSTPTs.CurrentCell = dgvSTPTs(11, wpnr)
                dgvSTPTs.CurrentCell.Style.BackColor = Color.FromArgb(255, 160, 0)
            ElseIf spacedepth = -2 Then
                dgvSTPTs.CurrentCell = dgvSTPTs(11, wpnr)
                dgvSTPTs.CurrentCell.Style.BackColor = Color.FromArgb(255, 200, 0)
            ElseIf spacedepth = -1 Then
                dgvSTPTs.CurrentCell = dgvSTPTs(11, wpnr)
                dgvSTPTs.CurrentCell.Style.BackColor = Color.FromArgb(255, 250, 0)
            ElseIf spacedepth = 0 Then
                dgvSTPTs.CurrentCell = dgvSTPTs(11, wpnr)
                dgvSTPTs.CurrentCell.Style.BackColor = Color.White
            ElseIf spacedepth = 1 Then
                dgvSTPTs.CurrentCell = dgvSTPTs(11, wpnr)
                dgvSTPTs.CurrentCell.Style.BackColor = Color.FromArgb(200, 200, 255)
            ElseIf spacedepth = 2 Then
                dgvSTPTs.CurrentCell = dgvSTPTs(11, wpnr)
                dgvSTPTs.CurrentCell.Style.BackColor = Color.FromArgb(160, 160, 255)
            ElseIf spacedepth = 3 Then
                dgvSTPTs.CurrentCell = dgvSTPTs(11, wpnr)
                dgvSTPTs.CurrentCell.Style.BackColor = Color.FromArgb(100, 100, 255)
            ElseIf spacedepth = 4 Then
                dgvSTPTs.CurrentCell = dgvSTPTs(11, wpnr)
                dgvSTPTs.CurrentCell.Style.BackColor = Color.FromArgb(50, 50, 255)
            End If
        Next wpnr

        ' current_wp is one-based, hence the minus one when selecting the row.
        txtCurrWpt.Text = CStr(m_thisFlight.current_wp)

        ' A current waypoint outside the rows, such as 0, makes the indexer throw, and the
        ' exception is swallowed, leaving the selection on the last coloured cell.
        Try
            dgvSTPTs.CurrentCell = dgvSTPTs(0, m_thisFlight.current_wp - 1)
        Catch ex As Exception

        End Try

    End Sub

#End Region


End Class
End Namespace
