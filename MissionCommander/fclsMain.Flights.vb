Imports BMSUtils
Imports BMSUtils.F4Structs

Namespace MissionCommander
''' <summary>
''' Flights and packages: their look-ups by name and number, package membership, cloning and
''' deleting a flight, and opening the flight editor.
''' </summary>
Partial Public Class fclsMain

    ''' <summary>Flights one package holds at most (the game's limit).</summary>
    Public Const MAX_UNITS_PER_PACKAGE As Integer = 5

    ''' <summary>Number of flights in the mission (FlightTable's length).</summary>
    Public ReadOnly Property FlightNR As Integer
        Get
            Return FlightTable.Length
        End Get
    End Property

#Region "Look-ups"
    ''' <summary>
    ''' Vehicle name of flight Nr of FlightTable: its class entry's unit data, whose first vehicle
    ''' names it. "" for a flight outside the table (GetFlightNr gave -1).
    ''' </summary>
    Public Function GetFlightVehName(ByVal Nr As Integer) As String
        If Nr < 0 Or Nr >= FlightTable.Length Then Return ""
        Return GetVehName(classTableEntries(FlightTable(Nr).entityType - ENTITY_TYPE_OFFSET).dataType)
    End Function

    ''' <summary>Index of a callsign name in CallsignTable, -1 when there is none.</summary>
    Public Function GetCallsignID(ByVal Name As String) As Integer
        For i As Integer = 0 To CallsignTable.Length - 1
            If CallsignTable(i).Name = Name Then Return i
        Next
        Return -1
    End Function

    ''' <summary>A flight's callsign as the flight editor shows it: its name and number, e.g. Viper1.</summary>
    Public Function GetFlightCallsign(ByVal Flt As Flight) As String
        Return CallsignTable(Flt.callsign_id).Name & CStr(Flt.callsign_num)
    End Function

    ''' <summary>Name of an air mission number, by the game build's mission list.</summary>
    Public Function GetMissionName(ByVal Mission As Integer) As String
        Return L.AmisString(Mission, MinorPart, Build)
    End Function

    ''' <summary>
    ''' Index in PackageTable of the package with this name: its campId before minor part 33, its
    ''' name_id from then on (as the package lists show them). -1 when there is none.
    ''' </summary>
    Public Function GetPackageNrByName(ByVal Name As Integer) As Integer
        For i As Integer = 0 To PackageTable.Length - 1
            If MinorPart < 33 Then
                If PackageTable(i).campId = Name Then Return i
            ElseIf PackageTable(i).name_id = Name Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>True when package Nr already holds the most flights a package can hold.</summary>
    Public Function IsPackageFull(ByVal Nr As Integer) As Boolean
        Return PackageTable(Nr).elements >= MAX_UNITS_PER_PACKAGE
    End Function

    ''' <summary>
    ''' Name of a waypoint's target: the objective's name and type, else the unit's name (number,
    ''' suffix and unit type), else "".
    ''' </summary>
    Public Function GetTgtName(ByVal id As VU_ID) As String
        If GetObjNr(id) <> -1 Then Return GetObjTName(id)
        Dim Nr As Integer = GetUnitNrinUnitTable(id)
        If Nr = -1 Then Return ""
        Dim DataNr As Integer = classTableEntries(UnitTable(Nr).entityType - ENTITY_TYPE_OFFSET).dataType
        Return UnitTable(Nr).name_id & L.GetNumExt(UnitTable(Nr).name_id) & " " & L.FixName(New String(UnitDataEntries(DataNr).Name))
    End Function

    ''' <summary>
    ''' Squadron type of flight Nr: the unit data index of its squadron's class, -1 when the flight
    ''' has no squadron.
    ''' </summary>
    Public Function GetSquadType(ByVal Nr As Integer) As Integer
        Dim SqNr As Integer = GetSquadNr(FlightTable(Nr).squadron)
        If SqNr = -1 Then Return -1
        Return classTableEntries(SquadronTable(SqNr).entityType - ENTITY_TYPE_OFFSET).dataType
    End Function
#End Region

#Region "Packages"
    ''' <summary>Adds the flight with this id to package Nr's elements.</summary>
    Public Sub AddFlightToPackage(ByVal Nr As Integer, ByVal FlightId As VU_ID)
        Dim Pak As Package = PackageTable(Nr)
        Array.Resize(Pak.element, Pak.element.Length + 1)
        Pak.element(Pak.element.Length - 1) = FlightId
        Pak.elements = CByte(Pak.element.Length)
    End Sub

    ''' <summary>Takes the flight with this id out of package Nr's elements.</summary>
    Public Sub RemoveFlightFromPackage(ByVal Nr As Integer, ByVal FlightId As VU_ID)
        If Nr = -1 Then Exit Sub
        Dim Pak As Package = PackageTable(Nr)
        For i As Integer = 0 To Pak.element.Length - 1
            If Pak.element(i).num_ = FlightId.num_ Then
                RemoveAt(Of VU_ID)(Pak.element, i)
                Exit For
            End If
        Next
        Pak.elements = CByte(Pak.element.Length)
    End Sub

    ''' <summary>Moves flight Nr from its package into package PackNr.</summary>
    Public Sub MoveFlightToPackage(ByVal Nr As Integer, ByVal PackNr As Integer)
        Dim Flt As Flight = FlightTable(Nr)
        RemoveFlightFromPackage(GetPackageNr(Flt.package), Flt.id)
        AddFlightToPackage(PackNr, Flt.id)
        Flt.package = PackageTable(PackNr).id
    End Sub
