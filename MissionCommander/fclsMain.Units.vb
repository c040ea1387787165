Imports BMSUtils
Imports BMSUtils.F4Structs

Namespace MissionCommander
''' <summary>
''' Units: the unit tables' look-ups, creation and deletion of squadrons, battalions, brigades and
''' taskforces, the division table and the Units tab grid.
''' </summary>
Partial Public Class fclsMain

#Region "Settings"
    ''' <summary>Unit type lists filter by the in-service year (Setup.ini YearOn).</summary>
    Public blnYearOn As Boolean = False
    ''' <summary>The service year the type lists filter on (Setup.ini YearSelected).</summary>
    Public YearSelected As Integer = 2015
    ''' <summary>Last brigade template file (Setup.ini BrigadeSaveFile).</summary>
    Public LastBrigadeSaveFile As String = ""
    ''' <summary>Last unit export file (Setup.ini UnitExportFile).</summary>
    Public LastUnitExportFile As String = ""
    ''' <summary>Advanced database users see every air defence type in the SAM/AAA dialog.</summary>
    Public blnAdvancedDbUsers As Boolean = False
    ''' <summary>Count of taskforces and of units; the delete routines keep them in step.</summary>
    Public TaskForceNR As Integer
    Public UnitNR As Integer
#End Region

