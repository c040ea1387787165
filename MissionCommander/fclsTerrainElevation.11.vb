' Backs the terrain-elevation editor form. It keeps a list of flattening areas in FlatData,
' index-aligned with the rows of dgvFlattening and reached through the shared SelFlat index, and
' grows up to three rings of soft-edge cells around an area's core Locations. It samples water,
' coast, forest and global-alpha-red maps by row and column, and caches map sizes in ForestRows,
' WaterRows and GlobalAlphaRedRows the first time they are needed. The GlobalAlphaRed grid can be
' given a two-step border around its zero cells and have that border cleared again. Hi-res tile
' ids are written in place into TexID files whose entry width depends on m_MinorPart and m_Build.
' The Update methods copy edits from the text and numeric fields into the selected FlatData entry
' and set UpdateDgvFlatlist when a value changed.
Imports System.Runtime.InteropServices
Imports System.IO
Imports BMSUtils.BMSUtils.Terrain.Enums
Imports BMSUtils.BMSUtils.Terrain.Structs
Imports NETGeographic.Geometry
Imports BMSLocation
Imports LzssManaged

Namespace MissionCommander
Partial Public Class fclsTerrainElevation
    Inherits System.Windows.Forms.Form

    ' var

#Region "Class variables"
#End Region

#Region "private structures"
    ' Campaign Elevation structures

