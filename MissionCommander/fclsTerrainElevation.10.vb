' Reads and writes single entries and square blocks of several square raw map files: 16-bit
' heightmap and water-height maps, byte-per-entry forest, water, coast and alpha maps, and a
' tile-id map whose entries are 2 or 4 bytes depending on the loaded version numbers. Every offset
' has the form row * rowCount * entrySize + column * entrySize, where the row count is worked out
' from the file length as the square root of the entry count. That count is cached in a shared
' field such as ElevationRows or ForestRows the first time it is needed. The writers take an
' edited square array held by the form, place it at CellMinX/CellMinY plus a correction offset,
' and then clear the matching Save flag. The grid helpers turn feet positions into row and column
' indices in the same files.
#Region "Imports"

Imports BMSUtils
Imports System.IO

#End Region

Namespace MissionCommander
Partial Public Class fclsTerrainElevation
    Inherits Form

#Region "Private Methods"

    ''' <summary>
    ''' Do the cell elevation processing.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ProcessElevationCells()

        Dim iPos As Integer
        Dim X As Integer
        Dim Y As Integer
        Dim Download_Dir As String = m_HeightmapFile
        ' elvCell is taken to be square, so its side is the square root of its total length; a
        ' 16x16 array has Length 256, which gives CellDim 16.
        Dim CellDim As Integer = Math.Sqrt(elvCell.Length)
        Dim rX As Integer = CellMinX
        Dim rY As Integer = CellMinY

        ' In high-resolution mode the heightmap has twice as many points per cell, so the cell
        ' origin is doubled; CellMinX 5 becomes column 10.
        If blnHighResElv Then
            rX = rX * 2
            rY = rY * 2
        End If

        ' GetElvCorrection fills X and Y through its ByRef arguments from the current m_X/m_Y. The
        ' resulting shift is added to every row and column written to the main heightmap below.
        GetElvCorrection(m_X, m_Y, X, Y)

        Using objWriter As New BinaryWriter(File.Open(Download_Dir, FileMode.OpenOrCreate))
            'Write the file
            Me.Cursor = Cursors.WaitCursor
            For i = 0 To CellDim - 1
                For j = 0 To CellDim - 1
                    ' Entries are 2 bytes wide. For example, with rY 10, i 0, Y 1, ElevationRows
                    ' 1024, rX 20, j 3 and X 0, the offset is 11*1024*2 + 23*2 = 22574.
                    iPos = ((rY + i + Y) * ElevationRows * 2) + ((rX + j + X) * 2)
                    objWriter.Seek(iPos, SeekOrigin.Begin)
                    ' CShort throws OverflowException for any value outside -32768..32767, which
                    ' stops the write part way through the block.
                    objWriter.Write(CShort(elvCell(i, j)))
                Next
            Next
        End Using

        ' The optional copy to Heightmap_Orig.raw in the same folder happens only when that file
        ' already exists. It uses the uncorrected origin, with no X/Y shift.
        If chbOriginal.Checked Then
            Download_Dir = Path.GetDirectoryName(m_HeightmapFile) & "\Heightmap_Orig.raw"
            If File.Exists(Download_Dir) Then
                Using objWriter As New BinaryWriter(File.Open(Download_Dir, FileMode.OpenOrCreate))
                    'Write the file
                    Me.Cursor = Cursors.WaitCursor
                    For i = 0 To CellDim - 1
                        For j = 0 To CellDim - 1
                            iPos = ((rY + i) * ElevationRows * 2) + ((rX + j) * 2)
                            objWriter.Seek(iPos, SeekOrigin.Begin)
                            objWriter.Write(CShort(elvCell(i, j)))
                        Next
                    Next
                End Using
            End If
        End If

        ' The cursor is reset here for both paths, including the one where the original copy was
        ' skipped.
        Me.Cursor = Cursors.Arrow

        ' Clearing SaveElevation marks the edited elevation block as written.
        SaveElevation = False

    End Sub

    ''' <summary>
    ''' Write tree data to map.
    ''' </summary>
    ''' <param name="R"></param>
    ''' <param name="C"></param>
    ''' <param name="WriteVal"></param>
    ''' <remarks></remarks>
    Private Sub ProcessTrees(ByVal R As Integer, ByVal C As Integer, ByVal WriteVal As Byte)

        Dim Download_Dir As String
        Dim iPos As Integer

        Download_Dir = m_ForestmapFile

        ' GetByteMapPos gives a 1-byte-per-entry offset, R * ForestRows + C. It also caches
        ' ForestRows on its first call.
        iPos = GetByteMapPos(Download_Dir, R, C)
        Using objWriter As New BinaryWriter(File.Open(Download_Dir, FileMode.OpenOrCreate))
            objWriter.Seek(iPos, SeekOrigin.Begin)
            objWriter.Write(WriteVal)
        End Using

        ' Each single-point write pauses 100 ms. Calling this once per point in a loop therefore
        ' adds a tenth of a second per point.
        Threading.Thread.Sleep(100)

    End Sub

    ''' <summary>
    ''' Write tree data to map.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ProcessTreesCells()

        Dim iPos As Integer
        Dim X As Integer
        Dim Y As Integer
        Dim objWriter As BinaryWriter
        Dim Download_Dir As String
        ' The forest cell array is treated as square in the same way as elvCell. Each element's
        ' Forest field is the byte that gets written.
        Dim CellDim As Integer = Math.Sqrt(cell.Length)
        Dim rX As Integer = CellMinX
        Dim rY As Integer = CellMinY

        ' GetTreeCorrection supplies the X/Y shift used for the forest map. No high-resolution
        ' doubling is applied here.
        GetTreeCorrection(m_X, m_Y, X, Y)

        'Write the file
        Download_Dir = m_ForestmapFile
        ' The Try/Finally with an explicit Dispose closes the file even if a write throws, just as
        ' a Using block would.
        objWriter = New BinaryWriter(File.Open(Download_Dir, FileMode.OpenOrCreate))
        Try
            Me.Cursor = Cursors.WaitCursor
            For i = 0 To CellDim - 1
                For j = 0 To CellDim - 1
                    ' The forest map has one byte per entry. With ForestRows 1024 and a corrected
                    ' row 11 and column 23, the offset is 11*1024 + 23 = 11287.
                    iPos = ((rY + i + Y) * ForestRows) + (rX + j + X)
                    objWriter.Seek(iPos, SeekOrigin.Begin)
                    ' When the checkbox is set, forest values of 100 or less are written as 0 and
                    ' higher values as they are. A value of 80 becomes 0, while 150 stays 150.
                    If chbTreeDontSaveBelow.Checked Then
                        If cell(i, j).Forest <= 100 Then
                            objWriter.Write(CByte(0))
                        Else
                            objWriter.Write(cell(i, j).Forest)
                        End If
                    Else
                        objWriter.Write(cell(i, j).Forest)
                    End If
                Next
            Next
        Finally
            If Not objWriter Is Nothing Then DirectCast(objWriter, IDisposable).Dispose()
        End Try

        Me.Cursor = Cursors.Arrow

        ' Clearing SaveForest marks the forest block as written.
        SaveForest = False

    End Sub

    ''' <summary>
    ''' Writes one 16-bit water-height value at row R, column C. The offset comes from
    ''' GetWaterIntMapPos, which caches WaterRows.
    ''' </summary>
    Private Sub ProcessWater(ByVal R As Integer, ByVal C As Integer, ByVal WriteVal As Integer)

        Dim Download_Dir As String
        Dim iPos As Integer

        Download_Dir = m_WaterHeightmapFile

        iPos = GetWaterIntMapPos(Download_Dir, R, C)
        Using objWriter As New BinaryWriter(File.Open(Download_Dir, FileMode.OpenOrCreate))
            objWriter.Seek(iPos, SeekOrigin.Begin)
            ' CShort throws OverflowException when WriteVal lies outside the 16-bit range.
            objWriter.Write(CShort(WriteVal))
        End Using

        ' Each call pauses half a second after closing the file.
        Threading.Thread.Sleep(500)

    End Sub

    ''' <summary>
    ''' Copies waterCell into the byte-per-entry water map. The cell origin is always doubled, and
    ''' no correction offset is added.
    ''' </summary>
    Private Sub ProcessWaterMapCells()

        Dim Download_Dir As String
        Dim CellDim As Integer = Math.Sqrt(waterCell.Length)
        Dim rX As Integer = CInt(CellMinX * 2)
        Dim rY As Integer = CInt(CellMinY * 2)
        Dim iPos As Integer

        Download_Dir = WatermapFile
        ' Nothing is written, not even a new file, unless the water map already exists. Even so,
        ' SaveWaterMap is still cleared below.
        If File.Exists(Download_Dir) Then

            'Write the file
            Using objWriter As New BinaryWriter(File.Open(Download_Dir, FileMode.OpenOrCreate))
                For i = 0 To CellDim - 1
                    For j = 0 To CellDim - 1
                        ' WaterMapRows must already be set, for example by GetWaterRowsColHiRes or
                        ' GetWaterRawGrid. If it is still 0, every row collapses onto offset rX +
                        ' j.
                        iPos = ((rY + i) * WaterMapRows) + (rX + j)
                        objWriter.Seek(iPos, SeekOrigin.Begin)
                        objWriter.Write(waterCell(i, j))
                    Next
                Next
            End Using

        End If

        SaveWaterMap = False

    End Sub

    ''' <summary>
    ''' Copies CoastCell into the byte-per-entry coast map with a doubled origin and no correction.
    ''' It follows the same steps as ProcessWaterMapCells.
    ''' </summary>
    Private Sub ProcessCoastCells()

        Dim Download_Dir As String
        Dim CellDim As Integer = Math.Sqrt(CoastCell.Length)
        Dim rX As Integer = CInt(CellMinX * 2)
        Dim rY As Integer = CInt(CellMinY * 2)
        Dim iPos As Integer

        Download_Dir = CoastFile
        If File.Exists(Download_Dir) Then

            'Write the file
            Using objWriter As New BinaryWriter(File.Open(Download_Dir, FileMode.OpenOrCreate))
                For i = 0 To CellDim - 1
                    For j = 0 To CellDim - 1
                        ' CoastRows is the row count cached by GetCoastRowsColHiRes. It has to be
                        ' non-zero for the rows to land apart.
                        iPos = ((rY + i) * CoastRows) + (rX + j)
                        objWriter.Seek(iPos, SeekOrigin.Begin)
                        objWriter.Write(CoastCell(i, j))
                    Next
                Next
            End Using

        End If

        ' This clears SaveWaterMap, so a single flag covers both the water and the coast writes.
        SaveWaterMap = False

    End Sub

    ''' <summary>
    ''' Writes the GlobalAlphaRed byte array into its map file. It uses the unscaled cell origin
    ''' shifted by GetHiResCorrection.
    ''' </summary>
    Private Sub ProcessGlobalAlphaRed()

        Dim iPos As Integer
        Dim X As Integer
        Dim Y As Integer
        Dim objWriter As BinaryWriter
        Dim Download_Dir As String
        Dim CellDim As Integer = Math.Sqrt(GlobalAlphaRed.Length)
        Dim rX As Integer = CellMinX
        Dim rY As Integer = CellMinY

        GetHiResCorrection(m_X, m_Y, X, Y)

        'Write the file
        Download_Dir = GlobalAlphaRedFile
        objWriter = New BinaryWriter(File.Open(Download_Dir, FileMode.OpenOrCreate))
        Try
            Me.Cursor = Cursors.WaitCursor
            For i = 0 To CellDim - 1
                For j = 0 To CellDim - 1
                    ' The row stride is GlobalAlphaRedRows, which GetGlobalAlphaRedRowsCol caches.
                    ' That count must be known before the block is written.
                    iPos = ((rY + i + Y) * GlobalAlphaRedRows) + (rX + j + X)
                    objWriter.Seek(iPos, SeekOrigin.Begin)
                    objWriter.Write(GlobalAlphaRed(i, j))
                Next
            Next
        Finally
            If Not objWriter Is Nothing Then DirectCast(objWriter, IDisposable).Dispose()
        End Try

        Me.Cursor = Cursors.Arrow

        SaveGlobalAlphaRed = False

    End Sub

    ''' <summary>
    ''' Writes the whole Tiles array back over the tile-id file, one entry per tile. The file must
    ''' already exist; otherwise the user gets a message and nothing is written.
    ''' </summary>
    Private Sub ProcessL2Blend()

        Dim iPos As UInteger
        Dim ArraySize As UInteger
        Dim objWriter As BinaryWriter
        Dim Download_Dir As String

        Me.Cursor = Cursors.WaitCursor
        Download_Dir = TexIdFile

        If Not File.Exists(Download_Dir) Then
            Me.Cursor = Cursors.Arrow
            MessageBox.Show("File not found: " & vbCrLf & Download_Dir)
            Exit Sub
        End If

        'Write the file
        ArraySize = CInt(Math.Sqrt(Tiles.Length))
        objWriter = New BinaryWriter(File.Open(Download_Dir, FileMode.OpenOrCreate))
        Try
            For i As Integer = 0 To ArraySize - 1
                For j As Integer = 0 To ArraySize - 1
                    ' The whole tile grid is rewritten from offset 0 in the entry size
                    ' GetTexIdRowsCol reads: 4 bytes when the 32-bit build test holds, else 2.
                    If m_MinorPart >= 37 And m_Build >= 24465 Then
                        ' For example, with 4-byte entries and ArraySize 1024, tile (2, 3) lands
                        ' at 2*1024*4 + 3*4 = 8204.
                        iPos = i * ArraySize * 4 + j * 4
                        objWriter.Seek(iPos, SeekOrigin.Begin)
                        objWriter.Write(CInt(Tiles(i, j)))
                    Else
                        iPos = i * ArraySize * 2 + j * 2
                        objWriter.Seek(iPos, SeekOrigin.Begin)
                        objWriter.Write(CShort(Tiles(i, j)))
                    End If
                Next
            Next
        Finally
            If Not objWriter Is Nothing Then DirectCast(objWriter, IDisposable).Dispose()
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Rebuilds Tiles from the old tile set and rotates the grid a quarter turn along the way. It
    ''' returns False, leaving Tiles untouched, when the old terrain is not loaded.
    ''' </summary>
    Private Function RecreateL2Blend() As Boolean

        Dim ArraySize As Integer = m_TheaterSize - 1
        Dim TileIdx As Integer
        Dim NewIdx As Integer

        Me.Cursor = Cursors.WaitCursor

        If fclsMain.terrainLoaded Then

            ' A VB upper bound is inclusive, so ArraySize = m_TheaterSize - 1 gives m_TheaterSize
            ' entries along each side.
            ReDim Tiles(ArraySize, ArraySize)

            For i = 0 To ArraySize
                For j = 0 To ArraySize
                    TileIdx = GetOldTileNr(i, j)
                    NewIdx = ArraySize - j
                    ' Old entry (i, j) moves to (ArraySize - j, i). With m_TheaterSize 4, old
                    ' (0,0) goes to Tiles(3,0) and old (1,2) goes to Tiles(1,1).
                    Tiles(NewIdx, i) = TileIdx
                Next
            Next

        Else

            Me.Cursor = Cursors.Arrow
            MessageBox.Show("Old tile set not loaded.")
            Return False

        End If

        Me.Cursor = Cursors.Arrow

        Return True

    End Function

    ''' <summary>
    ''' Returns the side of a square map with 2-byte entries. A 2,097,152-byte file holds 1,048,576
    ''' entries, which gives 1024 rows. A missing or unreadable file gives 0.
    ''' </summary>
    Private Function GetIntMapRows(ByVal MapFile As String) As Integer

        Dim ERows As Integer

        If Not File.Exists(MapFile) Then
            Return 0
        End If

        Try
            ' FileShare.ReadWrite lets the length be read while another handle, such as one of the
            ' writers, has the file open.
            Using FS As New BinaryReader(File.Open(MapFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                ERows = CInt(Math.Sqrt(FS.BaseStream.Length / 2))
                FS.Close()
            End Using
        Catch ex As Exception
            ERows = 0
        End Try

        Return ERows

    End Function

    ''' <summary>
    ''' Gets the number of rows for 32 bit maps.
    ''' </summary>
    ''' <param name="MapFile"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetInt32MapRows(ByVal MapFile As String) As Integer

        Dim ERows As Integer

        If Not File.Exists(MapFile) Then
            Return 0
        End If

        Try
            Using FS As New BinaryReader(File.Open(MapFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                ERows = CInt(Math.Sqrt(FS.BaseStream.Length / 4))
                FS.Close()
            End Using
        Catch ex As Exception
            ERows = 0
        End Try

        Return ERows

    End Function

    ''' <summary>
    ''' Byte maps have one entry per byte, so the row count is the square root of the length. Unlike
    ''' the 16-bit and 32-bit versions, a missing or unreadable file gives -1.
    ''' </summary>
    Private Function GetByteMapRows(ByVal MapFile As String) As Integer

        Dim ERows As Integer

        If Not File.Exists(MapFile) Then
            Return -1
        End If

        Try
            Using FS As New BinaryReader(File.Open(MapFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                ERows = CInt(Math.Sqrt(FS.BaseStream.Length))
                FS.Close()
            End Using
        Catch ex As Exception
            ERows = -1
        End Try

        Return ERows

    End Function

    ''' <summary>
    ''' Return position ot file that matches the desired location.
    ''' </summary>
    ''' <param name="R"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetIntMapPos(ByVal fName As String, ByVal R As Integer, ByVal C As Integer) As Integer

        Dim pos As Integer = -1

        If ElevationRows = 0 Then
            ElevationRows = GetIntMapRows(fName)
            If ElevationRows = -1 Then Return pos
        End If

        If Not File.Exists(fName) Then Return pos

        pos = (R * ElevationRows * 2) + (C * 2)

        Return pos

    End Function

    ''' <summary>
    ''' This is the same offset rule as GetIntMapPos, but for the water-height map, and it is cached
    ''' in WaterRows.
    ''' </summary>
    Private Function GetWaterIntMapPos(ByVal fName As String, ByVal R As Integer, ByVal C As Integer) As Integer

        Dim pos As Integer = -1

        If WaterRows = 0 Then
            WaterRows = GetIntMapRows(fName)
            If WaterRows = -1 Then Return pos
        End If

        If Not File.Exists(fName) Then Return pos

        pos = (R * WaterRows * 2) + (C * 2)

        Return pos

    End Function

    ''' <summary>
    ''' Gives a byte-map offset into the forest map. ForestRows is filled once through
    ''' GetByteMapRows, and -1 is returned when that call fails or the file is gone.
    ''' </summary>
    Private Function GetByteMapPos(ByVal fName As String, ByVal R As Integer, ByVal C As Integer) As Integer

        Dim pos As Integer = -1

        If ForestRows = 0 Then
            ForestRows = GetByteMapRows(fName)
            If ForestRows = -1 Then Return pos
        End If

        If Not File.Exists(fName) Then Return pos

        pos = (R * ForestRows) + (C)

        Return pos

    End Function

    ''' <summary>
    ''' Gives a byte-map offset for the raw water map, with the row count cached in WaterMapRows.
    ''' </summary>
    Private Function GetByteWaterRawMapPos(ByVal fName As String, ByVal R As Integer, ByVal C As Integer) As Integer

        Dim pos As Integer = -1

        If WaterMapRows = 0 Then
            WaterMapRows = GetByteMapRows(fName)
            If WaterMapRows = -1 Then Return pos
        End If

        If Not File.Exists(fName) Then Return pos

        pos = (R * WaterMapRows) + (C)

        Return pos

    End Function

    ''' <summary>
    ''' Return elevation data stored at location [R,C] of the elevation data file.
    ''' </summary>
    ''' <param name="R">Row of desired point.</param>
    ''' <param name="C">Column of desired point.</param>
    ''' <param name="pos">File position of this elevation point.</param>
    ''' <returns>Elevation data of this location. -999 if location invalid.</returns>
    ''' <remarks>
    ''' Does not store the elevation height data in the elevation array. This allows
    ''' browsing the elevation.
    ''' </remarks>
    Private Function GetElvRowsCol(ByVal R As Integer, ByVal C As Integer, ByRef pos As UInteger) As Integer

        Dim elv As Integer = -999

        'Calc number of rows if not done already
        If ElevationRows = 0 Then
            ElevationRows = GetIntMapRows(m_HeightmapFile)
            If ElevationRows = -1 Then
                pos = 0
                Return -999
            End If
        End If

        'Check if elevation file exists
        If Not File.Exists(m_HeightmapFile) Then
            pos = 0
            Return -999
        End If

        'Get elev
        Try
            Using objReader As New BinaryReader(File.Open(m_HeightmapFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                ' pos is reported back to the caller. It is reset to 0 whenever the offset falls
                ' outside the file, so 0 together with -999 marks an invalid point.
                pos = (R * ElevationRows * 2) + (C * 2)
                If pos >= 0 And pos < objReader.BaseStream.Length Then
                    objReader.BaseStream.Position = pos
                    elv = CInt(objReader.ReadInt16)
                Else
                    pos = 0
                    elv = -999
                End If
                objReader.Close()
            End Using
        Catch ex As Exception
            ' If an exception occurs, pos keeps whatever was last assigned to it. Only the
            ' returned value signals the failure.
            elv = -999
        End Try

        Return elv

    End Function
    ''' <summary>
    ''' Return elevation data stored at location [R,C] of the elevation data file.
    ''' </summary>
    ''' <param name="R">Row of desired point.</param>
    ''' <param name="C">Column of desired point.</param>
    ''' <param name="pos">File position of this elevation point.</param>
    ''' <returns>Elevation data of this location. -999 if location invalid.</returns>
    ''' <remarks>
    ''' Does not store the elevation height data in the elevation array. This allows
    ''' browsing the elevation.
    ''' </remarks>
    Private Function GetElvRowsCol(ByVal fName As String, ByVal R As Integer, ByVal C As Integer, ByRef pos As UInteger) As Integer

        Dim elv As Integer = -999

        'Calc number of rows if not done already
        If ElevationRows = 0 Then
            ElevationRows = GetIntMapRows(fName)
            If ElevationRows = -1 Then
                pos = 0
                Return -999
            End If
        End If

        'Check if elevation file exists
        If Not File.Exists(fName) Then
            pos = 0
            Return -999
        End If

        'Get elev
        Try
            Using objReader As New BinaryReader(File.Open(fName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                pos = (R * ElevationRows * 2) + (C * 2)
                If pos >= 0 And pos < objReader.BaseStream.Length Then
                    objReader.BaseStream.Position = pos
                    elv = CInt(objReader.ReadInt16)
                Else
                    pos = 0
                    elv = -999
                End If
                objReader.Close()
            End Using
        Catch ex As Exception
            elv = -999
        End Try

        Return elv

    End Function

    ''' <summary>
    ''' Return elevation data stored at location [R,C] of the water elevation data file.
    ''' </summary>
    ''' <param name="R">Row of desired point.</param>
    ''' <param name="C">Column of desired point.</param>
    ''' <param name="pos">Position of point in file.</param>
    ''' <returns>Elevation data of this location. -999 if location invalid.</returns>
    ''' <remarks></remarks>
    Private Function GetWaterRowsCol(ByVal R As Integer, ByVal C As Integer, ByRef pos As UInteger) As Integer

        Dim elv As Integer = -999

        'Calc number of rows if not done already
        If WaterRows = 0 Then WaterRows = GetIntMapRows(m_WaterHeightmapFile)

        'Get elev
        If Not File.Exists(m_WaterHeightmapFile) Then Return -999
        Using objReader As New BinaryReader(File.Open(m_WaterHeightmapFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))

            pos = (R * WaterRows * 2) + (C * 2)
            If pos >= 0 And pos < objReader.BaseStream.Length Then
                objReader.BaseStream.Position = pos
                elv = CInt(objReader.ReadInt16)
            Else
                elv = -999
            End If

            objReader.Close()
        End Using

        Return elv

    End Function

    ''' <summary>
    ''' Reads one byte from the raw water map. Its row count is cached in WaterMapRows, the same
    ''' field that ProcessWaterMapCells uses for writing.
    ''' </summary>
    Private Function GetWaterRowsColHiRes(ByVal R As Integer, ByVal C As Integer, ByRef pos As UInteger) As Integer

        'Used to browse hires watermap

        Dim elv As Integer = -999

        'Calc number of rows if not done already
        If WaterMapRows = 0 Then WaterMapRows = GetByteMapRows(WatermapFile)

        'Get elev
        If Not File.Exists(WatermapFile) Then Return -999
        Using objReader As New BinaryReader(File.Open(WatermapFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))

            pos = (R * WaterMapRows) + (C)
            If pos >= 0 And pos < objReader.BaseStream.Length Then
                objReader.BaseStream.Position = pos
                elv = CInt(objReader.ReadByte)
            Else
                elv = -999
            End If

            objReader.Close()
        End Using

        Return elv

    End Function

    ''' <summary>
    ''' Reads one byte from the coast map and caches CoastRows, which ProcessCoastCells then relies
    ''' on for its row stride.
    ''' </summary>
    Private Function GetCoastRowsColHiRes(ByVal R As Integer, ByVal C As Integer, ByRef pos As UInteger) As Integer

        'Used to browse hires coast map

        Dim elv As Integer = -999

        'Calc number of rows if not done already
        If CoastRows = 0 Then CoastRows = GetByteMapRows(CoastFile)

        'Get elev
        If Not File.Exists(CoastFile) Then Return -999
        Using objReader As New BinaryReader(File.Open(CoastFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))

            pos = (R * CoastRows) + (C)
            If pos >= 0 And pos < objReader.BaseStream.Length Then
                objReader.BaseStream.Position = pos
                elv = CInt(objReader.ReadByte)
            Else
                elv = -999
            End If

            objReader.Close()
        End Using

        Return elv

    End Function

    ''' <summary>
    ''' A missing forest file gives -999, but a point outside the file gives 0.
    ''' </summary>
    Private Function GetForestRowsCol(ByVal R As Integer, ByVal C As Integer, ByRef pos As UInteger) As Integer

        Dim forest As Integer = -999

        'Calc number of rows if not done already
        If ForestRows = 0 Then ForestRows = GetByteMapRows(m_ForestmapFile)

        'Get elev
        If Not File.Exists(m_ForestmapFile) Then Return -999
        Using objReader As New BinaryReader(File.Open(m_ForestmapFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))

            pos = (R * ForestRows) + (C)
            If pos >= 0 And pos < objReader.BaseStream.Length Then
                objReader.BaseStream.Position = pos
                forest = CInt(objReader.ReadByte)
            Else
                forest = 0
            End If

            objReader.Close()
        End Using

        Return forest

    End Function

    ''' <summary>
    ''' This reads the alpha-map byte and caches GlobalAlphaRedRows for ProcessGlobalAlphaRed. Like
    ''' the forest reader, it returns 0 for points outside the file.
    ''' </summary>
    Private Function GetGlobalAlphaRedRowsCol(ByVal R As Integer, ByVal C As Integer, ByRef pos As UInteger) As Integer

        Dim treev As Integer = -999

        'Calc number of rows if not done already
        If GlobalAlphaRedRows = 0 Then GlobalAlphaRedRows = GetByteMapRows(GlobalAlphaRedFile)

        'Get elev
        If Not File.Exists(GlobalAlphaRedFile) Then Return -999
        Using objReader As New BinaryReader(File.Open(GlobalAlphaRedFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))

            pos = (R * GlobalAlphaRedRows) + (C)
            If pos >= 0 And pos < objReader.BaseStream.Length Then
                objReader.BaseStream.Position = pos
                treev = CInt(objReader.ReadByte)
            Else
                treev = 0
            End If

            objReader.Close()
        End Using

        Return treev

    End Function

    ''' <summary>
    ''' Return elevation data stored at location [R,C] of the texId data file.
    ''' </summary>
    ''' <param name="R">Row of desired point.</param>
    ''' <param name="C">Column of desired point.</param>
    ''' <param name="pos">Position of point in file.</param>
    ''' <returns>Elevation data of this location. -999 if location invalid.</returns>
    ''' <remarks></remarks>
    Private Function GetTexIdRowsCol(ByVal R As Integer, ByVal C As Integer, ByRef pos As UInteger) As Integer

        Dim elv As Integer = -999
        Dim objReader As BinaryReader
        Dim blnCorruptFile As Boolean

        'Calc number of rows if not done already
        If TexIdRows <= 0 Then
            If m_MinorPart >= 37 And m_Build >= 24465 Then
                TexIdRows = GetInt32MapRows(TexIdFile)
            Else
                TexIdRows = GetIntMapRows(TexIdFile)
            End If
        End If

        'Get elev
        If Not File.Exists(TexIdFile) Then Return -999

        Try
            ' This open-and-close probe detects a file that cannot be opened. If it fails, the
            ' method returns -999 without ever reaching the read.
            objReader = New BinaryReader(File.Open(TexIdFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            objReader.Close()
        Catch ex As Exception
            blnCorruptFile = True
        End Try

        If Not blnCorruptFile Then

            'Read value
            objReader = New BinaryReader(File.Open(TexIdFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            Using objReader
                'Load 32 bit values?
                If m_MinorPart >= 37 And m_Build >= 24465 Then
                    ' With 4-byte entries and TexIdRows 1024, tile (2, 3) is read at offset 8204.
                    ' With 2-byte entries it is read at 4102.
                    pos = (R * TexIdRows * 4) + (C * 4)
                    If pos >= 0 And pos < objReader.BaseStream.Length Then
                        objReader.BaseStream.Position = pos
                        elv = objReader.ReadInt32
                    Else
                        elv = 0
                    End If
                Else
                    pos = (R * TexIdRows * 2) + (C * 2)
                    If pos >= 0 And pos < objReader.BaseStream.Length Then
                        objReader.BaseStream.Position = pos
                        elv = CInt(objReader.ReadInt16)
                    Else
                        elv = 0
                    End If
                End If
                objReader.Close()
            End Using

        End If

        Return elv

    End Function

    ''' <summary>
    ''' Returns the rounded mean of elvCell. Summing into a Long lets many 16-bit values add up
    ''' without overflowing an Integer.
    ''' </summary>
    Private Function GetCellElvAverageElv() As Integer

        Dim CellDim As Integer = Math.Sqrt(elvCell.Length)
        Dim sum As Long

        For i = 0 To CellDim - 1
            For j = 0 To CellDim - 1
                sum = sum + elvCell(i, j)
            Next
        Next

        ' Dividing with / gives a Double, and CInt then rounds half to even. The values 10, 11, 11
        ' and 11 sum to 43, and 43/4 = 10.75 becomes 11. An empty elvCell gives 0/0, which CInt
        ' cannot convert.
        Return CInt(sum / elvCell.Length)

    End Function

    ''' <summary>
    ''' Converts a feet position into a heightmap column (X) and row (Y). Rows count down from the
    ''' north edge. When the point fails the bounds check, the caller gets the default Point (0, 0).
    ''' </summary>
    Private Function GetElvGrid(ByVal FeetNorth As Single, ByVal FeetEast As Single) As Point

        Dim r As Point

        'Calc number of elevation rows if not done already
        If ElevationRows = 0 Then ElevationRows = GetIntMapRows(m_HeightmapFile)
        If ElevationRows = -1 Then Return r

        ' The north distance is rounded up and the east distance rounded down. With m_CampH and
        ' CampH both 1,024,000, 1024 rows, FeetNorth 1,024,000 and FeetEast 512,000, the result is
        ' row 0, column 512.
        Dim rNorth As Integer = CInt(Math.Ceiling((m_CampH - FeetNorth) / CampH * ElevationRows))
        Dim rEast As Integer = CInt(Math.Floor(FeetEast / m_CampH * ElevationRows))
        If rNorth > ElevationRows Then rNorth = ElevationRows
        If rEast > ElevationRows - 1 Then rEast = ElevationRows - 1
        ' Values that have been clamped still pass this check when their product is below rows
        ' squared. A negative row or column leaves r at (0, 0).
        If rNorth * rEast < ElevationRows ^ 2 And rNorth >= 0 And rEast >= 0 Then
            r.X = rEast
            r.Y = rNorth
        End If

        Return r

    End Function

    Private Function GetWaterElvGrid(ByVal FeetNorth As Single, ByVal FeetEast As Single) As Point

        Dim r As Point

        'Calc number of elevation rows if not done already
        If WaterRows = 0 Then WaterRows = GetIntMapRows(m_WaterHeightmapFile)
        If WaterRows = -1 Then Return r

        ' Both axes use Math.Round, which rounds half to even, and both are clamped to WaterRows
        ' rather than WaterRows - 1.
        Dim rNorth As Integer = CInt(Math.Round((m_CampH - FeetNorth) / CampH * WaterRows))
        Dim rEast As Integer = CInt(Math.Round(FeetEast / m_CampH * WaterRows))
        If rNorth > WaterRows Then rNorth = WaterRows
        If rEast > WaterRows Then rEast = WaterRows
        If rNorth * rEast < WaterRows ^ 2 And rNorth >= 0 And rEast >= 0 Then
            r.X = rEast
            r.Y = rNorth
        End If

        Return r

    End Function

    Private Function GetWaterRawGrid(ByVal FeetNorth As Single, ByVal FeetEast As Single) As Point

        Dim r As Point

        'Calc number of elevation rows if not done already
        If WaterMapRows = 0 Then WaterMapRows = GetByteMapRows(WatermapFile)
        If WaterMapRows = -1 Then Return r

        ' This follows the same rounding and clamping as GetWaterElvGrid, but against the byte-map
        ' row count WaterMapRows.
        Dim rNorth As Integer = CInt(Math.Round((m_CampH - FeetNorth) / CampH * WaterMapRows))
        Dim rEast As Integer = CInt(Math.Round(FeetEast / m_CampH * WaterMapRows))
        If rNorth > WaterMapRows Then rNorth = WaterMapRows
        If rEast > WaterMapRows Then rEast = WaterMapRows
        If rNorth * rEast < WaterMapRows ^ 2 And rNorth >= 0 And rEast >= 0 Then
            r.X = rEast
            r.Y = rNorth
        End If

        Return r

    End Function

    Private Function GetTreeElvGrid(ByVal FeetNorth As Single, ByVal FeetEast As Single) As Point

        Dim r As Point

        'Calc number of elevation rows if not done already
        If ForestRows = 0 Then ForestRows = GetByteMapRows(m_ForestmapFile)
        If ForestRows = -1 Then Return r

        ' The forest grid rounds both axes down, whereas the heightmap rounds north up.
        Dim rNorth As Integer = CInt(Math.Floor((m_CampH - FeetNorth) / CampH * ForestRows))
        Dim rEast As Integer = CInt(Math.Floor(FeetEast / m_CampH * ForestRows))
        If rNorth > ForestRows Then rNorth = ForestRows
        If rEast > ForestRows Then rEast = ForestRows
        If rNorth * rEast < ForestRows ^ 2 And rNorth >= 0 And rEast >= 0 Then
            r.X = rEast
            r.Y = rNorth
        End If

        Return r

    End Function

    Private Function GetFlatByName(ByVal thisName As String) As Integer

        Dim sTmp As String

        ' The return value is set through the function name, so finishing the loop without a
        ' Return yields -1.
        GetFlatByName = -1

        thisName = Trim(thisName)

        For i = 0 To FlatData.Length - 1
            ' Name holds characters, which are turned into a String and trimmed of surrounding
            ' spaces before the comparison.
            sTmp = Trim(New String(FlatData(i).Name))
            ' Both names are trimmed and compared ignoring case. The first match wins, and -1
            ' means none.
            If LCase(sTmp) = LCase(thisName) Then
                Return i
            End If
        Next

    End Function

    ''' <summary>
    ''' Returns the index of the first flat whose CampID equals thisId. It returns -1 when there is
    ''' no match or when FlatData has not been loaded.
    ''' </summary>
    Private Function GetFlatByCampId(ByVal thisId As Integer) As Integer

        GetFlatByCampId = -1
        If FlatData Is Nothing Then Exit Function

        For i = 0 To FlatData.Length - 1
            If FlatData(i).CampID = thisId Then
                Return i
            End If
        Next

    End Function

    ''' <summary>
    ''' Calc feet coordinates from pixel.
    ''' X and Y start in lower left corner of picTerrainElevation.
    ''' </summary>
    ''' <param name="X">X coordinate.</param>
    ''' <param name="Y">Y coordinate.</param>
    ''' <returns></returns>
    ''' <remarks>
    ''' Elevation.raw starts top left corner. The code takes this into account.
    ''' Each pixel contains 16x16 elevation points.
    ''' </remarks>
    Private Function GetKmLoc(ByVal X As Integer, ByVal Y As Integer, ByVal Grid As Integer, ByVal MaxFeetY As Single, ByVal MinFeetX As Single) As Point

        Dim FtGrid As Single
        Dim CrtLoc As Integer
        Dim KmPerPixel As Single
        Dim FtPerElevPoint As Single
        Dim rFeetNorth As Single
        Dim rFeetEast As Single
        Dim eX As Integer
        Dim eY As Integer

        'In feet
        KmPerPixel = picTerrainElevation.Width / (Grid * 16)
        ' Feet per image pixel: the Grid width in km is converted to feet and spread across the
        ' image width.
        FtPerElevPoint = Grid * KM_TO_FT / picTerrainElevation.Width
        FtGrid = CSng(m_TheaterSize / ElevationRows * 1000) / 2
        FtGrid = FEET_PER_METER

        'Calc elev pixel untill we reach the max X of the image
        CrtLoc = picTerrainElevation.Width - (picTerrainElevation.Width - X)
        For i = 0 To Grid - 1
            If CrtLoc <= 0 Then Exit For
            eX = eX + 1
            ' With width 512 and Grid 64, each step is 8 pixels. For X = 20, CrtLoc goes 20, 12,
            ' 4, -4 as eX counts up to 3, and after the decrement below eX is 2.
            CrtLoc = CInt(CrtLoc - (KmPerPixel * 16))
        Next

        ' X = 0 never enters the counting branch, so eX becomes -1 here.
        eX = eX - 1

        'Calc elev pixel untill we reach the max Y of the image
        CrtLoc = picTerrainElevation.Width - (picTerrainElevation.Width - Y)

        For i = 0 To Grid - 1
            If CrtLoc <= 0 Then Exit For
            eY = eY + 1
            CrtLoc = CInt(CrtLoc - (KmPerPixel * 16))
        Next

        eY = eY - 1

        'Calc max pixel elev
        Dim MaxX As Integer = CInt(eX * (picTerrainElevation.Width / Grid))
        Dim MaxY As Integer = CInt(eY * (picTerrainElevation.Width / Grid))

        'Feet coordinates
        rFeetNorth = MaxFeetY - (MaxY * FtPerElevPoint)
        rFeetEast = MinFeetX + (MaxX * FtPerElevPoint)

        'Get the grid
        Return GetElvGrid(rFeetNorth, rFeetEast)

    End Function

    ''' <summary>
    ''' Returns the index of the first objective whose campId matches, or -1 if none does. Every
    ''' entry of m_ObjectiveTable must be castable to CampaignBase, or DirectCast throws.
    ''' </summary>
    Private Function GetObjByCampID(ByVal CampId As Integer) As Integer

        Dim r As Integer = -1

        For i = 0 To m_ObjectiveTable.Length - 1
            If DirectCast(m_ObjectiveTable(i), CampaignBase).campId = CampId Then
                Return i
            End If
        Next

        Return r

    End Function

    ''' <summary>
    ''' Process and Save are enabled only once FlatData has been loaded. Otherwise both stay
    ''' disabled.
    ''' </summary>
    Private Sub SetFlatButtons()

        'Set process buttons
        mnuProcess.Enabled = False
        mnuSave.Enabled = False
        If FlatData Is Nothing Then Exit Sub
        mnuProcess.Enabled = True
        mnuSave.Enabled = True

    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Set location of the campaign objective.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetObjective()

        ' m_ObjNr -1 means no objective is selected, so the current position is left as it is.
        If m_ObjNr = -1 Then Exit Sub

        ' Setting numX/numY.Value can raise ValueChanged, so blnLoading stays True across the
        ' whole update and is cleared only at the end.
        blnLoading = True
        ' Sim feet are converted to km, and half a unit is subtracted. A sim x of 3.5 *
        ' FEET_PER_KM gives m_X 3.0.
        m_X = (m_ObjectiveTable(m_ObjNr).simPostion.x / FEET_PER_KM) - 0.5
        m_Y = (m_ObjectiveTable(m_ObjNr).simPostion.y / FEET_PER_KM) - 0.5
        ObjX = m_X
        ObjY = m_Y

        lblOrigX.Text = "Orig X: " & Format(Math.Round(m_X, 3), "0.000")
        lblOrigY.Text = "Orig Y: " & Format(Math.Round(m_Y, 3), "0.000")

        ' Math.Round rounds half to even, so 12.5 goes to 12. The value must also lie within
        ' numX's Minimum and Maximum, or setting it throws.
        numX.Value = CDec(Math.Round(m_X))
        numY.Value = CDec(Math.Round(m_Y))
        m_Hdg = m_ObjectiveTable(m_ObjNr).simHeaing

        ' Keeps only the fractional part of the position, so an m_X of 12.75 stores 0.75.
        OrigRemainX = m_X - Math.Floor(m_X)
        OrigRemainY = m_Y - Math.Floor(m_Y)
        blnLoading = False

    End Sub

#End Region

End Class
End Namespace
