' Part of the stand-in for the game's install (see Program.vb): a later database that numbers the
' same types differently. The class table gets one more entry in front (a copy of the empty entry
' 0, which empty roster slots still name), so every class table entry, and every reference to one
' in the data files, moves up by one. Two stand-in installs, one
' of them renumbered, are an earlier and a current install for the program's Convert Mission.
' Usage: FakeInstall.exe <folder> <registry key> renumbered

Imports System.Linq
Imports DB = BMSUtils.F4Database

Public Module Renumbered

    ''' <summary>
    ''' Renumbers the database of the install in root. Its te_new.tac goes: its records carry the
    ''' earlier numbering (a converted mission is saved in its place).
    ''' </summary>
    Public Sub RenumberInstall(ByVal root As String)
        RenumberDatabase(Path.Combine(root, "Data", "terrdata", "objects"))
        File.Delete(Path.Combine(root, "Data", "Campaign", "Save", TeMission.FILE_NAME))
    End Sub

    Public Sub RenumberDatabase(ByVal objDir As String)
        Dim f = Function(n As String) Path.Combine(objDir, n)
        Dim ct = DB.ReadClassTable(f("Falcon4.ct")).ToList()
        ct.Insert(0, ct(0))
        DB.WriteClassTable(f("Falcon4.ct"), ct.ToArray())
        Dim ucd = DB.ReadUnitData(f("Falcon4.ucd"))
        For i As Integer = 0 To ucd.Length - 1
            ucd(i).Index += 1S
            For s As Integer = 0 To ucd(i).VehicleType.Length - 1
                If ucd(i).NumElements(s) > 0 Then ucd(i).VehicleType(s) += 1S
            Next
        Next
        DB.WriteUnitData(f("Falcon4.ucd"), ucd)
        Dim vcd = DB.ReadVehicleData(f("Falcon4.vcd"))
        For i As Integer = 0 To vcd.Length - 1 : vcd(i).Index += 1S : Next
        DB.WriteVehicleData(f("Falcon4.vcd"), vcd)
        Dim wcd = DB.ReadWeaponData(f("Falcon4.wcd"))
        For i As Integer = 0 To wcd.Length - 1 : wcd(i).Index += 1S : Next
        DB.WriteWeaponData(f("Falcon4.wcd"), wcd)
        Dim ocd = DB.ReadObjectData(f("Falcon4.ocd"))
        For i As Integer = 0 To ocd.Length - 1 : ocd(i).Index += 1S : Next
        DB.WriteObjectData(f("Falcon4.ocd"), ocd)
        Dim fcd = DB.ReadFeatureData(f("Falcon4.fcd"))
        For i As Integer = 0 To fcd.Length - 1 : fcd(i).Index += 1S : Next
        DB.WriteFeatureData(f("Falcon4.fcd"), fcd)
        Dim fed = DB.ReadFeatureEntries(f("Falcon4.fed"))
        For i As Integer = 0 To fed.Length - 1 : fed(i).Index += 1S : Next
        DB.WriteFeatureEntries(f("Falcon4.fed"), fed)
    End Sub

End Module