#Region "Structures"
    ''' <summary>Squadron patch entry: the patch's name from the patch resources.</summary>
    Public Structure Patch
        Public pName As String
    End Structure

    ''' <summary>
    ''' One division of one owner: built from the brigades and battalions carrying its number.
    ''' element holds the brigades and the battalions that belong to no brigade.
    ''' </summary>
    Public Structure Division
        Public nid As Integer
        Public owner As Integer
        Public x As Integer
        Public y As Integer
        Public element() As VU_ID
    End Structure

    Public DivisionTable(-1) As Division
#End Region

#Region "Look-ups by id"
    ''' <summary>
    ''' Index of the battalion with this id in BattalionTable, -1 when there is none. Ids are
    ''' matched by num_, as the lists the dialogs read ids from give creator 0.
    ''' </summary>
    Public Function GetBattalionNr(ByVal id As VU_ID) As Integer
        For i As Integer = 0 To BattalionTable.Length - 1
            If BattalionTable(i) IsNot Nothing AndAlso BattalionTable(i).id.num_ = id.num_ Then Return i
        Next
        Return -1
    End Function

    ''' <summary>Index of the brigade with this id in BrigadeTable, -1 when there is none.</summary>
    Public Function GetBrigadeNr(ByVal id As VU_ID) As Integer
        For i As Integer = 0 To BrigadeTable.Length - 1
            If BrigadeTable(i) IsNot Nothing AndAlso BrigadeTable(i).id.num_ = id.num_ Then Return i
        Next
        Return -1
    End Function

    ''' <summary>Index of the taskforce with this id in TaskForceTable, -1 when there is none.</summary>
    Public Function GetTaskForceNr(ByVal id As VU_ID) As Integer
        For i As Integer = 0 To TaskForceTable.Length - 1
            If TaskForceTable(i) IsNot Nothing AndAlso TaskForceTable(i).id.num_ = id.num_ Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Unit data index of a unit class: the class table entry's dataType, -1 when the class index
    ''' lies outside the class table.
    ''' </summary>
    Public Function GetUnitNr(ByVal ClassNr As Integer) As Integer
        If ClassNr < 0 Or ClassNr >= classTableEntries.Length Then Return -1
        Return classTableEntries(ClassNr).dataType
    End Function

    ''' <summary>
    ''' Reads one part of an id written as "num/creator", alone or in the last "(...)" of a list
    ''' entry: Num True gives the num part, False the creator part. "12/3" and "Brigade (12/3)"
    ''' give 12 and 3; "Brigade (12)" gives 12 and 0; text without a number gives 0.
    ''' </summary>
    Public Function GetIdFromString(ByVal strId As String, Optional ByVal Num As Boolean = True) As UInteger
        If strId Is Nothing Then Return 0
        If strId.LastIndexOf("(") <> -1 Then strId = strId.Substring(strId.LastIndexOf("(") + 1).Replace(")", "")
        Dim strPart As String = strId
        Dim Pos As Integer = strId.IndexOf("/")
        If Pos <> -1 Then
            If Num Then strPart = strId.Substring(0, Pos) Else strPart = strId.Substring(Pos + 1)
        ElseIf Not Num Then
            Return 0
        End If
        strPart = Trim(strPart)
        If IsNumeric(strPart) AndAlso CDbl(strPart) >= 0 Then Return CUInt(Math.Min(UInteger.MaxValue, CDbl(strPart)))
        Return 0
    End Function

    ''' <summary>Team of a country (owner): its TeamTable cteam, the owner itself when out of range.</summary>
    Public Function GetTeamNr(ByVal Owner As Integer) As Integer
        If Owner < 0 Or Owner >= TeamTable.Length Then Return Owner
        Return TeamTable(Owner).cteam
    End Function
#End Region

#Region "Unit types"
    ''' <summary>
    ''' 1 when the unit class (class table index) is a SAM battalion, 2 when it is AAA, 0 when it is
    ''' neither. An air defence unit (class info 3,6,1,1) counts as SAM when any of its vehicles
    ''' is a launcher, else as AAA when any vehicle is AAA.
    ''' </summary>
    Public Function UnitIsSamOrAaa(ByVal ClassNr As Integer) As Integer
        If ClassNr < 0 Or ClassNr >= classTableEntries.Length Then Return 0
        Dim ci() As Byte = classTableEntries(ClassNr).vuClassData.classInfo_
        If Not (ci(0) = 3 AndAlso ci(1) = 6 AndAlso ci(2) = 1 AndAlso ci(3) = 1) Then Return 0
        Dim DataNr As Integer = classTableEntries(ClassNr).dataType
        If DataNr < 0 Or DataNr >= UnitDataEntries.Length Then Return 0
        Dim blnAaa As Boolean = False
        For slot As Integer = 0 To UnitDataEntries(DataNr).VehicleType.Length - 1
            Dim VTE As Integer = UnitDataEntries(DataNr).VehicleType(slot)
            If VTE > 0 Then
                If VehIsLauncher(VTE, UnitDataEntries(DataNr).ElementFlags(slot)) Then Return 1
                If VehIsAAA(VTE, UnitDataEntries(DataNr).ElementFlags(slot)) Then blnAaa = True
            End If
        Next
        If blnAaa Then Return 2
        Return 0
    End Function

    ''' <summary>
    ''' SAM type of a battalion's vehicle name, as the objective class info byte 3 (sub type) it is
    ''' placed on: byte 3 of the first objective class whose name holds the vehicle name, -1 when
    ''' none does.
    ''' </summary>
    Public Function GetSamType(ByVal VehName As String) As Integer
        If VehName = "" Then Return -1
        For i As Integer = 0 To classTableEntries.Length - 1
            Dim ci() As Byte = classTableEntries(i).vuClassData.classInfo_
            If ci(0) = 3 AndAlso ci(1) = 4 Then
                Dim DataNr As Integer = classTableEntries(i).dataType
                If DataNr >= 0 And DataNr < ObjectDataEntries.Length Then
                    If InStr(L.FixName(New String(ObjectDataEntries(DataNr).Name)), VehName, CompareMethod.Text) > 0 Then Return ci(3)
                End If
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' A SAM battalion is fixed (needs the objective's points) when its unit cannot move: its
    ''' move speed is 0 or its move type is none (0). UnitNr is a unit data index.
    ''' </summary>
    Public Function SamBatIsFixed(ByVal UnitNr As Integer) As Boolean
        If UnitNr < 0 Or UnitNr >= UnitDataEntries.Length Then Return False
        Return UnitDataEntries(UnitNr).MovementSpeed = 0 Or UnitDataEntries(UnitNr).MoveType = 0
    End Function

    ''' <summary>An objective whose obj_flags carry O_SAM_CAPABLE (bit 6) can take a SAM.</summary>
    Public Function ObjSamCap(ByVal ObjFlags As Integer) As Boolean
        Return (ObjFlags And &H40) <> 0
    End Function

    ''' <summary>A unit is active unless its unit_flags carry U_INACTIVE (bit 17).</summary>
    Public Function UnitIsActive(ByVal UnitFlags As Integer) As Boolean
        Return (UnitFlags And &H20000) = 0
    End Function

    ''' <summary>
    ''' Full roster of a unit class (class table index): two bits per vehicle slot, slot s at bits
    ''' 2s and 2s+1, holding the slot's element count (NumElements / 256, at most 3).
    ''' </summary>
    Public Function MaxRoster(ByVal ClassNr As Integer) As Integer
        Dim DataNr As Integer = GetUnitNr(ClassNr)
        If DataNr < 0 Or DataNr >= UnitDataEntries.Length Then Return 0
        Dim Roster As Integer = 0
        For slot As Integer = 0 To 15
            Dim num As Integer = (UnitDataEntries(DataNr).NumElements(slot) \ 256) And 3
            Roster = Roster Or (num << (2 * slot))
        Next
        Return Roster
    End Function

    ''' <summary>Name of the first vehicle of a battalion type (class table index).</summary>
    Public Function GetBatVehName(ByVal ClassNr As Integer) As String
        Dim DataNr As Integer = GetUnitNr(ClassNr)
        If DataNr < 0 Or DataNr >= UnitDataEntries.Length Then Return ""
        Return GetVehName(DataNr)
    End Function

    ''' <summary>Vehicles a battalion has: the element counts its roster holds, two bits a slot.</summary>
    Public Function GetBatVehTally(ByVal BatNr As Integer) As Integer
        Dim Roster As Integer = BattalionTable(BatNr).roster
        Dim Tally As Integer = 0
        For slot As Integer = 0 To 15
            Tally += (Roster >> (2 * slot)) And 3
        Next
        Return Tally
    End Function

    ''' <summary>Description of a taskforce class (class table index) from its unit data.</summary>
    Public Function GetTFDescription(ByVal ClassNr As Integer) As String
        Return GetUnitDescription(ClassNr)
    End Function

    ''' <summary>
    ''' Points of one kind an objective class (class table index) offers: the points of type PtType
    ''' in its point headers of type HeaderType (e.g. 4/4 SAM points, 14/16 heli spots).
    ''' </summary>
    Public Function GetObjPtCount(ByVal ClassNr As Integer, ByVal HeaderType As Integer, ByVal PtType As Integer) As Integer
        If ClassNr < 0 Or ClassNr >= classTableEntries.Length Then Return 0
        Dim DataNr As Integer = classTableEntries(ClassNr).dataType
        If DataNr < 0 Or DataNr >= ObjectDataEntries.Length Then Return 0
        Dim Count As Integer = 0
        Dim First As Integer = ObjectDataEntries(DataNr).PtDataIndex
        ' As in the station runway scan: at most 11 headers from PtDataIndex on, up to the first
        ' whose nextHeader is 0.
        For Hdr As Integer = First To First + 10
            If Hdr < 0 Or Hdr >= PtHeaderDataEntries.Length Then Exit For
            If PtHeaderDataEntries(Hdr).type = HeaderType Then
                For n As Integer = PtHeaderDataEntries(Hdr).first To PtHeaderDataEntries(Hdr).first + PtHeaderDataEntries(Hdr).count - 1
                    If n >= 0 And n < PtDataEntriesExtended.Length AndAlso PtDataEntriesExtended(n).type = PtType Then Count += 1
                Next
            End If
            If PtHeaderDataEntries(Hdr).nextHeader = 0 Then Exit For
        Next
        Return Count
    End Function

    ''' <summary>Patch image nr of the squadron patch resources, Nothing when there is none.</summary>
    Public Function GetSquadronPatch(ByVal PatchNr As UShort) As Image
        If PatchNr >= PatchresourceBundleReader.NumResources Then Return Nothing
        Try
            Return PatchresourceBundleReader.GetImageResource(PatchNr)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
#End Region

#Region "Routes"
    ''' <summary>
    ''' True airspeed in knots flying from grid X1/Y1 (leaving at Depart) to X2/Y2 (arriving at
    ''' Arrive): the leg in nm over the time in hours; 0 when no time lies between them.
    ''' </summary>
    Public Function GetTasGrid(ByVal X1 As Integer, ByVal Y1 As Integer, ByVal Depart As Long, ByVal X2 As Integer, ByVal Y2 As Integer, ByVal Arrive As Long) As Single
        If Arrive <= Depart Then Return 0
        Dim DistNm As Double = Math.Sqrt(CDbl(X2 - X1) ^ 2 + CDbl(Y2 - Y1) ^ 2) / P.NM_TO_KM
        Return CSng(DistNm / ((Arrive - Depart) / CDbl(L.CampaignHours)))
    End Function

    ''' <summary>
    ''' Calibrated airspeed of a true airspeed at an altitude in feet, by the standard atmosphere's
    ''' density ratio: CAS = TAS * sqrt(density / sea level density).
    ''' </summary>
    Public Function GetCasFromTas(ByVal Tas As Single, ByVal AltFeet As Integer) As Single
        Dim Sigma As Double
        If AltFeet < 36089 Then
            Sigma = (1 - 0.0000068756 * Math.Max(AltFeet, 0)) ^ 4.2559
        Else
            Sigma = 0.2971 * Math.Exp(-(AltFeet - 36089) / 20806.0)
        End If
        Return CSng(Tas * Math.Sqrt(Sigma))
    End Function

    ''' <summary>First feature (FED) number of an objective class (class table index), -1 if none.</summary>
    Public Function GetFedNr(ByVal ClassNr As Integer) As Integer
        If ClassNr < 0 Or ClassNr >= classTableEntries.Length Then Return -1
        Dim DataNr As Integer = classTableEntries(ClassNr).dataType
        If DataNr < 0 Or DataNr >= ObjectDataEntries.Length Then Return -1
        Return ObjectDataEntries(DataNr).FirstFeature
    End Function
