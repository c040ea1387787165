' Builds a departure timetable image for one airbase and shows it as the background of a panel on
' this form. The caller sets DepNr (plus the other properties) before the form loads, and the Load
' handler renders at once. CreateAptSchedule matches every flight whose first waypoint targets
' that objective, sorts them by departure time, and draws one text row per flight on a white
' bitmap. Shown then sizes the form around btnClose and centres it over fclsMain. Flight,
' objective, unit, squadron and package data all come from fclsMain's tables.
Namespace MissionCommander
Public Class fclsAptSchedule

    ''' <summary>
    ''' Display name of the departure airbase, with the words Airbase, Highwaystrip and Airstrip
    ''' removed; used in the title and in the empty-schedule message.
    ''' </summary>
    Private Airport As String
    ''' <summary>
    ''' Index into fclsMain.ObjectiveTable of the airbase to list; -1 makes CreateAptSchedule draw
    ''' nothing.
    ''' </summary>
    Private m_DepNr As Integer
    Private m_DcPath As String
    Private m_MissionName As String
    Private m_Package As String
    Private m_Callsign As String

    Public Property DepNr As Integer
        Get
            Return m_DepNr
        End Get
        Set(ByVal value As Integer)
            m_DepNr = value
        End Set
    End Property

    Public Property DcPath As String
        Get
            Return m_DcPath
        End Get
        Set(ByVal value As String)
            m_DcPath = value
        End Set
    End Property

    Public Property MissionName As String
        Get
            Return m_MissionName
        End Get
        Set(ByVal value As String)
            m_MissionName = value
        End Set
    End Property

    Public Property Package As String
        Get
            Return m_Package
        End Get
        Set(ByVal value As String)
            m_Package = value
        End Set
    End Property

    Public Property Callsign As String
        Get
            Return m_Callsign
        End Get
        Set(ByVal value As String)
            m_Callsign = value
        End Set
    End Property

    ''' <summary>
    ''' DepNr must already be set here, because the schedule is rendered only once, during Load.
    ''' </summary>
    Private Sub fclsAptSchedule_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btnSaveJpg.Visible = False
        CreateAptSchedule()
    End Sub

    Private Sub fclsChangeBattalion_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Sizes the form to end 40 px right of and 45 px below btnClose, so the layout depends on
        ' where that button sits.
        Me.Width = btnClose.Location.X + btnClose.Width + 40
        Me.Height = btnClose.Location.Y + btnClose.Height + 45
        Dim p As Point
        With p
            ' The halves are Double and are converted back to Integer when assigned to the Point
            ' fields.
            .X = fclsMain.Location.X + fclsMain.Width / 2
            .Y = fclsMain.Location.Y + fclsMain.Height / 2
        End With

        Dim p2 As Point
        With p2
            .X = p.X - Me.Width / 2
            .Y = p.Y - Me.Height / 2
        End With
        Me.Location = p2
    End Sub

    ''' <summary>
    ''' Collects up to 100 flights that depart from DepNr, orders them, and paints the table. Only
    ''' the bitmap survives, because it is handed to the panel; the graphics, brush and fonts are
    ''' disposed on both exit paths.
    ''' </summary>
    Private Sub CreateAptSchedule()
        Dim camplib As New BMSUtils.CampLib
        Dim objnr As Integer
        Dim flightnr As Integer
        ' Rows hold the FlightTable index and the first-waypoint Depart time; 101 rows exist, so
        ' reading row i2 stays in bounds even when i2 reaches 100.
        Dim sq(100, 1) As UInteger
        Dim i, j As Integer
        Dim tempID As BMSUtils.F4Structs.VU_ID
        Dim tmpUnit As Integer
        Dim time As UInteger
        ' Flight indices in departure order, grown one slot at a time by ReDim Preserve.
        Dim sq2() As Integer = New Integer() {}
        Dim text, time_text, fname, pname, pnr, vname As String
        Dim font As New Font("Microsoft Sans Serif", 12, FontStyle.Regular)
        Dim fontBold As New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        Dim font2 As New Font("Microsoft Sans Serif", 16, FontStyle.Bold)
        Dim map As New Bitmap(600, 1200)
        Dim mapGr As Graphics = Graphics.FromImage(map)
        Dim blackBrush As New SolidBrush(Color.Black)
        mapGr.Clear(Color.White)
        If DepNr <> -1 Then
            ' Without a flight table nothing is drawn and the panel image is left unchanged.
            If fclsMain.FlightTable Is Nothing Then
                mapGr.Dispose()
                blackBrush.Dispose()
                font.Dispose()
                fontBold.Dispose()
                font2.Dispose()
                Exit Sub
            End If
            Dim name As String = fclsMain.GetAirbaseName(fclsMain.ObjectiveTable(DepNr).id)
            Airport = name
            Airport = Airport.Replace("Airbase", "")
            Airport = Airport.Replace("Highwaystrip", "")
            Airport = Airport.Replace("Airstrip", "")
            Airport = Trim(Airport)
            Dim i2 As Integer = 0
            Dim carrier As Boolean = fclsMain.IsCarrierObjective(DepNr)
            For i = 0 To fclsMain.FlightTable.Length - 1
                ' A flight counts as departing from a place when its first waypoint targets that
                ' place.
                tempID = fclsMain.FlightTable(i).waypoints(0).TargetID
                objnr = fclsMain.GetObjNr(tempID)
                ' When the target is not an objective, it is looked up as a unit. The first
                ' objective whose entityType equals that unit's data Fuel value plus
                ' ENTITY_TYPE_OFFSET then stands in for it. If nothing matches, objnr stays -1 and
                ' the flight is skipped.
                If objnr = -1 Then
                    'get unitnr -> entitynr in unittable
                    tmpUnit = fclsMain.GetUnitNrinUnitTable(fclsMain.FlightTable(i).waypoints(0).TargetID)
                    If tmpUnit <> -1 Then
                        Dim objtable2 As Integer = fclsMain.GetUnitNr(fclsMain.UnitTable(tmpUnit).entityType - ENTITY_TYPE_OFFSET)
                        'find unit in objectivetable with same entitytype in unitdata
                        For c = 0 To fclsMain.ObjectiveTable.Length - 1
                            Dim queryObj As Integer = fclsMain.UnitDataEntries(objtable2).Fuel + ENTITY_TYPE_OFFSET
                            If fclsMain.ObjectiveTable(c).entityType = queryObj Then
                                tempID = fclsMain.ObjectiveTable(c).id
                                objnr = fclsMain.GetObjNr(tempID)
                                Exit For
                            End If
                        Next
                    End If
                End If
                If objnr = DepNr Then
                    sq(i2, 0) = i
                    sq(i2, 1) = fclsMain.FlightTable(i).waypoints(0).Depart
                    i2 = i2 + 1
                End If
                ' Stops at 100 matches, so any further flights from this airbase are left out.
                If i2 = 100 Then
                    Exit For
                End If
            Next
            ' Selection sort: each pass finds the smallest remaining time and appends one flight.
            ' Taken rows are set to INFINITE_TIME so they never win again.
            For i = 0 To i2 - 1
                time = camplib.INFINITE_TIME
                j = 0
                For c = 0 To i2
                    j = sq(c, 0)
                    Dim time2 As UInteger = sq(c, 0 + 1)
                    ' Zero times are ignored, so flights with Depart 0 are never picked. Example:
                    ' times 300, 0, 120 yield rows 2 then 0, and the third pass appends nothing.
                    If time2 <> 0 Then
                        If time2 < time Then
                            time = time2
                        End If
                    End If
                Next
                For c = 0 To i2 - 1
                    j = sq(c, 0)
                    'sq 0=index 1=dep
                    Dim time_sq As UInteger = sq(c, 0 + 1)
                    Dim time_neu As UInteger = fclsMain.FlightTable(j).waypoints(0).Depart
                    ' Among equal times, the earliest row in table order is taken first; the rest
                    ' follow in later passes.
                    If time = time_neu And time_sq <> camplib.INFINITE_TIME Then
                        ReDim Preserve sq2(sq2.Length)
                        sq2(sq2.Length - 1) = j
                        sq(c, 0 + 1) = camplib.INFINITE_TIME
                        Exit For
                    End If
                Next
            Next
            Dim y, x As Integer
            y = font.Height
            ' Column positions are multiples of the 12-point size: x = 12, 108, 216, 324, 384 and
            ' 444 for time, aircraft, callsign, squad, package and mission.
            x = (1 * font.Size)

            text = "Departures from " & Airport
            mapGr.DrawString(text, font2, blackBrush, x, y)
            y = y + font.Height * 2
            ' Header and rows share the same x increments (8, 9, 9, 5, 5), so changing one column
            ' means changing both blocks.
            If sq2.Length > 0 Then

                'write header
                Dim time_text2, aircraft, callsign, squad, pack, mission As String

                time_text2 = "Dep Time"
                x = 1 * font.Size
                mapGr.DrawString(time_text2, fontBold, blackBrush, x, y)

                aircraft = "Aircraft"
                x = x + 8 * font.Size
                mapGr.DrawString(aircraft, fontBold, blackBrush, x, y)

                callsign = "Callsign"
                x = x + 9 * font.Size
                mapGr.DrawString(callsign, fontBold, blackBrush, x, y)

                squad = "Squad"
                x = x + 9 * font.Size
                mapGr.DrawString(squad, fontBold, blackBrush, x, y)

                pack = "Pack"
                x = x + 5 * font.Size
                mapGr.DrawString(pack, fontBold, blackBrush, x, y)

                mission = "Mission"
                x = x + 5 * font.Size
                mapGr.DrawString(mission, fontBold, blackBrush, x, y)

                y = y + font.Height * 2


                Dim squadname As String
                Dim squadID As Integer
                For i = 0 To sq2.Length - 1
                    flightnr = sq2(i)
                    time_text = camplib.GetTimeDay(fclsMain.FlightTable(flightnr).waypoints(0).Depart)
                    fname = fclsMain.GetFlightVehName(fclsMain.GetFlightNr(fclsMain.FlightTable(flightnr).id))
                    ' Callsign is the CallsignTable name with the flight's callsign number
                    ' appended.
                    vname = fclsMain.CallsignTable(fclsMain.FlightTable(flightnr).callsign_id).Name & fclsMain.FlightTable(flightnr).callsign_num
                    pnr = fclsMain.GetPackageNr(fclsMain.FlightTable(flightnr).package)
                    text = fclsMain.PackageTable(pnr).campId
                    pname = fclsMain.GetMissionName(fclsMain.FlightTable(flightnr).mission)

                    ' Squadron text is its name_id plus the suffix from GetNumExt; an unknown
                    ' squadron leaves the cell blank.
                    Dim squadNr As Integer = fclsMain.GetSquadNr(fclsMain.FlightTable(flightnr).squadron)
                    If squadNr <> -1 Then
                        squadID = fclsMain.SquadronTable(squadNr).name_id
                        squadname = squadID & camplib.GetNumExt(squadID)
                    Else
                        squadname = ""
                    End If

                    x = 1 * font.Size
                    mapGr.DrawString(time_text, font, blackBrush, x, y)
                    x = x + 8 * font.Size
                    mapGr.DrawString(fname, font, blackBrush, x, y)
                    x = x + 9 * font.Size
                    mapGr.DrawString(vname, font, blackBrush, x, y)
                    x = x + 9 * font.Size
                    mapGr.DrawString(squadname, font, blackBrush, x, y)
                    x = x + 5 * font.Size
                    mapGr.DrawString(text, font, blackBrush, x, y)
                    x = x + 5 * font.Size
                    text = pname
                    mapGr.DrawString(text, font, blackBrush, x, y)
                    ' Rows are 1.5 line heights apart. Rows past 1200 px fall outside the fixed
                    ' bitmap and are not visible.
                    y = y + font.Height * 1.5
                Next

            Else
                ' Drawn at the x and y left after the title line.
                text = "Currently no flights planned from " & Airport

                mapGr.DrawString(text, font, blackBrush, x, y)
                y = y + font.Height * 2
            End If
            ' The bitmap is not disposed, because the panel keeps drawing it.
            pnlSchedule.BackgroundImage = map
        End If
        mapGr.Dispose()
        blackBrush.Dispose()
        font.Dispose()
        fontBold.Dispose()
        font2.Dispose()
    End Sub

End Class
End Namespace
