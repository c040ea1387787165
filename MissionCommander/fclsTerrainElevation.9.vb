' Rewrites a terrain elevation file in place so that campaign objects sit on flattened ground, and
' prepares the flattening records that drive that rewrite. ConvertArea doubles the grid resolution
' of a record set. MergeFlatData overlays one record set onto another, matched by CampID.
' ReadTexIdBin fills the shared TileData grid from a square byte file. ProcessFlattening applies
' every record and ProcessSelected applies one. Both treat the file as 16-bit samples stored row
' by row, with the row length cached in the shared ElevationRows field. For each record, LocSoft3,
' LocSoft2 and LocSoft1 points are blended toward the target elevation before Locations points are
' set to it exactly.
Option Explicit On
Imports System.IO
Imports BMSUtils.BMSUtils.Terrain.Structs

Namespace MissionCommander
Partial Public Class fclsTerrainElevation
  Inherits Form

  ''' <summary>
  ''' Returns a new array with one record per input record and scales every point list to a grid of
  ''' twice the resolution. Each point becomes the 2x2 block of cells it covers, so each list grows
  ''' fourfold and its count field is set to the new length. Name, CampID and Elevation are copied
  ''' unchanged.
  ''' </summary>
  Private Function ConvertArea(ByVal ThisFlatData() As FlatteningData.Flattening) As FlatteningData.Flattening()
    Dim NewFlat() As FlatteningData.Flattening
    ' NewFlat starts as Nothing, and Array.Resize creates it with default elements, so an empty
    ' input returns an empty array.
    Array.Resize(NewFlat, ThisFlatData.Length)
    For i As Integer = 0 To ThisFlatData.Length - 1
      NewFlat(i).Name = ThisFlatData(i).Name
      NewFlat(i).CampID = ThisFlatData(i).CampID
      NewFlat(i).Elevation = ThisFlatData(i).Elevation
      ' The soft lists are read only inside this check, so a record whose Locations is Nothing
      ' keeps all four lists empty and its counts at their defaults.
      If ThisFlatData(i).Locations Is Nothing = False Then
        ' Each source point expands to four target points, held in the consecutive slots ptr to
        ' ptr + 3 where ptr = x * 4.
        Dim NewCount As Integer = ThisFlatData(i).Locations.Length * 4
        Dim ptr As Integer
        Array.Resize(NewFlat(i).Locations, NewCount)
        NewFlat(i).numLoc = NewCount
        For x As Integer = 0 To ThisFlatData(i).Locations.Length - 1
          ptr = x * 4
          ' Example: source point (10, 7) becomes (20, 14), (21, 14), (20, 15) and (21, 15), in
          ' that slot order.
          NewFlat(i).Locations(ptr).X = ThisFlatData(i).Locations(x).X * 2
          NewFlat(i).Locations(ptr).Y = ThisFlatData(i).Locations(x).Y * 2

          NewFlat(i).Locations(ptr + 1).X = NewFlat(i).Locations(ptr).X + 1
          NewFlat(i).Locations(ptr + 1).Y = NewFlat(i).Locations(ptr).Y

          NewFlat(i).Locations(ptr + 2).X = NewFlat(i).Locations(ptr).X
          NewFlat(i).Locations(ptr + 2).Y = NewFlat(i).Locations(ptr).Y + 1

          NewFlat(i).Locations(ptr + 3).X = NewFlat(i).Locations(ptr).X + 1
          NewFlat(i).Locations(ptr + 3).Y = NewFlat(i).Locations(ptr).Y + 1
        Next

        ' The three soft lists get the same 2x2 expansion as Locations, each sized and counted
        ' independently of the others.
        NewCount = ThisFlatData(i).LocSoft1.Length * 4
        Array.Resize(NewFlat(i).LocSoft1, NewCount)
        NewFlat(i).numSoft1 = NewCount
        For x As Integer = 0 To ThisFlatData(i).LocSoft1.Length - 1
          ptr = x * 4
          NewFlat(i).LocSoft1(ptr).X = ThisFlatData(i).LocSoft1(x).X * 2
          NewFlat(i).LocSoft1(ptr).Y = ThisFlatData(i).LocSoft1(x).Y * 2

          NewFlat(i).LocSoft1(ptr + 1).X = NewFlat(i).LocSoft1(ptr).X + 1
          NewFlat(i).LocSoft1(ptr + 1).Y = NewFlat(i).LocSoft1(ptr).Y

          NewFlat(i).LocSoft1(ptr + 2).X = NewFlat(i).LocSoft1(ptr).X
          NewFlat(i).LocSoft1(ptr + 2).Y = NewFlat(i).LocSoft1(ptr).Y + 1

          NewFlat(i).LocSoft1(ptr + 3).X = NewFlat(i).LocSoft1(ptr).X + 1
          NewFlat(i).LocSoft1(ptr + 3).Y = NewFlat(i).LocSoft1(ptr).Y + 1
        Next

        NewCount = ThisFlatData(i).LocSoft2.Length * 4
        Array.Resize(NewFlat(i).LocSoft2, NewCount)
        NewFlat(i).numSoft2 = NewCount
        For x As Integer = 0 To ThisFlatData(i).LocSoft2.Length - 1
          ptr = x * 4
          NewFlat(i).LocSoft2(ptr).X = ThisFlatData(i).LocSoft2(x).X * 2
          NewFlat(i).LocSoft2(ptr).Y = ThisFlatData(i).LocSoft2(x).Y * 2

          NewFlat(i).LocSoft2(ptr + 1).X = NewFlat(i).LocSoft2(ptr).X + 1
          NewFlat(i).LocSoft2(ptr + 1).Y = NewFlat(i).LocSoft2(ptr).Y

          NewFlat(i).LocSoft2(ptr + 2).X = NewFlat(i).LocSoft2(ptr).X
          NewFlat(i).LocSoft2(ptr + 2).Y = NewFlat(i).LocSoft2(ptr).Y + 1

          NewFlat(i).LocSoft2(ptr + 3).X = NewFlat(i).LocSoft2(ptr).X + 1
          NewFlat(i).LocSoft2(ptr + 3).Y = NewFlat(i).LocSoft2(ptr).Y + 1
        Next

        NewCount = ThisFlatData(i).LocSoft3.Length * 4
        Array.Resize(NewFlat(i).LocSoft3, NewCount)
        NewFlat(i).numSoft3 = NewCount
        For x As Integer = 0 To ThisFlatData(i).LocSoft3.Length - 1
          ptr = x * 4
          NewFlat(i).LocSoft3(ptr).X = ThisFlatData(i).LocSoft3(x).X * 2
          NewFlat(i).LocSoft3(ptr).Y = ThisFlatData(i).LocSoft3(x).Y * 2

          NewFlat(i).LocSoft3(ptr + 1).X = NewFlat(i).LocSoft3(ptr).X + 1
          NewFlat(i).LocSoft3(ptr + 1).Y = NewFlat(i).LocSoft3(ptr).Y

          NewFlat(i).LocSoft3(ptr + 2).X = NewFlat(i).LocSoft3(ptr).X
          NewFlat(i).LocSoft3(ptr + 2).Y = NewFlat(i).LocSoft3(ptr).Y + 1

          NewFlat(i).LocSoft3(ptr + 3).X = NewFlat(i).LocSoft3(ptr).X + 1
          NewFlat(i).LocSoft3(ptr + 3).Y = NewFlat(i).LocSoft3(ptr).Y + 1
        Next
      End If
    Next
    ' The shared FileVer is updated after the loop, so it changes even when the input is empty.
    FileVer = LastFileVersion
    Return NewFlat
  End Function

  ''' <summary>
  ''' Overlays DataTwo onto DataOne by CampID and returns the result. A DataTwo record replaces the
  ''' first DataOne record with the same CampID, or is appended when none matches. DataOne records
  ''' with no counterpart are kept as they are. Appended records are searched too, so a CampID that
  ''' appears twice in DataTwo ends with the values of its later entry. Callers must use the
  ''' returned array, because appending resizes the local DataOne.
  ''' </summary>
  Private Function MergeFlatData(ByVal DataOne() As FlatteningData.Flattening, ByVal DataTwo() As FlatteningData.Flattening) As FlatteningData.Flattening()
    '2013-12-29 Merge II (Tacview file as Master and save as the merged file)
    Dim FoundFlat As Integer
    Dim FlatLen As Integer
    For s As Integer = 0 To DataTwo.Length - 1
      FoundFlat = -1
      'Search for the same object
      For i As Integer = 0 To DataOne.Length - 1
        ' The search is linear and stops at the first match, so when DataOne holds duplicates only
        ' the earliest is updated.
        If DataTwo(s).CampID = DataOne(i).CampID Then
          FoundFlat = i
          Exit For
        End If
      Next
      ' Unmatched record: DataOne grows by one and the new last slot is filled. Array.Resize keeps
      ' the existing entries, so earlier indices stay valid.
      If FoundFlat = -1 Then
        '2013-12-29 MOD START Default setting was not optimal.
        '2013-12-30 MOD START Use original (TerrainOld_Flatten.Bin)
        Array.Resize(DataOne, DataOne.Length + 1)
        FlatLen = DataOne.Length - 1
        DataOne(FlatLen).CampID = DataTwo(s).CampID
        DataOne(FlatLen).Elevation = DataTwo(s).Elevation
        DataOne(FlatLen).Name = DataTwo(s).Name
        'Locations
        Array.Resize(DataOne(FlatLen).Locations, DataTwo(s).Locations.Length)
        DataOne(FlatLen).numLoc = DataOne(FlatLen).Locations.Length
        For p As Integer = 0 To DataTwo(s).Locations.Length - 1
          DataOne(FlatLen).Locations(p) = DataTwo(s).Locations(p)
        Next
        'Soft 1
        Array.Resize(DataOne(FlatLen).LocSoft1, DataTwo(s).LocSoft1.Length)
        DataOne(FlatLen).numSoft1 = DataOne(FlatLen).LocSoft1.Length
        For p As Integer = 0 To DataTwo(s).LocSoft1.Length - 1
          DataOne(FlatLen).LocSoft1(p) = DataTwo(s).LocSoft1(p)
        Next
        'Soft 2
        Array.Resize(DataOne(FlatLen).LocSoft2, DataTwo(s).LocSoft2.Length)
        DataOne(FlatLen).numSoft2 = DataOne(FlatLen).LocSoft2.Length
        For p As Integer = 0 To DataTwo(s).LocSoft2.Length - 1
          DataOne(FlatLen).LocSoft2(p) = DataTwo(s).LocSoft2(p)
        Next
        'Soft 3
        Array.Resize(DataOne(FlatLen).LocSoft3, DataTwo(s).LocSoft3.Length)
        DataOne(FlatLen).numSoft3 = DataOne(FlatLen).LocSoft3.Length
        For p As Integer = 0 To DataTwo(s).LocSoft3.Length - 1
          DataOne(FlatLen).LocSoft3(p) = DataTwo(s).LocSoft3(p)
        Next
      ElseIf FoundFlat >= 0 Then
        '2013-12-30 Use new (TerrainNew_Flatten.Bin)
        FlatLen = FoundFlat
        DataOne(FlatLen).CampID = DataTwo(s).CampID
        DataOne(FlatLen).Elevation = DataTwo(s).Elevation
        DataOne(FlatLen).Name = DataTwo(s).Name
        'Locations
        Array.Resize(DataOne(FlatLen).Locations, DataTwo(s).Locations.Length)
        DataOne(FlatLen).numLoc = DataOne(FlatLen).Locations.Length
        For p As Integer = 0 To DataTwo(s).Locations.Length - 1
          DataOne(FlatLen).Locations(p) = DataTwo(s).Locations(p)
        Next
        'Soft 1
        Array.Resize(DataOne(FlatLen).LocSoft1, DataTwo(s).LocSoft1.Length)
        DataOne(FlatLen).numSoft1 = DataOne(FlatLen).LocSoft1.Length
        For p As Integer = 0 To DataTwo(s).LocSoft1.Length - 1
          DataOne(FlatLen).LocSoft1(p) = DataTwo(s).LocSoft1(p)
        Next
        'Soft 2
        Array.Resize(DataOne(FlatLen).LocSoft2, DataTwo(s).LocSoft2.Length)
        DataOne(FlatLen).numSoft2 = DataOne(FlatLen).LocSoft2.Length
        For p As Integer = 0 To DataTwo(s).LocSoft2.Length - 1
          DataOne(FlatLen).LocSoft2(p) = DataTwo(s).LocSoft2(p)
        Next
        'Soft 3
        Array.Resize(DataOne(FlatLen).LocSoft3, DataTwo(s).LocSoft3.Length)
        DataOne(FlatLen).numSoft3 = DataOne(FlatLen).LocSoft3.Length
        For p As Integer = 0 To DataTwo(s).LocSoft3.Length - 1
          DataOne(FlatLen).LocSoft3(p) = DataTwo(s).LocSoft3(p)
        Next
      End If
    Next
    Return DataOne
  End Function

  ''' <summary>
  ''' Fills the shared TileData grid, TheaterSize by TheaterSize, with one byte per tile from a file
  ''' treated as a square byte grid. The grid's side length is stored in TexIdRowsNew. Returns False
  ''' only when the file does not exist. Tiles whose offset falls past the end of a smaller file
  ''' keep their previous TileData values.
  ''' </summary>
  Private Function ReadTexIdBin(ByVal fName As String) As Boolean
    'feed a TileData array and info about the TexID.BIN we are reading from
    If File.Exists(fName) = False Then Return False
    Dim bit4 As UInteger
    Using br As New BinaryReader(File.Open(fName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
      ' The side length is the square root of the byte count; for example, a file of 4,096 bytes
      ' gives 64 rows.
      TexIdRowsNew = Math.Sqrt(br.BaseStream.Length)
      For iRow As Integer = 0 To TheaterSize - 1
        For iCol As Integer = 0 To TheaterSize - 1
          ' Offsets are row-major: with 64 rows, tile (2, 5) is read from byte 2 * 64 + 5 = 133.
          ' When the file is wider than TheaterSize, only its top-left TheaterSize square is read.
          bit4 = (iRow * TexIdRowsNew) + iCol
          If bit4 >= 0 And bit4 < br.BaseStream.Length Then
            br.BaseStream.Position = bit4
            TileData(iRow, iCol) = br.ReadByte
          End If
        Next
      Next
    End Using
    Return True
  End Function

  ''' <summary>
  ''' Applies every record of FlatData to the elevation file fName and returns True. Without
  ''' touching the file, it returns False when FlatData is Nothing or empty or when the file is
  ''' missing. A fclsWait window placed over this form shows progress and is closed at the end. Each
  ''' tier of each record opens and disposes its own streams, so every later tier and record reads
  ''' the values already written.
  ''' </summary>
  Private Function ProcessFlattening(ByVal FlatData() As FlatteningData.Flattening, ByVal fName As String) As Boolean
    If FlatData Is Nothing = True Then Return False
    If FlatData.Length <= 0 Then Return False
    If IO.File.Exists(fName) = False Then Return False
    Dim FileRows As Integer
    Dim jIntSampleX As Integer
    Dim jIntSampleY As Integer
    Dim jConvElev As Integer
    Dim jIntElev As Integer
    ' ElevationRows is shared with ProcessSelected and cached. A value of zero, which is what
    ' Nothing means for a number, triggers GetIntMapRows on this file. Any other value is reused
    ' without looking at the file.
    If ElevationRows = Nothing Then
      FileRows = GetIntMapRows(fName)
      ElevationRows = FileRows
    Else
      FileRows = ElevationRows
    End If
    Dim percent As Integer
    Dim lastpos As Integer
    Dim filePos As UInteger
    Dim xFact As Single
    Dim MSG As New fclsWait
    MSG.pgbWait.Maximum = 100
    MSG.StartPosition = FormStartPosition.Manual
    MSG.MainLoc = Me.Location
    MSG.MainWidth = Me.Width
    MSG.MainHeight = Me.Height
    MSG.Text = "Standby, Writing Terrain Elevation"
    MSG.lblInfo.Text = fName
    MSG.Width = 700
    MSG.Height = 116
    ' lastpos starts at -1 so that the first computed percentage always differs and the window is
    ' drawn on the first pass.
    lastpos = -1
    MSG.Show()
    'flattening data array tends to contain multiple entries for each city, etc
    'thus flattening is applied incrementally
    'to make sure that things are interpolated properly
    'and that cities are level LZs are flat, we must iterate through the
    'flattened array backwards
    For cb As Integer = FlatData.Length - 1 To 0 Step -1
      ' This is the truncated percentage of records started: with 8 records, cb = 7 gives 12 and
      ' cb = 0 gives 100. The window is redrawn only when the value changes, not once per record.
      percent = CInt(Int(((FlatData.Length - cb) / FlatData.Length) * 100))
      If percent <> lastpos Then
        lastpos = percent
        MSG.pgbWait.Value = percent
        MSG.Text = "Standby, Writing Terrain Elevation " & percent & " %"
        MSG.Refresh()
      End If
      If FlatData(cb).LocSoft3 IsNot Nothing AndAlso FlatData(cb).LocSoft3.Length > 0 Then
        ' Two streams are opened on the same file. The reader permits others to write and the
        ' writer permits others to read, so the second open succeeds while the first is held.
        ' Disposing both at the end of the tier flushes the writes before the next tier reopens
        ' the file.
        Using fsRead As FileStream = File.Open(fName, FileMode.Open, FileAccess.Read, FileShare.Write), _
              fsWrite As FileStream = File.Open(fName, FileMode.Open, FileAccess.Write, FileShare.Read)
          Using br As New BinaryReader(fsRead), bw As New BinaryWriter(fsWrite)
            For i As Integer = 0 To FlatData(cb).LocSoft3.Length - 1
              jIntSampleX = FlatData(cb).LocSoft3(i).X
              ' The row index is Y - 1, so a point with Y = 0 is skipped, as is any point beyond
              ' FileRows - 1 on either axis.
              jIntSampleY = FlatData(cb).LocSoft3(i).Y - 1
              If jIntSampleX >= 0 And jIntSampleX < FileRows Then
                If jIntSampleY >= 0 And jIntSampleY < FileRows Then
                  'get the original elevation
                  filePos = jIntSampleY * ElevationRows * 2 + (jIntSampleX * 2)
                  If filePos >= 0 And filePos < br.BaseStream.Length Then
                    br.BaseStream.Position = filePos
                    jIntElev = br.ReadInt16
                  Else
                    ' An offset past the end of the file counts as a missing sample: the offset
                    ' becomes 0 and -999 marks it for the check below.
                    filePos = 0
                    jIntElev = -999
                  End If
                  ' A sample at or below -999 gets no blend, so the target Elevation itself is
                  ' written.
                  If jIntElev <= -999 Then
                    xFact = 0
                  Else
                    ' This keeps 75% of the difference from the target: an original of 400 and a
                    ' target of 200 give 200 + 150 = 350. By the same formula, LocSoft2 keeps 50%
                    ' (300), LocSoft1 keeps 25% (250), and Locations are written as exactly 200.
                    xFact = (jIntElev - FlatData(cb).Elevation) / 100 * 75
                  End If
                  ' Converting the Single to Integer rounds to the nearest whole number. The Int16
                  ' conversion below throws OverflowException for results outside -32768 to 32767.
                  jConvElev = CType(FlatData(cb).Elevation + xFact, Integer)
                  bw.Seek(CType(filePos, Integer), SeekOrigin.Begin)
                  bw.Write(CType(jConvElev, Int16))
                End If
              End If
            Next
          End Using
        End Using
      End If

      ' This is the same read, blend and write pass as LocSoft3 but keeps half the difference. It
      ' reads the file after the LocSoft3 writes have been flushed.
      If FlatData(cb).LocSoft2 IsNot Nothing AndAlso FlatData(cb).LocSoft2.Length > 0 Then
        'interpolate to 50%
        Using fsRead As FileStream = File.Open(fName, FileMode.Open, FileAccess.Read, FileShare.Write), _
              fsWrite As FileStream = File.Open(fName, FileMode.Open, FileAccess.Write, FileShare.Read)
          Using br As New BinaryReader(fsRead), bw As New BinaryWriter(fsWrite)
            For i As Integer = 0 To FlatData(cb).LocSoft2.Length - 1
              jIntSampleX = FlatData(cb).LocSoft2(i).X
              jIntSampleY = FlatData(cb).LocSoft2(i).Y - 1
              If jIntSampleX >= 0 And jIntSampleX < FileRows Then
                If jIntSampleY >= 0 And jIntSampleY < FileRows Then
                  'get the original elevation
                  filePos = jIntSampleY * ElevationRows * 2 + (jIntSampleX * 2)
                  If filePos >= 0 And filePos < br.BaseStream.Length Then
                    br.BaseStream.Position = filePos
                    jIntElev = br.ReadInt16
                  Else
                    filePos = 0
                    jIntElev = -999
                  End If
                  If jIntElev <= -999 Then
                    xFact = 0
                  Else
                    xFact = (jIntElev - FlatData(cb).Elevation) / 100 * 50
                  End If
                  jConvElev = CType(FlatData(cb).Elevation + xFact, Integer)
                  bw.Seek(CType(filePos, Integer), SeekOrigin.Begin)
                  bw.Write(CType(jConvElev, Int16))
                End If
              End If
            Next
          End Using
        End Using
      End If

      ' This tier keeps a quarter of the difference, so these points end closest to the target of
      ' the three soft tiers.
      If FlatData(cb).LocSoft1 IsNot Nothing AndAlso FlatData(cb).LocSoft1.Length > 0 Then
        'interpolate to 25%
        Using fsRead As FileStream = File.Open(fName, FileMode.Open, FileAccess.Read, FileShare.Write), _
              fsWrite As FileStream = File.Open(fName, FileMode.Open, FileAccess.Write, FileShare.Read)
          Using br As New BinaryReader(fsRead), bw As New BinaryWriter(fsWrite)
            For i As Integer = 0 To FlatData(cb).LocSoft1.Length - 1
              jIntSampleX = FlatData(cb).LocSoft1(i).X
              jIntSampleY = FlatData(cb).LocSoft1(i).Y - 1
              If jIntSampleX >= 0 And jIntSampleX < FileRows Then
                If jIntSampleY >= 0 And jIntSampleY < FileRows Then
                  'get the original elevation
                  filePos = jIntSampleY * ElevationRows * 2 + (jIntSampleX * 2)
                  If filePos >= 0 And filePos < br.BaseStream.Length Then
                    br.BaseStream.Position = filePos
                    jIntElev = br.ReadInt16
                  Else
                    filePos = 0
                    jIntElev = -999
                  End If
                  If jIntElev <= -999 Then
                    xFact = 0
                  Else
                    xFact = (jIntElev - FlatData(cb).Elevation) / 100 * 25
                  End If
                  jConvElev = CType(FlatData(cb).Elevation + xFact, Integer)
                  bw.Seek(CType(filePos, Integer), SeekOrigin.Begin)
                  bw.Write(CType(jConvElev, Int16))
                End If
              End If
            Next
          End Using
        End Using
      End If

      ' Core points are written with the exact target Elevation and without reading the original
      ' sample. Their offset comes from GetIntMapPos rather than the inline formula, and a single
      ' writer opens the file with OpenOrCreate.
      If FlatData(cb).Locations IsNot Nothing AndAlso FlatData(cb).Locations.Length > 0 Then
        Using fsWriter As BinaryWriter = New BinaryWriter(File.Open(fName, FileMode.OpenOrCreate))
          For i As Integer = 0 To FlatData(cb).Locations.Length - 1
            jIntSampleX = FlatData(cb).Locations(i).X
            jIntSampleY = FlatData(cb).Locations(i).Y - 1
            If jIntSampleX >= 0 And jIntSampleX < FileRows Then
              If jIntSampleY >= 0 And jIntSampleY < FileRows Then
                filePos = GetIntMapPos(fName, jIntSampleY, jIntSampleX)
                jConvElev = FlatData(cb).Elevation
                fsWriter.Seek(CType(filePos, Integer), SeekOrigin.Begin)
                fsWriter.Write(CType(jConvElev, Int16))
              End If
            End If
          Next
          fsWriter.Close()
        End Using
      End If
    Next
    MSG.Close()
    MSG.Dispose()
    Return True
  End Function

  ''' <summary>
  ''' Applies only the record at index SelArea to fName, with the same tiers, order and blend
  ''' factors as ProcessFlattening, and returns True. It returns False when FlatData is Nothing or
  ''' empty or the file is missing. SelArea is not range-checked, so an index outside FlatData
  ''' throws IndexOutOfRangeException. Progress here is reported per point rather than per record.
  ''' </summary>
  Private Function ProcessSelected(ByVal FlatData() As FlatteningData.Flattening, ByVal fName As String, ByVal SelArea As Integer) As Boolean
    Dim PosCount As Integer
    If FlatData Is Nothing = True Then Return False
    If FlatData.Length <= 0 Then Return False
    If IO.File.Exists(fName) = False Then Return False
    Dim FileRows As Integer
    Dim jIntSampleX As Integer
    Dim jIntSampleY As Integer
    Dim jConvElev As Integer
    Dim jIntElev As Integer
    If ElevationRows = Nothing Then
      FileRows = GetIntMapRows(fName)
      ElevationRows = FileRows
    Else
      FileRows = ElevationRows
    End If
    Dim percent As Integer
    Dim LocCount As Integer
    Dim lastpos As UInteger
    Dim cnt2 As UInteger
    ' A list that is Nothing counts as zero points, and a zero count skips that tier below.
    If FlatData(SelArea).Locations Is Nothing = True Then
      cnt2 = 0
    Else
      cnt2 = FlatData(SelArea).Locations.Length
    End If
    Dim numSoft1 As UInteger
    If FlatData(SelArea).LocSoft1 Is Nothing = True Then
      numSoft1 = 0
    Else
      numSoft1 = FlatData(SelArea).LocSoft1.Length
    End If
    Dim numSoft2 As UInteger
    If FlatData(SelArea).LocSoft2 Is Nothing = True Then
      numSoft2 = 0
    Else
      numSoft2 = FlatData(SelArea).LocSoft2.Length
    End If
    Dim numSoft3 As UInteger
    If FlatData(SelArea).LocSoft3 Is Nothing = True Then
      numSoft3 = 0
    Else
      numSoft3 = FlatData(SelArea).LocSoft3.Length
    End If
    ' This total is the progress denominator. The tiers add to PosCount in the order LocSoft3,
    ' LocSoft2, LocSoft1, Locations, so the bar reaches 100 on the final point.
    LocCount = cnt2 + numSoft1 + numSoft2 + numSoft3
    Dim xFact2 As Single
    Dim MSG As New fclsWait
    MSG.pgbWait.Maximum = 100
    MSG.StartPosition = FormStartPosition.Manual
    MSG.MainLoc = Me.Location
    MSG.MainWidth = Me.Width
    MSG.MainHeight = Me.Height
    MSG.Text = "Standby, Writing Terrain Elevation"
    MSG.lblInfo.Text = fName
    MSG.Width = 700
    MSG.Height = 116
    MSG.Show()
    If numSoft3 > 0 Then
      Using fsRead As FileStream = File.Open(fName, FileMode.Open, FileAccess.Read, FileShare.Write), _
        fsWrite As FileStream = File.Open(fName, FileMode.Open, FileAccess.Write, FileShare.Read)
        Using br As New BinaryReader(fsRead), bw As New BinaryWriter(fsWrite)
          For i As Integer = 0 To FlatData(SelArea).LocSoft3.Length - 1
            PosCount += 1
            ' Assigning the Double quotient to an Integer rounds it, so the 10th of 40 points
            ' gives 25. LocCount is at least one here, because this tier only runs when it has
            ' points.
            percent = PosCount / LocCount * 100
            MSG.pgbWait.Value = percent
            MSG.Refresh()
            jIntSampleX = FlatData(SelArea).LocSoft3(i).X
            jIntSampleY = FlatData(SelArea).LocSoft3(i).Y - 1
            If jIntSampleX >= 0 And jIntSampleX < FileRows Then
              If jIntSampleY >= 0 And jIntSampleY < FileRows Then
                'get the original elevation
                lastpos = jIntSampleY * ElevationRows * 2 + (jIntSampleX * 2)
                If lastpos >= 0 And lastpos < br.BaseStream.Length Then
                  br.BaseStream.Position = lastpos
                  jIntElev = br.ReadInt16
                Else
                  lastpos = 0
                  jIntElev = -999
                End If
                If jIntElev <= -999 Then
                  xFact2 = 0
                Else
                  xFact2 = (jIntElev - FlatData(SelArea).Elevation) / 100 * 75
                End If
                jConvElev = CType(FlatData(SelArea).Elevation + xFact2, Integer)
                bw.Seek(CType(lastpos, Integer), SeekOrigin.Begin)
                bw.Write(CType(jConvElev, Int16))
              End If
            End If
          Next
        End Using
      End Using
    End If
    If numSoft2 > 0 Then
      'interpolate to 50%
      Using fsRead As FileStream = File.Open(fName, FileMode.Open, FileAccess.Read, FileShare.Write), _
        fsWrite As FileStream = File.Open(fName, FileMode.Open, FileAccess.Write, FileShare.Read)
        Using br As New BinaryReader(fsRead), bw As New BinaryWriter(fsWrite)
          For i As Integer = 0 To FlatData(SelArea).LocSoft2.Length - 1
            PosCount += 1
            percent = PosCount / LocCount * 100
            MSG.pgbWait.Value = percent
            MSG.Refresh()
            jIntSampleX = FlatData(SelArea).LocSoft2(i).X
            jIntSampleY = FlatData(SelArea).LocSoft2(i).Y - 1
            If jIntSampleX >= 0 And jIntSampleX < FileRows Then
              If jIntSampleY >= 0 And jIntSampleY < FileRows Then
                'get the original elevation
                lastpos = jIntSampleY * ElevationRows * 2 + (jIntSampleX * 2)
                If lastpos >= 0 And lastpos < br.BaseStream.Length Then
                  br.BaseStream.Position = lastpos
                  jIntElev = br.ReadInt16
                Else
                  lastpos = 0
                  jIntElev = -999
                End If
                If jIntElev <= -999 Then
                  xFact2 = 0
                Else
                  xFact2 = (jIntElev - FlatData(SelArea).Elevation) / 100 * 50
                End If
                jConvElev = CType(FlatData(SelArea).Elevation + xFact2, Integer)
                bw.Seek(CType(lastpos, Integer), SeekOrigin.Begin)
                bw.Write(CType(jConvElev, Int16))
              End If
            End If
          Next
        End Using
      End Using
    End If
    If numSoft1 > 0 Then
      'interpolate to 25%
      Using fsRead As FileStream = File.Open(fName, FileMode.Open, FileAccess.Read, FileShare.Write), _
        fsWrite As FileStream = File.Open(fName, FileMode.Open, FileAccess.Write, FileShare.Read)
        Using br As New BinaryReader(fsRead), bw As New BinaryWriter(fsWrite)
          For i As Integer = 0 To FlatData(SelArea).LocSoft1.Length - 1
            PosCount += 1
            percent = PosCount / LocCount * 100
            MSG.pgbWait.Value = percent
            MSG.Refresh()
            jIntSampleX = FlatData(SelArea).LocSoft1(i).X
            jIntSampleY = FlatData(SelArea).LocSoft1(i).Y - 1
            If jIntSampleX >= 0 And jIntSampleX < FileRows Then
              If jIntSampleY >= 0 And jIntSampleY < FileRows Then
                'get the original elevation
                lastpos = jIntSampleY * ElevationRows * 2 + (jIntSampleX * 2)
                If lastpos >= 0 And lastpos < br.BaseStream.Length Then
                  br.BaseStream.Position = lastpos
                  jIntElev = br.ReadInt16
                Else
                  lastpos = 0
                  jIntElev = -999
                End If
                If jIntElev <= -999 Then
                  xFact2 = 0
                Else
                  xFact2 = (jIntElev - FlatData(SelArea).Elevation) / 100 * 25
                End If
                jConvElev = CType(FlatData(SelArea).Elevation + xFact2, Integer)
                bw.Seek(CType(lastpos, Integer), SeekOrigin.Begin)
                bw.Write(CType(jConvElev, Int16))
              End If
            End If
          Next
        End Using
      End Using
    End If
    ' Core points are set exactly to the target Elevation and counted last for progress; their
    ' offsets come from GetIntMapPos.
    If cnt2 > 0 Then
      Using fsWriter As BinaryWriter = New BinaryWriter(File.Open(fName, FileMode.OpenOrCreate))
        For i As Integer = 0 To FlatData(SelArea).Locations.Length - 1
          PosCount += 1
          percent = PosCount / LocCount * 100
          MSG.pgbWait.Value = percent
          MSG.Refresh()
          jIntSampleX = FlatData(SelArea).Locations(i).X
          jIntSampleY = FlatData(SelArea).Locations(i).Y - 1
          If jIntSampleX >= 0 And jIntSampleX < FileRows Then
            If jIntSampleY >= 0 And jIntSampleY < FileRows Then
              lastpos = GetIntMapPos(fName, jIntSampleY, jIntSampleX)
              jConvElev = FlatData(SelArea).Elevation
              fsWriter.Seek(CType(lastpos, Integer), SeekOrigin.Begin)
              fsWriter.Write(CType(jConvElev, Int16))
            End If
          End If
        Next
        fsWriter.Close()
      End Using
    End If
    MSG.Close()
    MSG.Dispose()
    Return True
  End Function

End Class
End Namespace