#End Region

#Region "Carriers, off-map bases, squadron info"
    ''' <summary>
    ''' Name of the taskforce carrying the carrier objective class ClassNr (class table index): the
    ''' taskforce whose first vehicle's HighAlt + 100 is that objective type, "" when none.
    ''' </summary>
    Public Function GetCarrierName(ByVal ClassNr As Integer) As String
        Dim Nr As Integer = GetCarrierTfNr(ClassNr + ENTITY_TYPE_OFFSET)
        If Nr = -1 Then Return ""
        Dim DataNr As Integer = GetUnitNr(TaskForceTable(Nr).entityType - ENTITY_TYPE_OFFSET)
        Return TaskForceTable(Nr).name_id & L.GetNumExt(TaskForceTable(Nr).name_id) & " " & L.FixName(New String(UnitDataEntries(DataNr).Name))
    End Function

    ''' <summary>Index of the carrier objective with this id in ObjectiveTable, -1 when none.</summary>
    Public Function GetCarrierObjNr(ByVal id As VU_ID) As Integer
        For i As Integer = 0 To ObjectiveTable.Length - 1
            If ObjectiveTable(i).id.num_ = id.num_ AndAlso IsCarrierObjective(i) Then Return i
        Next
        Return -1
    End Function

    ''' <summary>Taskforce whose first vehicle's HighAlt + 100 equals the objective entity type.</summary>
    Private Function GetCarrierTfNr(ByVal ObjEntityType As Integer) As Integer
        For i As Integer = 0 To TaskForceTable.Length - 1
            Dim DataNr As Integer = GetUnitNr(TaskForceTable(i).entityType - ENTITY_TYPE_OFFSET)
            If DataNr >= 0 And DataNr < UnitDataEntries.Length Then
                Dim VehCt As Integer = UnitDataEntries(DataNr).VehicleType(0)
                If VehCt >= 0 And VehCt < classTableEntries.Length Then
                    Dim VehNr As Integer = classTableEntries(VehCt).dataType
                    If VehNr >= 0 And VehNr < VehicleDataEntries.Length AndAlso VehicleDataEntries(VehNr).HighAlt + ENTITY_TYPE_OFFSET = ObjEntityType Then Return i
                End If
            End If
        Next
        Return -1
    End Function

    ''' <summary>Name of the off-map airbase at X/Y, "" when none lies there.</summary>
    Public Function GetOffMapAbName(ByVal X As Integer, ByVal Y As Integer) As String
        For i As Integer = 0 To OffMapAbList.Length - 1
            If OffMapAbList(i).X = X AndAlso OffMapAbList(i).Y = Y Then Return OffMapAbList(i).Name
        Next
        Return ""
    End Function

    ''' <summary>Index of the squadron in the campaign's squadron info table, -1 when missing.</summary>
    Public Function GetSquadNrinInfoTable(ByVal id As VU_ID) As Integer
        Dim SquadInfo = CampaignTable(0).SquadInfo
        If SquadInfo Is Nothing Then Return -1
        For i As Integer = 0 To SquadInfo.Length - 1
            If SquadInfo(i).id.num_ = id.num_ Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Adds a squadron to the campaign's squadron info table, with the name number, owner and type
    ''' of its record in SquadronTable, at the position and name of its airbase objective when
    ''' that is on the map.
    ''' </summary>
    Public Sub AddSquadToInfoTable(ByVal id As VU_ID, ByVal AirbaseId As VU_ID)
        Dim SquadInfo = CampaignTable(0).SquadInfo
        Dim Nr As Integer = 0
        If SquadInfo IsNot Nothing Then Nr = SquadInfo.Length
        ReDim Preserve CampaignTable(0).SquadInfo(Nr)
        CampaignTable(0).SquadInfo(Nr).id = id
        Dim SqNr As Integer = GetSquadNr(id)
        If SqNr <> -1 Then
            CampaignTable(0).SquadInfo(Nr).nameId = SquadronTable(SqNr).name_id
            CampaignTable(0).SquadInfo(Nr).country = SquadronTable(SqNr).owner
            CampaignTable(0).SquadInfo(Nr).descriptionIndex = CShort(SquadronTable(SqNr).entityType - ENTITY_TYPE_OFFSET)
        End If
        Dim ObjNr As Integer = GetObjNr(AirbaseId)
        If ObjNr <> -1 Then
            CampaignTable(0).SquadInfo(Nr).x = ObjectiveTable(ObjNr).x
            CampaignTable(0).SquadInfo(Nr).y = ObjectiveTable(ObjNr).y
            CampaignTable(0).SquadInfo(Nr).airbaseName = GetObjName(AirbaseId)
        End If
    End Sub

    ''' <summary>
    ''' A pilot id between FirstId and LastId (team rank range) no squadron of the owner flies yet;
    ''' FirstId when all are taken.
    ''' </summary>
    Public Function GetAvailablePilot(ByVal FirstId As Integer, ByVal LastId As Integer, ByVal Owner As Integer) As Integer
        For p As Integer = FirstId To LastId - 1
            Dim blnUsed As Boolean = False
            For s As Integer = 0 To SquadronTable.Length - 1
                If SquadronTable(s).owner = Owner Then
                    For n As Integer = 0 To SquadronTable(s).pilots.Length - 1
                        If SquadronTable(s).pilots(n).pilot_id = p Then blnUsed = True : Exit For
                    Next
                End If
                If blnUsed Then Exit For
            Next
            If Not blnUsed Then Return p
        Next
        Return FirstId
    End Function

    ''' <summary>True when a unit already uses this CampId.</summary>
    Public Function CampIdInUse(ByVal CampId As Short) As Boolean
        For i As Integer = 0 To UnitTable.Length - 1
            If UnitTable(i).campId = CampId Then Return True
        Next
        Return False
    End Function
