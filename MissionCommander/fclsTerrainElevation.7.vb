' Builds the overlays of the terrain elevation view and handles the controls that switch them on.
' DrawAreas is the core. It copies the stored base bitmap and works out a window of elevation
' cells around the selected cell (m_X, m_Y). Depending on its flags it refills the cell arrays
' through the Fill* methods, then paints flattening locations, elevation bands, forest and water,
' raw water, coastline and GlobalAlphaRed, and swaps the result into picTerrainElevation. The Set*
' handlers call DrawRecon and then DrawAreas with the flag that reloads their data. The background
' worker sets TileDataLoaded, which gates hi-res tile drawing, and MoveAreaUpDown reorders
' FlatData.
Imports System.ComponentModel
Imports System.IO
Imports System.Threading
Imports BMSUtils.BMSUtils.Terrain.Structs

Namespace MissionCommander
Partial Public Class fclsTerrainElevation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Redraws the whole view from StoredBmp on every call. RenewData refills elvCell and cell,
    ''' RenewWaterRaw refills waterCell and CoastCell, and RenewGlobal refills GlobalAlphaRed. When
    ''' a flag is False the arrays from an earlier call are reused, so the window they cover may not
    ''' match the current position. SelFlat must point into FlatData, even when no grid rows are
    ''' selected.
    ''' </summary>
    Private Sub DrawAreas(RenewData As Boolean, RenewWater As Boolean, RenewWaterRaw As Boolean, RenewGlobal As Boolean)

        Dim PicOrg As Bitmap
        Dim g As Graphics

        Dim Transparency As Integer
        Dim Transparency2 As Integer
        Dim TransparencyRedLight As Integer

        Dim LightMagenta As Color
        Dim LightBlue As Color
        Dim LightYellow As Color
        Dim LightPink As Color

        Dim clrPenMissionLocMagenta As SolidBrush
        Dim clrPenFlattenLocBlue As SolidBrush
        Dim clrPenLoc2LightYellow As SolidBrush
        Dim clrPenLoc3LightPink As SolidBrush
        Dim clrPenRedLightCell As SolidBrush

        ' Nothing is drawn, not even the base image, when there is no flattening data or SelFlat
        ' is out of range.
        If FlatData Is Nothing Then Exit Sub
        If SelFlat = -1 Then Exit Sub
        If SelFlat > FlatData.Length - 1 Then Exit Sub

        ' Overlays go onto a clone, so StoredBmp stays clean and every redraw starts from the
        ' unmarked base map.
        PicOrg = StoredBmp.Clone

        g = Graphics.FromImage(PicOrg)

        ' Location fills use alpha 180. The band brush starts at alpha 60, and later sections
        ' change its colour and alpha for each cell.
        Transparency = 180
        Transparency2 = 60
        TransparencyRedLight = 80

        LightMagenta = Color.DarkMagenta
        LightBlue = Color.LightBlue
        LightYellow = Color.LightYellow
        LightPink = Color.LightPink

        ' clrPenRedLightCell is the one shared brush for every cell overlay below; each section
        ' sets its Color just before FillRectangle.
        clrPenMissionLocMagenta = New SolidBrush(Color.FromArgb(Transparency, LightMagenta))
        clrPenFlattenLocBlue = New SolidBrush(Color.FromArgb(Transparency, LightBlue))
        clrPenLoc2LightYellow = New SolidBrush(Color.FromArgb(Transparency, LightYellow))
        clrPenLoc3LightPink = New SolidBrush(Color.FromArgb(Transparency, LightPink))
        clrPenRedLightCell = New SolidBrush(Color.FromArgb(Transparency2, Color.Red))

        If FlatData Is Nothing Then
            'Skip
        Else
            ' Tile multiplier is 16, or 32 when the campaign theater is 2048 wide.
            Dim SizeMultiplier_Tile As Integer = 16
            If My.Forms.fclsMain.CampaignTable(0).TheaterSizeX = 2048 Then
                SizeMultiplier_Tile = 32 '2048
            End If

            Dim TheaterSizeX_Block As Integer = 2048
            Dim JumpFeetX_Cell As Double = My.Forms.fclsMain.CampaignTable(0).TheaterSizeX * P.FEET_PER_KM / SizeMultiplier_Tile / TheaterSizeX_Block
            Dim TheaterSizeFeet_CellArea As Double = Grid * L.FEET_PER_KM / PicOrg.Width

            ' CInt rounds to the nearest integer, with halves going to the even neighbour. The
            ' centre then sits half a unit inside that cell before conversion to feet.
            Dim ICellIdxX As Integer = CInt(m_X)
            Dim ICellIdxY As Integer = CInt(m_Y)

            Dim SingleFeetY As Single = (ICellIdxY + 0.5F) * L.FEET_PER_KM
            Dim SingleFeetX As Single = (ICellIdxX + 0.5F) * L.FEET_PER_KM

            ' Half the grid span, halved again on 2048 theaters. With Grid 8 this is 4 km worth of
            ' feet, or 2 km on a 2048 theater.
            Dim TheaterSizeFeet_HalfTile As Single = CSng(Grid / 2 * L.FEET_PER_KM)
            If My.Forms.fclsMain.CampaignTable(0).TheaterSizeX = 2048 Then
                TheaterSizeFeet_HalfTile = CSng(TheaterSizeFeet_HalfTile / 2)
            End If
            ' These bounds are kept in form fields rather than locals, so they stay available
            ' after the draw.
            MinFeetX = SingleFeetX - TheaterSizeFeet_HalfTile
            MaxFeetX = SingleFeetX + TheaterSizeFeet_HalfTile

            MinFeetY = SingleFeetY - TheaterSizeFeet_HalfTile
            MaxFeetY = SingleFeetY + TheaterSizeFeet_HalfTile

            Dim MinFeetX_Cell As Single = MinFeetX / L.FEET_PER_KM
            Dim MinFeetY_Cell As Single = MinFeetY / L.FEET_PER_KM

            Dim MaxElevationFile As Single
            ' Uses ElevationRows when it is already known; -1 or 0 makes it read the row count
            ' from the heightmap file.
            If ElevationRows = -1 Or ElevationRows = 0 Then
                MaxElevationFile = GetIntMapRows(m_HeightmapFile)
            Else
                MaxElevationFile = ElevationRows
            End If
            'Test for hi or normal res mode
            If MaxElevationFile > 32000 Then
                blnHighResElv = True
                MaxElevationFile = MaxElevationFile / 2
            Else
                blnHighResElv = False
            End If
            ' Feet are mapped to elevation rows with Y flipped, so row 0 is the top. With
            ' SingleFeetY at a quarter of m_CampH and 1024 rows, the Y result is 768. CUInt throws
            ' OverflowException if the position lies below 0 or beyond m_CampH.
            Dim CntrYStartElvMax As UInt32 = CUInt((m_CampH - SingleFeetY) / m_CampH * MaxElevationFile)
            Dim CntrXStartElvMax As UInt32 = CUInt(SingleFeetX / m_CampH * MaxElevationFile)

            ' Keeps the centre index inside the file when the position sits on the far edge.
            If CntrYStartElvMax > MaxElevationFile Then CntrYStartElvMax = MaxElevationFile
            If CntrXStartElvMax > MaxElevationFile Then CntrXStartElvMax = MaxElevationFile

            ' TheaterSizeMeterHalf_Grid reduces to MaxElevationFile / m_TheaterSize * Grid / 2.
            ' For example, a 1024 theater with 1024 rows and Grid 8 gives 4 cells either side of
            ' the centre.
            Dim TheaterSizeMeter_CellLocation As Single = m_TheaterSize / MaxElevationFile * 1000
            Dim TheaterSizeMeterHalf_Grid As Single = 1000 / TheaterSizeMeter_CellLocation * (Grid / 2)

            ' The multiplier is reset here for pixel scaling and is 8, not 32, on 2048 theaters.
            ' Everything below uses this value rather than the one above.
            SizeMultiplier_Tile = 16
            If My.Forms.fclsMain.CampaignTable(0).TheaterSizeX = 2048 Then
                SizeMultiplier_Tile = 8
            End If

            ' Pixels per cell. For example, a 1024-pixel image with Grid 8 and multiplier 16 gives
            ' 8 pixels per cell.
            Dim ScaleSmallToBigTile As Single = PicOrg.Width / (Grid * SizeMultiplier_Tile)
            Dim ScaleSmallToBigCell As Single = PicOrg.Width / (Grid * SizeMultiplier_Tile)

            ' The window may start at a fractional index. It is clamped so it never begins before
            ' row or column 0 or ends past the file size.
            Dim StartCntrY As Single = CntrYStartElvMax - TheaterSizeMeterHalf_Grid
            Dim EndCntrY As Single = CntrYStartElvMax + TheaterSizeMeterHalf_Grid
            Dim StartCntrX As Single = CntrXStartElvMax - TheaterSizeMeterHalf_Grid
            Dim EndCntrX As Single = CntrXStartElvMax + TheaterSizeMeterHalf_Grid

            StartCntrY = Math.Max(0, StartCntrY)
            StartCntrX = Math.Max(0, StartCntrX)

            EndCntrY = Math.Min(MaxElevationFile, EndCntrY)
            EndCntrX = Math.Min(MaxElevationFile, EndCntrX)

            ' Records the window origin in form fields, apparently for use outside this method.
            CellMinX = StartCntrX
            CellMinY = StartCntrY

            ' Elevation is read at doubled indices in hi-res mode because the file holds twice the
            ' rows. The cell data is always read at normal indices.
            If RenewData Then
                If blnHighResElv Then
                    FillElvCellData(Grid, CInt(StartCntrY * 2), CInt(StartCntrX * 2))
                Else
                    'normal mode
                    FillElvCellData(Grid, CInt(StartCntrY), CInt(StartCntrX))
                End If
                FillCellData(Grid, CInt(StartCntrY), CInt(StartCntrX))
            End If

            ' Raw water and coastline are always read at doubled indices; they are drawn below as
            ' half-size cells.
            If RenewWaterRaw Then
                If chbShowRawWater.Checked = True Then
                    FillWaterCellData(Grid, CInt(StartCntrY * 2), CInt(StartCntrX * 2))
                End If
                If chbShowCoastline.Checked Then
                    FillCoastCellData(Grid, CInt(StartCntrY * 2), CInt(StartCntrX * 2))
                End If
            End If
            'This needs the elvCellData for each ultra highres step
            If RenewGlobal Then
                FillGlobalAlphaRed(Grid, CInt(StartCntrY), CInt(StartCntrX))
            End If

            ' Cells per side of the view, for example 8 * 16 = 128. Most loops below run 0 To
            ' MaxBlock inclusive, so they touch one extra row and column.
            Dim MaxBlock As Integer = CInt(Grid * SizeMultiplier_Tile)
            Dim MaxCell As Integer = MaxBlock

            If chbHideFlatArea.Checked = False Then
                Dim TmpGridSizeMultiplier As Single
                Dim TmpStartXCell As Single
                Dim TmpStartYCell As Single
                ' In hi-res mode location coordinates are in doubled units, so the start is
                ' doubled and the cell size halved to land on the same pixels.
                If blnHighResElv Then
                    TmpGridSizeMultiplier = ScaleSmallToBigCell / 2
                    TmpStartXCell = StartCntrX * 2
                    TmpStartYCell = StartCntrY * 2
                Else
                    TmpGridSizeMultiplier = ScaleSmallToBigCell
                    TmpStartXCell = StartCntrX
                    TmpStartYCell = StartCntrY
                End If
                Dim TmpRowFirstCell As Integer
                Dim TmpColFirstCell As Integer
                ' The offsets left in TmpRowFirstCell and TmpColFirstCell after this call are
                ' subtracted from every location coordinate below.
                GetElvCorrection(CInt(m_X), CInt(m_Y), TmpRowFirstCell, TmpColFirstCell)

                ' SelFlat is borrowed as the loop index for each selected grid row and restored
                ' afterwards, because the band colouring below reads it as the current flattening.
                Dim SelectedCount As Integer = dgvFlattening.SelectedRows.Count
                Dim TmpAmountSelect As Integer = SelFlat
                For SelIdx = 0 To SelectedCount - 1
                    SelFlat = dgvFlattening.SelectedRows.Item(SelIdx).Index
                    ' Outer ring first, then inner rings, then the core locations, so each inner
                    ' layer paints over the one before it. Points left of or above the window
                    ' start are skipped; points past the right or bottom edge are still drawn off
                    ' the image.
                    If FlatData(SelFlat).LocSoft3 IsNot Nothing Then
                        For j = 0 To FlatData(SelFlat).LocSoft3.Length - 1
                            If FlatData(SelFlat).LocSoft3(j).X - TmpStartXCell < 0 Then
                                'skip
                            ElseIf FlatData(SelFlat).LocSoft3(j).Y - TmpStartYCell < 0 Then
                                'skip
                            Else
                                ' Worked example: X 100, offset 0, start 96 and cell size 8 give
                                ' pixel 32.
                                Dim tmp_X2 As Integer = CInt((FlatData(SelFlat).LocSoft3(j).X - TmpRowFirstCell - TmpStartXCell) * TmpGridSizeMultiplier)
                                Dim tmp_Y2 As Integer = CInt((FlatData(SelFlat).LocSoft3(j).Y - TmpColFirstCell - TmpStartYCell) * TmpGridSizeMultiplier)

                                ' Moves the rectangle up one cell so the computed position marks
                                ' its bottom edge.
                                tmp_Y2 = CInt(tmp_Y2 - TmpGridSizeMultiplier)
                                g.FillRectangle(clrPenLoc3LightPink, tmp_X2, tmp_Y2, TmpGridSizeMultiplier, TmpGridSizeMultiplier)
                            End If
                        Next
                    End If
                    If FlatData(SelFlat).LocSoft2 IsNot Nothing Then
                        For j = 0 To FlatData(SelFlat).LocSoft2.Length - 1
                            If FlatData(SelFlat).LocSoft2(j).X - TmpStartXCell < 0 Then
                                'skip
                            ElseIf FlatData(SelFlat).LocSoft2(j).Y - TmpStartYCell < 0 Then
                                'skip
                            Else
                                Dim tmp_X2 As Integer = CInt((FlatData(SelFlat).LocSoft2(j).X - TmpRowFirstCell - TmpStartXCell) * TmpGridSizeMultiplier)
                                Dim tmp_Y2 As Integer = CInt((FlatData(SelFlat).LocSoft2(j).Y - TmpColFirstCell - TmpStartYCell) * TmpGridSizeMultiplier)
                                tmp_Y2 = CInt(tmp_Y2 - TmpGridSizeMultiplier)
                                g.FillRectangle(clrPenLoc2LightYellow, tmp_X2, tmp_Y2, TmpGridSizeMultiplier, TmpGridSizeMultiplier)
                            End If
                        Next
                    End If
                    If FlatData(SelFlat).LocSoft1 IsNot Nothing Then
                        For j = 0 To FlatData(SelFlat).LocSoft1.Length - 1
                            If FlatData(SelFlat).LocSoft1(j).X - TmpStartXCell < 0 Then
                                'skip
                            ElseIf FlatData(SelFlat).LocSoft1(j).Y - TmpStartYCell < 0 Then
                                'skip
                            Else
                                Dim tmp_X2 As Integer = CInt((FlatData(SelFlat).LocSoft1(j).X - TmpRowFirstCell - TmpStartXCell) * TmpGridSizeMultiplier)
                                Dim tmp_Y2 As Integer = CInt((FlatData(SelFlat).LocSoft1(j).Y - TmpColFirstCell - TmpStartYCell) * TmpGridSizeMultiplier)
                                tmp_Y2 = CInt(tmp_Y2 - TmpGridSizeMultiplier)
                                g.FillRectangle(clrPenFlattenLocBlue, tmp_X2, tmp_Y2, TmpGridSizeMultiplier, TmpGridSizeMultiplier)
                            End If
                        Next
                    End If

                    If FlatData(SelFlat).Locations IsNot Nothing Then
                        For j = 0 To FlatData(SelFlat).Locations.Length - 1
                            If FlatData(SelFlat).Locations(j).X - TmpStartXCell < 0 Then
                                'skip
                            ElseIf FlatData(SelFlat).Locations(j).Y - TmpStartYCell < 0 Then
                                'skip
                            Else
                                Dim tmp_X2 As Integer = CInt((FlatData(SelFlat).Locations(j).X - TmpRowFirstCell - TmpStartXCell) * TmpGridSizeMultiplier)
                                Dim tmp_Y2 As Integer = CInt((FlatData(SelFlat).Locations(j).Y - TmpColFirstCell - TmpStartYCell) * TmpGridSizeMultiplier)
                                tmp_Y2 = CInt(tmp_Y2 - TmpGridSizeMultiplier)
                                g.FillRectangle(clrPenMissionLocMagenta, tmp_X2, tmp_Y2, TmpGridSizeMultiplier, TmpGridSizeMultiplier)
                            End If
                        Next
                    End If
                Next
                SelFlat = TmpAmountSelect
            End If

            ' Band width for the elevation colours, taken from whichever radio button is checked.
            Dim ColorMeterDivider As Integer
            If rbn10Feet.Checked Then
                ColorMeterDivider = 10
            ElseIf rbn20Feet.Checked Then
                ColorMeterDivider = 20
            ElseIf rbn50Feet.Checked Then
                ColorMeterDivider = 50
            ElseIf rbn100Feet.Checked Then
                ColorMeterDivider = 100
            End If

            Dim TmpBigEndCell As Integer

            ' Hi-res mode walks twice as many elevation samples at half the pixel size, covering
            ' the same image area.
            If blnHighResElv Then
                TmpBigEndCell = MaxBlock * 2
                ScaleSmallToBigCell = ScaleSmallToBigCell / 2
            Else
                TmpBigEndCell = MaxBlock
            End If

            If chbElvColors.Checked Then
                ' Colouring runs only when elvCell holds at least TmpBigEndCell squared entries.
                If elvCell.Length >= TmpBigEndCell * TmpBigEndCell Then
                    For BigCellX = 0 To TmpBigEndCell
                        For BigCellY = 0 To TmpBigEndCell
                            ' The first index of elvCell is the row; it becomes the pixel Y below,
                            ' and the second index becomes X.
                            Dim TmpElv As Integer = elvCell(BigCellX, BigCellY)
                            Dim tmpElvDiff As Single
                            ' The reference height is the cell average, or else the selected
                            ' flattening's Elevation. ElvAverage -999 means not yet computed and
                            ' is filled once lazily; -1 means no average, so raw elevation is
                            ' used. A zero numLoc converts to False and also falls back to raw
                            ' elevation.
                            If chbElvAverage.Checked Then
                                If ElvAverage = -999 Then
                                    ElvAverage = GetCellElvAverageElv()
                                End If
                                If ElvAverage <> -1 Then
                                    tmpElvDiff = TmpElv - ElvAverage
                                Else
                                    tmpElvDiff = TmpElv - 0
                                End If
                            Else
                                If FlatData(SelFlat).numLoc Then
                                    tmpElvDiff = TmpElv - FlatData(SelFlat).Elevation
                                Else
                                    tmpElvDiff = TmpElv - 0
                                End If
                            End If

                            Dim tmp_X As Integer = CInt(BigCellY * ScaleSmallToBigCell)
                            Dim tmp_Y As Integer = CInt(BigCellX * ScaleSmallToBigCell)

                            'Make terrain elevation bitmap
                            If chbElvColors.Checked Then


                                ' The difference is bucketed into bands one ColorMeterDivider
                                ' wide. For example, with 20, a difference of -35 falls in [-40,
                                ' -20) and is Blue, and 45 falls in [40, 60) and is Yellow.
                                ' Anything 7 bands or more above the reference is OrangeRed.
                                If tmpElvDiff < -5 * ColorMeterDivider Then 'purple
                                    clrPenRedLightCell.Color = Color.FromArgb(Transparency2, Color.Purple)
                                ElseIf tmpElvDiff >= -5 * ColorMeterDivider And tmpElvDiff < -4 * ColorMeterDivider Then 'violet
                                    clrPenRedLightCell.Color = Color.FromArgb(Transparency2, Color.Violet)
                                ElseIf tmpElvDiff >= -4 * ColorMeterDivider And tmpElvDiff < -3 * ColorMeterDivider Then 'magenta
                                    clrPenRedLightCell.Color = Color.FromArgb(Transparency2, Color.Magenta)
                                ElseIf tmpElvDiff >= -3 * ColorMeterDivider And tmpElvDiff < -2 * ColorMeterDivider Then 'darkblue
                                    clrPenRedLightCell.Color = Color.FromArgb(Transparency2, Color.DarkBlue)
                                ElseIf tmpElvDiff >= -2 * ColorMeterDivider And tmpElvDiff < -1 * ColorMeterDivider Then 'blue
                                    clrPenRedLightCell.Color = Color.FromArgb(Transparency2, Color.Blue)
                                ElseIf tmpElvDiff >= -1 * ColorMeterDivider And tmpElvDiff < 0 Then 'skyblue
                                    clrPenRedLightCell.Color = Color.FromArgb(Transparency2, Color.SkyBlue)
                                ElseIf tmpElvDiff >= 0 And tmpElvDiff < 1 * ColorMeterDivider Then 'magenta
                                    clrPenRedLightCell.Color = Color.FromArgb(Transparency2, LightMagenta)
                                ElseIf tmpElvDiff >= 1 * ColorMeterDivider And tmpElvDiff < 2 * ColorMeterDivider Then 'Green
                                    clrPenRedLightCell.Color = Color.FromArgb(Transparency2, Color.Green)
                                ElseIf tmpElvDiff >= 2 * ColorMeterDivider And tmpElvDiff < 3 * ColorMeterDivider Then 'yellow
                                    clrPenRedLightCell.Color = Color.FromArgb(Transparency2, Color.Yellow)
                                ElseIf tmpElvDiff >= 3 * ColorMeterDivider And tmpElvDiff < 4 * ColorMeterDivider Then 'orange
                                    clrPenRedLightCell.Color = Color.FromArgb(Transparency2, Color.Orange)
                                ElseIf tmpElvDiff >= 4 * ColorMeterDivider And tmpElvDiff < 5 * ColorMeterDivider Then 'dark orange
                                    clrPenRedLightCell.Color = Color.FromArgb(Transparency2, Color.DarkOrange)
                                ElseIf tmpElvDiff >= 5 * ColorMeterDivider And tmpElvDiff < 6 * ColorMeterDivider Then 'dark red
                                    clrPenRedLightCell.Color = Color.FromArgb(Transparency2, Color.DarkRed)
                                ElseIf tmpElvDiff >= 6 * ColorMeterDivider And tmpElvDiff < 7 * ColorMeterDivider Then 'red
                                    clrPenRedLightCell.Color = Color.FromArgb(Transparency2, Color.Red)
                                ElseIf tmpElvDiff >= 7 * ColorMeterDivider Then 'end
                                    clrPenRedLightCell.Color = Color.FromArgb(Transparency2, Color.OrangeRed)
                                Else
                                    ' Fully transparent fill, so the cell keeps the base map
                                    ' colour.
                                    clrPenRedLightCell.Color = Color.FromArgb(0, Color.White)
                                End If
                                g.FillRectangle(clrPenRedLightCell, tmp_X, tmp_Y, ScaleSmallToBigCell, ScaleSmallToBigCell)

                            End If

                        Next
                    Next

                End If
            End If

            ' Forest and water share one pass over the cell array at full cell size.
            If chbShowWater.Checked Or chbShowForest.Checked = True Then

                For CellX = 0 To MaxCell
                    For CellY = 0 To MaxCell
                        Dim X1c As UInt32 = CellX
                        Dim Y1r As UInt32 = CellY

                        If My.Forms.fclsMain.CampaignTable(0).TheaterSizeX = 2048 Then
                            X1c = CellX * 2
                            Y1r = CellY * 2
                        End If

                        ' In hi-res mode every second elevation sample is taken, so the elevation
                        ' compared matches the normal-resolution cell.
                        Dim tmpElv As Integer
                        If blnHighResElv Then
                            tmpElv = elvCell(CellX * 2, CellY * 2)
                        Else
                            tmpElv = elvCell(CellX, CellY)
                        End If

                        Dim tmp_X As Integer = CInt(CellY * ScaleSmallToBigTile)
                        Dim tmp_Y As Integer = CInt(CellX * ScaleSmallToBigTile)

                        '-----------------------Forest Map Color HiRes
                        Dim blnShowTrees As Boolean = False

                        Dim TmpShowWater As Boolean = False
                        Dim TmpShowWater8 As Boolean = False

                        ' A cell counts as water when its water level is at or above the ground,
                        ' and as deep water when it is more than 10 above.
                        If chbShowWater.Checked Then
                            If cell(CellX, CellY).Water - tmpElv >= 0 Then
                                TmpShowWater = True
                                If cell(CellX, CellY).Water - tmpElv > 10 Then
                                    TmpShowWater8 = True
                                End If
                            End If
                        End If

                        If chbShowForest.Checked Then
                            If cell(CellX, CellY).Forest Then
                                blnShowTrees = True
                            End If
                        End If

                        ' Forest wins over water in the same cell. Densities above 200 are
                        ' DarkGreen, 101 to 200 Green, and lower non-zero values LightGreen. Alpha
                        ' is 200 over the elevation bands; otherwise it is 200 or 100 depending on
                        ' chbTreeDark.
                        If blnShowTrees Then
                            If chbElvColors.Checked Then
                                If cell(CellX, CellY).Forest > 200 Then
                                    clrPenRedLightCell.Color = Color.FromArgb(200, Color.DarkGreen) 'Green, tree-forest
                                ElseIf cell(CellX, CellY).Forest > 100 And cell(CellX, CellY).Forest <= 200 Then
                                    clrPenRedLightCell.Color = Color.FromArgb(200, Color.Green) 'Green, tree-forest
                                Else
                                    clrPenRedLightCell.Color = Color.FromArgb(200, Color.LightGreen) 'Green, tree-forest

                                End If
                                g.FillRectangle(clrPenRedLightCell, tmp_X, tmp_Y, ScaleSmallToBigTile, ScaleSmallToBigTile)
                            Else
                                If chbTreeDark.Checked = True Then
                                    TransparencyRedLight = 200
                                Else
                                    TransparencyRedLight = 100
                                End If
                                If cell(CellX, CellY).Forest > 200 Then
                                    clrPenRedLightCell.Color = Color.FromArgb(TransparencyRedLight, Color.DarkGreen) 'Green, tree-forest
                                ElseIf cell(CellX, CellY).Forest > 100 And cell(CellX, CellY).Forest <= 200 Then
                                    clrPenRedLightCell.Color = Color.FromArgb(TransparencyRedLight, Color.Green) 'Green, tree-forest
                                Else
                                    clrPenRedLightCell.Color = Color.FromArgb(TransparencyRedLight, Color.LightGreen) 'Green, tree-forest

                                End If
                                g.FillRectangle(clrPenRedLightCell, tmp_X, tmp_Y, ScaleSmallToBigTile, ScaleSmallToBigTile)
                            End If
                        Else
                            ' Water is opaque when drawn over the elevation bands and alpha 80 on
                            ' the plain map, so it stays readable in both cases.
                            If TmpShowWater = True Then
                                If chbElvColors.Checked Then
                                    If TmpShowWater8 Then 'DarkBlue
                                        clrPenRedLightCell.Color = Color.FromArgb(255, Color.Blue)
                                    Else 'LightBlue
                                        clrPenRedLightCell.Color = Color.FromArgb(255, Color.LightBlue)
                                    End If
                                Else
                                    If TmpShowWater8 Then 'DarkBlue
                                        clrPenRedLightCell.Color = Color.FromArgb(80, Color.Blue)
                                    Else 'LightBlue
                                        clrPenRedLightCell.Color = Color.FromArgb(80, Color.LightBlue)
                                    End If
                                End If

                                g.FillRectangle(clrPenRedLightCell, tmp_X, tmp_Y, ScaleSmallToBigTile, ScaleSmallToBigTile)
                            End If
                        End If

                    Next
                Next
            End If

            'Elevation Raw Water Map for Height 0-30 (LimeGreen), 30-60 (DarkGreen), 60-100 (Green)
            If chbShowRawWater.Checked Then
                ' Raw water is drawn at double resolution with half-size cells.
                For Y1 = 0 To MaxBlock * 2
                    For X1 = 0 To MaxBlock * 2
                        Dim tmp_X As Integer = CInt(X1 * (ScaleSmallToBigTile / 2))
                        Dim tmp_Y As Integer = CInt(Y1 * (ScaleSmallToBigTile / 2))

                        Dim blnShowRawGreen As Boolean = False
                        Dim blnShowRawDarkGreen As Boolean = False
                        Dim blnShowRawLimeGreen As Boolean = False
                        If waterCell IsNot Nothing Then
                            ' Cells are read only when waterCell.Length is at least Y1 * X1 and
                            ' greater than 100.
                            If waterCell.Length >= Y1 * X1 And waterCell.Length > 100 Then
                                ' Values 1 to 29 draw LimeGreen, 31 to 59 DarkGreen and 61 to 99
                                ' Green. Exactly 30 or 60, 0, and 100 or more are not painted.
                                If waterCell(Y1, X1) > 0 And waterCell(Y1, X1) < 30 Then
                                    blnShowRawGreen = True
                                ElseIf waterCell(Y1, X1) > 30 And waterCell(Y1, X1) < 60 Then
                                    blnShowRawDarkGreen = True
                                ElseIf waterCell(Y1, X1) > 60 And waterCell(Y1, X1) < 100 Then
                                    blnShowRawLimeGreen = True
                                End If

                            End If
                        End If

                        If blnShowRawGreen Then
                            If chbElvColors.Checked Then
                                clrPenRedLightCell.Color = Color.FromArgb(250, Color.LimeGreen)
                            Else
                                clrPenRedLightCell.Color = Color.FromArgb(80, Color.LimeGreen)
                            End If
                            g.FillRectangle(clrPenRedLightCell, tmp_X, tmp_Y, ScaleSmallToBigTile / 2, ScaleSmallToBigTile / 2)
                        ElseIf blnShowRawDarkGreen Then
                            If chbElvColors.Checked Then
                                clrPenRedLightCell.Color = Color.FromArgb(250, Color.DarkGreen)
                            Else
                                clrPenRedLightCell.Color = Color.FromArgb(80, Color.DarkGreen)
                            End If
                            g.FillRectangle(clrPenRedLightCell, tmp_X, tmp_Y, ScaleSmallToBigTile / 2, ScaleSmallToBigTile / 2)
                        ElseIf blnShowRawLimeGreen Then
                            If chbElvColors.Checked Then
                                clrPenRedLightCell.Color = Color.FromArgb(250, Color.Green)
                            Else
                                clrPenRedLightCell.Color = Color.FromArgb(80, Color.Green)
                            End If
                            g.FillRectangle(clrPenRedLightCell, tmp_X, tmp_Y, ScaleSmallToBigTile / 2, ScaleSmallToBigTile / 2)
                        End If
                    Next
                Next

            End If

            If chbShowCoastline.Checked Then
                ' Coastline uses the same half-size grid as raw water; any positive value is
                ' painted opaque Cyan.
                For Y1 = 0 To MaxBlock * 2
                    For X1 = 0 To MaxBlock * 2
                        Dim tmp_X As Integer = CInt(X1 * (ScaleSmallToBigTile / 2))
                        Dim tmp_Y As Integer = CInt(Y1 * (ScaleSmallToBigTile / 2))

                        Dim blnShowCoastline As Boolean = False
                        If CoastCell IsNot Nothing Then
                            If CoastCell.Length >= Y1 * X1 And CoastCell.Length > 0 Then
                                If CoastCell(Y1, X1) > 0 Then
                                    blnShowCoastline = True
                                End If
                            End If
                        End If

                        If blnShowCoastline Then
                            clrPenRedLightCell.Color = Color.FromArgb(250, Color.Cyan)
                            g.FillRectangle(clrPenRedLightCell, tmp_X, tmp_Y, ScaleSmallToBigTile / 2, ScaleSmallToBigTile / 2)
                        End If

                    Next
                Next

            End If

            If chbShowGlobalAlphaRed.Checked Then
                If chbElvColors.Checked Then
                    ' GlobalAlphaRed is more opaque over the elevation bands (220) than on the
                    ' plain map (200).
                    Transparency2 = 220
                Else
                    Transparency2 = 200
                End If
                For Y1 = 0 To MaxBlock
                    For X1 = 0 To MaxBlock
                        Dim tmp_X As Integer = CInt(X1 * (ScaleSmallToBigTile))
                        Dim tmp_Y As Integer = CInt(Y1 * (ScaleSmallToBigTile))
                        ' Each GlobalAlphaRed cell is drawn one cell right of and one cell above
                        ' its grid position.
                        tmp_X = CInt(tmp_X + 1 * (ScaleSmallToBigTile))
                        tmp_Y = CInt(tmp_Y - 1 * (ScaleSmallToBigTile))

                        If GlobalAlphaRed IsNot Nothing Then
                            If GlobalAlphaRed.Length >= Y1 * X1 And GlobalAlphaRed.Length > 0 Then
                                ' 0 is Black, 1 to 99 Brown, 100 to 199 SaddleBrown and 200 to 254
                                ' SandyBrown. Cells at 255 are never painted.
                                If GlobalAlphaRed(Y1, X1) = 0 Then
                                    clrPenRedLightCell.Color = Color.FromArgb(Transparency2, Color.Black)
                                ElseIf GlobalAlphaRed(Y1, X1) > 0 And GlobalAlphaRed(Y1, X1) < 100 Then
                                    clrPenRedLightCell.Color = Color.FromArgb(Transparency2, Color.Brown)
                                ElseIf GlobalAlphaRed(Y1, X1) >= 100 And GlobalAlphaRed(Y1, X1) < 200 Then
                                    clrPenRedLightCell.Color = Color.FromArgb(Transparency2, Color.SaddleBrown)
                                ElseIf GlobalAlphaRed(Y1, X1) >= 200 And GlobalAlphaRed(Y1, X1) < 255 Then
                                    clrPenRedLightCell.Color = Color.FromArgb(Transparency2, Color.SandyBrown)
                                Else
                                    Dim tmpvar As Integer = GlobalAlphaRed(Y1, X1)
                                End If
                                If GlobalAlphaRed(Y1, X1) <> 255 Then
                                    g.FillRectangle(clrPenRedLightCell, tmp_X, tmp_Y, ScaleSmallToBigTile, ScaleSmallToBigTile)
                                End If
                            End If
                        End If

                    Next
                Next
            End If

            'Draw THE Real Hires tiles here
            If m_MinorPart >= 37 And m_Build >= 24823 Then
                If chbSetHiresTile.Checked Then
                    If TileDataLoaded Then
                        ' DrawHiResActive returns the image to display, which replaces PicOrg from
                        ' here on.
                        PicOrg = DrawHiResActive(PicOrg)
                    Else
                        chbSetHiresTile.Checked = False
                    End If
                End If
            End If

            ' The old background is disposed only when it is neither StoredBmp, which every redraw
            ' clones, nor the image just assigned. This frees the previous clone without
            ' destroying the master.
            Dim OldBackground As Image = picTerrainElevation.BackgroundImage
            picTerrainElevation.BackgroundImage = PicOrg
            If OldBackground IsNot Nothing AndAlso OldBackground IsNot StoredBmp AndAlso OldBackground IsNot PicOrg Then
                OldBackground.Dispose()
            End If
            g.Dispose()
            clrPenMissionLocMagenta.Dispose()
            clrPenFlattenLocBlue.Dispose()
            clrPenLoc2LightYellow.Dispose()
            clrPenLoc3LightPink.Dispose()
            clrPenRedLightCell.Dispose()
            Me.Cursor = Cursors.Arrow
            picTerrainElevation.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Shows or hides the water readout labels and redraws without reloading data, since water
    ''' comes from the cell array already filled.
    ''' </summary>
    Private Sub SetWater()
        If chbShowWater.Checked Then
            lblWaterElv.Visible = True
            lblWaterLocX.Visible = True
            lblWaterLocY.Visible = True
        Else
            lblWaterElv.Visible = False
            lblWaterLocX.Visible = False
            lblWaterLocY.Visible = False
        End If

        Me.Cursor = Cursors.WaitCursor
        DrawRecon()
        DrawAreas(False, True, False, False)

        ' Forces a collection after a redraw so the discarded full-size bitmaps are released
        ' promptly.
        GC.Collect()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub SetWaterRaw()
        ' A missing water map file clears the checkbox and leaves the view untouched.
        If Not File.Exists(WatermapFile) Then
            MessageBox.Show("File is missing: " & vbNewLine & WatermapFile & vbNewLine)
            chbShowRawWater.Checked = False
            Exit Sub
        End If
        If chbShowRawWater.Checked Then
            lblWaterMapVal.Visible = True
            lblWaterMapLocY.Visible = True
            lblWaterMapLocY.Visible = True
        Else
            lblWaterMapVal.Visible = False
            lblWaterMapLocY.Visible = False
            lblWaterMapLocY.Visible = False
        End If
        ' When SaveWaterMap is set the water map is processed before the redraw reloads it.
        If SaveWaterMap Then
            ProcessWaterMapCells()
        End If
        Me.Cursor = Cursors.WaitCursor
        DrawRecon()
        ' RenewWaterRaw makes DrawAreas reread raw water, and coastline when it is checked.
        DrawAreas(False, False, True, False)

        GC.Collect()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub SetCoastLine()

        If chbShowCoastline.Checked Then
        End If
        ' Coastline data comes through the same processing and the same DrawAreas reload flag as
        ' raw water.
        If SaveCoastline Then
            ProcessWaterMapCells()
        End If
        Me.Cursor = Cursors.WaitCursor
        DrawRecon()
        DrawAreas(False, False, True, False)

        GC.Collect()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub SetForest()
        Dim RenewXML As Boolean = False
        ' Turning forest on makes DrawAreas refill elvCell and cell, so forest values match the
        ' current window; turning it off redraws from existing data.
        If chbShowForest.Checked Then
            lblTreeVal.Visible = True
            lblTreeLocX.Visible = True
            lblTreeLocY.Visible = True
            RenewXML = True 'It will renew XML with Tree coordinates
        Else
            lblTreeVal.Visible = False
            lblTreeLocX.Visible = False
            lblTreeLocY.Visible = False
        End If

        Me.Cursor = Cursors.WaitCursor
        DrawRecon()
        DrawAreas(RenewXML, False, False, False)
        GC.Collect()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub SetGlobal()
        Dim RenewXML As Boolean = False

        ' If the GlobalAlphaRed file is missing the user is asked to locate it. Cancelling, or
        ' picking a file that does not exist, clears the checkbox and exits without redrawing. A
        ' valid choice replaces GlobalAlphaRedFile.
        If chbShowGlobalAlphaRed.Checked Then
            If Not File.Exists(GlobalAlphaRedFile) Then
                MessageBox.Show("Can't find file:" & vbNewLine & GlobalAlphaRedFile & vbNewLine & "This file is used by MC for blending the HiRes Tiles")
                Dim fd As OpenFileDialog = New OpenFileDialog()
                Dim strFileName As String = GlobalAlphaRedFile

                fd.Title = "GlobalAlpha Red File"
                fd.InitialDirectory = IO.Path.GetDirectoryName(strFileName)
                fd.FileName = IO.Path.GetFileName(strFileName)
                fd.Filter = "(*.raw)|*.raw"

                If fd.ShowDialog() = DialogResult.OK Then
                    If Not File.Exists(fd.FileName) Then
                        chbShowGlobalAlphaRed.Checked = False
                        Exit Sub
                    End If
                    GlobalAlphaRedFile = fd.FileName
                Else
                    chbShowGlobalAlphaRed.Checked = False
                    Exit Sub
                End If
            End If

            ' Data is reloaded when no rows have been read yet or the array holds fewer than 100
            ' entries.
            If GlobalAlphaRedRows = 0 Or GlobalAlphaRed.Length < 100 Then
                RenewXML = True
            End If
        End If

        ' Above the version thresholds a reload is always forced. Below them, an active hi-res
        ' tile checkbox suppresses the reload so the data already held is redrawn as is.
        If m_MinorPart >= 37 And m_Build >= 24823 Then
            RenewXML = True
        Else
            'Just play with the GlobalAlphaRed
            If chbSetHiresTile.Checked Then
                RenewXML = False
            End If
        End If


        Me.Cursor = Cursors.WaitCursor
        DrawRecon()
        ' The flag reaches DrawAreas as RenewGlobal, so only GlobalAlphaRed is refilled.
        DrawAreas(False, False, False, RenewXML)
        GC.Collect()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary> Loads texid.bin file on thread.</summary>
    Private Sub bgwLoadTexIdBin_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwLoadTexIdBin.DoWork
        ' The path is built under m_terrainDir. Any exception while reading leaves TileDataLoaded
        ' False, which makes DrawAreas clear the hi-res checkbox instead of drawing tiles.
        TexIdFileNew = m_terrainDir & "NewTerrain\Photoreal\Hires\TexID.bin"

        Try
            TileDataLoaded = ReadTexIdBin(TexIdFileNew)
        Catch ex As Exception
            TileDataLoaded = False
        End Try

    End Sub

    ''' <summary>
    ''' Moves every selected flattening one position up or down in FlatData, rebuilds the grid
    ''' through FillFlatList, then reselects the moved rows and restores the scroll position. Grid
    ''' row indexes are used directly as FlatData indexes.
    ''' </summary>
    Private Sub MoveAreaUpDown(ByVal Up As Boolean)

        Dim CurrentItem, BeforeItem As FlatteningData.Flattening
        Dim MovedTo As Integer = 0
        Dim SelectedRowIndexes() As Integer = {}
        Dim OrgScroll As Integer
        OrgScroll = dgvFlattening.FirstDisplayedScrollingRowIndex

        ' Gathers the selected row indexes in ascending order, growing the array by one per hit.
        For I = 0 To dgvFlattening.Rows.Count - 1
            If dgvFlattening.Rows(I).Selected = True Then
                ReDim Preserve SelectedRowIndexes(SelectedRowIndexes.Length)
                SelectedRowIndexes(SelectedRowIndexes.Length - 1) = I
            End If
        Next

        If Up Then
            ' Ascending order lets a block of adjacent rows move as a unit. For example, with rows
            ' 3 and 4 selected, 3 swaps with 2 and then 4 swaps with 3, giving the order A3, A4,
            ' A2 starting at index 2.
            For i = 0 To SelectedRowIndexes.Length - 1
                Dim CorIndex As Integer = SelectedRowIndexes(i)

                ' Row 0 is never moved up, and the last grid row is never moved in either direction.
                If CorIndex <> 0 And CorIndex < dgvFlattening.RowCount - 1 Then
                    Dim CurrentIndex As Integer = CorIndex
                    If CurrentIndex <> -1 Then
                        CurrentItem = FlatData(CurrentIndex)
                        MovedTo = CurrentIndex - 1
                        BeforeItem = FlatData(MovedTo)

                        FlatData(MovedTo) = CurrentItem
                        FlatData(CurrentIndex) = BeforeItem
                    End If
                End If
            Next
        Else
            ' Moving down walks from the bottom selection upward for the same reason, so an
            ' adjacent block keeps its order.
            For i = SelectedRowIndexes.Length - 1 To 0 Step -1
                Dim CorIndex As Integer = SelectedRowIndexes(i)

                ' Only rows before the last grid row move, so MovedTo never goes past RowCount -
                ' 1.
                If CorIndex < dgvFlattening.RowCount - 1 Then
                    Dim CurrentIndex As Integer = CorIndex
                    If CurrentIndex <> -1 Then
                        CurrentItem = FlatData(CurrentIndex)
                        MovedTo = CurrentIndex + 1
                        BeforeItem = FlatData(MovedTo)

                        FlatData(MovedTo) = CurrentItem
                        FlatData(CurrentIndex) = BeforeItem
                    End If
                End If
            Next
        End If


        ' The grid is rebuilt from the reordered FlatData, which drops the old selection.
        FillFlatList()

        ' If the last moved row now lies above the first visible row, the view scrolls up to it.
        If MovedTo < OrgScroll And MovedTo >= 0 Then
            OrgScroll = MovedTo
        End If

        dgvFlattening.ClearSelection()
        ' Every selected index is shifted by one whether or not its row moved. An index outside
        ' the grid, such as -1 for row 0, throws, and the Catch ends the reselection and skips the
        ' scroll restore.
        If Up Then
            Try
                For i = 0 To SelectedRowIndexes.Length - 1
                    MovedTo = SelectedRowIndexes(i) - 1
                    dgvFlattening.Rows(MovedTo).Selected = True
                Next
                dgvFlattening.FirstDisplayedScrollingRowIndex = OrgScroll
            Catch ex As Exception

            End Try
        Else
            Try
                For i = 0 To SelectedRowIndexes.Length - 1
                    MovedTo = SelectedRowIndexes(i) + 1
                    dgvFlattening.Rows(MovedTo).Selected = True
                Next
                dgvFlattening.FirstDisplayedScrollingRowIndex = OrgScroll

            Catch ex As Exception

            End Try
        End If

    End Sub


End Class
End Namespace
