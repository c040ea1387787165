' Part of the stand-in for the game's install (see Program.vb): what the flight editor reads beyond
' the database Program.WriteDatabase writes. Every aircraft gets a flight class (that database has
' one for the F-16C only), the bridge gets a feature (a steerpoint's target building), and every
' model names four skin textures in KoreaObj.lod (two texture sets of two, KoreaObj\2.dds to
' 5.dds), which the install holds; texture 1 stays missing.

Imports System.Linq
Imports DB = BMSUtils.F4Database
Imports S = BMSUtils.F4Structs

Public Module Flights

    ''' <summary>First skin texture and number of skin textures each model names.</summary>
    Private Const FIRST_SKIN As Integer = 2
    Private Const SKINS As Integer = 4

    ''' <summary>
    ''' Adds to the database in objDir (written by Program.WriteDatabase): the flight classes, the
    ''' bridge's feature and the models' skin textures.
    ''' </summary>
    Public Sub WriteFlights(ByVal objDir As String)
        Dim f = Function(n As String) Path.Combine(objDir, n)
        Dim ct = DB.ReadClassTable(f("Falcon4.ct")).ToList()
        Dim ucd = DB.ReadUnitData(f("Falcon4.ucd")).ToList()
        Dim isFlight = Function(c As S.Falcon4EntityClassType) c.vuClassData.classInfo_(VU_DOMAIN) = 2 AndAlso c.vuClassData.classInfo_(VU_CLASS) = 6 AndAlso c.vuClassData.classInfo_(VU_TYPE) = 1
        Dim flightCt As Integer = ct.FindIndex(Function(c) isFlight(c))
        ' An aircraft (domain 2, class 7) that no flight class flies gets one like the F-16C's,
        ' with the name and role of its squadron.
        For v As Integer = 0 To ct.Count - 1
            Dim info() As Byte = ct(v).vuClassData.classInfo_
            Dim veh As Integer = v
            If info(VU_DOMAIN) <> 2 OrElse info(VU_CLASS) <> 7 OrElse ucd.Any(Function(u) u.VehicleType(0) = veh AndAlso isFlight(ct(u.Index))) Then Continue For
            Dim sq As S.UnitClassDataType = ucd.First(Function(u) u.VehicleType(0) = veh)
            Dim e As S.Falcon4EntityClassType = ct(flightCt)
            e.dataType = ucd.Count
            ct.Add(e)
            Dim fl As S.UnitClassDataType = ucd(ct(flightCt).dataType)
            fl.Index = CShort(ct.Count - 1) : fl.Name = sq.Name : fl.Role = sq.Role
            fl.VehicleType = CType(fl.VehicleType.Clone(), Short()) : fl.VehicleType(0) = CShort(v)
            ucd.Add(fl)
        Next

        ' The bridge's feature: a bridge span (its first feature entry is the next one).
        Dim fcd = DB.ReadFeatureData(f("Falcon4.fcd")).ToList()
        fcd.Add(New S.FeatureClassDataType With {.Index = CShort(ct.Count), .Name = "Bridge span".ToCharArray(), .HitPoints = 300})
        Dim span As New S.Falcon4EntityClassType
        span.vuClassData.classInfo_ = New Byte() {3, 2, 3, 1, 1, 0, 0, 0}
        span.visType = New Short() {2, 2, 2, 2, -1, -1, -1}
        span.vehicleDataIndex = -1
        span.dataType = fcd.Count - 1
        ct.Add(span)
        Dim fed = DB.ReadFeatureEntries(f("Falcon4.fed")).ToList()
        Dim ocd = DB.ReadObjectData(f("Falcon4.ocd"))
        Dim bridge As Integer = Array.FindIndex(ocd, Function(o) New String(o.Name).TrimEnd(Chr(0)) = "Bridge")
        ocd(bridge).FirstFeature = CShort(fed.Count) : ocd(bridge).Features = 1
        fed.Add(New S.FeatureEntry With {.Index = CShort(ct.Count - 1), .Value = 100, .Offset = New S.Tpoint With {.x = 150, .y = 0}})
        DB.WriteClassTable(f("Falcon4.ct"), ct.ToArray())
        DB.WriteUnitData(f("Falcon4.ucd"), ucd.ToArray())
        DB.WriteFeatureData(f("Falcon4.fcd"), fcd.ToArray())
        DB.WriteFeatureEntries(f("Falcon4.fed"), fed.ToArray())
        DB.WriteObjectData(f("Falcon4.ocd"), ocd)

        WriteSkins(objDir)
    End Sub

    ''' <summary>
    ''' Each model's LOD block in KoreaObj.lod, as the skin view reads it: one value, a root record
    ''' (type 2) naming SKINS textures, and their numbers at the block's end; the header counts
    ''' them, and each is a 32 x 32 DDS (uncompressed 32-bit) of its own colour.
    ''' </summary>
    Private Sub WriteSkins(ByVal objDir As String)
        Dim hdr As S.HDR = DB.ReadHDR(Path.Combine(objDir, "KoreaObj.hdr"))
        hdr.nTextures = FIRST_SKIN + SKINS
        DB.WriteHDR(Path.Combine(objDir, "KoreaObj.hdr"), hdr)
        Dim lod() As Byte = File.ReadAllBytes(Path.Combine(objDir, "KoreaObj.lod"))
        For Each l As S.HdrLod In hdr.Lods
            Dim put = Sub(pos As Integer, value As Integer) BitConverter.GetBytes(value).CopyTo(lod, l.fileoffset + pos)
            put(0, 1)                  ' one value
            put(8, 2)                  ' a root record
            put(16 + 8 * 4, SKINS)     ' its nText
            For t As Integer = 0 To SKINS - 1
                put(l.filesize - (SKINS - t) * 4, FIRST_SKIN + t)
            Next
        Next
        File.WriteAllBytes(Path.Combine(objDir, "KoreaObj.lod"), lod)

        Dim colours() As Integer = {&HFF6B8E23, &HFF8B7355, &HFF4682B4, &HFFC0C0C0}
        For t As Integer = 0 To SKINS - 1
            Dim dds(128 + 32 * 32 * 4 - 1) As Byte
            System.Text.Encoding.ASCII.GetBytes("DDS ").CopyTo(dds, 0)
            ' Header fields (offset, value): size, flags, height, width, pitch, pixel format size,
            ' its flags (RGB with alpha), bits, the red, green, blue and alpha masks, caps.
            Dim fields() As Integer = {4, 124, 8, &H100F, 12, 32, 16, 32, 20, 128, 76, 32, 80, &H41, 88, 32,
                                       92, &HFF0000, 96, &HFF00, 100, &HFF, 104, &HFF000000, 108, &H1000}
            For i As Integer = 0 To fields.Length - 1 Step 2
                BitConverter.GetBytes(fields(i + 1)).CopyTo(dds, fields(i))
            Next
            ' Diagonal stripes of a darker shade.
            For p As Integer = 0 To 32 * 32 - 1
                Dim c As Integer = If(((p Mod 32) + p \ 32) Mod 8 < 2, colours(t) And &HFF7F7F7F, colours(t))
                BitConverter.GetBytes(c).CopyTo(dds, 128 + p * 4)
            Next
            File.WriteAllBytes(Path.Combine(objDir, "KoreaObj", (FIRST_SKIN + t) & ".dds"), dds)
        Next
    End Sub

End Module