#End Region

#Region "Free names and ids"
    ''' <summary>Next squadron number the owner's squadrons do not use, as text.</summary>
    Public Function FreeSquadronName(ByVal Owner As Integer) As String
        Dim Used(-1) As Integer
        For i As Integer = 0 To SquadronTable.Length - 1
            If SquadronTable(i).owner = Owner Then AddTo(Used, SquadronTable(i).name_id)
        Next
        Return CStr(FirstFree(Used, 1))
    End Function

    ''' <summary>Next taskforce number the owner's taskforces do not use, as text.</summary>
    Public Function FreeTaskForceName(ByVal Owner As Integer) As String
        Dim Used(-1) As Integer
        For i As Integer = 0 To TaskForceTable.Length - 1
            If TaskForceTable(i).owner = Owner Then AddTo(Used, TaskForceTable(i).name_id)
        Next
        Return CStr(FirstFree(Used, 1))
    End Function

    ''' <summary>Next brigade number the owner's brigades do not use.</summary>
    Public Function FreeBrigadeName(ByVal Owner As Integer) As Integer
        Dim Used(-1) As Integer
        For i As Integer = 0 To BrigadeTable.Length - 1
            If BrigadeTable(i).owner = Owner Then AddTo(Used, BrigadeTable(i).name_id)
        Next
        Return FirstFree(Used, 1)
    End Function

    ''' <summary>
    ''' Next battalion number free among the owner's battalions of the same kind: air defence
    ''' (SAM/AAA) battalions and the others count apart, as the SAM/AAA dialog names them apart.
    ''' </summary>
    Public Function FreeBattalionName(ByVal Owner As Integer, ByVal ClassNr As Integer) As Integer
        Dim blnAd As Boolean = UnitIsSamOrAaa(ClassNr) > 0
        Dim Used(-1) As Integer
        For i As Integer = 0 To BattalionTable.Length - 1
            If BattalionTable(i).owner = Owner AndAlso (UnitIsSamOrAaa(BattalionTable(i).entityType - ENTITY_TYPE_OFFSET) > 0) = blnAd Then AddTo(Used, BattalionTable(i).name_id)
        Next
        Return FirstFree(Used, 1)
    End Function

    Private Shared Sub AddTo(ByRef List() As Integer, ByVal Value As Integer)
        ReDim Preserve List(List.Length)
        List(List.Length - 1) = Value
    End Sub

    ''' <summary>Lowest number from Start up that List does not hold.</summary>
    Private Shared Function FirstFree(ByVal List() As Integer, ByVal Start As Integer) As Integer
        Dim Nr As Integer = Start
        Do While Array.IndexOf(List, Nr) <> -1
            Nr += 1
        Loop
        Return Nr
    End Function

    ''' <summary>Next free id for a new unit: above every unit id, in the non-volatile id range.</summary>
    Private Function GetFreeUnitId() As VU_ID
        Dim NewId As VU_ID
        NewId.num_ = CUInt(FIRST_NON_VOLITILE_VU_ID_NUMBER)
        For i As Integer = 0 To UnitTable.Length - 1
            If UnitTable(i).id.num_ >= NewId.num_ AndAlso UnitTable(i).id.num_ <= LAST_NON_VOLITILE_VU_ID_NUMBER Then
                NewId.num_ = UnitTable(i).id.num_ + 1UI
                NewId.creator_ = UnitTable(i).id.creator_
            End If
        Next
        Return NewId
    End Function

    ''' <summary>Next free CampId: one above the highest a unit has.</summary>
    Private Function GetFreeCampId() As Short
        Dim Max As Integer = 0
        For i As Integer = 0 To UnitTable.Length - 1
            If UnitTable(i).campId > Max Then Max = UnitTable(i).campId
        Next
        Return CShort(Max + 1)
    End Function