#End Region

    ''' <summary>
    ''' Colours grpElevation from two checkboxes: red when direct and original are both checked,
    ''' orange for direct alone. Unchecking direct also clears chbOriginal, so original cannot stay
    ''' checked without direct.
    ''' </summary>
    Private Sub SetDirectElevation()
        If chbDirectElevation.Checked Then
            If chbOriginal.Checked Then
                grpElevation.BackColor = Color.Red
            Else
                grpElevation.BackColor = Color.Orange
            End If
        Else
            chbOriginal.Checked = False
            grpElevation.BackColor = BackColor
        End If
    End Sub

    ''' <summary>
    ''' Selects and scrolls to the grid row whose column 1 holds CampId, and stores that row in
    ''' SelFlat. The same index is then used into FlatData, which relies on grid rows and FlatData
    ''' entries staying in the same order.
    ''' </summary>
    Private Sub SetSelectedArea(ByVal CampId As Integer)
        If dgvFlattening.Rows.Count < 1 Then
            Exit Sub
        End If
        SelFlat = InFlatlist(CampId)
        If SelFlat <> -1 Then
            dgvFlattening.CurrentCell = dgvFlattening.Item(0, SelFlat)
            ' Setting the scroll row can throw for some grid states, so failures are ignored and
            ' the current cell still stays selected.
            Try
                dgvFlattening.FirstDisplayedScrollingRowIndex = SelFlat
            Catch ex As Exception

            End Try
            FillText()
            ' The average option is turned on when the area has no core cells, and also when no
            ' row matches CampId.
            If FlatData(SelFlat).Locations.Length = 0 Then
                chbElvAverage.Checked = True
            Else
                chbElvAverage.Checked = False
            End If
        Else
            chbElvAverage.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Empties the three soft rings of the area on the current grid row and leaves its core
    ''' Locations untouched. ReDim Preserve to -1 leaves a zero-length array rather than Nothing, so
    ''' the LocInSoft lookups simply find nothing, and the matching num counters are reset to zero.
    ''' </summary>
    Private Sub RemoveAllSoft()
        Dim i As Integer

        i = dgvFlattening.CurrentRow.Index
        If FlatData(i).LocSoft3 IsNot Nothing Then
            ReDim Preserve FlatData(i).LocSoft3(-1)
            FlatData(i).numSoft3 = 0
        End If
        If FlatData(i).LocSoft2 IsNot Nothing Then
            ReDim Preserve FlatData(i).LocSoft2(-1)
            FlatData(i).numSoft2 = 0
        End If
        If FlatData(i).LocSoft1 IsNot Nothing Then
            ReDim Preserve FlatData(i).LocSoft1(-1)
            FlatData(i).numSoft1 = 0
        End If
    End Sub

    ''' <summary>
    ''' Builds three one-cell-wide rings around the selected area's core cells in three passes. Pass
    ''' 1 puts into LocSoft1 every cell that touches a core cell in any of the 8 directions. Pass 2
    ''' builds LocSoft2 from cells touching Soft1, and pass 3 builds LocSoft3 from cells touching
    ''' Soft2. Each pass reads only the ring built before it, so cells added during a pass never
    ''' extend that same pass. This is what keeps each ring exactly one cell wide, and the passes
    ''' must run in this order.
    ''' </summary>
    Private Sub AutoSelSoft()
        Dim lngX As Integer
        Dim X As Single
        Dim Y As Single
        Dim R As Integer
        Dim C As Integer
        Dim End2 As Integer
        Dim Bit As Single 'Units = Feet per screen pixel
        Dim K As Integer
        Dim J As Integer
        Dim SourceLoc As Point

        Cursor = Cursors.WaitCursor

        ' The selected position is rounded to whole units, and the centre of that unit (+0.5) is
        ' scaled by L.KM_TO_FT. Half of Grid is then taken left and up to get the top-left corner,
        ' which GetElvGrid turns into the starting cell Loc.
        lngX = CInt(m_X)

        Y = ((CInt(m_Y) + 0.5!) * L.KM_TO_FT)
        X = ((lngX + 0.5!) * L.KM_TO_FT)
        MinFeetX = X - ((Grid / 2) * L.KM_TO_FT)
        MaxFeetY = Y + ((Grid / 2) * L.KM_TO_FT)
        Loc = GetElvGrid(MaxFeetY, MinFeetX)
        Dim Div As Byte
        ' Div is the number of elevation cells per unit, doubled for high-resolution elevation
        ' data.
        If blnHighResElv Then
            Div = 32
        Else
            Div = 16
        End If
        Bit = (Grid * Div) / picTerrainElevation.Width
        ' The scan covers R by R cells from Loc. For example, Grid 4 with Div 16 gives R = 60, so
        ' 3600 cells are tested per pass. Each test is a linear search of the lists, so large
        ' areas make this slow.
        R = Grid * (Div - 1)
        End2 = R
        For K = 0 To R - 1
            For J = 0 To End2 - 1
                SourceLoc.X = Loc.X + J
                SourceLoc.Y = Loc.Y + K
                'if source loc isn't in locations determine for soft
                If LocInList(SelFlat, SourceLoc) >= 0 Then
                    Continue For
                End If
                'If it isn't in locations, check for soft1 neighbors
                Dim TestLoc As Point
                '1 start 
                TestLoc.X = SourceLoc.X + 1
                TestLoc.Y = SourceLoc.Y
                If LocInList(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft1List(SelFlat, SourceLoc) < 0 Then
                        AddSoft1(SelFlat, SourceLoc)
                    End If
                End If
                '2 start 
                TestLoc.X = SourceLoc.X - 1
                TestLoc.Y = SourceLoc.Y
                If LocInList(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft1List(SelFlat, SourceLoc) < 0 Then
                        AddSoft1(SelFlat, SourceLoc)
                    End If
                End If
                '3 start 
                TestLoc.X = SourceLoc.X
                TestLoc.Y = SourceLoc.Y - 1
                If LocInList(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft1List(SelFlat, SourceLoc) < 0 Then
                        AddSoft1(SelFlat, SourceLoc)
                    End If
                End If
                '4 start 
                TestLoc.X = SourceLoc.X
                TestLoc.Y = SourceLoc.Y + 1
                If LocInList(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft1List(SelFlat, SourceLoc) < 0 Then
                        AddSoft1(SelFlat, SourceLoc)
                    End If
                End If
                '5 start 
                TestLoc.X = SourceLoc.X + 1
                TestLoc.Y = SourceLoc.Y - 1
                If LocInList(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft1List(SelFlat, SourceLoc) < 0 Then
                        AddSoft1(SelFlat, SourceLoc)
                    End If
                End If
                '6 start 
                TestLoc.X = SourceLoc.X - 1
                TestLoc.Y = SourceLoc.Y - 1
                If LocInList(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft1List(SelFlat, SourceLoc) < 0 Then
                        AddSoft1(SelFlat, SourceLoc)
                    End If
                End If
                '7 start 
                TestLoc.X = SourceLoc.X + 1
                TestLoc.Y = SourceLoc.Y + 1
                If LocInList(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft1List(SelFlat, SourceLoc) < 0 Then
                        AddSoft1(SelFlat, SourceLoc)
                    End If
                End If
                '8 start 
                TestLoc.X = SourceLoc.X - 1
                TestLoc.Y = SourceLoc.Y + 1
                If LocInList(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft1List(SelFlat, SourceLoc) < 0 Then
                        AddSoft1(SelFlat, SourceLoc)
                    End If
                End If

            Next J
        Next K
        ' The screen is redrawn after each completed ring so progress shows between the slow
        ' passes.
        DrawAreas(False, False, False, False)

        'Get SoftNeighbors 2
        Cursor = Cursors.WaitCursor
        For K = 0 To R - 1
            For J = 0 To End2 - 1
                SourceLoc.X = Loc.X + J
                SourceLoc.Y = Loc.Y + K
                'if source loc isn't in locations determine for soft
                If LocInList(SelFlat, SourceLoc) >= 0 Or LocInSoft1List(SelFlat, SourceLoc) >= 0 Then
                    Continue For
                End If
                'If it isn't in locations, check for soft1 neighbors
                Dim TestLoc As Point
                '1 start 
                TestLoc.X = SourceLoc.X + 1
                TestLoc.Y = SourceLoc.Y
                If LocInSoft1List(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft2List(SelFlat, SourceLoc) < 0 Then
                        AddSoft2(SelFlat, SourceLoc)
                    End If
                End If
                '2 start 
                TestLoc.X = SourceLoc.X - 1
                TestLoc.Y = SourceLoc.Y
                If LocInSoft1List(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft2List(SelFlat, SourceLoc) < 0 Then
                        AddSoft2(SelFlat, SourceLoc)
                    End If
                End If
                '3 start 
                TestLoc.X = SourceLoc.X
                TestLoc.Y = SourceLoc.Y - 1
                If LocInSoft1List(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft2List(SelFlat, SourceLoc) < 0 Then
                        AddSoft2(SelFlat, SourceLoc)
                    End If
                End If
                '4 start 
                TestLoc.X = SourceLoc.X
                TestLoc.Y = SourceLoc.Y + 1
                If LocInSoft1List(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft2List(SelFlat, SourceLoc) < 0 Then
                        AddSoft2(SelFlat, SourceLoc)
                    End If
                End If
                '5 start 
                TestLoc.X = SourceLoc.X + 1
                TestLoc.Y = SourceLoc.Y - 1
                If LocInSoft1List(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft2List(SelFlat, SourceLoc) < 0 Then
                        AddSoft2(SelFlat, SourceLoc)
                    End If
                End If
                '6 start 
                TestLoc.X = SourceLoc.X - 1
                TestLoc.Y = SourceLoc.Y - 1
                If LocInSoft1List(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft2List(SelFlat, SourceLoc) < 0 Then
                        AddSoft2(SelFlat, SourceLoc)
                    End If
                End If
                '7 start 
                TestLoc.X = SourceLoc.X + 1
                TestLoc.Y = SourceLoc.Y + 1
                If LocInSoft1List(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft2List(SelFlat, SourceLoc) < 0 Then
                        AddSoft2(SelFlat, SourceLoc)
                    End If
                End If
                '8 start 
                TestLoc.X = SourceLoc.X - 1
                TestLoc.Y = SourceLoc.Y + 1
                If LocInSoft1List(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft2List(SelFlat, SourceLoc) < 0 Then
                        AddSoft2(SelFlat, SourceLoc)
                    End If
                End If

            Next J
        Next K
        DrawAreas(False, False, False, False)

        'Get SoftNeighbors 3
        Cursor = Cursors.WaitCursor
        For K = 0 To R - 1
            For J = 0 To End2 - 1
                SourceLoc.X = Loc.X + J
                SourceLoc.Y = Loc.Y + K
                'if source loc isn't in locations determine for soft
                If LocInList(SelFlat, SourceLoc) >= 0 Or LocInSoft1List(SelFlat, SourceLoc) >= 0 Or LocInSoft2List(SelFlat, SourceLoc) >= 0 Then
                    Continue For
                End If
                'If it isn't in locations, check for soft2 neighbors
                Dim TestLoc As Point
                '1 start 
                TestLoc.X = SourceLoc.X + 1
                TestLoc.Y = SourceLoc.Y
                If LocInSoft2List(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft3List(SelFlat, SourceLoc) < 0 Then
                        AddSoft3(SelFlat, SourceLoc)
                    End If
                End If
                '2 start 
                TestLoc.X = SourceLoc.X - 1
                TestLoc.Y = SourceLoc.Y
                If LocInSoft2List(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft3List(SelFlat, SourceLoc) < 0 Then
                        AddSoft3(SelFlat, SourceLoc)
                    End If
                End If
                '3 start 
                TestLoc.X = SourceLoc.X
                TestLoc.Y = SourceLoc.Y - 1
                If LocInSoft2List(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft3List(SelFlat, SourceLoc) < 0 Then
                        AddSoft3(SelFlat, SourceLoc)
                    End If
                End If
                '4 start 
                TestLoc.X = SourceLoc.X
                TestLoc.Y = SourceLoc.Y + 1
                If LocInSoft2List(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft3List(SelFlat, SourceLoc) < 0 Then
                        AddSoft3(SelFlat, SourceLoc)
                    End If
                End If
                '5 start 
                TestLoc.X = SourceLoc.X + 1
                TestLoc.Y = SourceLoc.Y - 1
                If LocInSoft2List(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft3List(SelFlat, SourceLoc) < 0 Then
                        AddSoft3(SelFlat, SourceLoc)
                    End If
                End If
                '6 start 
                TestLoc.X = SourceLoc.X - 1
                TestLoc.Y = SourceLoc.Y - 1
                If LocInSoft2List(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft3List(SelFlat, SourceLoc) < 0 Then
                        AddSoft3(SelFlat, SourceLoc)
                    End If
                End If
                '7 start 
                TestLoc.X = SourceLoc.X + 1
                TestLoc.Y = SourceLoc.Y + 1
                If LocInSoft2List(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft3List(SelFlat, SourceLoc) < 0 Then
                        AddSoft3(SelFlat, SourceLoc)
                    End If
                End If
                '8 start 
                TestLoc.X = SourceLoc.X - 1
                TestLoc.Y = SourceLoc.Y + 1
                If LocInSoft2List(SelFlat, TestLoc) >= 0 Then
                    If LocInSoft3List(SelFlat, SourceLoc) < 0 Then
                        AddSoft3(SelFlat, SourceLoc)
                    End If
                End If

            Next J
        Next K
        ' The cursor is reset only after the last pass. An exception in between would leave the
        ' wait cursor showing.
        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Returns the first grid row whose column 1 value, read as Short, equals CampId. Returns -1
    ''' when the grid is empty or no row matches.
    ''' </summary>
    Private Function InFlatlist(ByVal CampId As Integer) As Integer
        Dim i As Integer
        Dim Value As Short
        InFlatlist = -1
        If dgvFlattening.Rows.Count < 1 Then
            Exit Function
        Else
            For i = 0 To dgvFlattening.Rows.Count - 1
                Value = dgvFlattening.Item(1, i).Value
                If CampId = Value Then
                    InFlatlist = i
                    Exit For
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Linear search of the area's core Locations for a cell with the same X and Y. Returns its
    ''' index, or -1 when there is no match or when FlatData or the list is Nothing. SelFt must be a
    ''' valid FlatData index.
    ''' </summary>
    Private Function LocInList(ByVal SelFt As Integer, ByVal Loc As Point) As Integer
        Dim i As Integer
        LocInList = -1

        If FlatData Is Nothing Then Exit Function
        If FlatData(SelFt).Locations Is Nothing Then
            Exit Function
        Else
            For i = 0 To FlatData(SelFt).Locations.Length - 1
                If FlatData(SelFt).Locations(i).X = Loc.X And FlatData(SelFt).Locations(i).Y = Loc.Y Then
                    LocInList = i
                    Exit For
                End If
            Next i
        End If
    End Function

    ''' <summary>
    ''' Same search as LocInList, run on the first soft ring. Returns -1 when the ring is Nothing or
    ''' empty.
    ''' </summary>
    Private Function LocInSoft1List(ByVal SelFt As Integer, ByVal Loc As Point) As Integer
        Dim i As Integer

        LocInSoft1List = -1
        If FlatData Is Nothing Then Exit Function
        If FlatData(SelFt).LocSoft1 Is Nothing Then
            Exit Function
        Else
            For i = 0 To FlatData(SelFt).LocSoft1.Length - 1
                If FlatData(SelFt).LocSoft1(i).X = Loc.X And FlatData(SelFt).LocSoft1(i).Y = Loc.Y Then
                    LocInSoft1List = i
                    Exit For
                End If
            Next i
        End If
    End Function

    ''' <summary>
    ''' Same search, run on the second soft ring. AutoSelSoft uses it both to skip cells and to
    ''' avoid duplicates.
    ''' </summary>
    Private Function LocInSoft2List(ByVal SelFt As Integer, ByVal Loc As Point) As Integer
        Dim i As Integer

        LocInSoft2List = -1
        If FlatData Is Nothing Then Exit Function
        If FlatData(SelFt).LocSoft2 Is Nothing Then
            Exit Function
        Else
            For i = 0 To FlatData(SelFt).LocSoft2.Length - 1
                If FlatData(SelFt).LocSoft2(i).X = Loc.X And FlatData(SelFt).LocSoft2(i).Y = Loc.Y Then
                    LocInSoft2List = i
                    Exit For
                End If
            Next i
        End If
    End Function

    ''' <summary>
    ''' Same search, run on the third soft ring. This is the outermost ring AutoSelSoft builds.
    ''' </summary>
    Private Function LocInSoft3List(ByVal SelFt As Integer, ByVal Loc As Point) As Integer
        Dim i As Integer

        LocInSoft3List = -1
        If FlatData Is Nothing Then Exit Function
        If FlatData(SelFt).LocSoft3 Is Nothing Then
            Exit Function
        Else
            For i = 0 To FlatData(SelFt).LocSoft3.Length - 1
                If FlatData(SelFt).LocSoft3(i).X = Loc.X And FlatData(SelFt).LocSoft3(i).Y = Loc.Y Then
                    LocInSoft3List = i
                    Exit For
                End If
            Next i
        End If
    End Function

    ''' <summary>
    ''' Reads the water-map value for a forest-map row and column. The sizes of both maps are read
    ''' once and cached, and their ratio scales the indexes. For example, ForestRows 1024 and
    ''' WaterRows 512 give a ratio of 0.5, so C = 301 becomes 150.5, and CShort rounds that to the
    ''' even value 150.
    ''' </summary>
    Private Function WaterElv(ByVal R As Integer, ByVal C As Integer) As Integer
        Dim Elv As Short
        Dim M As UInt32
        Dim Row As Short
        Dim Col As Short
        Dim Ratio As Single


        If ForestRows = 0 Then ForestRows = GetByteMapRows(m_ForestmapFile)
        If WaterRows = 0 Then WaterRows = GetIntMapRows(m_WaterHeightmapFile)

        Ratio = WaterRows / ForestRows

        Col = CShort(C * Ratio)
        Row = CShort(R * Ratio)

        Return GetWaterRowsCol(Row, Col, M)

    End Function

    ''' <summary>
    ''' Passes R and C to the hi-res water lookup unscaled, unlike WaterElv, and gives no output
    ''' argument.
    ''' </summary>
    Private Function WaterMap(ByVal R As Integer, ByVal C As Integer) As Integer
        Return GetWaterRowsColHiRes(R, C, Nothing)

    End Function

    ''' <summary>
    ''' Passes R and C to the hi-res coast lookup unscaled, with no output argument.
    ''' </summary>
    Private Function CoastMap(ByVal R As Integer, ByVal C As Integer) As Integer
        Return GetCoastRowsColHiRes(R, C, Nothing)

    End Function

    ''' <summary>
    ''' check if the terrain elevation is at most 5 feet above the water layer.
    ''' </summary>
    ''' <param name="X">Colomn in TerrainElevation+Forestmap.</param>
    ''' <param name="Y">Row in TerrainElevation+Forestmap.</param>
    ''' <param name="Elv">World terrain elevation in feet.</param>
    ''' <returns>-1 (Boolean true) if Elv at X,Y is at most 5 feet above the water layer, 0 otherwise</returns>
    Private Function WaterShown(ByVal X As Integer, ByVal Y As Integer, ByVal Elv As Short) As Integer

        ' Scales the forest-map cell to the water map in the same way as WaterElv.
        Dim Col As Short
        Dim Row As Short
        Dim M As UInt32
        Dim Ratio As Single
        Dim WaterElvX As Short
        Dim WaterShowing As Boolean
        Dim WaterElvDiff As Short

        WaterShowing = False
        If ForestRows = 0 Then ForestRows = GetByteMapRows(m_ForestmapFile)
        If WaterRows = 0 Then WaterRows = GetIntMapRows(m_WaterHeightmapFile)

        Ratio = WaterRows / ForestRows

        Col = CShort(X * Ratio)
        Row = CShort(Y * Ratio)

        WaterElvX = GetWaterRowsCol(Row, Col, M)
        ' A negative difference means the terrain lies above the water. For example, water 100
        ' with terrain 104 gives -4, so water is shown, while terrain 106 gives -6, so it is not.
        ' Water above the terrain always counts as shown.
        WaterElvDiff = (WaterElvX - Elv)

        ' check if the water elevation is within 5 feet of terrain elevation.
        If WaterElvDiff >= -5 Then
            WaterShowing = True
        End If
        ' The Boolean is widened to the Integer return type, so True becomes -1 and False becomes
        ' 0.
        Return WaterShowing
    End Function

    ''' <summary>
    ''' Get ForestMap value (0-255) from tree matrix file
    ''' </summary>
    ''' <param name="R">Row(f)</param>
    ''' <param name="C">Column(i)</param>
    Private Function HasTrees(ByVal R As Integer, ByVal C As Integer) As Byte
        Dim Col As Short
        Dim Row As Short

        ' Caches the forest map size for the scaling helpers. This lookup itself uses R and C
        ' unscaled, and they must fit in a Short.
        If ForestRows = 0 Then ForestRows = GetByteMapRows(m_ForestmapFile)
        Col = C
        Row = R
        ' The value is capped at 255 so the narrowing to the Byte return type cannot overflow.
        Return Math.Min(GetForestRowsCol(Row, Col, Nothing), 255)
    End Function

    Private Function GlobalAlphaRedValue(ByVal R As Integer, ByVal C As Integer) As Byte
        Dim Col As Short
        Dim Row As Short

        ' Reads the global-alpha-red map size once and caches it. R and C must fit in a Short and
        ' are used unscaled.
        If GlobalAlphaRedRows = 0 Then GlobalAlphaRedRows = GetByteMapRows(GlobalAlphaRedFile)

        Col = C
        Row = R
        Return Math.Min(GetGlobalAlphaRedRowsCol(Row, Col, Nothing), 255)
    End Function

    ''' <summary>
    ''' Adds a two-step border around the zero cells of the GlobalAlphaRed grid. The grid is indexed
    ''' 0 to Grid*16 inclusive in both dimensions, so Grid 4 means 65 by 65 cells. Only cells that
    ''' still hold 255 are changed: first to i when they touch a 0 cell in any of the 8 directions,
    ''' then to j when they touch an i cell.
    ''' </summary>
    Private Sub GlobalAlphaAddEdge()
        Dim i As Integer
        Dim End2 As Integer
        Dim b As Integer
        Dim c As Integer
        Dim d As Integer
        Dim f As Integer
        Dim g As Integer
        Dim j As Integer
        Dim k As Integer
        Dim m As Integer

        End2 = Grid * 16
        i = 100 ' value for direct affected elevation 1st step
        j = 200 ' value for already direct affected elevation 2nd step
        For d = 0 To End2
            For c = 0 To End2

                ' Cells set to i during this pass are not 0, so they never spread the edge
                ' further. That keeps the first step one cell wide. The AndAlso guards keep each
                ' neighbour index inside 0 to End2.
                If GlobalAlphaRed(d, c) = 0 Then
                    If d < End2 AndAlso GlobalAlphaRed(d + 1, c) = 255 Then GlobalAlphaRed(d + 1, c) = CType(i, Byte)
                    If d > 0 AndAlso GlobalAlphaRed(d - 1, c) = 255 Then GlobalAlphaRed(d - 1, c) = CType(i, Byte)
                    If c > 0 AndAlso GlobalAlphaRed(d, c - 1) = 255 Then GlobalAlphaRed(d, c - 1) = CType(i, Byte)
                    If c < End2 AndAlso GlobalAlphaRed(d, c + 1) = 255 Then GlobalAlphaRed(d, c + 1) = CType(i, Byte)
                    If d < End2 And c > 0 AndAlso GlobalAlphaRed(d + 1, c - 1) = 255 Then GlobalAlphaRed(d + 1, c - 1) = CType(i, Byte)
                    If d > 0 And c > 0 AndAlso GlobalAlphaRed(d - 1, c - 1) = 255 Then GlobalAlphaRed(d - 1, c - 1) = CType(i, Byte)
                    If d < End2 And c < End2 AndAlso GlobalAlphaRed(d + 1, c + 1) = 255 Then GlobalAlphaRed(d + 1, c + 1) = CType(i, Byte)
                    If d > 0 And c < End2 AndAlso GlobalAlphaRed(d - 1, c + 1) = 255 Then GlobalAlphaRed(d - 1, c + 1) = CType(i, Byte)
                End If
            Next
        Next

        For d = 0 To End2
            For c = 0 To End2

                ' The second pass looks only for i cells. Cells it turns into j no longer match,
                ' so this step is one cell wide too.
                If GlobalAlphaRed(d, c) = i Then
                    If d < End2 AndAlso GlobalAlphaRed(d + 1, c) = 255 Then GlobalAlphaRed(d + 1, c) = CType(j, Byte)
                    If d > 0 AndAlso GlobalAlphaRed(d - 1, c) = 255 Then GlobalAlphaRed(d - 1, c) = CType(j, Byte)
                    If c > 0 AndAlso GlobalAlphaRed(d, c - 1) = 255 Then GlobalAlphaRed(d, c - 1) = CType(j, Byte)
                    If c < End2 AndAlso GlobalAlphaRed(d, c + 1) = 255 Then GlobalAlphaRed(d, c + 1) = CType(j, Byte)
                    If d < End2 And c > 0 AndAlso GlobalAlphaRed(d + 1, c - 1) = 255 Then GlobalAlphaRed(d + 1, c - 1) = CType(j, Byte)
                    If d > 0 And c > 0 AndAlso GlobalAlphaRed(d - 1, c - 1) = 255 Then GlobalAlphaRed(d - 1, c - 1) = CType(j, Byte)
                    If d < End2 And c < End2 AndAlso GlobalAlphaRed(d + 1, c + 1) = 255 Then GlobalAlphaRed(d + 1, c + 1) = CType(j, Byte)
                    If d > 0 And c < End2 AndAlso GlobalAlphaRed(d - 1, c + 1) = 255 Then GlobalAlphaRed(d - 1, c + 1) = CType(j, Byte)
                End If
            Next
        Next

        ' Marks the edited grid as needing to be saved.
        SaveGlobalAlphaRed = True
    End Sub


    ''' <summary>
    ''' Undoes GlobalAlphaAddEdge: every cell holding anything other than 0 or 255 goes back to 255.
    ''' Running remove and then add therefore rebuilds the border from the current zero cells. Does
    ''' nothing when the grid has not been loaded.
    ''' </summary>
    Private Sub GlobalAlphaRemoveEdge()
        Dim d As Integer
        Dim c As Integer
        Dim End2 As Integer

        If GlobalAlphaRed Is Nothing Then Exit Sub

        End2 = Grid * 16
        For d = 0 To End2
            For c = 0 To End2
                If GlobalAlphaRed(d, c) = 0 Then
                    'do nothing
                ElseIf GlobalAlphaRed(d, c) = 255 Then
                    'do nothing
                Else
                    'reset to 255
                    GlobalAlphaRed(d, c) = 255
                End If
            Next
        Next
        SaveGlobalAlphaRed = True
    End Sub

    ''' <summary>
    ''' Looks up the tile number at the centre of the unit cell X, Y, that is (X + 0.5) times
    ''' P.FEET_PER_KM. Note that GetTileInfo takes Y before X.
    ''' </summary>
    Private Function GetOldTileNr(ByVal X As Integer, ByVal Y As Integer) As Integer
        Dim TextureSetIndex As Integer
        Dim TileNr As Integer
        Dim Sea As Integer
        Dim Tex As Integer
        Dim Rotation As Integer
        Dim MapFeetX As Single
        Dim MapFeetY As Single

        MapFeetX = (X + 0.5F) * P.FEET_PER_KM
        MapFeetY = (Y + 0.5F) * P.FEET_PER_KM
        fclsMain.GetTileInfo(CInt(MapFeetY), CInt(MapFeetX), TileNr, Tex, Sea, Rotation)
        ' The tile number is returned only when its texture index falls inside
        ' fclsMain.textureSet. Otherwise the result is -1.
        If Tex >= 0 And Tex < fclsMain.textureSet.Length Then
            GetOldTileNr = TileNr
        Else
            GetOldTileNr = -1
        End If
    End Function

    ''' <summary>
    ''' Writes the numHiResTile value into TexIdFile at the cell given by HiResLoc, used unchanged
    ''' as column and row. The file must already exist, because FileMode.Open does not create it.
    ''' </summary>
    Private Sub SetHiResTile()
        Dim Row As Integer
        Dim Col As Integer
        Dim TexId As Integer
        Dim pos As UInteger

        Col = HiResLoc.X
        Row = HiResLoc.Y
        TexId = CInt(Me.numHiResTile.Value)
        Using f As New BinaryWriter(File.Open(TexIdFile, FileMode.Open))
            ' Newer builds store 4-byte Int32 ids and older ones 2-byte Int16 ids, in a square
            ' row-major table TexIdRows wide. For example, Row 3, Col 5 and TexIdRows 64 give
            ' 3*64*4 + 5*4 = 788 in the 4-byte layout. In the 2-byte layout, CShort throws for ids
            ' above 32767.
            If m_MinorPart >= 37 And m_Build >= 24465 Then
                pos = CUInt((Row * TexIdRows * 4) + (Col * 4))
                f.Seek(pos, SeekOrigin.Begin)
                f.Write(TexId)
            Else
                pos = CUInt((Row * TexIdRows * 2) + (Col * 2))
                f.Seek(pos, SeekOrigin.Begin)
                f.Write(CShort(TexId))
            End If
            f.Close()
        End Using

    End Sub
    ''' <summary>
    ''' Marks one hi-res tile as active (255) or inactive (0), both in TileData and in TexIdFileNew.
    ''' Nothing happens until TexIdRowsNew is known.
    ''' </summary>
    Private Sub SetHiResActive(ByVal SetActive As Boolean)
        Dim Col As Integer
        Dim Row As Integer
        Dim pos As UInteger

        If TexIdRowsNew = 0 Then Exit Sub

        ' HiResLoc is treated as one-based here. For example, HiResLoc (5, 3) with TexIdRowsNew
        ' 128 gives Row 2, Col 4, so the write goes to offset 2*128 + 4 = 260, one offset step per
        ' cell.
        Col = HiResLoc.X - 1
        Row = HiResLoc.Y - 1

        If SetActive Then
            TileData(Row, Col) = 255
        Else
            TileData(Row, Col) = 0
        End If
        Using f As New BinaryWriter(File.Open(TexIdFileNew, FileMode.Open))
            pos = CUInt((Row * TexIdRowsNew) + Col)
            f.Seek(pos, SeekOrigin.Begin)
            f.Write(TileData(Row, Col))
            f.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Copies the large hires tiles to specific filenames '.dds' based on 'TexID.raw'
    ''' </summary>
    Private Sub HiResConvert()
        Dim TexId As Integer
        Dim pos As UInteger
        Dim Filename As String
        Dim Filename2 As String
        Dim Row As Integer
        Dim Col As Integer
        Dim r As BinaryReader
        Dim Er As Boolean
        Dim I As Int32

        ' Picks a default TexID.raw location on first use. Newer builds keep it under
        ' Photoreal\Hires, older ones under GroundTypes.
        If TexIdFile Is Nothing Then
            If m_MinorPart >= 37 And m_Build >= 24465 Then
                TexIdFile = m_terrainDir & "NewTerrain\Photoreal\Hires\TexID.raw"
            Else
                TexIdFile = m_terrainDir & "NewTerrain\GroundTypes\TexID.raw"
            End If

        End If
        Er = False
        If System.IO.File.Exists(TexIdFile) Then
            ' The table size is read once, with the reader that matches the entry width of the
            ' build.
            If TexIdRows <= 0 Then
                If m_MinorPart >= 37 And m_Build >= 24465 Then
                    TexIdRows = GetInt32MapRows(TexIdFile)
                Else
                    TexIdRows = GetIntMapRows(TexIdFile)
                End If
            End If
            ' Trial open that checks the file can be opened before the long loop. If it fails, no
            ' tiles are copied, but the completion message still appears.
            Try
                r = New BinaryReader(File.Open(TexIdFile, FileMode.Open))
                r.Close()
            Catch ex As Exception
                Er = True
            End Try
            If Not Er Then
                r = New BinaryReader(File.Open(TexIdFile, FileMode.Open))
                Using r
                    For Row = 0 To TexIdRows - 1
                        For Col = 0 To TexIdRows - 1
                            ' Offsets past the end of the file are treated as id 0, so a short
                            ' file just leaves its trailing cells unconverted.
                            If m_MinorPart >= 37 And m_Build >= 24465 Then
                                pos = CUInt((Row * TexIdRows * 4) + (Col * 4))
                                If pos >= 0 And pos < r.BaseStream.Length Then
                                    r.BaseStream.Position = pos
                                    TexId = r.ReadInt32
                                Else
                                    TexId = 0
                                End If
                            Else
                                pos = CUInt((Row * TexIdRows * 2) + (Col * 2))
                                If pos >= 0 And pos < r.BaseStream.Length Then
                                    r.BaseStream.Position = pos
                                    TexId = CInt(r.ReadInt16)
                                Else
                                    TexId = 0
                                End If
                            End If
                            ' Id 0 means there is no tile. For any other id, the build-specific
                            ' source texture is copied over R<row+1>_C<col+1>.dds in the Day
                            ' folder. For example, Row 0, Col 2 with id 17 copies 17.dds to
                            ' R1_C3.dds. Missing source files are skipped.
                            If TexId <> 0 Then
                                ' Retrieve hires file for texture-set
                                If m_MinorPart >= 37 And m_Build >= 24465 Then
                                    Filename = fclsMain.terraindir & "NewTerrain\Photoreal\Hires\Day\" & CStr(TexId) & ".dds"
                                Else
                                    Filename = fclsMain.terraindir & "NewTerrain\Photoreal\HiRes\" & CStr(TexId) & ".dds"
                                End If
                                If File.Exists(Filename) Then
                                    Filename2 = "R" & CStr(Row + 1) & "_C" & CStr(Col + 1)
                                    Filename2 = fclsMain.terraindir & "NewTerrain\Photoreal\Hires\Day\" & Filename2 & ".dds"
                                    File.Copy(Filename, Filename2, True)
                                End If

                            End If
                        Next
                    Next
                End Using
            End If
            MessageBox.Show("Done converting HiRes Tiles")
        End If
    End Sub

    ''' <summary>
    ''' Stores numCampId into the selected area when it lies between 0 and 32796. Any other value
    ''' resets the control to the stored id. m_ObjNr is refreshed from the stored id in every case.
    ''' </summary>
    Private Sub UpdateCampId()
        Dim i As Integer
        Dim CampId As Integer

        CampId = CInt(Me.numCampId.Value)
        If CampId >= 0 And CampId < 32797 Then
            If Not FlatData(SelFlat).CampID = CampId Then
                FlatData(SelFlat).CampID = CType(CampId, Short)
                UpdateDgvFlatlist = True
            End If
        Else
            Me.numCampId.Value = FlatData(SelFlat).CampID
        End If
        m_ObjNr = GetObjByCampID(FlatData(SelFlat).CampID)

    End Sub

    Private Sub UpdateName()
        Dim s As String
        Dim m As Integer
        Dim a1() As Byte
        ReDim a1(-1)

        ' Empty text is ignored, and longer names are cut to 40 characters.
        s = txtName.Text
        If s = "" Then
            Exit Sub
        End If
        m = Math.Min(s.Length, 40)
        s = Mid(s, 1, m)
        Try
            ' Each character goes through Convert.ToByte, which throws for code points above 255.
            ' The loop works only as a check that every character fits in a single byte. For
            ' example, "Ω" fails and "Ñ" passes.
            For i As Integer = 0 To m - 1
                ReDim Preserve a1(a1.Length)
                a1(i) = Convert.ToByte(s.Chars(i))
            Next
        Catch ex As Exception
            MessageBox.Show("Name has some characters it can't handle!", "Caution", MessageBoxButtons.OK)
            ' On a bad character, the text box is restored from the stored name through L.FixName
            ' and nothing is saved.
            txtName.Text = L.FixName(New String(FlatData(SelFlat).Name))
            Exit Sub
        End Try
        ' The grid is flagged for refresh only when the name really changed.
        If (New String(FlatData(SelFlat).Name) <> s) Then
            FlatData(SelFlat).Name = s
            UpdateDgvFlatlist = True
        End If

    End Sub


    Private Sub UpdateElevation()
        Dim Elv As Integer
        ' CInt rounds numeric text, so "12.6" is stored as 13. Non-numeric text is replaced with
        ' the stored elevation.
        If IsNumeric(txtElevation.Text) Then
            Elv = CInt(txtElevation.Text)
            If FlatData(SelFlat).Elevation <> Elv Then
                FlatData(SelFlat).Elevation = Elv
                UpdateDgvFlatlist = True
            End If
        Else
            txtElevation.Text = FlatData(SelFlat).Elevation
        End If

    End Sub

    ''' <summary>
    ''' Shifts every positive water-map value by numWaterHeigthAll and rewrites each one through
    ''' ProcessWater. Cells whose value is zero or negative are left alone.
    ''' </summary>
    Private Sub WaterHeightMoveAll()
        Dim i As Integer
        Dim X As Integer
        Dim Y As Integer
        Dim WaterElv As Integer
        Dim WaterValue As Integer
        Dim Diff As Integer
        Dim M As UInt32

        Diff = CInt(Me.numWaterHeigthAll.Value)
        If WaterRows = 0 Then WaterRows = GetIntMapRows(m_WaterHeightmapFile)

        Me.Cursor = Cursors.WaitCursor
        ' Both loops include WaterRows itself. GetWaterRowsCol receives X first and Y second here.
        For Y = 0 To WaterRows
            For X = 0 To WaterRows
                WaterValue = GetWaterRowsCol(X, Y, M)
                If WaterValue > 0 Then
                    ' For example, a stored value of 120 with a shift of -10 is passed on as 110.
                    WaterElv = WaterValue + Diff
                    ProcessWater(X, Y, WaterElv)
                End If
            Next
        Next
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Appends one area to FlatData, which is created when it is still Nothing, so the first entry
    ''' lands at index 0. The new area starts with elevation 0 and no cells.
    ''' </summary>
    Private Sub AddArea(ByVal CampId As Short, ByVal oName As String, ByVal Update As Boolean)
        Dim Index As Integer

        If FlatData Is Nothing Then 'first collection to be added
            Index = 1
        Else
            Index = FlatData.Length + 1
        End If
        ReDim Preserve FlatData(Index - 1)
        FlatData(Index - 1).CampID = CampId
        FlatData(Index - 1).Name = oName
        FlatData(Index - 1).Elevation = 0
        ' When asked, rebuilds the grid and selects, focuses and scrolls to the new last row,
        ' which matches the new last FlatData entry. It then resets the editor fields. Failures
        ' while selecting are ignored, so the area stays added even then.
        If Update Then
            FillFlatList()
            SetFlatButtons()
            Try
                dgvFlattening.Rows(dgvFlattening.Rows.Count - 1).Selected = True
                dgvFlattening.CurrentCell = dgvFlattening.Rows(dgvFlattening.Rows.Count - 1).Cells(2)
                dgvFlattening.FirstDisplayedScrollingRowIndex = dgvFlattening.Rows.Count - 1
                numCampId.Value = "0"
                txtName.Text = ""
                txtElevation.Text = "0"
            Catch ex As Exception

            End Try
        End If
    End Sub

End Class
End Namespace
