Imports BMSUtils

Namespace MissionCommander

''' <summary>
''' What a click on a map does; fclsMain.SelMapMode holds it.
''' </summary>
Public Enum MapMode
    mmNormal = 0
    ''' <summary>Owner Mode: a click gives the objective the owner chosen in cboSetOwner.</summary>
    mmOwner = 1
End Enum

Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Map structures and state"

    ''' <summary>
    ''' One point of the lat/long grid: its place in world feet, the degree numbers it carries and
    ''' whether it lies on a whole degree (0), a half (2) or a quarter (1, 3) on each axis.
    ''' </summary>
    Public Structure CoordinateGrid
        Public FeetX As Integer
        Public FeetY As Integer
        Public NrX As Integer
        Public NrY As Integer
        Public TypeX As Integer
        Public TypeY As Integer
    End Structure

    ''' <summary>
    ''' An air-defence site of a team shown on the map with its range ring.
    ''' </summary>
    Public Structure TeamAirDef
        Public Team As Integer
        Public X As Integer
        Public Y As Integer
        Public Range As Integer
    End Structure

    ''' <summary>
    ''' An objective that is left out while the map is moved.
    ''' </summary>
    Public Structure strucHover
        Public ObjNr As Integer
    End Structure

    ''' <summary>
    ''' Flags the map controls set on a click. A dialog with a mini-map reads the one it waits for
    ''' and clears it; the main map clears them all in ClickItemOnMap.
    ''' </summary>
    Public SelectObj As Boolean = False
    Public SelectWpt As Boolean = False
    Public SetBatLoc As Boolean = False
    Public SetTfLoc As Boolean = False
    Public SetBriLoc As Boolean = False
    Public UpdateWpt As Boolean = False
    ''' <summary>
    ''' True while the main map, not a dialog's mini-map, takes the map clicks.
    ''' </summary>
    Public MainMapFocused As Boolean = True
    Public SelMapMode As Integer = 0
    Public blnRuler As Boolean = False
    Public blnMapLoading As Boolean = False
    Public blnScale As Boolean = True
    Public blnGotMagVar As Boolean = False

    ''' <summary>
    ''' Selection rectangle corners in theater km; a start of (0, 0) means no box.
    ''' </summary>
    Public BoxstartX As Integer = 0
    Public BoxStartY As Integer = 0
    Public BoxEndX As Integer = 0
    Public BoxEndY As Integer = 0

    ''' <summary>
    ''' CurPos is the theater km under the mouse, MapClick the km of the last click.
    ''' </summary>
    Public CurPos As Point = New Point(0, 0)
    Public MapClick As Point = New Point(0, 0)

    ''' <summary>
    ''' selObjective is the objective highlighted on the map (-1 none) and SelObj its data type.
    ''' </summary>
    Public selObjective As Integer = -1
    Public SelObj As Integer = -1
    Public TotalMapObjCount As Integer = 0

    Public LastUsedOwnMap As String = ""
    Public MapTextColor As Color = Color.White
    Public objColors As Integer = 0

    ''' <summary>
    ''' The map as last drawn, without the selection box.
    ''' </summary>
    Public MapDrawn As Bitmap = Nothing
    ''' <summary>
    ''' Theater the map picture was loaded for.
    ''' </summary>
    Private MapTheater As String = Nothing
    ''' <summary>
    ''' Ruler end points in theater km.
    ''' </summary>
    Private RulerPoint1 As Point
    Private RulerPoint2 As Point
    ''' <summary>
    ''' What each line of lsbSelect stands for: "O" objective or "U" unit, and its table index.
    ''' </summary>
    Private SelectList As New List(Of KeyValuePair(Of String, Integer))

#End Region