#End Region

#Region "Create"
    ''' <summary>
    ''' Puts a new unit into UnitTable and into its own table (the same record in both).
    ''' </summary>
    Private Function AddUnit(Of T As Unit)(ByRef Table() As T, ByVal NewUnit As T) As Integer
        Array.Resize(UnitTable, UnitTable.Length + 1)
        UnitTable(UnitTable.Length - 1) = NewUnit
        UnitNR = UnitTable.Length
        Array.Resize(Table, Table.Length + 1)
        Table(Table.Length - 1) = NewUnit
        Return Table.Length - 1
    End Function

    ''' <summary>
    ''' Creates a battalion of class table index UnitType for Country, named NameId, assigned to
    ''' the objective Objective and placed at X/Y, with its full roster. blnHasForces sets unit
    ''' flag 32 on it (the SAM/AAA dialog sets that flag itself after the call). Returns its index
    ''' in BattalionTable, -1 for a type outside the class table.
    ''' </summary>
    Public Function CreateBattalion(ByVal UnitType As Integer, ByVal Country As Integer, ByVal NameId As Short, ByVal Objective As VU_ID, ByVal X As Integer, ByVal Y As Integer, ByVal blnHasForces As Boolean) As Integer
        If UnitType < 0 Or UnitType >= classTableEntries.Length Then Return -1
        Dim bytes(1300) As Byte
        Dim Bat As New Battalion(bytes, 0, intFileVer)
        Bat.id = GetFreeUnitId()
        Bat.campId = GetFreeCampId()
        Bat.entityType = CUShort(UnitType + ENTITY_TYPE_OFFSET)
        Bat.owner = CByte(Country)
        Bat.name_id = NameId
        Bat.x = CShort(X)
        Bat.y = CShort(Y)
        Bat.dest_x = CShort(X)
        Bat.dest_y = CShort(Y)
        Bat.aobj = Objective
        Bat.roster = MaxRoster(UnitType)
        If blnHasForces Then Bat.unit_flags = Bat.unit_flags Or &H20
        Return AddUnit(BattalionTable, Bat)
    End Function

    ''' <summary>
    ''' Creates an empty brigade (its battalions are added by the caller) of unit data index
    ''' UnitType. Returns its index in BrigadeTable.
    ''' </summary>
    Public Function CreateBrigade(ByVal UnitType As UShort, ByVal Country As Integer, ByVal NameId As Short, ByVal Objective As VU_ID, ByVal X As Integer, ByVal Y As Integer) As Integer
        If UnitType >= UnitDataEntries.Length Then Return -1
        Dim bytes(1300) As Byte
        Dim Bri As New Brigade(bytes, 0, intFileVer)
        Bri.id = GetFreeUnitId()
        Bri.campId = GetFreeCampId()
        Bri.entityType = CUShort(UnitDataEntries(UnitType).Index + ENTITY_TYPE_OFFSET)
        Bri.owner = CByte(Country)
        Bri.name_id = NameId
        Bri.x = CShort(X)
        Bri.y = CShort(Y)
        Bri.dest_x = CShort(X)
        Bri.dest_y = CShort(Y)
        Bri.aobj = Objective
        Bri.unit_flags = Bri.unit_flags Or &H20
        Bri.element = New VU_ID() {}
        Bri.elements = 0
        Return AddUnit(BrigadeTable, Bri)
    End Function

    ''' <summary>
    ''' Creates a squadron of unit data index UnitType for Country at the airbase AirbaseId (X/Y),
    ''' with its name, patch and full roster. Returns its index in SquadronTable.
    ''' </summary>
    Public Function CreateSquadron(ByVal UnitType As Integer, ByVal Country As Integer, ByVal NameId As Short, ByVal PatchNr As Short, ByVal AirbaseId As VU_ID, ByVal X As Integer, ByVal Y As Integer) As Integer
        If UnitType < 0 Or UnitType >= UnitDataEntries.Length Then Return -1
        Dim bytes(2000) As Byte
        Dim Sq As New Squadron(bytes, 0, intFileVer, False)
        Sq.id = GetFreeUnitId()
        Sq.campId = GetFreeCampId()
        Sq.entityType = CUShort(UnitDataEntries(UnitType).Index + ENTITY_TYPE_OFFSET)
        Sq.owner = CByte(Country)
        Sq.name_id = NameId
        Sq.squadron_patch = PatchNr
        Sq.airbase_id = AirbaseId
        Sq.x = CShort(X)
        Sq.y = CShort(Y)
        Sq.dest_x = CShort(X)
        Sq.dest_y = CShort(Y)
        Sq.roster = MaxRoster(UnitDataEntries(UnitType).Index)
        Dim Nr As Integer = AddUnit(SquadronTable, Sq)
        If UnitIsActive(Sq.unit_flags) Then AddSquadToInfoTable(Sq.id, AirbaseId)
        Return Nr
    End Function

    ''' <summary>
    ''' Creates a taskforce of unit data index UnitType for Country at X/Y with its full roster.
    ''' Returns its index in TaskForceTable.
    ''' </summary>
    Public Function CreateTaskForce(ByVal UnitType As Integer, ByVal Country As Integer, ByVal NameId As Short, ByVal X As Integer, ByVal Y As Integer) As Integer
        If UnitType < 0 Or UnitType >= UnitDataEntries.Length Then Return -1
        Dim bytes(1300) As Byte
        Dim Tf As New TaskForce(bytes, 0, intFileVer)
        Tf.id = GetFreeUnitId()
        Tf.campId = GetFreeCampId()
        Tf.entityType = CUShort(UnitDataEntries(UnitType).Index + ENTITY_TYPE_OFFSET)
        Tf.owner = CByte(Country)
        Tf.name_id = NameId
        Tf.x = CShort(X)
        Tf.y = CShort(Y)
        Tf.roster = MaxRoster(UnitDataEntries(UnitType).Index)
        Dim Nr As Integer = AddUnit(TaskForceTable, Tf)
        TaskForceNR = TaskForceTable.Length
        Return Nr
    End Function
#End Region

#Region "Delete"
    ''' <summary>Removes entry Nr from a table.</summary>
    Private Shared Sub RemoveAt(Of T)(ByRef Table() As T, ByVal Nr As Integer)
        If Nr < 0 Or Nr >= Table.Length Then Exit Sub
        Dim NewTable(Table.Length - 2) As T
        Array.Copy(Table, 0, NewTable, 0, Nr)
        Array.Copy(Table, Nr + 1, NewTable, Nr, Table.Length - Nr - 1)
        Table = NewTable
    End Sub

    ''' <summary>Removes the unit with this id from UnitTable.</summary>
    Private Sub RemoveUnit(ByVal id As VU_ID)
        RemoveAt(UnitTable, GetUnitNrinUnitTable(id))
        UnitNR = UnitTable.Length
    End Sub

    ''' <summary>Deletes squadron Nr of SquadronTable, from UnitTable too.</summary>
    Public Sub DeleteSquadron(ByVal Nr As Integer)
        If Nr < 0 Or Nr >= SquadronTable.Length Then Exit Sub
        RemoveUnit(SquadronTable(Nr).id)
        RemoveAt(SquadronTable, Nr)
    End Sub

    ''' <summary>Deletes taskforce Nr of TaskForceTable, from UnitTable too.</summary>
    Public Sub DeleteTaskForce(ByVal Nr As Integer)
        If Nr < 0 Or Nr >= TaskForceTable.Length Then Exit Sub
        RemoveUnit(TaskForceTable(Nr).id)
        RemoveAt(TaskForceTable, Nr)
        TaskForceNR = TaskForceTable.Length
    End Sub

    ''' <summary>Deletes battalion Nr of BattalionTable, from UnitTable and its brigade too.</summary>
    Public Sub DeleteBattalion(ByVal Nr As Integer)
        If Nr < 0 Or Nr >= BattalionTable.Length Then Exit Sub
        Dim BriNr As Integer = GetBrigadeNr(BattalionTable(Nr).parent_id)
        If BriNr <> -1 Then
            RemoveAt(BrigadeTable(BriNr).element, Array.IndexOf(BrigadeTable(BriNr).element, BattalionTable(Nr).id))
            BrigadeTable(BriNr).elements = CByte(BrigadeTable(BriNr).element.Length)
        End If
        RemoveUnit(BattalionTable(Nr).id)
        RemoveAt(BattalionTable, Nr)
    End Sub

    ''' <summary>
    ''' Deletes brigade Nr of BrigadeTable, from UnitTable too. With blnInclBat its battalions go
    ''' as well; else they stay, with no parent.
    ''' </summary>
    Public Sub DeleteBrigade(ByVal Nr As Integer, Optional ByVal blnInclBat As Boolean = False)
        If Nr < 0 Or Nr >= BrigadeTable.Length Then Exit Sub
        Dim Bri As Brigade = BrigadeTable(Nr)
        ' DeleteBattalion shortens Bri.element; the loop keeps the list it started with.
        Dim Elements() As VU_ID = Bri.element
        For i As Integer = 0 To Elements.Length - 1
            Dim BatNr As Integer = GetBattalionNr(Elements(i))
            If BatNr <> -1 Then
                If blnInclBat Then
                    DeleteBattalion(BatNr)
                Else
                    BattalionTable(BatNr).parent_id = New VU_ID
                End If
            End If
        Next
        RemoveUnit(Bri.id)
        RemoveAt(BrigadeTable, GetBrigadeNr(Bri.id))
        BuildDivisionData()
    End Sub
