Imports System.Drawing
Imports BMSUtils.BMSUtils.Resources
Imports BMSUtils.BMSUtils.Terrain
Imports BMSUtils.BMSUtils.Terrain.Structs
Imports Microsoft.Win32

''' <summary>
''' Area D: the campaign library's rules, coordinates, resource bundles, flattening files, the
''' word splitting of the priority reader and the install's registry look-up.
''' </summary>
Public Class LibraryHelperTests

    ''' <summary>
    ''' For each value from intFirst to intLast inclusive, the text must not be empty and must
    ''' convert back to the same value. A gap or a duplicate text in a table fails here.
    ''' </summary>
    Private Shared Sub AssertRoundTrip(ByVal strName As String, ByVal intFirst As Integer, ByVal intLast As Integer,
                                       ByVal toText As Func(Of Integer, String), ByVal toValue As Func(Of String, Integer))
        For i As Integer = intFirst To intLast
            Dim strText As String = toText(i)
            Assert.False(String.IsNullOrEmpty(strText), strName & " " & i & " has no text")
            Assert.Equal(i, toValue(strText))
        Next
    End Sub

    <Fact>
    Public Sub ValueTextPairs_RoundTripOverTheGameValues()
        AssertRoundTrip("Formation", 0, 15, AddressOf CampLib.FormationString, AddressOf CampLib.FormationInteger)
        AssertRoundTrip("GroundFormation", 0, 6, AddressOf CampLib.GroundFormationString, AddressOf CampLib.GroundFormationInteger)
        AssertRoundTrip("Orders", 0, 12, AddressOf CampLib.OrdersString, AddressOf CampLib.OrdersInteger)
        AssertRoundTrip("Action", 0, 8, AddressOf CampLib.ActionString, AddressOf CampLib.ActionInteger)
        ' The same fixed leading arguments are passed both ways, so only the last value varies and
        ' one type table is tested.
        AssertRoundTrip("ObjectiveType", 1, 31, Function(i) CampLib.TypeToString(3, 4, i), Function(s) CampLib.TypeToInteger(3, 4, s))
        AssertRoundTrip("BattalionSubType", 1, 15, Function(i) CampLib.SubTypeToString(3, 6, 3, i), Function(s) CampLib.SubTypeToInteger(3, 6, 3, s))
        AssertRoundTrip("Amis", 0, 41, Function(i) CampLib.AmisString(i, 34, 0), Function(s) CampLib.AmisInteger(s, 34, 0))
        ' With the second pair of extra arguments the mission list runs to 50 instead of 41, and
        ' both lists must round-trip.
        AssertRoundTrip("AmisNew", 0, 50, Function(i) CampLib.AmisString(i, 35, 20088), Function(s) CampLib.AmisInteger(s, 35, 20088))
        ' The mission data editor lists only the non-empty waypoint actions of 0..50 and selects by text.
        For i As Integer = 0 To 50
            ' Empty entries are skipped because they would not map back to a single value.
            If CampLib.WpActionString(i) <> "" Then Assert.Equal(i, CampLib.WpActionInteger(CampLib.WpActionString(i)))
        Next
        ' The battalion filter adds "All", which must select every sub type (-1).
        Assert.Equal(-1, CampLib.SubTypeToInteger(3, 6, 3, "UNIT All"))
        Assert.Equal("Squadron", CampLib.TypeToString(2, 6, 3))
    End Sub

    <Fact>
    Public Sub TimesToInteger_JoinsWhatGetDayHourMinSecSplit()
        ' The cases are 0, a value below one second, the last millisecond of day 1, day 2 at
        ' 03:04:05.678, and day 15 at 23:00.
        For Each lngTime As Long In New Long() {0, 999, 86399999, 86400000 + 3 * 3600000 + 4 * 60000 + 5 * 1000 + 678, 14L * 86400000 + 23 * 3600000}
            Dim uintJoined As UInteger = CampLib.TimesToInteger(CampLib.GetDay(lngTime), CampLib.GetHour(lngTime), CampLib.GetMin(lngTime),
                                                                CampLib.GetSec(lngTime), CampLib.GetMilSec(lngTime))
            Assert.Equal(CUInt(lngTime), uintJoined)
        Next
        ' Day is counted from 1, as the editors' day spinners start at 1.
        Assert.Equal("1", CampLib.GetDay(0))
        Assert.Equal(CUInt(86400000), CampLib.TimesToInteger("2", "00", "00", "00"))
        ' GetTimeDay leaves out the milliseconds, so .678 does not show.
        Assert.Equal("2 03:04:05", CampLib.GetTimeDay(86400000 + 3 * 3600000 + 4 * 60000 + 5 * 1000 + 678))
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub Coordinates_FeetToLatLongToFeet_WithinAFoot(ByVal blnNewTerrain As Boolean)
        ' The test runs in both terrain modes with the same origin and theater size, so each
        ' conversion must round-trip on its own.
        Dim objC As New clsCoordinates With {.FALCON_ORIGIN_LAT = 33.84376099724788, .FALCON_ORIGIN_LONG = 122.9999772813453,
                                             .CampW = 3276800, .CampH = 3276800, .EnableNewTerrain = blnNewTerrain}
        ' The points are the corner, the centre, a point near the east edge and a point near the
        ' north edge.
        For Each pt As PointF In New PointF() {New PointF(0, 0), New PointF(1638400, 1638400), New PointF(3200000, 120000), New PointF(45000, 3100000)}
            ' North feet are passed before east feet, which is why Y comes first.
            Dim strLatLong As String = objC.FeetToCoordsBoth(pt.Y, pt.X)
            Dim strFeet As String = objC.CoordsToFeet(strLatLong, objC.FALCON_ORIGIN_LAT, objC.FALCON_ORIGIN_LONG)
            Assert.InRange(objC.GetNorthFeet(strFeet) - pt.Y, -1.0, 1.0)
            Assert.InRange(objC.GetEastFeet(strFeet) - pt.X, -1.0, 1.0)
        Next
        ' The origin itself is the theater's south-west corner.
        Dim strOrigin As String = objC.FeetToCoordsBoth(0, 0)
        ' The fraction 0.84376… of a degree times 60 is 50.6256, which is shown rounded to three
        ' places as 50.626'.
        Assert.Equal("33" & ChrW(176) & "50.626'", objC.GetNorthDeg(strOrigin))
    End Sub

    ''' <summary>
    ''' Writes a bundle in the game's layout: an 8-bit image with a two-colour palette, a 16-bit
    ''' image and a flat resource.
    ''' </summary>
    Private Shared Function WriteBundle(ByVal strDir As String) As String
        Dim data As New MemoryStream()
        Dim dw As New BinaryWriter(data)
        dw.Write(CUShort(&H7C1F)) : dw.Write(CUShort(&H3E0))  ' palette at 0: magenta, green
        dw.Write(CByte(1)) : dw.Write(CByte(0))              ' 8-bit pixels at 4
        dw.Write(CUShort(&H1F))                                ' 16-bit pixel at 6: blue
        dw.Write(New Byte() {1, 2, 3})                        ' flat at 8
        Dim idx As New MemoryStream()
        Dim iw As New BinaryWriter(idx)
        ' Each index entry starts with its type as an Int32, followed by its id as ASCII
        ' zero-padded to 32 bytes.
        Dim writeHead = Sub(intType As Integer, strID As String)
                            iw.Write(intType)
                            Dim abytID(31) As Byte
                            System.Text.Encoding.ASCII.GetBytes(strID).CopyTo(abytID, 0)
                            iw.Write(abytID)
                        End Sub
        ' The 2 and 1 and the pixel offset 4 match the 2×1 size and the pixel bytes written at 4
        ' in the data above.
        writeHead(100, "ICON_A") : iw.Write(1) : iw.Write(0S) : iw.Write(0S) : iw.Write(2S) : iw.Write(1S) : iw.Write(4) : iw.Write(2) : iw.Write(0)
        writeHead(100, "ICON_B") : iw.Write(2) : iw.Write(0S) : iw.Write(0S) : iw.Write(1S) : iw.Write(1S) : iw.Write(6) : iw.Write(0) : iw.Write(0)
        ' The flat resource points at offset 8 with length 3, the three bytes written last.
        writeHead(102, "FLAT_C") : iw.Write(8) : iw.Write(3)
        Dim strIdx As String = Path.Combine(strDir, "test.idx")
        Using fw As New BinaryWriter(File.Create(strIdx))
            ' The index file is its body's length, then an Int32 1, then the body. The resource
            ' file below is likewise prefixed with its data length.
            fw.Write(CInt(idx.Length)) : fw.Write(1) : fw.Write(idx.ToArray())
        End Using
        Using fw As New BinaryWriter(File.Create(Path.Combine(strDir, "test.rsc")))
            fw.Write(CInt(data.Length)) : fw.Write(data.ToArray())
        End Using
        Return strIdx
    End Function

    <Fact>
    Public Sub ResourceReader_ReadsABundleInTheGameLayout()
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "rsc" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDir)
        Try
            Dim strIdx As String = WriteBundle(strDir)
            Dim reader As New F4ResourceBundleReader
            reader.Load(strIdx)
            Assert.Equal(3, reader.NumResources)
            Assert.Equal(F4ResourceType.RESOURCE_TYPE_BITMAP, reader.GetResourceType(0))
            Assert.Equal(F4ResourceType.FlatResource, reader.GetResourceType(2))
            Assert.Equal("ICON_B", reader.GetResourceID(1))
            Dim bmpA As Bitmap = reader.GetImageResource(0)
            Assert.Equal(New Size(2, 1), bmpA.Size)
            ' The 5-bit colour parts scale by 8: 31 becomes 248. Pixel (1,0) holds index 0,
            ' magenta &H7C1F, which gives 248,0,248.
            Assert.Equal(Color.FromArgb(255, 248, 0, 248).ToArgb(), bmpA.GetPixel(1, 0).ToArgb())
            ' Pixel (0,0) holds index 1, green &H3E0, which gives 0,248,0.
            Assert.Equal(Color.FromArgb(255, 0, 248, 0).ToArgb(), bmpA.GetPixel(0, 0).ToArgb())
            Assert.Equal(Color.FromArgb(255, 0, 0, 248).ToArgb(), reader.GetImageResource(1).GetPixel(0, 0).ToArgb())
            Assert.Equal(2, New F4ResourceBundleReader().LoadPictureWidth(strIdx, "ICON_A"))
            ' An id that is not in the bundle gives width 0 instead of an error.
            Assert.Equal(0, New F4ResourceBundleReader().LoadPictureWidth(strIdx, "NONE"))
        Finally
            Directory.Delete(strDir, True)
        End Try
    End Sub

    <Fact>
    Public Sub TerrainFlattening_WriteThenRead_KeepsAreasAndVersion()
        Dim strFile As String = Path.GetTempFileName()
        Try
            Dim aFlat(0) As FlatteningData.Flattening
            aFlat(0).Name = "Osan".ToCharArray()
            aFlat(0).CampID = 42
            aFlat(0).Elevation = 120
            aFlat(0).Locations = {New Point(3, 5), New Point(4, 5)}
            aFlat(0).LocSoft1 = {New Point(2, 5)}
            Dim flat As New TerrainFlattening
            ' The flattening version passed here, 4, must come back through the out parameter of
            ' ReadElevationFlat.
            flat.WriteElevationFlat(strFile, aFlat, 4)
            Dim intVersion As Short
            Dim aRead As FlatteningData.Flattening() = flat.ReadElevationFlat(strFile, intVersion)
            Assert.Equal(4S, intVersion)
            Assert.Equal("Osan", New String(aRead(0).Name))
            Assert.Equal(42S, aRead(0).CampID)
            Assert.Equal(120, aRead(0).Elevation)
            Assert.Equal(aFlat(0).Locations, aRead(0).Locations)
            ' The counts are taken from the array lengths when written: two locations and one soft
            ' point.
            Assert.Equal(2, aRead(0).numLoc)
            Assert.Equal(1, aRead(0).numSoft1)
            ' An area list that was never set is read back as an empty array, not Nothing.
            Assert.Empty(aRead(0).LocSoft3)
        Finally
            File.Delete(strFile)
        End Try
    End Sub

    <Fact>
    Public Sub PriorityReader_SplitsWordsUpToTheSectionEnd()
        Dim pri As New MissionCommander.clsPriorities
        Dim astrLines As String() = {"; comment", "3" & vbTab & "7", "-1"}
        ' The comment line is skipped and the tab-separated line gives its second word, 7.
        Assert.Equal(CByte(7), pri.GetValue(astrLines))
        ' The one-word end line must not throw.
        Assert.Equal(CByte(0), pri.GetValue(astrLines))
    End Sub

    <Fact>
    Public Sub BmsLocation_FindsTheInstallWrittenUnderATestKey()
        ' A random suffix keeps this key apart from any real install's key, and the Finally block
        ' removes it.
        Dim strVersion As String = "0.test" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim strKey As String = "SOFTWARE\" & BMSLocation.clsBmsLocation.COMPANY_KEY & "\" & BMSLocation.clsBmsLocation.PRODUCT_KEY & strVersion
        Using key As RegistryKey = Registry.LocalMachine.CreateSubKey(strKey)
            key.SetValue("baseDir", "\tmp\install")
            key.SetValue("curTheater", "Korea KTO")
        End Using
        Try
            Dim loc As New BMSLocation.clsBmsLocation
            Assert.Equal("\tmp\install", loc.FalconLoc(strVersion))
            Assert.Equal("Korea KTO", loc.FalconCurTheater(strVersion))
            ' The directory matches in a different case and with a trailing backslash, and the
            ' result is the version whose key holds it.
            Assert.Equal(strVersion, loc.FalconKey("\TMP\install\"))
            Assert.Equal("\tmp\install\", loc.FalconDirectory("\tmp\install\", strVersion))
            ' A version with no key gives an empty string rather than an exception.
            Assert.Equal("", loc.FalconLoc(strVersion & "x"))
            Using reg As New BMSLocation.clsRegistryHelper
                ' Reading a value under a sub key that does not exist throws ArgumentException.
                Assert.Throws(Of ArgumentException)(Function() reg.GetValue(BMSLocation.clsRegistryHelper.RegistryHive.LocalMachine,
                                                                            BMSLocation.clsBmsLocation.COMPANY_KEY, "none", "baseDir"))
            End Using
        Finally
            Registry.LocalMachine.DeleteSubKeyTree(strKey)
        End Try
    End Sub

End Class
