Imports System.IO

Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Stats checks"

    ''' <summary>
    ''' GO fills the statistics of the mission and shows the statistics checks (Hide Me group), in
    ''' front of the statistics tabs it overlaps.
    ''' </summary>
    Private Sub btnStatGo_Click(sender As Object, e As EventArgs) Handles btnStatGo.Click
        FillStats()
        grpExtraHide.Visible = True
        grpExtraHide.BringToFront()
    End Sub

    ''' <summary>
    ''' A click on the AIR, GROUND or SEA header brings the statistics back in front of the checks
    ''' GO shows over their right side (their View Model buttons lie there).
    ''' </summary>
    Private Sub tabStatistics_Click(sender As Object, e As EventArgs) Handles tabStatistics.Click
        tabStatistics.BringToFront()
    End Sub

    ''' <summary>
    ''' AIR grid column of each air vehicle sub type (CampLib's list, 1 to 14: fighter, fighter
    ''' bomber, attack, bomber, ECM, AWACS, recon, tanker, transport, JSTAR, ASW, attack, transport
    ''' and recon helicopter).
    ''' </summary>
    Private ReadOnly StatAirColumns As Integer() = {-1, 3, 4, 6, 5, 7, 9, 8, 13, 15, 10, 14, 16, 18, 17}
    ''' <summary>
    ''' GROUND grid column of a battalion's vehicles by the battalion's unit sub type (0 to 15: -,
    ''' air defense, airmobile, armor, armored cav, engineer, HQ, infantry, marine, mechanized,
    ''' rocket, SP artillery, SS missile, towed artillery, supply, airborne); 14 is Other.
    ''' </summary>
    Private ReadOnly StatGndColumns As Integer() = {14, 6, 14, 8, 8, 9, 10, 14, 14, 11, 7, 7, 7, 7, 13, 14}
    ''' <summary>
    ''' SEA grid column of a taskforce's ships by the taskforce's unit sub type (0 to 9: -, carrier,
    ''' battleship, cruiser, destroyer, frigate, submarine, landing, patrol, transport); 13 is Other.
    ''' </summary>
    Private ReadOnly StatSeaColumns As Integer() = {13, 4, 3, 5, 6, 7, 13, 9, 10, 12}

    ''' <summary>
    ''' Fills the statistics grids from the mission's units and the database, one row a team that
    ''' owns a unit: AIR its squadrons, aircraft and aircraft by sub type; GROUND its divisions,
    ''' brigades, battalions and their vehicles, by the battalion's sub type; SEA its taskforces and
    ''' ships, by the taskforce's sub type. A unit's vehicles are the element counts of its roster
    ''' (two bits a slot) of the vehicle types of its unit data. The vehicle type grids list each
    ''' vehicle type (class table index) with its count per team 0 to 7.
    ''' </summary>
    Public Sub FillStats()
        ClearStats()
        Dim Air As New SortedDictionary(Of Integer, Integer())
        Dim Gnd As New SortedDictionary(Of Integer, Integer())
        Dim Sea As New SortedDictionary(Of Integer, Integer())
        Dim AirVeh As New SortedDictionary(Of Integer, Integer())
        Dim GndVeh As New SortedDictionary(Of Integer, Integer())
        Dim SeaVeh As New SortedDictionary(Of Integer, Integer())
        Dim Teams As New SortedSet(Of Integer)
        For Each Sq As Squadron In SquadronTable.Where(Function(u) u IsNot Nothing)
            Dim Row As Integer() = StatRow(Air, Sq.owner, dgvStatAir, Teams)
            Row(1) += 1
            AddStatVehicles(Sq, Row, 2, Function(ct) StatColumn(StatAirColumns, classTableEntries(ct).vuClassData.classInfo_(VU_STYPE)), AirVeh)
        Next
        For Each Bri As Brigade In BrigadeTable.Where(Function(u) u IsNot Nothing)
            StatRow(Gnd, Bri.owner, dgvStatGnd, Teams)(2) += 1
        Next
        For Each Div As Division In DivisionTable
            StatRow(Gnd, Div.owner, dgvStatGnd, Teams)(1) += 1
        Next
        For Each Bat As Battalion In BattalionTable.Where(Function(u) u IsNot Nothing)
            Dim Row As Integer() = StatRow(Gnd, Bat.owner, dgvStatGnd, Teams)
            Row(3) += 1
            Dim Col As Integer = StatColumn(StatGndColumns, UnitSubType(Bat), 14)
            AddStatVehicles(Bat, Row, 4, Function(ct) Col, GndVeh)
        Next
        For Each Tf As TaskForce In TaskForceTable.Where(Function(u) u IsNot Nothing)
            Dim Row As Integer() = StatRow(Sea, Tf.owner, dgvStatSea, Teams)
            Row(1) += 1
            Dim Col As Integer = StatColumn(StatSeaColumns, UnitSubType(Tf), 13)
            AddStatVehicles(Tf, Row, 2, Function(ct) Col, SeaVeh)
        Next
        Dim Grids As DataGridView() = {dgvStatAir, dgvStatGnd, dgvStatSea}
        Dim GridRows = {Air, Gnd, Sea}
        For Each Team As Integer In Teams
            For g As Integer = 0 To 2
                Dim Cells As Object() = StatRow(GridRows(g), Team, Grids(g), Nothing).Cast(Of Object)().ToArray()
                Cells(0) = Team & " " & GetTeamName(Team)
                Grids(g).Rows.Add(Cells)
            Next
        Next
        Dim VehGrids As DataGridView() = {dgvStatAirVehType, dgvStatGndVehType, dgvStatSeaVehType}
        Dim VehRows = {AirVeh, GndVeh, SeaVeh}
        For g As Integer = 0 To 2
            For Each kv As KeyValuePair(Of Integer, Integer()) In VehRows(g)
                Dim Cells As New List(Of Object) From {L.FixName(New String(VehicleDataEntries(classTableEntries(kv.Key).dataType).Name)), kv.Key}
                Cells.AddRange(kv.Value.Cast(Of Object)())
                VehGrids(g).Rows.Add(Cells.ToArray())
            Next
        Next
    End Sub

    ''' <summary>
    ''' The statistics row of an owner's team (GetTeamNr; a number when Teams is Nothing), made
    ''' with one value a column of dgv when it has none yet; the team goes into Teams.
    ''' </summary>
    Private Function StatRow(ByVal Rows As SortedDictionary(Of Integer, Integer()), ByVal Owner As Integer, ByVal dgv As DataGridView,
                             ByVal Teams As SortedSet(Of Integer)) As Integer()
        Dim Team As Integer = If(Teams Is Nothing, Owner, GetTeamNr(Owner))
        If Teams IsNot Nothing Then Teams.Add(Team)
        If Not Rows.ContainsKey(Team) Then Rows(Team) = New Integer(dgv.Columns.Count - 1) {}
        Return Rows(Team)
    End Function

    ''' <summary>Column Columns gives a sub type, Other when the sub type lies outside it.</summary>
    Private Shared Function StatColumn(ByVal Columns As Integer(), ByVal SubType As Integer, Optional ByVal Other As Integer = -1) As Integer
        If SubType < 0 Or SubType >= Columns.Length Then Return Other
        Return Columns(SubType)
    End Function

    ''' <summary>Sub type of a unit's class table entry, -1 when its entity type lies outside the table.</summary>
    Private Function UnitSubType(ByVal U As Unit) As Integer
        Dim ct As Integer = U.entityType - ENTITY_TYPE_OFFSET
        If ct < 0 Or ct >= classTableEntries.Length Then Return -1
        Return classTableEntries(ct).vuClassData.classInfo_(VU_STYPE)
    End Function

    ''' <summary>
    ''' Adds the vehicles of unit U to Row: all of them to column TotalCol, each also to the column
    ''' ColumnOf gives its class table index (none when -1); and to the owner team's count of that
    ''' vehicle type in VehTypes.
    ''' </summary>
    Private Sub AddStatVehicles(ByVal U As Unit, ByVal Row As Integer(), ByVal TotalCol As Integer, ByVal ColumnOf As Func(Of Integer, Integer),
                                ByVal VehTypes As SortedDictionary(Of Integer, Integer()))
        Dim DataNr As Integer = GetUnitNr(U.entityType - ENTITY_TYPE_OFFSET)
        If DataNr < 0 Or DataNr >= UnitDataEntries.Length Then Exit Sub
        Dim Team As Integer = GetTeamNr(U.owner)
        For slot As Integer = 0 To UnitDataEntries(DataNr).VehicleType.Length - 1
            Dim n As Integer = (U.roster >> (2 * slot)) And 3
            Dim ct As Integer = UnitDataEntries(DataNr).VehicleType(slot)
            If n = 0 Or ct <= 0 Or ct >= classTableEntries.Length Then Continue For
            Row(TotalCol) += n
            Dim Col As Integer = ColumnOf(ct)
            If Col >= 0 Then Row(Col) += n
            If Not VehTypes.ContainsKey(ct) Then VehTypes(ct) = New Integer(7) {}
            If Team >= 0 And Team <= 7 Then VehTypes(ct)(Team) += n
        Next
    End Sub

    ''' <summary>
    ''' View Model of the statistics tabs: the model of the vehicle type selected in the tab's
    ''' vehicle type grid (its CT column).
    ''' </summary>
    Private Sub btnStatViewModel_Click(sender As Object, e As EventArgs) Handles btnStatAirViewModel.Click, btnStatGndViewModel.Click, btnStatSeaViewModel.Click
        Dim dgv As DataGridView = If(sender Is btnStatAirViewModel, dgvStatAirVehType, If(sender Is btnStatGndViewModel, dgvStatGndVehType, dgvStatSeaVehType))
        If dgv.CurrentRow Is Nothing Then Exit Sub
        ViewCtModel(CInt(dgv(1, dgv.CurrentRow.Index).Value))
    End Sub

    ''' <summary>
    ''' Shows the model of class table entry ct, as the other View Model buttons do: in the sim
    ''' from version 35 build 20413 on, else its parent's first LOD in the OpenGL viewer.
    ''' </summary>
    Public Sub ViewCtModel(ByVal ct As Integer)
        Dim visType As Integer = classTableEntries(ct).visType(0)
        If MinorPart >= 35 And Build >= 20413 Then
            Dim m As New clsModelInBms With {.FalconDir = strFalconDir, .Theater = Theater}
            m.ViewModel(visType, 0)
        Else
            Dim lod As New clsOglLod With {.Build = Build, .ProgramPath = ProgramPath, .FalconDir = strFalconDir, .objectdir = objectdir}
            lod.ViewModel(CStr(HDRTable.Parents(visType).Lods(0).Nr))
        End If
    End Sub

    ''' <summary>
    ''' The round trip of btnUniCt for the vehicles: a vehicle's Index picks a class-table row, that
    ''' row's dataType names a vehicle, and that vehicle's Index should lead back to the row.
    ''' </summary>
    Private Sub btnVclCt_Click(sender As Object, e As EventArgs) Handles btnVclCt.Click
        txtCheckResults.Text = CtRoundTrip("Vcl", VehicleDataEntries.Length, Function(u) VehicleDataEntries(u).Index, Function(u) New String(VehicleDataEntries(u).Name))
    End Sub

    ''' <summary>
    ''' The same round trip through the weapons.
    ''' </summary>
    Private Sub btnWpnCt_Click(sender As Object, e As EventArgs) Handles btnWpnCt.Click
        txtCheckResults.Text = CtRoundTrip("Wpn", WeaponDataEntries.Length, Function(u) WeaponDataEntries(u).Index, Function(u) New String(WeaponDataEntries(u).Name))
    End Sub

    ''' <summary>
    ''' The round trip of btnUniCt over Count records of one Kind: record u's Index (IndexAt) picks
    ''' a class-table row, that row's dataType names a record, and that record's Index should lead
    ''' back to the row. Returns a line for each record where it does not.
    ''' </summary>
    Private Function CtRoundTrip(ByVal Kind As String, ByVal Count As Integer, ByVal IndexAt As Func(Of Integer, Integer),
                                 ByVal NameAt As Func(Of Integer, String)) As String
        Dim s As String = ""
        For u As Integer = 0 To Count - 1
            Dim CTndx As Integer = IndexAt(u)
            Dim CTdataType As Integer = classTableEntries(CTndx).dataType
            Dim BackIndex As Integer = IndexAt(CTdataType)
            If CTndx <> BackIndex Then
                s = s & "No match: " & Kind & ": " & u & " " & L.FixName(NameAt(u)) & " CT: " & CTndx & " --- CT is " & Kind & ": " &
                    CTdataType & " " & L.FixName(NameAt(CTdataType)) & " with CT: " & BackIndex & vbCrLf
            End If
        Next
        Return s
    End Function

    ''' <summary>
    ''' Lists the textures of the model header (KoreaObj.hdr) that have no file KoreaObj\n.dds in
    ''' objectdir.
    ''' </summary>
    Private Sub CheckDbTextures()
        Dim s As String = ""
        For i As Integer = 0 To HDRTable.nTextures - 1
            If Not File.Exists(objectdir & "KoreaObj\" & i & ".dds") Then
                s = s & "Missing texture: " & i & ".dds" & vbCrLf
            End If
        Next
        txtCheckResults.Text = HDRTable.nTextures & " textures, " & s
    End Sub

#End Region

#Region "File info"

    ''' <summary>
    ''' Writes the embedded files of the open mission (name, offset and size) to
    ''' ProgramPath\FileInfo.txt.
    ''' </summary>
    Private Sub CreateFileInfo()
        Dim s As String = SaveFile & vbCrLf & "File Version: " & intFileVer & vbCrLf
        For i As Integer = 0 To EmbeddedFileInfoTabel.Length - 1
            With EmbeddedFileInfoTabel(i)
                If .fileName <> "" Then s = s & .fileName & vbTab & .FileOffset & vbTab & .FileSizeBytes & vbCrLf
            End With
        Next
        File.WriteAllText(ProgramPath & "\FileInfo.txt", s)
    End Sub

    ''' <summary>
    ''' Writes every file below the install folder (path, size, date) to ProgramPath &amp; fName.
    ''' </summary>
    Private Sub CreateDirectoryInfo(ByVal fName As String)
        Dim s As New System.Text.StringBuilder
        For Each strFile As String In Directory.GetFiles(strFalconDir, "*", SearchOption.AllDirectories)
            Dim fi As New FileInfo(strFile)
            s.Append(strFile & vbTab & fi.Length & vbTab & fi.LastWriteTime & vbCrLf)
        Next
        File.WriteAllText(ProgramPath & fName, s.ToString())
    End Sub

#End Region

End Class
End Namespace