#End Region

#Region "Divisions"
    ''' <summary>Name of a division number: "12th Division", "" for 0 (no division).</summary>
    Public Function GetDivisionName(ByVal DivNr As Integer) As String
        If DivNr <= 0 Then Return ""
        Return DivNr & L.GetNumExt(DivNr) & " Division"
    End Function

    ''' <summary>
    ''' Rebuilds DivisionTable: one row per owner and division number, holding that division's
    ''' brigades and the battalions of it outside any brigade, placed at its first element.
    ''' </summary>
    Public Sub BuildDivisionData()
        Dim NewTable(-1) As Division
        For i As Integer = 0 To BrigadeTable.Length - 1
            If BrigadeTable(i) IsNot Nothing AndAlso BrigadeTable(i).division > 0 Then
                AddToDivision(NewTable, BrigadeTable(i).division, BrigadeTable(i).owner, BrigadeTable(i).id, BrigadeTable(i).x, BrigadeTable(i).y)
            End If
        Next
        For i As Integer = 0 To BattalionTable.Length - 1
            If BattalionTable(i) IsNot Nothing AndAlso BattalionTable(i).division > 0 AndAlso GetBrigadeNr(BattalionTable(i).parent_id) = -1 Then
                AddToDivision(NewTable, BattalionTable(i).division, BattalionTable(i).owner, BattalionTable(i).id, BattalionTable(i).x, BattalionTable(i).y)
            End If
        Next
        DivisionTable = NewTable
    End Sub

    Private Shared Sub AddToDivision(ByRef Table() As Division, ByVal nid As Integer, ByVal owner As Integer, ByVal id As VU_ID, ByVal x As Integer, ByVal y As Integer)
        Dim d As Integer = -1
        For i As Integer = 0 To Table.Length - 1
            If Table(i).nid = nid AndAlso Table(i).owner = owner Then d = i : Exit For
        Next
        If d = -1 Then
            d = Table.Length
            ReDim Preserve Table(d)
            Table(d).nid = nid
            Table(d).owner = owner
            Table(d).x = x
            Table(d).y = y
            Table(d).element = New VU_ID() {}
        End If
        ReDim Preserve Table(d).element(Table(d).element.Length)
        Table(d).element(Table(d).element.Length - 1) = id
    End Sub
#End Region

End Class
End Namespace