#Region "Positions"

    ''' <summary>
    ''' Map pixel of a theater km position. The map is picMapW pixels square (4096 when unset) and
    ''' its Y runs down, so km Y is turned round: with 4096 px over 1024 km, (100, 100) is pixel
    ''' (400, 3696).
    ''' </summary>
    Public Function MapPos(ByVal X As Single, ByVal Y As Single) As Point
        Dim W As Integer = picMapW
        Dim TX As Integer = CampaignTable(0).TheaterSizeX
        If W = 0 Then W = 4096
        If TX = 0 Then TX = 1024
        Dim S As Double = W / TX
        Return New Point(CInt(X * S), CInt(W - Y * S))
    End Function

    ''' <summary>
    ''' Map pixel of a position in world feet (X east, Y north).
    ''' </summary>
    Public Function FeetToMapPos(ByVal FeetX As Single, ByVal FeetY As Single) As Point
        Return MapPos(CSng(FeetX / L.FEET_PER_KM), CSng(FeetY / L.FEET_PER_KM))
    End Function

    ''' <summary>
    ''' Km position at which an objective is drawn: its grid cell, or its exact place in feet when
    ''' Show Exact Location is checked.
    ''' </summary>
    Private Function ObjectivePos(ByVal i As Integer) As Point
        If chbShowExactLocation.Checked Then
            Return FeetToMapPos(ObjectiveTable(i).simPostion.x, ObjectiveTable(i).simPostion.y)
        End If
        Return MapPos(ObjectiveTable(i).x, ObjectiveTable(i).y)
    End Function

    ''' <summary>
    ''' Writes the mouse position of the main map into the position labels: km, feet, lat/long,
    ''' terrain height and magnetic variation.
    ''' </summary>
    Public Sub SetPosLabels()
        CurPos = New Point(cntMap.IntX, cntMap.IntY)

        lblPosX.Text = CStr(CurPos.X)
        lblPosY.Text = CStr(CurPos.Y)

        Dim FeetX As Single = (CurPos.X + 0.5F) * L.FEET_PER_KM
        Dim FeetY As Single = (CurPos.Y + 0.5F) * L.FEET_PER_KM
        lblFeet.Text = "X: " & CStr(CInt(FeetX)) & " / Y: " & CStr(CInt(FeetY))

        objC.FALCON_ORIGIN_LAT = FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = FALCON_ORIGIN_LONG
        objC.CampW = CampW
        objC.CampH = CampH
        objC.EnableNewTerrain = g_bEnableNewTerrain
        objC.TransverseMercatorMeta = TransverseMercatorMeta
        ' Y before X, as the coordinate class takes them.
        Dim CoordinateString As String = objC.FeetToCoordsBoth(CInt(FeetY), CInt(FeetX))
        lblCoordinates.Text = "N" & objC.GetNorthDeg(CoordinateString) & " / E" & objC.GetEastDeg(CoordinateString)

        If NewTerrainElvLoaded Then
            lblElv.Text = CStr(ReadNewTerrainElvLoc(FeetY, FeetX)) & " ft"
        End If
        If blnGotMagVar Then
            lblMagVar.Text = Format(GetMagVar(New PointF(FeetX, FeetY)), "0.0")
        End If
        lblMapZoom.Text = Format(MapZoom, "0.00")

        ' Owner of the objective under the mouse, cover of the cell, its tile and the tile's
        ' terrain type (the type of its texture set).
        Dim Found As List(Of Integer) = ObjectivesAt(CurPos, ClickRadius())
        lblOwner.Text = If(Found.Count > 0, GetTeamName(GetObjCurrentOwner(ObjectiveTable(Found(0)).id)), "")
        lblCoverType.Text = CStr(GetCover(CurPos.X, CurPos.Y))
        Dim TileIndex, TexSetNr, TexImageNr, RemTexNr As Integer
        GetTileInfo(CInt(FeetY), CInt(FeetX), TileIndex, TexSetNr, TexImageNr, RemTexNr)
        lblTileName.Text = CStr(TileIndex)
        lblTileType.Text = ""
        If TexSetNr < textureSet.Length AndAlso TexImageNr < textureSet(TexSetNr).Tiles.Length Then
            lblTileName.Text = IO.Path.GetFileNameWithoutExtension(textureSet(TexSetNr).Tiles(TexImageNr).tName)
            lblTileType.Text = CStr(textureSet(TexSetNr).TerrainType)
        End If
    End Sub

#End Region

