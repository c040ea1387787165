Imports System.IO

Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Mission tables"

    ''' <summary>
    ''' The squadrons, flights and packages of the open mission. Each entry is the same object as
    ''' its entry in UnitTable, so an edit made through either table is saved by SaveUni.
    ''' </summary>
    Public SquadronTable(-1) As Squadron
    Public FlightTable(-1) As Flight
    Public PackageTable(-1) As Package
    ''' <summary>
    ''' Pilots and callsigns of the .plt section.
    ''' </summary>
    Public PilotsTable(-1) As PilotInfo
    Public CallsignTable(-1) As CallsignInfo
    ''' <summary>
    ''' Primary objective list of the .pol section.
    ''' </summary>
    Public PoliticalTable(-1) As BMSUtils.F4Structs.PrimaryObjective
    ''' <summary>
    ''' Campaign events of the .evt section.
    ''' </summary>
    Public EventsTable(-1) As CampEvent
    ''' <summary>
    ''' Stores of each squadron type, indexed by UnitClassDataType.SpecialIndex.
    ''' </summary>
    Public SquadronStoresDataTable(-1) As SquadronStoresData

    ''' <summary>
    ''' The stores of one squadron type: the count of each weapon type it starts with.
    ''' </summary>
    Public Structure SquadronStoresData
        Public Stores As Byte()
    End Structure

#End Region

#Region "Mission file state"

    ''' <summary>
    ''' One entry of the force/deny link file (.fdl): ForceDeny True forces the link between the two
    ''' objectives, False denies it.
    ''' </summary>
    Public Structure ForceDenyLink
        Public ForceDeny As Boolean
        Public ID_one As BMSUtils.F4Structs.VU_ID
        Public ID_two As BMSUtils.F4Structs.VU_ID
    End Structure

    Private m_OrigFileName As String = ""
    ''' <summary>
    ''' The archive the mission was read from. SaveTE reads it again for the sections it copies.
    ''' </summary>
    Public Property OrigFileName() As String
        Get
            Return m_OrigFileName
        End Get
        Set(ByVal value As String)
            m_OrigFileName = value
        End Set
    End Property

    Private m_IsTeNew As Boolean
    ''' <summary>
    ''' True while the open mission is the theater's te_new.tac.
    ''' </summary>
    Public Property IsTeNew() As Boolean
        Get
            Return m_IsTeNew
        End Get
        Set(ByVal value As Boolean)
            m_IsTeNew = value
        End Set
    End Property

    Private m_NeedToSave As Boolean
    ''' <summary>
    ''' True while the objective strings have changes not yet written by SaveObjStrings.
    ''' </summary>
    Public Property NeedToSave() As Boolean
        Get
            Return m_NeedToSave
        End Get
        Set(ByVal value As Boolean)
            m_NeedToSave = value
        End Set
    End Property

    Private m_MarkForceDenyForSave As Boolean
    ''' <summary>
    ''' True while arrForceDenyLink has changes that SaveTE writes to ForceDenyFile.
    ''' </summary>
    Public Property MarkForceDenyForSave() As Boolean
        Get
            Return m_MarkForceDenyForSave
        End Get
        Set(ByVal value As Boolean)
            m_MarkForceDenyForSave = value
        End Set
    End Property

    Private m_ForceDenyFile As String = ""
    ''' <summary>
    ''' The force/deny link file (.fdl) kept in Setup.ini.
    ''' </summary>
    Public Property ForceDenyFile() As String
        Get
            Return m_ForceDenyFile
        End Get
        Set(ByVal value As String)
            m_ForceDenyFile = value
        End Set
    End Property

#End Region

