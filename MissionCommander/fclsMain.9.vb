' Paints team ownership onto the campaign map and moves form edits into the shared campaign and
' team tables. A mouse event on picCampMap is converted to picture, UI-map-pixel and theater-mile
' coordinates. A left click then reassigns nearby objectives, writes the team number into four-bit
' slots of CampaignTable(0).CampMap and draws a square onto the map bitmap. Other methods size
' CampMap, total aircraft per team, load the background map from the theater's campmap.idx, and
' apply the campaign text boxes. The remaining handlers route team-tab controls to helpers, most
' of which act on the team index held in SelTeam.
Imports System.IO
Imports BMSUtils
Imports BMSUtils.BMSUtils
Imports BMSUtils.BMSUtils.FileEx
Imports BMSUtils.BMSUtils.Var
Imports MissionCommander.L
Imports MissionCommander.Lz


Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on a mouse event over the map and does nothing until a background image exists and a
    ''' mission is loaded. The coordinate labels are always updated. Changes to ownership, CampMap
    ''' or the bitmap happen only on a left click with a valid team. CleanObjDeltas runs for any
    ''' button once a team is found.
    ''' </summary>
    Private Sub PaintOnCampMap(ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim MC As Point
        Dim PC As Point
        Dim mp As Point
        Dim f As Single
        Dim m As Single
        Dim sb As New SolidBrush(Color.White)
        Dim intEast As Integer
        Dim intMapCols As Integer
        Dim intAlpha As Integer
        Dim intWest As Integer
        Dim intTeam As Integer
        Dim intNorth As Integer
        Dim intSouth As Integer
        Dim bck As Color
        Dim t As Integer
        Dim p As Integer
        Dim MBIT As Integer
        Dim AbsMC As Integer
        Dim SortOffset As Integer
        Dim SortShift As Integer
        Dim i As Integer
        Dim bol As Boolean
        Dim cx As Integer
        Dim cy As Integer
        Dim intObjRange As Integer

        If IsNothing(picCampMap.BackgroundImage) = False Then
            ' The CampaignTable(0) and ObjectiveTable reads below depend on a loaded mission, so
            ' the method returns before touching them.
            If blnMissionLoaded = False Then Exit Sub
            '""""converts coordinates
            'factor to convert pic coord to map coord
            f = CSng(picCampMap.Width / picCampMap.BackgroundImage.Width)
            ' The map is stretched over the picture, so X is scaled by the width ratio and Y by
            ' the height ratio.
            m = CSng(picCampMap.Width / CampaignTable(0).TheaterSizeX)
            'MC = Mouse coordinates within picturebox (Top Left 0,0)
            MC.X = e.X.ToString()
            MC.Y = e.Y.ToString()
            'PC = Map Pixel Coordinate (UI Map)
            PC.X = MC.X / f
            ' PC.X divides by f (picture width over image width), so with a 1024 px wide image
            ' shown 512 px wide, f = 0.5 and mouse x 100 gives image x 200. PC.Y uses the height
            ' ratio in the same way. Assigning the Single results to Point fields rounds them to
            ' integers.
            PC.Y = MC.Y * picCampMap.BackgroundImage.Height / picCampMap.Height
            'mp = Map 12x12 Miles coordinate
            mp.X = MC.X / m
            ' Map Y grows upward while screen Y grows downward, so the row is flipped. For
            ' example, with a 512 x 256 px picture, TheaterSizeX 1024 (m = 0.5) and TheaterSizeY
            ' 1024, mouse (100, 40) gives map mile (200, 864).
            mp.Y = CampaignTable(0).TheaterSizeY - (MC.Y * CampaignTable(0).TheaterSizeY / picCampMap.Height)
            'Specific map points
            lblCampMouseX.Text = MC.X
            lblCampMouseY.Text = MC.Y

            lblCampMapX.Text = PC.X
            lblCampMapY.Text = PC.Y

            lblCampGameX.Text = mp.X
            lblCampGameY.Text = mp.Y
            intTeam = GetTeamNrByName(cboPaintTeam.SelectedItem)
            ' An unknown team name makes GetTeamNrByName's result fall outside TeamTable, so
            ' nothing is painted, although the coordinate labels were already set.
            If intTeam < 0 Or intTeam >= TeamTable.Length Then Exit Sub
            bck = GetTeamColor(TeamTable(intTeam).teamColor)

            'Byte test
            intAlpha = trbCampMapAlpha.Value
            intAlpha = 255
            ' intObjRange is the half-width, in miles, of the square searched for objectives. The
            ' brush sizes here are separate from the CampMap extents set further down.
            If cboBrush.SelectedIndex = 0 Then
                intObjRange = 4
            ElseIf cboBrush.SelectedIndex = 1 Then
                intObjRange = 10
            ElseIf cboBrush.SelectedIndex = 2 Then
                intObjRange = 20
            End If
            ' Only the left button edits data. Other buttons just update the labels and call
            ' CleanObjDeltas.
            If e.Button = Windows.Forms.MouseButtons.Left Then
                t = ObjectiveTable.Length - 1
                For i = 0 To t
                    ' The objective window is a square of ±intObjRange miles around mp, edges included. If
                    ' no brush is selected, intObjRange stays 0 and only an objective exactly at mp
                    ' matches.
                    If ObjectiveTable(i).x >= mp.X - intObjRange And ObjectiveTable(i).x <= mp.X + intObjRange Then
                        If ObjectiveTable(i).y >= mp.Y - intObjRange And ObjectiveTable(i).y <= mp.Y + intObjRange Then
                            ' Carrier objectives are never reassigned by the paint brush.
                            If Not IsCarrierObjective(i) Then
                                ' Objectives already held by the painting team are skipped, so
                                ' repainting an area changes nothing for them.
                                If GetObjCurrentOwner(ObjectiveTable(i).id) <> intTeam Then
                                    p = CheckForObjDelta(ObjectiveTable(i).id)
                                    ' With no delta entry, a scenario edits the base
                                    ' ObjectiveTable owner directly. Otherwise a delta is created
                                    ' and the owner change is stored only there.
                                    If p = -1 Then
                                        If IsScenario Then
                                            ObjectiveTable(i).owner = CByte(intTeam)
                                        Else
                                            p = CreateObjDelta(ObjectiveTable(i).id)
                                            ObjectiveDeltaTable(p).owner = CByte(intTeam)
                                        End If
                                    Else
                                        ' The base owner already matches the painting team here
                                        ' but the current owner does not. The delta owner is then
                                        ' rewritten only for a damaged objective, and an undamaged
                                        ' one keeps its delta unchanged.
                                        If ObjectiveTable(i).owner = intTeam Then
                                            If ObjHasDamage(ObjectiveTable(i).id) Then
                                                ObjectiveDeltaTable(p).owner = CByte(intTeam)
                                            End If
                                        Else
                                            ' Same scenario-versus-delta split as above, for an
                                            ' objective that already has a delta.
                                            If IsScenario Then
                                                ObjectiveTable(i).owner = CByte(intTeam)
                                            Else
                                                ObjectiveDeltaTable(p).owner = CByte(intTeam)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next

                '"""""converts coordinates map coordinate -> cam map
                'makes 1mile coordinate -> 12x12Mile coordinate. Bits have to be at certain position in array according to miles
                intMapCols = Math.Floor(CampaignTable(0).TheaterSizeX / MAP_RATIO)
                'Calculates All the others Coords according to selectet Brush size


                If cboBrush.SelectedIndex = 0 Then
                    intWest = 0
                    intEast = 0
                    intNorth = 0
                    intSouth = 0
                ElseIf cboBrush.SelectedIndex = 1 Then
                    intWest = 10
                    intEast = 4
                    intNorth = 6
                    intSouth = 10
                ElseIf cboBrush.SelectedIndex = 2 Then
                    intWest = 20
                    intEast = 15
                    intNorth = 20
                    intSouth = 15
                End If

                ' Columns run from mp.X - intWest to mp.X + intEast and rows from mp.Y - intSouth to mp.Y + intNorth.
                ' Brush 1 covers X -10..+4 and Y -10..+6, and brush 2 covers X -20..+15 and Y
                ' -15..+20 miles around mp.
                For cx = mp.X - intWest To mp.X + intEast
                    ' Columns at or beyond TheaterSizeX - 5 and rows at or beyond TheaterSizeY - 4
                    ' are skipped. Each mile (cx, cy) maps to cell (cx \ MAP_RATIO, cy \
                    ' MAP_RATIO) in a grid intMapCols cells wide, so neighbouring miles often hit
                    ' the same cell and rewrite it with the same value.
                    If cx < 0 Or cx >= CampaignTable(0).TheaterSizeX - 5 Then GoTo nextX
                    For cy = mp.Y - intSouth To mp.Y + intNorth
                        If cy < 0 Or cy >= CampaignTable(0).TheaterSizeY - 4 Then GoTo nextY
                        'CampMap index MUST ne calculated according to Degrees
                        'SortOffSet  1 mile Top Left Corner Coord
                        SortOffset = cx \ MAP_RATIO
                        'SortShift 12 miles Top Left Corner Coord
                        SortShift = cy \ MAP_RATIO
                        'Byte offset (i.e. 12 miles * bytes per Entry
                        'To calculates the cammap array ID
                        AbsMC = SortShift * intMapCols + SortOffset

                        'Byte shift
                        MBIT = 4 * (AbsMC Mod 2)
                        'Cammap array ID
                        AbsMC = Math.Floor(AbsMC / 2)

                        ' AbsMC is now the byte index and MBIT the nibble inside it, with two
                        ' cells per byte. For example, cell 7 gives MBIT 4 and byte 3, so the team
                        ' goes in the high nibble of CampMap(3). Cell 6 gives MBIT 0 and the low
                        ' nibble of the same byte.
                        If chbCampMapWater.Checked Then
                            bol = False

                            ' The three GetCover probes use mp, not cx and cy, so one result
                            ' applies to every cell under the brush: the clicked mile and the
                            ' points MAP_RATIO - 1 miles east and north of it.
                            If GetCover(mp.X, mp.Y) <> 0 Then bol = True
                            If GetCover(mp.X + MAP_RATIO - 1, mp.Y) <> 0 Then bol = True
                            If GetCover(mp.X, mp.Y + MAP_RATIO - 1) <> 0 Then bol = True

                            If bol Then
                                ' The length check keeps cells beyond the current CampMap size
                                ' from being written, for example after SetCamMapSize shrank the
                                ' array.
                                If AbsMC >= 0 And AbsMC < CampaignTable(0).CampMap.Length Then
                                    ' The mask clears the four bits of this slot, and the Or then
                                    ' stores the team number, so a slot holds team numbers 0 to 15
                                    ' and the other nibble is untouched.
                                    CampaignTable(0).CampMap(AbsMC) = CampaignTable(0).CampMap(AbsMC) And Not (15 << MBIT)
                                    CampaignTable(0).CampMap(AbsMC) = CampaignTable(0).CampMap(AbsMC) Or (intTeam << MBIT)
                                End If
                            End If

                        Else
                            If AbsMC >= 0 And AbsMC < CampaignTable(0).CampMap.Length Then
                                CampaignTable(0).CampMap(AbsMC) = CampaignTable(0).CampMap(AbsMC) And Not (15 << MBIT)
                                CampaignTable(0).CampMap(AbsMC) = CampaignTable(0).CampMap(AbsMC) Or (intTeam << MBIT)
                            End If
                        End If