#End Region

#Region "Clone, delete, open"
    ''' <summary>
    ''' Clones flight Nr with the callsign CallsignId/CallsignNum into package PackNr, or with
    ''' PackNr = -1 into a new package copied from the flight's own package. The clone gets a new
    ''' id and CampId. Returns its index in FlightTable.
    ''' </summary>
    Public Function CloneFlight(ByVal Nr As Integer, ByVal PackNr As Integer, ByVal CallsignId As Integer, ByVal CallsignNum As Integer) As Integer
        Dim CBA As New CreateByteArray
        Dim Flt As New Flight(CBA.Flight(FlightTable(Nr), intFileVer), 0, intFileVer)
        Flt.id = GetFreeUnitId()
        Flt.campId = GetFreeCampId()
        Flt.callsign_id = CByte(CallsignId)
        Flt.callsign_num = CByte(CallsignNum)
        Dim NewNr As Integer = AddUnit(FlightTable, Flt)
        If PackNr = -1 Then
            Dim Pak As New Package(CBA.Package(PackageTable(GetPackageNr(Flt.package)), intFileVer), 0, intFileVer)
            Pak.id = GetFreeUnitId()
            Pak.campId = GetFreeCampId()
            Dim NameId As Integer = 0
            For i As Integer = 0 To PackageTable.Length - 1
                If PackageTable(i).name_id > NameId Then NameId = PackageTable(i).name_id
            Next
            Pak.name_id = CShort(NameId + 1)
            Pak.element = New VU_ID() {}
            Pak.elements = 0
            PackNr = AddUnit(PackageTable, Pak)
        End If
        AddFlightToPackage(PackNr, Flt.id)
        Flt.package = PackageTable(PackNr).id
        Return NewNr
    End Function

    ''' <summary>Deletes flight Nr of FlightTable: out of its package, UnitTable and FlightTable.</summary>
    Public Sub DeleteFlight(ByVal Nr As Integer)
        If Nr < 0 Or Nr >= FlightTable.Length Then Exit Sub
        RemoveFlightFromPackage(GetPackageNr(FlightTable(Nr).package), FlightTable(Nr).id)
        RemoveUnit(FlightTable(Nr).id)
        RemoveAt(FlightTable, Nr)
    End Sub

    ''' <summary>Opens the flight editor on flight Nr of FlightTable.</summary>
    Public Sub OpenFlight(ByVal Nr As Integer)
        Dim frm As New fclsFlight With {.thisFlight = FlightTable(Nr), .Packages = PackageTable, .Squadrons = SquadronTable, _
                                        .FlightNr = Nr, .OffMapAbList = OffMapAbList, .classTableEntries = classTableEntries, _
                                        .UnitDataEntries = UnitDataEntries, .WeaponDataEntries = WeaponDataEntries, .FileVer = intFileVer}
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>Opens the package/flight tree.</summary>
    Public Sub OpenSelection()
        Dim frm As New fclsSelection With {.OffMapAbList = OffMapAbList, .classTableEntries = classTableEntries, _
                                           .UnitDataEntries = UnitDataEntries, .WeaponDataEntries = WeaponDataEntries}
        frm.ShowDialog()
        frm.Dispose()
    End Sub
#End Region

End Class
End Namespace