#Region "Menu and buttons"

    ''' <summary>
    ''' Asks for a mission archive in the theater's campaign folder and opens it.
    ''' </summary>
    Private Sub mnuOpenMission_Click(sender As Object, e As EventArgs) Handles mnuOpenMission.Click
        Dim dlgOpen As New OpenFileDialog
        With dlgOpen
            .Title = "Open Mission"
            .InitialDirectory = campaigndir
            .FileName = Path.GetFileName(strLastFile)
            .Filter = "all|*.cam;*.tac;*.trn|(*.cam)|*.cam|(*.tac)|*.tac|(*.trn)|*.trn"
            .FilterIndex = 1
        End With
        If dlgOpen.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            OpenMission(dlgOpen.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Saves over the open archive; CampaignCheck can cancel it.
    ''' </summary>
    Private Sub mnuSave_Click(sender As Object, e As EventArgs) Handles mnuSave.Click
        If CampaignCheck() Then Exit Sub
        SaveTE()
    End Sub

    ''' <summary>
    ''' Saves the open mission under a new name; CampaignCheck can cancel it.
    ''' </summary>
    Private Sub mnuSaveAs_Click(sender As Object, e As EventArgs) Handles mnuSaveAs.Click
        If CampaignCheck() Then Exit Sub
        SaveAs()
    End Sub

    Private Sub btnSaveTE_MouseHover(sender As Object, e As EventArgs) Handles btnSaveTE.MouseHover
        ' Hovering takes focus off the map, so the wheel stops zooming it.
        btnSaveTE.Focus()
        Cursor = Cursors.Arrow
        ttpInfo.Show("Save the mission to" & vbNewLine & SaveFile, btnSaveTE, btnSaveTE.Width \ 2, btnSaveTE.Height, 3000)
    End Sub

    Private Sub btnSaveAs_MouseHover(sender As Object, e As EventArgs) Handles btnSaveAs.MouseHover
        btnSaveAs.Focus()
        Cursor = Cursors.Arrow
        ttpInfo.Show("Save the mission under a new file name", btnSaveAs, btnSaveAs.Width \ 2, btnSaveAs.Height, 3000)
    End Sub

#End Region

#Region "Open"

    ''' <summary>
    ''' The tables of one archive as read, kept apart until the whole archive has been read.
    ''' </summary>
    Private Class MissionArchive
        Public Version As Integer
        Public Index(-1) As BMSUtils.F4Structs.EmbeddedFileInfo
        Public Campaign(0) As BMSUtils.F4Structs.CampaignClassDataType
        Public TeamBasicInfo(-1) As BMSUtils.F4Structs.TeamBasicInfo
        Public Objectives(-1) As Objective
        Public ObjectiveDeltas(-1) As ObjectiveDeltas
        Public Units As New List(Of Unit)
        Public Squadrons As New List(Of Squadron)
        Public Flights As New List(Of Flight)
        Public Packages As New List(Of Package)
        Public Brigades As New List(Of Brigade)
        Public Battalions As New List(Of Battalion)
        Public TaskForces As New List(Of TaskForce)
        Public Teams(-1) As Team
        Public AirTaskingManagers(-1) As AirTaskingManager
        Public GroundTaskingManagers(-1) As GroundTaskingManager
        Public NavalTaskingManagers(-1) As NavalTaskingManager
        Public Events(-1) As CampEvent
        Public Political(-1) As BMSUtils.F4Structs.PrimaryObjective
        Public Pilots(-1) As PilotInfo
        Public Callsigns(-1) As CallsignInfo
        Public Persistant(-1) As BMSUtils.F4Structs.PersistantObject
    End Class

    ''' <summary>
    ''' Reads the archive strFileName into the mission tables and shows it. A file that cannot be
    ''' read as an archive gives a message and leaves the open mission as it was.
    ''' </summary>
    Public Sub OpenMission(ByVal strFileName As String)
        Dim Mission As MissionArchive
        Cursor = Cursors.WaitCursor
        Try
            Mission = ReadMissionArchive(File.ReadAllBytes(strFileName))
        Catch ex As Exception
            Cursor = Cursors.Arrow
            MessageBox.Show(strFileName & vbNewLine & vbNewLine & "is not a mission file that can be read.",
                            "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try

        ClearMissionData()
        ClearStats()

        intFileVer = Mission.Version
        EmbeddedFileInfoTabel = Mission.Index
        numEmbeddedFiles = Mission.Index.Length
        CampaignTable = Mission.Campaign
        ' A mission of another theater than the install's asks which theater to use; another
        ' theater brings its own database.
        Dim strOldTheater As String = Theater
        If Theater <> "" Then SetTheater(True)
        If Theater <> strOldTheater Then LoadTheaterData()
        TeamBasicInfoTable = Mission.TeamBasicInfo
        ObjectiveTable = Mission.Objectives
        ReadCampObjDataXml()
        ObjectiveDeltaTable = Mission.ObjectiveDeltas
        UnitTable = Mission.Units.ToArray()
        SquadronTable = Mission.Squadrons.ToArray()
        FlightTable = Mission.Flights.ToArray()
        PackageTable = Mission.Packages.ToArray()
        BrigadeTable = Mission.Brigades.ToArray()
        BattalionTable = Mission.Battalions.ToArray()
        TaskForceTable = Mission.TaskForces.ToArray()
        TeamTable = Mission.Teams
        airTaskingManagers = Mission.AirTaskingManagers
        groundTaskingManagers = Mission.GroundTaskingManagers
        navalTaskingManagers = Mission.NavalTaskingManagers
        EventsTable = Mission.Events
        PoliticalTable = Mission.Political
        PilotsTable = Mission.Pilots
        CallsignTable = Mission.Callsigns
        tabTextStrings_Enter(tabTextStrings, EventArgs.Empty) ' the text strings hold the pilot and callsign names
        ReloadPilots()
        PersistantTable = Mission.Persistant

        OrigFileName = strFileName
        SaveFile = strFileName
        strLastFile = strFileName
        IsTeNew = (Path.GetFileName(strFileName).ToLowerInvariant() = "te_new.tac")
        blnMissionLoaded = True
        ' A saveX.cam or the te_new.tac is a scenario; the objective buttons are for these, as
        ' lblObjButtonsInfo says.
        IsScenario = IsTeNew Or Path.GetFileName(strFileName).ToLowerInvariant() Like "save*.cam"
        SetMissionDataEnable()
        btnAddObj.Enabled = IsScenario
        btnDeleteObj.Enabled = btnAddObj.Enabled
        btnDeleteAllObj.Enabled = btnAddObj.Enabled

        lblFileName.Text = strFileName
        lblFileVer.Text = "File Version: " & intFileVer

        If ForceDenyFile <> "" Then ReadForceDenyLink(True)

        ReadObjStrings()
        FillObjStrings()
        ReadObjectives()
        FillUnits()
        FillTeams()
        FillPilots()
        FillEvents()
        FillPolitical()
        FillCamoSkin()
        lblUiMapName.Text = GetUiMapName(CampaignTable(0).LastIndexNum, False)
        Draw()

        UpdateRecent()
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Reads the index and the embedded files of an archive, the inverse of SaveTE: an Int32
    ''' offset of the index; the index is an Int32 entry count, then per entry a 1-byte name
    ''' length, the name, a UInt32 offset and a UInt32 size. The .ver section is read first,
    ''' since the records of the other sections depend on the version. Throws on any data that
    ''' does not fit.
    ''' </summary>
    Private Function ReadMissionArchive(ByVal Buf As Byte()) As MissionArchive
        Dim Mission As New MissionArchive
        Dim fPos As Integer = BitConverter.ToInt32(Buf, 0)
        If fPos < 4 OrElse fPos > Buf.Length - 4 Then Throw New InvalidDataException("index offset")
        Dim FileCount As Integer = BitConverter.ToInt32(Buf, fPos)
        If FileCount < 1 OrElse FileCount > 12 Then Throw New InvalidDataException("index count")
        fPos += 4

        ReDim Mission.Index(FileCount - 1)
        For i As Integer = 0 To FileCount - 1
            Dim NameLen As Byte = Buf(fPos)
            fPos += 1
            Mission.Index(i).fileName = System.Text.Encoding.Default.GetString(Buf, fPos, NameLen)
            fPos += NameLen
            Mission.Index(i).FileOffset = BitConverter.ToUInt32(Buf, fPos)
            fPos += 4
            Mission.Index(i).FileSizeBytes = BitConverter.ToUInt32(Buf, fPos)
            fPos += 4
            Mission.Index(i).Ext = Path.GetExtension(Mission.Index(i).fileName).ToLowerInvariant()
            If CLng(Mission.Index(i).FileOffset) + Mission.Index(i).FileSizeBytes > Buf.Length Then
                Throw New InvalidDataException(Mission.Index(i).fileName)
            End If
        Next

        Dim Reader As New BMSUtils.ReadByteArray
        Mission.Version = -1
        For Each Entry In Mission.Index
            If Entry.Ext = ".ver" Then Mission.Version = Reader.Version(Section(Buf, Entry))
        Next
        If Mission.Version < 0 Then Throw New InvalidDataException("no version")

        For Each Entry In Mission.Index
            Dim Data As Byte() = Section(Buf, Entry)
            Select Case Entry.Ext
                Case ".cmp"
                    ' Packed size (4), unpacked size (4), then the packed campaign data.
                    Dim packSize As Integer = BitConverter.ToInt32(Data, 0)
                    Dim unPackSize As Integer = BitConverter.ToInt32(Data, 4)
                    Dim uData As Byte() = Unpack(Data, 8, packSize, unPackSize)
                    Mission.Campaign(0) = Reader.Cmp(uData, Mission.Version, Mission.TeamBasicInfo)

                Case ".obj"
                    ' Count (2), unpacked size (4), packed size (4), then the packed objectives.
                    Dim unPackSize As Integer = BitConverter.ToInt32(Data, 2)
                    Dim packSize As Integer = BitConverter.ToInt32(Data, 6)
                    Mission.Objectives = Reader.Objectives(Unpack(Data, 10, packSize, unPackSize), Mission.Version)

                Case ".obd"
                    ' Packed size (4), count (2), unpacked size (4), then the packed deltas. A
                    ' section with no deltas is the header alone.
                    If BitConverter.ToUInt16(Data, 4) > 0 Then
                        Dim packSize As Integer = BitConverter.ToInt32(Data, 0)
                        Dim unPackSize As Integer = BitConverter.ToInt32(Data, 6)
                        Mission.ObjectiveDeltas = Reader.ObjDeltas(Unpack(Data, 10, packSize, unPackSize), Mission.Version)
                    End If

                Case ".uni"
                    ' Packed size (4), count (2), unpacked size (4), then the packed units.
                    Dim packSize As Integer = BitConverter.ToInt32(Data, 0)
                    Dim unitCount As Integer = BitConverter.ToUInt16(Data, 4)
                    Dim unPackSize As Integer = BitConverter.ToInt32(Data, 6)
                    Dim uData As Byte() = Unpack(Data, 10, packSize, unPackSize)
                    ReadUnits(uData, unitCount, Mission)

                Case ".tea"
                    Mission.Teams = Reader.Team(Data, Mission.Version, Mission.AirTaskingManagers,
                                                    Mission.GroundTaskingManagers, Mission.NavalTaskingManagers)

                Case ".evt"
                    Mission.Events = Reader.EventFile(Data)

                Case ".plt"
                    Mission.Pilots = Reader.PilotsFile(Data, Mission.Callsigns)

                Case ".pst"
                    Mission.Persistant = Reader.Persistance(Data, Mission.Version)
            End Select
        Next

        ' The primary objectives hold one priority per team, so they are read after the teams.
        For Each Entry In Mission.Index
            If Entry.Ext = ".pol" Then Mission.Political = Reader.PoliticalFile(Section(Buf, Entry), CByte(Mission.Teams.Length))
        Next

        Return Mission
    End Function

    ''' <summary>
    ''' The bytes of one index entry.
    ''' </summary>
    Private Function Section(ByVal Buf As Byte(), ByVal Entry As BMSUtils.F4Structs.EmbeddedFileInfo) As Byte()
        Dim Data(CInt(Entry.FileSizeBytes) - 1) As Byte
        Array.Copy(Buf, CLng(Entry.FileOffset), Data, 0, Data.Length)
        Return Data
    End Function

    ''' <summary>
    ''' Unpacks packSize bytes of Data from Offset into unPackSize bytes.
    ''' </summary>
    Private Function Unpack(ByVal Data As Byte(), ByVal Offset As Integer, ByVal packSize As Integer, ByVal unPackSize As Integer) As Byte()
        If packSize < 0 OrElse Offset + packSize > Data.Length OrElse unPackSize < 0 Then
            Throw New InvalidDataException("packed size")
        End If
        Dim Packed(packSize - 1) As Byte
        Array.Copy(Data, Offset, Packed, 0, packSize)
        Dim uData As Byte() = Lzss.Codec.Decompress(Packed, unPackSize)
        If uData.Length <> unPackSize Then Throw New InvalidDataException("unpacked size")
        Return uData
    End Function

    ''' <summary>
    ''' Reads unitCount unit records. The class table entry of each record's type tells its kind:
    ''' domain air (2) type 1 flight, 2 package, 3 squadron; land (3) type 1 battalion, 2 brigade;
    ''' sea (4) taskforce. Every unit goes into Units, and into the table of its kind as the same
    ''' object.
    ''' </summary>
    Private Sub ReadUnits(ByVal uData As Byte(), ByVal unitCount As Integer, ByVal Mission As MissionArchive)
        Dim Pos As Integer = 0
        For i As Integer = 0 To unitCount - 1
            Dim ct As Integer = BitConverter.ToUInt16(uData, Pos) - ENTITY_TYPE_OFFSET
            Dim Domain As Byte = classTableEntries(ct).vuClassData.classInfo_(VU_DOMAIN)
            Dim UType As Byte = classTableEntries(ct).vuClassData.classInfo_(VU_TYPE)
            Dim ThisUnit As Unit
            If Domain = 2 AndAlso UType = 3 Then
                Dim Sq As New Squadron(uData, Pos, Mission.Version, False)
                Mission.Squadrons.Add(Sq)
                ThisUnit = Sq
            ElseIf Domain = 2 AndAlso UType = 2 Then
                Dim Pk As New Package(uData, Pos, Mission.Version)
                Mission.Packages.Add(Pk)
                ThisUnit = Pk
            ElseIf Domain = 2 Then
                Dim Fl As New Flight(uData, Pos, Mission.Version)
                Mission.Flights.Add(Fl)
                ThisUnit = Fl
            ElseIf Domain = 3 AndAlso UType = 1 Then
                Dim Bat As New Battalion(uData, Pos, Mission.Version)
                Mission.Battalions.Add(Bat)
                ThisUnit = Bat
            ElseIf Domain = 3 Then
                Dim Bri As New Brigade(uData, Pos, Mission.Version)
                Mission.Brigades.Add(Bri)
                ThisUnit = Bri
            Else
                Dim Tf As New TaskForce(uData, Pos, Mission.Version)
                Mission.TaskForces.Add(Tf)
                ThisUnit = Tf
            End If
            Mission.Units.Add(ThisUnit)
            Pos = ThisUnit.NextOffset
        Next
    End Sub

#End Region

#Region "Mission getters"

    ''' <summary>
    ''' Index in ObjectiveTable of the objective with this id (its num_), or -1.
    ''' </summary>
    Public Function GetObjNr(ByVal id As BMSUtils.F4Structs.VU_ID) As Integer
        For i As Integer = 0 To ObjectiveTable.Length - 1
            If ObjectiveTable(i).id.num_ = id.num_ Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Class table index of the objective with this id, or -1.
    ''' </summary>
    Public Function GetObjCt(ByVal id As BMSUtils.F4Structs.VU_ID) As Integer
        Dim nr As Integer = GetObjNr(id)
        If nr = -1 Then Return -1
        Return ObjectiveTable(nr).entityType - ENTITY_TYPE_OFFSET
    End Function

    ''' <summary>
    ''' Name of the objective with this id from the objective strings; an objective with name id 0
    ''' takes its parent's name. "None" when there is no such name.
    ''' </summary>
    Public Function GetObjName(ByVal id As BMSUtils.F4Structs.VU_ID) As String
        Dim nr As Integer = GetObjNr(id)
        If nr = -1 Then Return "None"
        If ObjectiveTable(nr).nameId = 0 Then
            nr = GetObjNr(ObjectiveTable(nr).parent)
            If nr = -1 Then Return "None"
        End If
        Dim TextNr As Integer = ObjectiveTable(nr).nameId
        If TextNr < 0 OrElse TextNr >= ObjectsText.Length Then Return "None"
        Return L.FixName(ObjectsText(TextNr))
    End Function

    ''' <summary>
    ''' Name of the objective with this id followed by its type, as "Name (Type)".
    ''' </summary>
    Public Function GetObjTName(ByVal id As BMSUtils.F4Structs.VU_ID) As String
        Dim ct As Integer = GetObjCt(id)
        Dim strType As String = ""
        If ct >= 0 AndAlso ct < classTableEntries.Length Then
            Dim dt As Integer = classTableEntries(ct).dataType
            If dt >= 0 AndAlso dt < ObjectDataEntries.Length Then strType = L.FixName(New String(ObjectDataEntries(dt).Name))
        End If
        Return GetObjName(id) & " (" & strType & ")"
    End Function

    ''' <summary>
    ''' Owner of the objective with this id: the owner of its delta when the mission has one for
    ''' it, else the owner in the objective itself. -1 for an unknown id.
    ''' </summary>
    Public Function GetObjCurrentOwner(ByVal id As BMSUtils.F4Structs.VU_ID) As Integer
        For i As Integer = 0 To ObjectiveDeltaTable.Length - 1
            If ObjectiveDeltaTable(i).id.num_ = id.num_ Then Return ObjectiveDeltaTable(i).owner
        Next
        Dim nr As Integer = GetObjNr(id)
        If nr = -1 Then Return -1
        Return ObjectiveTable(nr).owner
    End Function

    ''' <summary>
    ''' True when objective objNr is the landing place of a carrier: its type is the one a sea
    ''' vehicle of the database names as its objective (the vehicle's HighAlt).
    ''' </summary>
    Public Function IsCarrierObjective(ByVal objNr As Integer) As Boolean
        If objNr < 0 OrElse objNr >= ObjectiveTable.Length Then Return False
        Dim ObjType As Integer = ObjectiveTable(objNr).entityType - ENTITY_TYPE_OFFSET
        For i As Integer = 0 To VehicleDataEntries.Length - 1
            Dim ct As Integer = VehicleDataEntries(i).Index
            If ct >= 0 AndAlso ct < classTableEntries.Length Then
                If classTableEntries(ct).vuClassData.classInfo_(VU_DOMAIN) = 4 AndAlso VehicleDataEntries(i).HighAlt = ObjType Then Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Name of the airbase with this id: an objective's name, or for a carrier its taskforce's
    ''' name. "" when neither has the id.
    ''' </summary>
    Public Function GetAirbaseName(ByVal id As BMSUtils.F4Structs.VU_ID) As String
        If GetObjNr(id) <> -1 Then Return GetObjName(id)
        For i As Integer = 0 To TaskForceTable.Length - 1
            If TaskForceTable(i) IsNot Nothing AndAlso TaskForceTable(i).id.num_ = id.num_ Then
                Dim dt As Integer = classTableEntries(TaskForceTable(i).entityType - ENTITY_TYPE_OFFSET).dataType
                Return TaskForceTable(i).name_id & L.GetNumExt(TaskForceTable(i).name_id) & " " & L.FixName(UnitDataEntries(dt).Name)
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Index in Table of the unit with this id (matched by num_), or -1.
    ''' </summary>
    Friend Function IndexOfId(Of T As BMSUtils.CampaignBase)(ByVal Table() As T, ByVal id As BMSUtils.F4Structs.VU_ID) As Integer
        For i As Integer = 0 To Table.Length - 1
            If Table(i).id.num_ = id.num_ Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Index in SquadronTable of the squadron with this id, or -1.
    ''' </summary>
    Public Function GetSquadNr(ByVal id As BMSUtils.F4Structs.VU_ID) As Integer
        Return IndexOfId(SquadronTable, id)
    End Function

    ''' <summary>
    ''' Index in FlightTable of the flight with this id, or -1.
    ''' </summary>
    Public Function GetFlightNr(ByVal id As BMSUtils.F4Structs.VU_ID) As Integer
        Return IndexOfId(FlightTable, id)
    End Function

    ''' <summary>
    ''' Index in PackageTable of the package with this id, or -1.
    ''' </summary>
    Public Function GetPackageNr(ByVal id As BMSUtils.F4Structs.VU_ID) As Integer
        Return IndexOfId(PackageTable, id)
    End Function

    ''' <summary>
    ''' Name of team (country) number nr, "" when the mission has no such team.
    ''' </summary>
    Public Function GetTeamName(ByVal nr As Integer) As String
        If nr < 0 OrElse nr >= TeamTable.Length Then Return ""
        Return L.FixName(TeamTable(nr).name)
    End Function

    ''' <summary>
    ''' Name of the team an owner number stands for.
    ''' </summary>
    Public Function GetOwner(ByVal owner As Integer) As String
        Return GetTeamName(owner)
    End Function

#End Region

#Region "Objective strings"

    ''' <summary>
    ''' Writes ObjectsText to the campaign's objects.wch and objects.idx (see WriteStringFiles);
    ''' ObjectsIndex gets the new offsets.
    ''' </summary>
    Public Sub SaveObjStrings()
        WriteStringFiles(campaigndir & "objects", ObjectsText, ObjectsIndex)
        NeedToSave = False
    End Sub

#End Region

#Region "Clear"

    ''' <summary>
    ''' Empties the mission tables, the archive index and the mission's file state.
    ''' </summary>
    Public Sub ClearMissionData()
        ReDim EmbeddedFileInfoTabel(20)
        numEmbeddedFiles = 0
        ReDim CampaignTable(0)
        ReDim TeamBasicInfoTable(-1)
        ReDim ObjectiveTable(-1)
        ReDim ObjectiveDeltaTable(-1)
        ReDim PersistantTable(-1)
        ReDim UnitTable(-1)
        ReDim SquadronTable(-1)
        ReDim FlightTable(-1)
        ReDim PackageTable(-1)
        ReDim BrigadeTable(-1)
        ReDim BattalionTable(-1)
        ReDim TaskForceTable(-1)
        ReDim TeamTable(-1)
        ReDim airTaskingManagers(-1)
        ReDim groundTaskingManagers(-1)
        ReDim navalTaskingManagers(-1)
        ReDim EventsTable(-1)
        ReDim PoliticalTable(-1)
        ReDim PilotsTable(-1)
        ReDim CallsignTable(-1)
        OrigFileName = ""
        IsTeNew = False
        IsScenario = False
        blnMissionLoaded = False
    End Sub

    ''' <summary>
    ''' Empties the grids of the Stats tab.
    ''' </summary>
    Public Sub ClearStats()
        dgvStatAir.Rows.Clear()
        dgvStatAirVehType.Rows.Clear()
        dgvStatGnd.Rows.Clear()
        dgvStatGndVehType.Rows.Clear()
        dgvStatSea.Rows.Clear()
        dgvStatSeaVehType.Rows.Clear()
    End Sub

#End Region

#Region "Force/deny link file"

    ''' <summary>
    ''' Reads the force/deny link file into arrForceDenyLink: version (2), count (2), then per entry
    ''' the force/deny byte (non-zero forces) and the num_ and creator_ of both objectives, four
    ''' bytes each. blnMain True reads ForceDenyFile; False reads the file chosen in the open
    ''' fclsLinkList and hands the list to it. A missing file gives an empty list.
    ''' </summary>
    Public Sub ReadForceDenyLink(ByVal blnMain As Boolean)
        Dim frmList As fclsLinkList = Application.OpenForms.OfType(Of fclsLinkList)().FirstOrDefault()
        If Not blnMain AndAlso frmList Is Nothing Then Exit Sub
        Dim fName As String = If(blnMain, ForceDenyFile, frmList.ForceDenyFile)
        ReDim arrForceDenyLink(-1)
        If File.Exists(fName) Then
            Dim FDLdata As Byte() = File.ReadAllBytes(fName)
            Dim n As Integer = BitConverter.ToUInt16(FDLdata, 2)
            Dim k As Integer = 4
            ReDim arrForceDenyLink(n - 1)
            For i As Integer = 0 To n - 1
                arrForceDenyLink(i).ForceDeny = (FDLdata(k) <> 0)
                k += 1
                arrForceDenyLink(i).ID_one.num_ = BitConverter.ToUInt32(FDLdata, k)
                arrForceDenyLink(i).ID_one.creator_ = BitConverter.ToUInt32(FDLdata, k + 4)
                arrForceDenyLink(i).ID_two.num_ = BitConverter.ToUInt32(FDLdata, k + 8)
                arrForceDenyLink(i).ID_two.creator_ = BitConverter.ToUInt32(FDLdata, k + 12)
                k += 16
            Next
        End If
        If Not blnMain Then
            frmList.ForceDenyList = CType(arrForceDenyLink.Clone(), ForceDenyLink())
        End If
    End Sub

    ''' <summary>
    ''' Writes arrForceDenyLink to fName in the layout ReadForceDenyLink reads, as version 1.
    ''' </summary>
    Public Sub SaveForceDenyLink(ByVal fName As String)
        Dim FDLdata(4 + arrForceDenyLink.Length * 17 - 1) As Byte
        Array.Copy(BitConverter.GetBytes(CShort(1)), 0, FDLdata, 0, 2)
        Array.Copy(BitConverter.GetBytes(CUShort(arrForceDenyLink.Length And &HFFFF)), 0, FDLdata, 2, 2)
        Dim k As Integer = 4
        For i As Integer = 0 To arrForceDenyLink.Length - 1
            FDLdata(k) = If(arrForceDenyLink(i).ForceDeny, CByte(255), CByte(0))
            k += 1
            Array.Copy(BitConverter.GetBytes(arrForceDenyLink(i).ID_one.num_), 0, FDLdata, k, 4)
            Array.Copy(BitConverter.GetBytes(arrForceDenyLink(i).ID_one.creator_), 0, FDLdata, k + 4, 4)
            Array.Copy(BitConverter.GetBytes(arrForceDenyLink(i).ID_two.num_), 0, FDLdata, k + 8, 4)
            Array.Copy(BitConverter.GetBytes(arrForceDenyLink(i).ID_two.creator_), 0, FDLdata, k + 12, 4)
            k += 16
        Next
        Try
            File.WriteAllBytes(fName, FDLdata)
            MarkForceDenyForSave = False
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
End Namespace