nextY:
                    Next
nextX:
                Next

                ' Same cover test as inside the loop, repeated to decide whether the visible
                ' square is drawn.
                bol = False
                If chbCampMapWater.Checked Then
                    If GetCover(mp.X, mp.Y) <> 0 Then bol = True
                    If GetCover(mp.X + MAP_RATIO - 1, mp.Y) <> 0 Then bol = True
                    If GetCover(mp.X, mp.Y + MAP_RATIO - 1) <> 0 Then bol = True
                Else
                    bol = True
                End If

                If bol Then
                    Dim bmp As Bitmap = picCampMap.BackgroundImage
                    ' The Graphics draws straight onto the current background bitmap, so painted
                    ' squares build up on it until a new map image is loaded.
                    Dim flagGraphics As Graphics = Graphics.FromImage(bmp)

                    sb.Color = Color.FromArgb(intAlpha, bck)

                    ' Square sizes are 2, 4 and 8 image pixels. Brush 0 starts at PC, while
                    ' brushes 1 and 2 are centred on it.
                    If cboBrush.SelectedIndex = 0 Then
                        flagGraphics.FillRectangle(sb, PC.X, PC.Y, 2, 2)
                    ElseIf cboBrush.SelectedIndex = 1 Then
                        flagGraphics.FillRectangle(sb, PC.X - 2, PC.Y - 2, 4, 4)
                    ElseIf cboBrush.SelectedIndex = 2 Then

                        flagGraphics.FillRectangle(sb, PC.X - 4, PC.Y - 4, 8, 8)
                    End If

                    ' Reassigning the same bitmap and calling Refresh makes the PictureBox redraw
                    ' with the new square.
                    picCampMap.BackgroundImage = bmp
                    picCampMap.Refresh()
                End If
            End If

            ' Runs after any ownership change so that delta entries left by the logic above are
            ' tidied by CleanObjDeltas.
            CleanObjDeltas()

        End If


    End Sub

    ''' <summary>
    ''' Sizes CampMap from a numeric value in txtShouldBe when present, otherwise from the theater
    ''' extent. The result is shown back in the text boxes.
    ''' </summary>
    Private Sub SetCamMapSize()
        Dim camMapSize As Integer

        'MapSize by value
        If IsNumeric(txtShouldBe.Text) Then
            ' A user-entered size takes priority and skips the calculation completely.
            camMapSize = txtShouldBe.Text
        Else
            ' Fills the Map_Max_X and Map_Max_Y fields by reference. The size is the cell count (X
            ' cells times Y cells) halved and floored, because each byte holds two cells.
            GetMapMaxXYSize(Map_Max_X, Map_Max_Y)

            camMapSize = Math.Floor(Map_Max_X / MAP_RATIO * (Map_Max_Y / MAP_RATIO) / 2)
            txtShouldBe.Text = camMapSize
        End If
        ' Array.Resize keeps the existing bytes, cuts off the tail when shrinking, and zero-fills
        ' new bytes when growing.
        Array.Resize(CampaignTable(0).CampMap, camMapSize)

        ' CUShort throws an OverflowException if CampMap has more than 65535 bytes.
        CampaignTable(0).CampMapSize = CUShort(CampaignTable(0).CampMap.Length)
        txtCampMap.Text = CampaignTable(0).CampMapSize
    End Sub

    ''' <summary>
    ''' Gives the largest usable mile coordinate on each axis. A size of exactly 1024 gives 1022.
    ''' Any size above 1024 up to 2048 gives 2046, for example 1500 gives 2046. Every other size
    ''' gives size - 2, for example 4096 gives 4094.
    ''' </summary>
    Private Sub GetMapMaxXYSize(ByRef mmX As Integer, ByRef mmY As Integer)
        If CampaignTable(0).TheaterSizeX = 1024 Then
            mmX = CampaignTable(0).TheaterSizeX - 2
        ElseIf CampaignTable(0).TheaterSizeX > 1024 And CampaignTable(0).TheaterSizeX <= 2048 Then
            mmX = 2046
        Else
            mmX = CampaignTable(0).TheaterSizeX - 2
        End If

        ' Y follows the same three cases as X.
        If CampaignTable(0).TheaterSizeY = 1024 Then
            mmY = CampaignTable(0).TheaterSizeY - 2
        ElseIf CampaignTable(0).TheaterSizeY > 1024 And CampaignTable(0).TheaterSizeY <= 2048 Then
            mmY = 2046
        Else
            mmY = CampaignTable(0).TheaterSizeY - 2
        End If
    End Sub

    'Sum Array Values of Aircraft Quantity according to Squadron
    Private Sub RecountTeamAircraft()
        Dim Elem As Integer

        ' VB array bounds are upper indices, so these totals have TE_number_teams + 1 slots, one
        ' per team number 0 to TE_number_teams.
        Dim lw(CampaignTable(0).TE_number_teams) As Integer
        Dim lf(CampaignTable(0).TE_number_teams) As Integer

        Dim t As Integer
        Dim se As Integer
        Dim i As Integer

        Dim j As Integer
        Dim dataIdx As Integer
        Dim vehicleIdx As Integer

        'Set Aircraft Elements Zero
        t = CampaignTable(0).TE_number_aircraft.Length - 1
        For i = 0 To t
            CampaignTable(0).TE_number_aircraft(i) = 0
        Next i
        'Set F16 Elements Zero
        t = CampaignTable(0).TE_number_f16s.Length - 1
        For i = 0 To t
            CampaignTable(0).TE_number_f16s(i) = 0
        Next i

        ' Only active squadrons count. Each adds its aircraft to its owner's total, and also to
        ' the F-16 total when its unit data's first vehicle type passes IsF16.
        t = SquadronTable.Length - 1
        For i = 0 To t
            If UnitIsActive(SquadronTable(i).unit_flags) Then
                ' Owners above TE_number_teams match no j and are left out of the totals.
                For j = 0 To CampaignTable(0).TE_number_teams
                    If SquadronTable(i).owner = j Then
                        Elem = GetSquadAcAmount(SquadronTable(i).id)
                        lw(j) += Elem

                        ' The entity type is offset into classTableEntries, whose dataType then
                        ' indexes UnitDataEntries. Both steps are bounds-checked, and a squadron
                        ' that fails either check still counts toward lw but not toward lf.
                        dataIdx = SquadronTable(i).entityType - ENTITY_TYPE_OFFSET
                        If dataIdx >= 0 And dataIdx < classTableEntries.Length Then
                            vehicleIdx = classTableEntries(dataIdx).dataType

                            If vehicleIdx >= 0 And vehicleIdx < UnitDataEntries.Length Then
                                se = UnitDataEntries(vehicleIdx).VehicleType(0)

                                If IsF16(se) Then
                                    lf(j) += Elem
                                End If
                            End If
                        End If
                    End If
                Next
            End If
        Next

        ' The zeroed campaign arrays are now overwritten with the fresh totals.
        t = CampaignTable(0).TE_number_aircraft.Length - 1
        For i = 0 To t
            CampaignTable(0).TE_number_aircraft(i) = lw(i)
        Next

        t = CampaignTable(0).TE_number_f16s.Length - 1
        For i = 0 To t
            CampaignTable(0).TE_number_f16s(i) = lf(i)
        Next

        ' Refreshes the team display from the recounted values.
        FillCampTeam()
    End Sub

    ''' <summary>
    ''' Loads the campaign-map entry selected by CampaignTable(0).LastIndexNum from the theater's
    ''' campmap.idx as the map background. It returns a label built from Nr, which affects only the
    ''' returned text. Any exception returns "Unable to load Map".
    ''' </summary>
    Private Function GetUiMapName(ByVal Nr As Integer, ByVal DoCheck As Boolean) As String
        Dim res As String = "Default", uiFile As String, EntHas As Integer, a As Integer
        Dim i As Integer
        Dim mapEntryName As String
        Dim pic As BMSUtils.BMSUtils.Resources.F4ResourceBundleReader

        Try
            uiFile = artdir & "resource\campmap.idx"

            If File.Exists(uiFile) Then
                pic = New BMSUtils.BMSUtils.Resources.F4ResourceBundleReader()
                If DoCheck Then
                    ' With DoCheck, probes map entries for indices -1 to 5 and counts those at
                    ' least 1024 px wide. A count of 0 or 1 triggers the warning.
                    For i = -1 To 5
                        mapEntryName = GetMapName(i)
                        EntHas = pic.LoadPictureWidth(uiFile, mapEntryName)
                        If EntHas >= 1024 Then a += 1
                    Next
                    If a <= 1 Then MessageBox.Show("Theater is not setup for using Multi UI Map", "Caution", MessageBoxButtons.OK)
                End If
                ' The entry actually loaded depends on LastIndexNum, so a caller's Nr and the
                ' shown map can differ.
                mapEntryName = GetMapName(CampaignTable(0).LastIndexNum)

                EntHas = pic.LoadPictureWidth(uiFile, mapEntryName)

                ' A width outside 1 to 4096 skips loading and returns the explanatory text at
                ' once, without calling DrawCampMap.
                If EntHas > 0 And EntHas <= 4096 Then
                    pic.Load(uiFile)
                    ' The entry's picture is the occupation map's background.
                    For i = 0 To pic.NumResources - 1
                        If String.Equals(pic.GetResourceID(i), mapEntryName, StringComparison.OrdinalIgnoreCase) Then picCampMap.BackgroundImage = pic.GetImageResource(i)
                    Next
                    DrawCampMap()
                Else
                    ' For Nr = -1 the result is the same "Default UI Map" text as on success, so
                    ' the return value alone does not tell the two cases apart.
                    If Nr = -1 Then
                        Return "Default UI Map"
                    Else
                        Return "UI Map Scenario " & Nr & ". Map is larger than 4096px, MC can't handle such large size. Use own map."
                    End If
                End If
            Else
                ' A missing index file only shows a message, and the method still returns the
                ' normal map label below.
                MessageBox.Show("Can't find: " & uiFile)
            End If
        Catch Ex As Exception
            Return "Unable to load Map"
        End Try

        ' Reached after a successful load or a missing file. Only Nr shapes the label.
        If Nr = -1 Then
            res = "Default UI Map"
        Else
            res = "UI Map Scenario " & Nr
        End If

        Return res
    End Function

    ''' <summary>
    ''' Copies the campaign-tab controls into CampaignTable(0) and the selected team's entries. A
    ''' numeric field holding non-numeric text is skipped and keeps its stored value. The time
    ''' fields always go through TimesToInteger.
    ''' </summary>
    Private Sub ApplyCamp()
        Dim s As String

        If IsNumeric(txtRatioAD.Text) Then CampaignTable(0).AirDefenseRatio = txtRatioAD.Text
        If IsNumeric(txtRatioAir.Text) Then CampaignTable(0).AirRatio = txtRatioAir.Text

        If IsNumeric(txtBrief.Text) Then CampaignTable(0).Brief = txtBrief.Text
        If IsNumeric(txtBullName.Text) Then
            ' BullseyeName must fit 0 to 255. BullseyeX and BullseyeY are checked against the
            ' theater size as it stands before txtThrX and txtThrY are applied below.
            If txtBullName.Text >= 0 And txtBullName.Text <= 255 Then CampaignTable(0).BullseyeName = txtBullName.Text
        End If
        If IsNumeric(txtBullX.Text) Then
            If txtBullX.Text >= 0 And txtBullX.Text <= CampaignTable(0).TheaterSizeX Then CampaignTable(0).BullseyeX = txtBullX.Text
        End If
        If IsNumeric(txtBullY.Text) Then
            If txtBullY.Text >= 0 And txtBullY.Text <= CampaignTable(0).TheaterSizeY Then CampaignTable(0).BullseyeY = txtBullY.Text
        End If

        Dim i As Byte
        If IsNumeric(lblCurrTimeDay.Text) Then
            ' The displayed day is one-based and CurrentDay is stored zero-based, so a shown day 3
            ' is stored as 2.
            i = lblCurrTimeDay.Text - 1
            CampaignTable(0).CurrentDay = i
        End If
        CampaignTable(0).CurrentTime = TimesToInteger(lblCurrTimeDay.Text, lblCurrTimeHour.Text, lblCurrTimeMin.Text, lblCurrTimeSec.Text)

        Dim d As Byte
        If IsNumeric(txtDayZero.Text) Then CampaignTable(0).DayZero = txtDayZero.Text
        If IsNumeric(txtEndGame.Text) Then CampaignTable(0).EndgameResult = txtEndGame.Text
        If IsNumeric(txtExpAd.Text) Then CampaignTable(0).EnemyADExp = txtExpAd.Text
        If IsNumeric(txtExpAir.Text) Then CampaignTable(0).EnemyAirExp = txtExpAir.Text
        If IsNumeric(txtRatioGround.Text) Then CampaignTable(0).GroundRatio = txtRatioGround.Text
        If IsNumeric(txtGroup.Text) Then CampaignTable(0).Group = txtGroup.Text
        If IsNumeric(txtRatioNaval.Text) Then CampaignTable(0).NavalRatio = txtRatioNaval.Text
        CampaignTable(0).PlayerSquadronID.num_ = GetPlayerSquad(cboPlayerSquad.SelectedItem)
        CampaignTable(0).PlayerSquadronID.creator_ = 0
        CampaignTable(0).SaveFile = txtSavedName.Text
        ' ReadObjectives runs only when the scenario name actually changes, not on every apply.
        If CampaignTable(0).Scenario <> txtScenario.Text Then
            CampaignTable(0).Scenario = txtScenario.Text
            ReadObjectives()
        End If
        If IsNumeric(txtSituation.Text) Then CampaignTable(0).Situation = txtSituation.Text
        CampaignTable(0).StartTime = TimesToInteger(lblStartTimeDay.Text, lblStartTimeHour.Text, lblStartTimeMin.Text, lblStartTimeSec.Text)
        If IsNumeric(txtTeFlags.Text) Then CampaignTable(0).TE_flags = txtTeFlags.Text
        ' These per-team arrays are indexed by cboTeam.SelectedIndex; with no team selected (-1)
        ' they, and the team data below, are left as they are.
        If cboTeam.SelectedIndex >= 0 Then
            If IsNumeric(txtNrAc.Text) Then CampaignTable(0).TE_number_aircraft(cboTeam.SelectedIndex) = txtNrAc.Text
            If IsNumeric(txtNrF16.Text) Then CampaignTable(0).TE_number_f16s(cboTeam.SelectedIndex) = txtNrF16.Text
            If IsNumeric(txtPoints.Text) Then CampaignTable(0).TE_team_pts(cboTeam.SelectedIndex) = txtPoints.Text
        End If
        ' The stored type is the list index plus one, so the first entry gives 1 and no selection
        ' gives 0.
        CampaignTable(0).TE_Type = cboTeType.SelectedIndex + 1 'UserFlag

        If IsNumeric(txtVictoryPoints.Text) Then CampaignTable(0).TE_VictoryPoints = txtVictoryPoints.Text
        CampaignTable(0).TheaterName = txtTheater.Text
        If IsNumeric(txtThrX.Text) Then
            ' Zero or negative theater sizes are ignored, which keeps the later divisions by
            ' TheaterSizeX and TheaterSizeY away from zero from this source.
            If txtThrX.Text > 0 Then
                CampaignTable(0).TheaterSizeX = txtThrX.Text
            End If
        End If
        If IsNumeric(txtThrY.Text) Then
            If txtThrY.Text > 0 Then
                CampaignTable(0).TheaterSizeY = txtThrY.Text
            End If
        End If
        CampaignTable(0).TimeLimit = TimesToInteger(lblEndTimeDay.Text, lblEndTimeHour.Text, lblEndTimeMin.Text, lblEndTimeSec.Text)
        If IsNumeric(txtTimeStamp.Text) Then CampaignTable(0).TimeStamp = txtTimeStamp.Text
        lblCurrentTimeMain.Text = "Current Time " & lblCurrTimeDay.Text & ", " & lblCurrTimeHour.Text & ":" & lblCurrTimeMin.Text & ":" & lblCurrTimeSec.Text

        'Set Team Data
        If cboTeam.SelectedIndex >= 0 Then
            If IsNumeric(txtFlag.Text) Then TeamBasicInfoTable(cboTeam.SelectedIndex).teamFlag = txtFlag.Text
            If IsNumeric(txtColour.Text) Then TeamBasicInfoTable(cboTeam.SelectedIndex).teamColor = txtColour.Text
            s = txtMotto.Text
            ' The motto is cut to its first 200 characters.
            If s.Length > 200 Then s = Mid(s, 1, 200)
            TeamBasicInfoTable(cboTeam.SelectedIndex).teamMotto = s
        End If

        ' LastIndexNum selects which map entry GetUiMapName loads.
        CampaignTable(0).LastIndexNum = CShort(numLastInd.Value)

        ' A pending map reload starts bgwLoadMap only when it is idle. The flag is cleared either
        ' way, so a request made while the worker is busy is not retried here.
        If blnMapLoading Then
            If bgwLoadMap.IsBusy Then
            Else
                bgwLoadMap.WorkerSupportsCancellation = True
                bgwLoadMap.WorkerReportsProgress = True
                bgwLoadMap.RunWorkerAsync()
            End If
            blnMapLoading = False
        End If

        MessageBox.Show("Applied but Not yet saved", "Message", MessageBoxButtons.OK)
    End Sub

    Private Sub btnAddTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTeam.Click
        AddTeam()
    End Sub

    Private Sub btnDelTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelTeam.Click
        DeleteTeam()
    End Sub

    Private Sub btnTeamDelThisAirTasks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTeamDelThisAirTasks.Click
        DeleteThisAirTasks()
        FillAtmTask()
    End Sub

    Private Sub btnTeamDelAllAirTasks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTeamDelAllAirTasks.Click
        DeleteAllAirTasks()
        FillAtmTask()
    End Sub

    Private Sub btnTeamDelThisAirSchedules_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTeamDelThisAirSchedules.Click
        DeleteThisAirSchedules()
        FillAtmSchedule()
    End Sub

    Private Sub btnTeamDelAllAirSchedules_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTeamDelAllAirSchedules.Click
        DeleteAllAirSchedules()
        FillAtmSchedule()
    End Sub

    Private Sub btnAsTeNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAsTeNew.Click
        ' ExpandTeams runs only on Yes. No and Cancel both leave the teams unchanged.
        If MessageBox.Show("Do Not use yet!" & vbCrLf & "continue anyway?", "Caution", MessageBoxButtons.YesNoCancel) = DialogResult.Yes Then ExpandTeams()
    End Sub

    Private Sub btnReassignPilots_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReassignPilots.Click
        ReassignSqPilots()
    End Sub
    Private Sub btnApplyTeams_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyTeams.Click
        ApplyTeams()
    End Sub

    Private Sub numFlag_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numFlag.ValueChanged
        ' Writes straight into the team chosen by SelTeam, which cboCountry sets.
        TeamBasicInfoTable(SelTeam).teamFlag = numFlag.Value
        SetFlagPic()
    End Sub

    Private Sub numColor_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTeamColor.ValueChanged
        SetTeamColor()
    End Sub

    Private Sub numFirstColonel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numFirstColonel.Click
        SetFirstColonel()
    End Sub

    Private Sub numFirstCommander_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numFirstCommander.Click
        SetFirstCommander()
    End Sub

    Private Sub numFirstWingman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numFirstWingman.Click
        SetFirstWing()
    End Sub

    Private Sub numLastWingman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numLastWingman.Click
        SetLastWing()
    End Sub

    Private Sub numFirstColonel_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numFirstColonel.Leave
        ' On leaving, this field calls SetFirstColonel only when the value differs from TeamTable.
        ' The other three rank fields call their setter unconditionally.
        If TeamTable(SelTeam).firstColonel <> numFirstColonel.Value Then SetFirstColonel()
    End Sub

    Private Sub numFirstCommander_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numFirstCommander.Leave
        SetFirstCommander()
    End Sub

    Private Sub numFirstWingman_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numFirstWingman.Leave
        SetFirstWing()
    End Sub
    Private Sub numLastWingman_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numLastWingman.Leave
        SetLastWing()
    End Sub

    ''' <summary>
    ''' Despite the KeyPress name, these handlers are wired to KeyUp, so the setter runs on every
    ''' key release while typing.
    ''' </summary>
    Private Sub numFirstColonel_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numFirstColonel.KeyUp

        SetFirstColonel()
    End Sub

    Private Sub numFirstCommander_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numFirstCommander.KeyUp
        SetFirstCommander()
    End Sub

    Private Sub numFirstWingman_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numFirstWingman.KeyUp
        SetFirstWing()
    End Sub
    Private Sub numLastWingman_KeyPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numLastWingman.KeyUp
        SetLastWing()
    End Sub

    Private Sub cboCountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCountry.SelectedIndexChanged
        ' SelTeam, set here, is the team index that the flag, colour, rank and cTeam handlers in
        ' this form act on.
        SelTeam = cboCountry.SelectedIndex
        FillTeams()
        lblSelTeam.Text = cboCountry.Text
    End Sub

    Private Sub cboTeamEquipment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTeamEquipment.SelectedIndexChanged

        txtTeamEquipment.Text = GetTeamEquipmentNr(cboTeamEquipment.SelectedItem)
    End Sub

    Private Sub cboTeamGroundActionType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTeamGroundActionType.SelectedIndexChanged
        ' The ground action type is stored as the list index plus one, while the two air action
        ' types below store the index unshifted.
        txtTeamGroundActionType.Text = cboTeamGroundActionType.SelectedIndex + 1
    End Sub

    Private Sub cboTeamDefAirActionType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTeamDefAirActionType.SelectedIndexChanged
        txtTeamDefAirActionType.Text = cboTeamDefAirActionType.SelectedIndex
    End Sub

    Private Sub cboTeamOffAirActionType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTeamOffAirActionType.SelectedIndexChanged
        txtTeamOffAirActionType.Text = cboTeamOffAirActionType.SelectedIndex
    End Sub

    Private Sub cboTeam_cTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTeam_cTeam.SelectedIndexChanged
        If blnMissionLoaded Then
            ' Ignored until a mission is loaded, which keeps list filling during setup from
            ' writing into TeamTable.
            TeamTable(SelTeam).cteam = cboTeam_cTeam.SelectedIndex
            SetCorrectMember()
            FillMembers()
        End If
    End Sub

    Private Sub cboTeType_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboTeType.KeyDown
        ' Suppressing every key leaves these combo boxes changeable only by mouse selection.
        e.SuppressKeyPress = True
    End Sub

    Private Sub cboStanceT0_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStanceT0.KeyDown
        e.SuppressKeyPress = True
    End Sub
    Private Sub cboStanceT1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStanceT1.KeyDown
        e.SuppressKeyPress = True
    End Sub
    Private Sub cboStanceT2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStanceT2.KeyDown
        e.SuppressKeyPress = True
    End Sub
    Private Sub cboStanceT3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStanceT3.KeyDown
        e.SuppressKeyPress = True
    End Sub
    Private Sub cboStanceT4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStanceT4.KeyDown
        e.SuppressKeyPress = True
    End Sub
    Private Sub cboStanceT5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStanceT5.KeyDown
        e.SuppressKeyPress = True
    End Sub
    Private Sub cboStanceT6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStanceT6.KeyDown
        e.SuppressKeyPress = True
    End Sub
    Private Sub cboStanceT7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStanceT7.KeyDown
        e.SuppressKeyPress = True
    End Sub

    Private Sub cboObjectives_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboObjectives.KeyDown
        e.SuppressKeyPress = True
    End Sub
    ''' <summary>
    ''' All five team flag checkboxes share one handler, so SetTeamFlag recomputes the flags from
    ''' all of them on any click.
    ''' </summary>
    Private Sub chbTEAM_ACTIVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbTEAM_MEMBER_HASSATS.Click, chbTEAM_PLAYERPRIO.Click, chbTEAM_UPDATED.Click, chbTEAM_HASSATS.Click, chbTEAM_ACTIVE.Click
        SetTeamFlag()
    End Sub

End Class
End Namespace