#Region "Filters"

    ''' <summary>
    ''' Whether the OBJECTIVES check boxes let an objective of this class type (classInfo_ 2) and
    ''' subtype (classInfo_ 3) be drawn. All Objectives shows every type; class 6 subtype 185 is a
    ''' maritime patrol point, not a bridge.
    ''' </summary>
    Public Function ObjectiveShown(ByVal ObjType As Integer, ByVal SubType As Integer) As Boolean
        If chbAllObjectives.Checked Then Return True
        Select Case ObjType
            Case 1 : Return chbAirports.Checked
            Case 2 : Return chbHighwayStrips.Checked
            Case 3
                If chbArmyBaseSubType.Checked AndAlso SubType <> 255 Then Return False
                Return chbArmyBase.Checked
            Case 4 : Return chbBeach.Checked
            Case 5 : Return chbBorder.Checked
            Case 6
                If SubType = 185 Then Return chbMaritimePatrol.Checked
                Return chbBridge.Checked
            Case 7 : Return chbChemical.Checked
            Case 8 : Return chbCity.Checked
            Case 9 : Return chbCCC.Checked
            Case 10
                If chbDepotSubType.Checked AndAlso SubType <> 255 Then Return False
                Return chbDepot.Checked
            Case 11 : Return chbFactory.Checked
            Case 13 : Return chbFortification.Checked
            Case 14 : Return chbHilltop.Checked
            Case 15 : Return chbIntersection.Checked
            Case 16 : Return chbVorTac.Checked
            Case 17 : Return chbNuclearPlant.Checked
            Case 19 : Return chbPort.Checked
            Case 20 : Return chbPowerPlant.Checked
            Case 21 : Return chbRadar.Checked
            Case 22 : Return chbRadioTower.Checked
            Case 25 : Return chbRefinery.Checked
            Case 28 : Return chbTown.Checked
            Case 29 : Return chbVillage.Checked
            Case 30 : Return chbHarts.Checked
            Case 31
                If chbAirDefenceSubType.Checked AndAlso SubType <> numAirDefenceSubType.Value Then Return False
                Return chbAirDefence.Checked
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Whether the UNITS check boxes and type combos let the unit of class entry Ct be drawn.
    ''' Land battalions are split by classInfo_ 3 the way FillCombatTypes, FillSupportTypes and
    ''' FillAdTypes split them; a combo set to one entry shows only that class entry.
    ''' </summary>
    Public Function UnitShown(ByVal Ct As Integer) As Boolean
        If Ct < 0 Or Ct >= classTableEntries.Length Then Return False
        With classTableEntries(Ct).vuClassData
        If .classInfo_(VU_CLASS) <> 6 Then Return False

        Select Case .classInfo_(VU_DOMAIN)
            Case 2 ' air: squadrons (type 3), flights and packages, each also by its role
                If .classInfo_(VU_TYPE) = 3 Then Return chbSquadrons.Checked And AirRoleShown(Ct)
                Return chbFlights.Checked And AirRoleShown(Ct)
            Case 3 ' land: brigades (type 2) and battalions (type 1)
                If .classInfo_(VU_TYPE) = 2 Then Return chbBrigade.Checked
                If Not chbBattalion.Checked Then Return False
                Select Case .classInfo_(VU_STYPE)
                    Case 1
                        If UnitIsSamOrAaa(Ct) = 1 Then Return chbLandSam.Checked And TypeMatch(FilterSamCt, Ct)
                        Return chbLandAAA.Checked And TypeMatch(FilterAaaCt, Ct)
                    Case 2 : Return chbLandAirMobile.Checked And TypeMatch(FilterAirmobileCt, Ct)
                    Case 3 : Return chbLandArmor.Checked And TypeMatch(FilterArmoredCt, Ct)
                    Case 4 : Return chbLandArmoredCav.Checked And TypeMatch(FilterArmoredCavCt, Ct)
                    Case 5 : Return chbLandEngineer.Checked And TypeMatch(FilterEngineerCt, Ct)
                    Case 6 : Return chbLandHq.Checked And TypeMatch(FilterHqCt, Ct)
                    Case 7 : Return chbLandInfantry.Checked And TypeMatch(FilterInfantryCt, Ct)
                    Case 8 : Return chbLandMarine.Checked And TypeMatch(FilterMarineCt, Ct)
                    Case 9 : Return chbLandMech.Checked And TypeMatch(FilterMechCt, Ct)
                    Case 10 : Return chbLandRockets.Checked And TypeMatch(FilterMlrsCt, Ct)
                    Case 11 : Return chbLandSpArt.Checked And TypeMatch(FilterSpArtCt, Ct)
                    Case 12 : Return chbLandMissile.Checked And TypeMatch(FilterMissileCt, Ct)
                    Case 13 : Return chbLandSupport.Checked And TypeMatch(FilterSupplyCt, Ct)
                    Case 14 : Return chbLandTowedArt.Checked And TypeMatch(FilterTowedArtCt, Ct)
                End Select
                Return False
            Case 4 ' sea: task forces, told apart by their unit name
                Dim strName As String = LCase(L.FixName(CStr(UnitDataEntries(classTableEntries(Ct).dataType).Name)))
                If strName.Contains("carrier") Then Return chbSeaCarrier.Checked
                If strName.Contains("cruiser") Then Return chbSeaCruiser.Checked
                If strName.Contains("destroyer") Then Return chbSeaDestroyer.Checked
                If strName.Contains("frigate") Then Return chbSeaFrigate.Checked
                If strName.Contains("patrol") Then Return chbSeaPatrol.Checked
                If strName.Contains("tanker") Then Return chbSeaTanker.Checked
                If strName.Contains("amphib") Then Return chbSeaAmphibious.Checked
                If strName.Contains("supply") Then Return chbSeaSupply.Checked
                If strName.Contains("transport") Then Return chbSeaTransport.Checked
                Return chbAllSea.Checked
        End Select
        End With
        Return False
    End Function

    ''' <summary>
    ''' The air role boxes by the Role of the unit's data (the air roles of CampLib.RoleAirToString):
    ''' a unit whose first vehicle is a helicopter (vehicle classInfo_ 2 = 5) follows Attack Heli
    ''' for the attack roles and Heli for the others; a unit without a role is always shown.
    ''' </summary>
    Public Function AirRoleShown(ByVal Ct As Integer) As Boolean
        Dim Ucd As BMSUtils.F4Structs.UnitClassDataType = UnitDataEntries(classTableEntries(Ct).dataType)
        Dim blnAttack As Boolean = Array.IndexOf(New Integer() {3, 4, 6, 10, 12}, CInt(Ucd.Role)) >= 0
        Dim Veh As Integer = Ucd.VehicleType(0)
        If Veh > 0 And Veh < classTableEntries.Length AndAlso classTableEntries(Veh).vuClassData.classInfo_(VU_TYPE) = 5 Then
            Return If(blnAttack, chbAttackHeli.Checked, chbHeli.Checked)
        End If
        If blnAttack Then Return chbAttack.Checked
        Select Case Ucd.Role
            Case 1 : Return chbFighter.Checked
            Case 2, 13 : Return chbTransport.Checked
            Case 5 : Return chbBomber.Checked
            Case 7 : Return chbRecon.Checked
            Case 8, 9, 15 : Return chbAwacsJstarEcm.Checked
            Case 11 : Return chbAsw.Checked
            Case 14 : Return chbTanker.Checked
        End Select
        Return True
    End Function

    ''' <summary>
    ''' The state boxes on top of the kind: SAM Cap flag keeps the air-defence sites that can take
    ''' a SAM, No Links the objectives without links; the line boxes keep the objectives flagged
    ''' on one of the checked lines, and Priority those of at least its value.
    ''' </summary>
    Private Function ObjectiveStateShown(ByVal i As Integer, ByVal ObjType As Integer) As Boolean
        If chbSamCapOnly.Checked AndAlso ObjType = 31 AndAlso Not ObjSamCap(ObjectiveTable(i).obj_flags) Then Return False
        If chbNoObjLinks.Checked AndAlso ObjectiveTable(i).link_data IsNot Nothing AndAlso ObjectiveTable(i).link_data.Length > 0 Then Return False
        Dim Lines As UInteger = If(chbFrontLine.Checked, OBJ_FRONTLINE, 0UI) Or If(chbSecLine.Checked, OBJ_SECONDLINE, 0UI) Or If(chbThdLine.Checked, OBJ_THIRDLINE, 0UI)
        If Lines <> 0 AndAlso (ObjectiveTable(i).obj_flags And Lines) = 0 Then Return False
        Return ObjectiveTable(i).priority >= trbPriority.Value
    End Function

    ''' <summary>
    ''' The unit state boxes: Show Inactive Only keeps units flagged inactive (131072); for ground
    ''' units Moving keeps the moving ones (1024) and In Brigade only the battalions with a parent.
    ''' The flags are read from the unit's own record type.
    ''' </summary>
    Private Function UnitStateShown(ByVal i As Integer) As Boolean
        Dim u As Object = UnitTable(i)
        If chbShowInactiveOnly.Checked AndAlso (u.unit_flags And 131072) = 0 Then Return False
        With classTableEntries(UnitTable(i).entityType - ENTITY_TYPE_OFFSET).vuClassData
            If .classInfo_(VU_DOMAIN) = 3 Then
                If chbFilterUnitsMoving.Checked AndAlso (u.unit_flags And 1024) = 0 Then Return False
                If chbBatInBrigadeOnly.Checked AndAlso .classInfo_(VU_TYPE) = 1 AndAlso u.parent_id.num_ <= 0 Then Return False
            End If
        End With
        Return True
    End Function

    ''' <summary>
    ''' Whether the filters let objective i be drawn: its kind and its state.
    ''' </summary>
    Public Function ObjectiveOnMap(ByVal i As Integer) As Boolean
        Dim Ct As Integer = ObjClassEntry(i)
        If Ct = -1 Then Return False
        Dim ObjType As Integer = classTableEntries(Ct).vuClassData.classInfo_(VU_TYPE)
        Return ObjectiveShown(ObjType, classTableEntries(Ct).vuClassData.classInfo_(VU_STYPE)) AndAlso ObjectiveStateShown(i, ObjType)
    End Function

    ''' <summary>
    ''' A type combo left on "- ALL -" (-1) matches every class entry.
    ''' </summary>
    Private Function TypeMatch(ByVal FilterCt As Integer, ByVal Ct As Integer) As Boolean
        Return FilterCt = -1 Or FilterCt = Ct
    End Function

    ''' <summary>
    ''' Class-table index kept in a type combo's item text, e.g. "(CT:412)"; -1 for "- ALL -".
    ''' </summary>
    Public Function ComboCt(ByVal cbo As ComboBox) As Integer
        Dim strItem As String = CStr(cbo.SelectedItem)
        If strItem Is Nothing Then Return -1
        Dim p As Integer = strItem.LastIndexOf("(CT:")
        If p < 0 Then Return -1
        Return CInt(Val(strItem.Substring(p + 4)))
    End Function

#End Region

#Region "Drawing"

    ''' <summary>
    ''' Brush of an owner (team 0 to 7); other numbers get the neutral white.
    ''' </summary>
    Public Function OwnerBrush(ByVal Owner As Integer) As SolidBrush
        Select Case Owner
            Case 1 : Return BrushTeam1
            Case 2 : Return BrushTeam2
            Case 3 : Return BrushTeam3
            Case 4 : Return BrushTeam4
            Case 5 : Return BrushTeam5
            Case 6 : Return BrushTeam6
            Case 7 : Return BrushTeam7
        End Select
        Return BrushTeam0
    End Function

    ''' <summary>
    ''' Redraws the main map: the map picture with the objectives, links and units the filters let
    ''' through, the highlighted objective and the selection box.
    ''' </summary>
    Public Sub Draw()
        ' A mission of another theater (or the first one) brings its own map picture.
        If Map Is Nothing OrElse MapTheater <> CampaignTable(0).TheaterName Then
            If Not blnMissionLoaded Then Exit Sub
            LoadMap()
            FillFilterTypes()
        End If
        ' Create Map and Highest Elv work on the height map, so they are open only with one.
        btnHeightMap.Enabled = NewTerrainElvLoaded : btnGetHighestElv.Enabled = NewTerrainElvLoaded
        Dim bmp As New Bitmap(Map)
        Dim blnNames As Boolean = chbNames.Checked

        TotalMapObjCount = 0
        If chbShowLinks.Checked Then DrawLinks(bmp)

        For i As Integer = 0 To ObjectiveTable.Length - 1
            If ObjectiveOnMap(i) Then bmp = DrawObjective(bmp, i, blnNames)
        Next

        lblTotalObjShown.Text = "Total Obj Shown: " & CStr(TotalMapObjCount)

        For i As Integer = 0 To UnitTable.Length - 1
            Dim Ct As Integer = UnitTable(i).entityType - ENTITY_TYPE_OFFSET
            If UnitShown(Ct) AndAlso UnitStateShown(i) Then
                Select Case classTableEntries(Ct).vuClassData.classInfo_(VU_DOMAIN)
                    Case 4
                        bmp = DrawSeaUnits(bmp, i, blnNames, False)
                    Case 3
                        bmp = DrawGndUnitsLoc(bmp, i, UnitTable(i).x, UnitTable(i).y, blnNames, False)
                    Case Else
                        bmp = DrawAirUnit(bmp, i, blnNames)
                End Select
            End If
        Next

        If selObjective >= 0 And selObjective < ObjectiveTable.Length Then
            Dim p As Point = ObjectivePos(selObjective)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.DrawEllipse(New Pen(Color.Yellow, 2), p.X - 8, p.Y - 8, 16, 16)
            End Using
        End If

        ' The pictures drawn before are no longer shown once the new one is.
        Dim OldMap As Bitmap = MapDrawn
        Dim OldTemp As Bitmap = TempMap
        MapDrawn = bmp
        TempMap = Nothing
        DrawSelectBox()
        If OldMap IsNot Nothing Then OldMap.Dispose()
        If OldTemp IsNot Nothing Then OldTemp.Dispose()
    End Sub

    ''' <summary>
    ''' Puts a drawn bitmap on the main map at the current zoom and place.
    ''' </summary>
    Private Sub ShowMap(ByVal bmp As Bitmap)
        If MapZoom < 1 Then MapZoom = 1
        cntMap.BackgroundImage = bmp
        cntMap.ZoomLimit = ZoomLimit
        cntMap.ZoomFactor = MapZoom
        cntMap.DrawingBoard1.Origin = MapPoint
    End Sub

    ''' <summary>
    ''' Draws objective ObjNr in its owner's colour, an airbase as a circle and the others as
    ''' squares, with its name when Names is set; counts it in TotalMapObjCount.
    ''' </summary>
    Public Function DrawObjective(ByVal bmp As Bitmap, ByVal ObjNr As Integer, ByVal Names As Boolean) As Bitmap
        If ObjNr < 0 Or ObjNr >= ObjectiveTable.Length Then Return bmp
        Dim p As Point = ObjectivePos(ObjNr)
        Dim Owner As Integer = GetObjCurrentOwner(ObjectiveTable(ObjNr).id)
        Dim Ct As Integer = ObjectiveTable(ObjNr).entityType - ENTITY_TYPE_OFFSET
        Dim ObjType As Integer = 0
        If Ct >= 0 And Ct < classTableEntries.Length Then ObjType = classTableEntries(Ct).vuClassData.classInfo_(VU_TYPE)

        Using g As Graphics = Graphics.FromImage(bmp)
            If ObjType = 1 Or ObjType = 2 Then
                g.FillEllipse(OwnerBrush(Owner), p.X - 5, p.Y - 5, 10, 10)
                g.DrawEllipse(Pens.Black, p.X - 5, p.Y - 5, 10, 10)
            Else
                g.FillRectangle(OwnerBrush(Owner), p.X - 3, p.Y - 3, 6, 6)
                g.DrawRectangle(Pens.Black, p.X - 3, p.Y - 3, 6, 6)
            End If
            If Names And Not chbNoName.Checked Then
                Using f As New Font(FF, MapFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                    g.DrawString(GetObjName(ObjectiveTable(ObjNr).id), f, New SolidBrush(MapTextColor), p.X + 6, p.Y - 6)
                End Using
            End If
        End Using
        TotalMapObjCount += 1
        Return bmp
    End Function

    ''' <summary>
    ''' Draws a line from every shown objective to each objective it links to.
    ''' </summary>
    Private Sub DrawLinks(ByVal bmp As Bitmap)
        Using g As Graphics = Graphics.FromImage(bmp)
            For i As Integer = 0 To ObjectiveTable.Length - 1
                If ObjectiveTable(i).link_data Is Nothing Then Continue For
                Dim p1 As Point = ObjectivePos(i)
                For j As Integer = 0 To ObjectiveTable(i).link_data.Length - 1
                    Dim n As Integer = GetObjNr(ObjectiveTable(i).link_data(j).id)
                    If n >= 0 And n < ObjectiveTable.Length Then g.DrawLine(Pens.DarkGray, p1, ObjectivePos(n))
                Next
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Draws the task force at UnitNr of UnitTable at its place.
    ''' </summary>
    Public Function DrawSeaUnits(ByVal bmp As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean, ByVal Selected As Boolean) As Bitmap
        If UnitNr < 0 Or UnitNr >= UnitTable.Length Then Return bmp
        Dim Ct As Integer = UnitTable(UnitNr).entityType - ENTITY_TYPE_OFFSET
        Dim IconIndex As Integer = 0
        If Ct >= 0 And Ct < classTableEntries.Length Then IconIndex = UnitDataEntries(classTableEntries(Ct).dataType).IconIndex
        Dim strName As String = ""
        If Names Then strName = CStr(UnitTable(UnitNr).name_id)
        Return DrawSeaUnitsLoc(bmp, IconIndex, UnitTable(UnitNr).owner, UnitTable(UnitNr).x, UnitTable(UnitNr).y, strName, Selected)
    End Function

    ''' <summary>
    ''' Draws a naval symbol in the owner's colour at km X, Y with the text Name beside it; a
    ''' selected one is ringed in yellow.
    ''' </summary>
    Public Function DrawSeaUnitsLoc(ByVal bmp As Bitmap, ByVal IconIndex As Integer, ByVal Owner As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal Name As String, ByVal Selected As Boolean) As Bitmap
        Dim p As Point = MapPos(X, Y)
        Using g As Graphics = Graphics.FromImage(bmp)
            Dim Hull() As Point = {New Point(p.X - 8, p.Y - 2), New Point(p.X + 8, p.Y - 2), New Point(p.X + 5, p.Y + 4), New Point(p.X - 5, p.Y + 4)}
            g.FillPolygon(OwnerBrush(Owner), Hull)
            g.DrawPolygon(Pens.Black, Hull)
            If Selected Then g.DrawEllipse(New Pen(Color.Yellow, 2), p.X - 10, p.Y - 10, 20, 20)
            If Name <> "" Then
                Using f As New Font(FF, MapFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                    g.DrawString(Name, f, New SolidBrush(MapTextColor), p.X + 9, p.Y - 6)
                End Using
            End If
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' Draws the ground unit at UnitNr of UnitTable at km X, Y: a framed box in the owner's colour,
    ''' crossed for a brigade.
    ''' </summary>
    Public Function DrawGndUnitsLoc(ByVal bmp As Bitmap, ByVal UnitNr As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal Names As Boolean, ByVal Selected As Boolean) As Bitmap
        If UnitNr < 0 Or UnitNr >= UnitTable.Length Then Return bmp
        Dim p As Point = MapPos(X, Y)
        Dim Ct As Integer = UnitTable(UnitNr).entityType - ENTITY_TYPE_OFFSET
        Using g As Graphics = Graphics.FromImage(bmp)
            g.FillRectangle(OwnerBrush(UnitTable(UnitNr).owner), p.X - 6, p.Y - 4, 12, 8)
            g.DrawRectangle(Pens.Black, p.X - 6, p.Y - 4, 12, 8)
            If Ct >= 0 And Ct < classTableEntries.Length AndAlso classTableEntries(Ct).vuClassData.classInfo_(VU_TYPE) = 2 Then
                g.DrawLine(Pens.Black, p.X - 6, p.Y - 4, p.X + 6, p.Y + 4)
                g.DrawLine(Pens.Black, p.X - 6, p.Y + 4, p.X + 6, p.Y - 4)
            End If
            If Selected Then g.DrawEllipse(New Pen(Color.Yellow, 2), p.X - 10, p.Y - 10, 20, 20)
            If Names Then
                Using f As New Font(FF, MapFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                    g.DrawString(CStr(UnitTable(UnitNr).name_id), f, New SolidBrush(MapTextColor), p.X + 7, p.Y - 6)
                End Using
            End If
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' Draws an air unit as a triangle in its owner's colour.
    ''' </summary>
    Private Function DrawAirUnit(ByVal bmp As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        Dim p As Point = MapPos(UnitTable(UnitNr).x, UnitTable(UnitNr).y)
        Using g As Graphics = Graphics.FromImage(bmp)
            Dim Tri() As Point = {New Point(p.X, p.Y - 6), New Point(p.X + 6, p.Y + 5), New Point(p.X - 6, p.Y + 5)}
            g.FillPolygon(OwnerBrush(UnitTable(UnitNr).owner), Tri)
            g.DrawPolygon(Pens.Black, Tri)
            If Names Then
                Using f As New Font(FF, MapFontSize, FontStyle.Regular, GraphicsUnit.Pixel)
                    g.DrawString(CStr(UnitTable(UnitNr).name_id), f, New SolidBrush(MapTextColor), p.X + 7, p.Y - 6)
                End Using
            End If
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' Shows the drawn map with the selection rectangle over it while a box is set (start not
    ''' (0, 0)); TempMap keeps the boxed picture until the box changes.
    ''' </summary>
    Public Sub DrawSelectBox()
        If MapDrawn Is Nothing Then Exit Sub
        If BoxstartX = 0 And BoxStartY = 0 Then
            ShowMap(MapDrawn)
            Exit Sub
        End If
        TempMap = New Bitmap(MapDrawn)
        Dim p1 As Point = MapPos(Math.Min(BoxstartX, BoxEndX), Math.Max(BoxStartY, BoxEndY))
        Dim p2 As Point = MapPos(Math.Max(BoxstartX, BoxEndX), Math.Min(BoxStartY, BoxEndY))
        Using g As Graphics = Graphics.FromImage(TempMap)
            g.DrawRectangle(New Pen(Color.Yellow, 2), p1.X, p1.Y, p2.X - p1.X, p2.Y - p1.Y)
        End Using
        ShowMap(TempMap)
    End Sub

#End Region

#Region "Clicks"

    ''' <summary>
    ''' While a dialog is in front its mini-map takes the map clicks, so the main map has the
    ''' focus only while the main window is active.
    ''' </summary>
    Private Sub fclsMain_ActivatedMap(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        MainMapFocused = True
    End Sub

    Private Sub fclsMain_DeactivateMap(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        MainMapFocused = False
    End Sub

    ''' <summary>
    ''' Objectives within Radius km of Pos, nearest first.
    ''' </summary>
    Public Function ObjectivesAt(ByVal Pos As Point, ByVal Radius As Integer) As List(Of Integer)
        Dim Found As New List(Of KeyValuePair(Of Double, Integer))
        For i As Integer = 0 To ObjectiveTable.Length - 1
            Dim d As Double = Math.Sqrt((ObjectiveTable(i).x - Pos.X) ^ 2 + (ObjectiveTable(i).y - Pos.Y) ^ 2)
            If d <= Radius Then Found.Add(New KeyValuePair(Of Double, Integer)(d, i))
        Next
        Found.Sort(Function(a, b) a.Key.CompareTo(b.Key))
        Return Found.ConvertAll(Function(k) k.Value)
    End Function

    ''' <summary>
    ''' Units within Radius km of Pos.
    ''' </summary>
    Private Function UnitsAt(ByVal Pos As Point, ByVal Radius As Integer) As List(Of Integer)
        Dim Found As New List(Of Integer)
        For i As Integer = 0 To UnitTable.Length - 1
            If Math.Abs(UnitTable(i).x - Pos.X) <= Radius And Math.Abs(UnitTable(i).y - Pos.Y) <= Radius Then Found.Add(i)
        Next
        Return Found
    End Function

    ''' <summary>
    ''' Click radius in km: four screen pixels at the current zoom, at least one km.
    ''' </summary>
    Private Function ClickRadius() As Integer
        Dim W As Integer = picMapW
        If W = 0 Then W = 4096
        Dim TX As Integer = CampaignTable(0).TheaterSizeX
        If TX = 0 Then TX = 1024
        Return Math.Max(1, CInt(6 * TX / W / Math.Max(MapZoom * ZoomLimit, 0.01)))
    End Function

    ''' <summary>
    ''' A left click on the main map: the pending-selection flags the click set are cleared (no
    ''' dialog waits for them) and the nearest objective under the point is selected and
    ''' highlighted. In Owner Mode the click sets an owner, in Link Mode with Ctrl, Alt or Shift
    ''' it edits links.
    ''' </summary>
    Public Sub ClickItemOnMap()
        SelectWpt = False
        SetTfLoc = False
        SetBatLoc = False
        SetBriLoc = False
        SelectObj = False

        Dim Found As List(Of Integer) = ObjectivesAt(MapClick, ClickRadius())
        If Found.Count = 0 Then
            selObjective = -1
            SelObj = -1
        Else
            selObjective = Found(0)
            Dim Ct As Integer = ObjectiveTable(selObjective).entityType - ENTITY_TYPE_OFFSET
            If Ct >= 0 And Ct < classTableEntries.Length Then SelObj = classTableEntries(Ct).dataType
            lblInfo0.Text = GetObjName(ObjectiveTable(selObjective).id)
            lblInfo0.Visible = True
            lblInfo0.BringToFront()
        End If
        If SelMapMode = MapMode.mmOwner Then OwnerModeClick(Found)
        If chbLinkMode.Checked And Found.Count > 0 Then LinkClick(Found(0), ModifierKeys)
        ' Link armed: the first objective of a pair waits for the second.
        rbnLink.Checked = AddLinkClicked <> -1 Or DeleteLinkClicked <> -1
        Draw()
    End Sub

    ''' <summary>
    ''' Owner Mode: the nearest of the clicked objectives (with Use Filter, of those the filters
    ''' show) takes the team named in cboSetOwner as its owner; without a team named nothing
    ''' changes.
    ''' </summary>
    Public Sub OwnerModeClick(ByVal Found As List(Of Integer))
        For Each i As Integer In Found
            If chbUseFilter.Checked AndAlso Not ObjectiveOnMap(i) Then Continue For
            SetObjOwner(i, GetTeamNrByName(cboSetOwner.Text), -1)
            CleanObjDeltas()
            ReadObjectives()
            Exit Sub
        Next
    End Sub

    ''' <summary>
    ''' Link Mode, as the map's label says: Ctrl-click on two objectives adds a link from the first
    ''' to the second in fclsObjLinks, as the objective editor's Add Link does; Alt-click on two
    ''' deletes the link between them; Shift-click deletes all links of the objective. The first
    ''' objective of a pair waits in AddLinkClicked or DeleteLinkClicked.
    ''' </summary>
    Public Sub LinkClick(ByVal ObjNr As Integer, ByVal Modifiers As Keys)
        Select Case Modifiers
            Case Keys.Control
                If AddLinkClicked = -1 Or AddLinkClicked = ObjNr Then
                    AddLinkClicked = ObjNr
                    Exit Sub
                End If
                AddObjLink(AddLinkClicked, ObjNr)
                AddLinkClicked = -1
            Case Keys.Alt
                If DeleteLinkClicked = -1 Or DeleteLinkClicked = ObjNr Then
                    DeleteLinkClicked = ObjNr
                    Exit Sub
                End If
                RemoveObjLinks(DeleteLinkClicked, ObjectiveTable(ObjNr).id.num_)
                RemoveObjLinks(ObjNr, ObjectiveTable(DeleteLinkClicked).id.num_)
                DeleteLinkClicked = -1
            Case Keys.Shift
                For i As Integer = 0 To ObjectiveTable.Length - 1
                    RemoveObjLinks(i, ObjectiveTable(ObjNr).id.num_)
                Next
                RemoveObjLinks(ObjNr, 0)
            Case Else
                Exit Sub
        End Select
        ReadObjectives()
    End Sub

    ''' <summary>
    ''' Opens fclsObjLinks for a new link from objective FromNr to ToNr; on Apply the link (to the
    ''' objective the dialog names) is written, and the link back when it is made both ways.
    ''' </summary>
    Private Sub AddObjLink(ByVal FromNr As Integer, ByVal ToNr As Integer)
        Dim frm As New fclsObjLinks
        frm.NewLink = True
        frm.OrigObjX = ObjectiveTable(FromNr).x
        frm.OrigObjY = ObjectiveTable(FromNr).y
        frm.ID = ObjectiveTable(ToNr).id
        If frm.ShowDialog() <> DialogResult.OK Then Exit Sub
        ToNr = GetObjNr(frm.ID)
        If ToNr = -1 Or ToNr = FromNr Then Exit Sub
        Dim Link As New Objective.LinkData
        Link.id = frm.ID
        Link.costs = New Byte() {frm.Foot, frm.Wheeled, frm.Tracked, frm.LowAir, frm.Air, frm.Naval, frm.Rail}
        SetObjLink(FromNr, Link)
        If frm.LinkBoth Then
            Dim Back As New Objective.LinkData
            Back.id = ObjectiveTable(FromNr).id
            Back.costs = CType(Link.costs.Clone(), Byte())
            SetObjLink(ToNr, Back)
        End If
    End Sub

    ''' <summary>
    ''' Gives objective ObjNr the link, replacing its link to the same objective, or adding it
    ''' while it has fewer than eight.
    ''' </summary>
    Public Sub SetObjLink(ByVal ObjNr As Integer, ByVal Link As Objective.LinkData)
        Dim Links As New List(Of Objective.LinkData)(ObjectiveTable(ObjNr).link_data)
        Dim i As Integer = Links.FindIndex(Function(l) l.id.num_ = Link.id.num_)
        If i <> -1 Then
            Links(i) = Link
        ElseIf Links.Count < 8 Then
            Links.Add(Link)
        End If
        ObjectiveTable(ObjNr).link_data = Links.ToArray()
        ObjectiveTable(ObjNr).links = CByte(Links.Count)
    End Sub

    ''' <summary>
    ''' Takes the links to the objective with id number IdNum out of objective ObjNr; 0 takes them
    ''' all out.
    ''' </summary>
    Public Sub RemoveObjLinks(ByVal ObjNr As Integer, ByVal IdNum As UInteger)
        Dim Links As New List(Of Objective.LinkData)(ObjectiveTable(ObjNr).link_data)
        Links.RemoveAll(Function(l) IdNum = 0 Or l.id.num_ = IdNum)
        ObjectiveTable(ObjNr).link_data = Links.ToArray()
        ObjectiveTable(ObjNr).links = CByte(Links.Count)
    End Sub

    ''' <summary>
    ''' A double click opens the objective under the point in its dialog and redraws after it.
    ''' </summary>
    Public Sub DoubleClickItemOnMap()
        SelectObj = False
        Dim Found As List(Of Integer) = ObjectivesAt(MapClick, ClickRadius())
        If Found.Count = 0 Then Exit Sub
        OpenObjective(Found(0))
    End Sub

    Private Sub OpenObjective(ByVal ObjNr As Integer)
        selObjective = ObjNr
        Dim frmObj As New fclsObjective
        frmObj.Nr = ObjNr
        frmObj.ID = ObjectiveTable(ObjNr).id
        frmObj.ShowDialog()
        Draw()
    End Sub

    ''' <summary>
    ''' Fills lsbSelect with the objectives and units under the last right click.
    ''' </summary>
    Public Sub SetLineSelect()
        lsbSelect.Items.Clear()
        SelectList.Clear()
        For Each i As Integer In ObjectivesAt(MapClick, ClickRadius())
            lsbSelect.Items.Add(GetObjName(ObjectiveTable(i).id))
            SelectList.Add(New KeyValuePair(Of String, Integer)("O", i))
        Next
        For Each i As Integer In UnitsAt(MapClick, ClickRadius())
            Dim Ct As Integer = UnitTable(i).entityType - ENTITY_TYPE_OFFSET
            Dim strName As String = CStr(UnitTable(i).name_id)
            If Ct >= 0 And Ct < classTableEntries.Length Then strName = L.FixName(CStr(UnitDataEntries(classTableEntries(Ct).dataType).Name)) & " " & strName
            lsbSelect.Items.Add(strName)
            SelectList.Add(New KeyValuePair(Of String, Integer)("U", i))
        Next
        If lsbSelect.Items.Count = 0 Then lsbSelect.Items.Add("- nothing here -")
    End Sub

    ''' <summary>
    ''' A right click with the ruler on sets the first point, the next one the second point and
    ''' shows the distance; a right drag moves the second point.
    ''' </summary>
    Public Sub RulerPoints()
        If Not blnPoint1 Or (blnPoint2 And Not blnMoveMouse) Then
            RulerPoint1 = CurPos
            blnPoint1 = True
            blnPoint2 = False
            lblTrkDist.Visible = False
            Exit Sub
        End If
        RulerPoint2 = CurPos
        blnPoint2 = True

        Dim KmX As Double = RulerPoint2.X - RulerPoint1.X
        Dim KmY As Double = RulerPoint2.Y - RulerPoint1.Y
        Dim Nm As Double = Math.Sqrt(KmX ^ 2 + KmY ^ 2) * L.FEET_PER_KM / 6076.12
        Dim Hdg As Double = (Math.Atan2(KmX, KmY) * 180 / Math.PI + 360) Mod 360
        lblTrkDist.Text = Format(Nm, "0.0") & " nm / " & Format(Hdg, "000") & "°"
        lblTrkDist.Visible = True
        lblTrkDist.BringToFront()

        If MapDrawn Is Nothing Then Exit Sub
        Dim bmp As New Bitmap(MapDrawn)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.DrawLine(New Pen(RulerColor, 2), MapPos(RulerPoint1.X, RulerPoint1.Y), MapPos(RulerPoint2.X, RulerPoint2.Y))
        End Using
        TempMap = bmp
        ShowMap(bmp)
    End Sub

#End Region

End Class
End Namespace
