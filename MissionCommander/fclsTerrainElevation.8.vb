' Runs the terrain editor form's navigation, brush selection and mouse readout. ChangeLocation and
' the flattening grid click first write back any pending forest, elevation, water map and global
' alpha red edits through the Process methods, and ChangeLocation also writes coastline edits.
' Only then does ChangeLocation take a new center from numX/numY and redraw. UpdateMapPostion
' turns a mouse pixel on picTerrainElevation into grid rows and columns at several resolutions and
' into a feet window around the center. It then fills the cursor labels through the SetCursor
' helpers. The brush flags blnTwo to blnNine and blnCtlPushed are shared: SetBrush rebuilds them
' from the radio buttons, and ProcessKeyPreview overrides them while Ctrl, Shift or Alt is held.
Option Strict Off
Option Explicit On

Imports System
Imports System.IO

Imports System.Runtime.InteropServices
Imports BMSUtils

Imports BMSUtils.BMSUtils

Imports BMSUtils.BMSUtils.Terrain
Imports BMSUtils.BMSUtils.Terrain.Structs

Imports MissionCommander.F4Utils
Imports System.Drawing.Drawing2D

Imports BMSUtils.MapConstants
Imports BMSUtils.MapConstants.MapConstCommon

Namespace MissionCommander
Partial Public Class fclsTerrainElevation
    Inherits System.Windows.Forms.Form

#Region "PUBLIC METHODS"
    '*****************************************************************************************************************
    '*** PUBLIC METHODS
    '*****************************************************************************************************************
    Private Sub ChangeLocation()
        ' Each flag switches on one overlay layer for DrawAreas. They all start off and are set
        ' only from the show checkboxes below.
        Dim wDrawTree As Boolean = False
        Dim wDrawWater As Boolean = False
        Dim wDrawRawWater As Boolean = False
        Dim wDrawGlobalAlphaRed As Boolean = False

        ' Control values change while the form loads, so nothing is flushed or drawn until loading
        ' has finished.
        If blnLoading = True Then
            Exit Sub
        End If

        ' Pending edits are written back before m_X/m_Y change, so they are applied at the
        ' location where they were made. The order is forest, elevation, water map, coastline,
        ' then global alpha red.
        If SaveForest = True Then
            ProcessTreesCells()
        End If

        If SaveElevation = True Then
            ProcessElevationCells()
        End If

        If SaveWaterMap = True Then
            ProcessWaterMapCells()
        End If

        If SaveCoastline = True Then
            ProcessCoastCells()
        End If

        If SaveGlobalAlphaRed = True Then
            ProcessGlobalAlphaRed()
        End If

        ' The new center is read from the numeric boxes only after the flush, because the Process
        ' calls above still need the old m_X/m_Y.
        m_X = numX.Value
        m_Y = numY.Value

        ElvAverage = -999


        ' Passing True clears blnCtlPushed, so a Ctrl held during the move does not carry into the
        ' new view. The size flags are also rebuilt from the radio buttons, dropping any Shift or
        ' Alt override.
        SetBrush(True)

        ' Any exception during drawing is swallowed. The cursor reset after End Try still runs, so
        ' the form never stays on the wait cursor.
        Try
            Me.Cursor = Cursors.WaitCursor
            DrawRecon()

            GC.Collect()
            ' Elevation colors and the forest checkbox both turn on the tree flag, so either one
            ' makes DrawAreas draw that layer.
            If chbElvColors.Checked = True Then
                wDrawTree = True
            End If

            If chbShowForest.Checked = True Then
                wDrawTree = True
            End If

            If chbShowWater.Checked = True Then
                wDrawWater = True
            End If

            If chbShowRawWater.Checked = True Then
                wDrawRawWater = True
            End If

            ' Coastline shares the raw water flag, because both layers are drawn from the same raw
            ' water data.
            If chbShowCoastline.Checked = True Then
                wDrawRawWater = True
            End If

            If chbShowGlobalAlphaRed.Checked = True Then
                wDrawGlobalAlphaRed = True
            End If

            DrawAreas(wDrawTree, wDrawWater, wDrawRawWater, wDrawGlobalAlphaRed)


        Catch ex As Exception

        End Try

        Me.Cursor = Cursors.Arrow
        GC.Collect()
    End Sub
#End Region
#Region "PRIVATE METHODS"
    '********************************************************************************************************
    '*** PRIVATE METHODS
    '********************************************************************************************************

    Private Sub SetDrawMode()

        ' All five size buttons are shown again first, because water mode hides sizes 2, 4 and 5.
        ' Without this reset they would stay hidden after leaving water mode. Sizes 7 and 9 are
        ' not touched here.
        rbnBrush1.Visible = True
        rbnBrush2.Visible = True
        rbnBrush3.Visible = True
        rbnBrush4.Visible = True
        rbnBrush5.Visible = True

        ' Only one mode group is visible at a time. Every mode except terrain unchecks
        ' chbDirectElevation and chbOriginal. Coastline mode shows no group at all.
        If rbnTerrainMode.Checked = True Then
            grpElevation.Visible = True
            grpElevation.Enabled = True

            grpTree.Visible = False
            grpWater.Visible = False
            grpRawWater.Visible = False
            grpGlobalAlphaRed.Visible = False

        ElseIf rbnTreeMode.Checked = True Then
            chbDirectElevation.Checked = False
            chbOriginal.Checked = False

            grpElevation.Visible = False
            grpTree.Visible = True
            grpTree.Enabled = True
            grpTree.BackColor = Color.LightGreen

            grpWater.Visible = False
            grpRawWater.Visible = False
            grpGlobalAlphaRed.Visible = False


        ElseIf rbnWaterMode.Checked = True Then
            chbDirectElevation.Checked = False
            chbOriginal.Checked = False

            grpElevation.Visible = False
            grpTree.Visible = False

            grpWater.BackColor = Color.LightBlue
            grpWater.Visible = True
            grpWater.Enabled = True

            grpRawWater.Visible = False
            grpGlobalAlphaRed.Visible = False

            ' In water mode only sizes 1 and 3 stay visible among the first five.
            rbnBrush2.Visible = False
            rbnBrush4.Visible = False
            rbnBrush5.Visible = False

        ElseIf rbnWaterRawMode.Checked = True Then
            chbDirectElevation.Checked = False
            chbOriginal.Checked = False

            grpElevation.Visible = False
            grpTree.Visible = False
            grpWater.Visible = False

            grpRawWater.BackColor = Color.LightBlue
            grpRawWater.Visible = True
            grpRawWater.Enabled = True

            grpGlobalAlphaRed.Visible = False

        ElseIf rbnCoastlineMode.Checked = True Then
            chbDirectElevation.Checked = False
            chbOriginal.Checked = False

            grpElevation.Visible = False
            grpTree.Visible = False
            grpWater.Visible = False

            grpRawWater.Visible = False
            grpGlobalAlphaRed.Visible = False

        ElseIf rbnGlobalAlphaRedMode.Checked = True Then
            chbDirectElevation.Checked = False
            chbOriginal.Checked = False

            grpElevation.Visible = False
            grpTree.Visible = False
            grpWater.Visible = False

            grpRawWater.Visible = False
            grpGlobalAlphaRed.Visible = True
            grpGlobalAlphaRed.Enabled = True
            grpGlobalAlphaRed.BackColor = Color.Yellow

        End If
        ' The brush flags are rebuilt after a mode change, in case the checked size button was
        ' just hidden or shown.
        SetBrush(True)
    End Sub

    ''' <summary>
    ''' Sets at most one of blnTwo to blnNine from the checked size button. Size 1 leaves all of
    ''' them false. If no button is checked the flags keep their old values. Select moves focus to
    ''' the chosen button.
    ''' </summary>
    Private Sub SetBrush(ByVal ResetControl As Boolean)


        If ResetControl = True Then
            blnCtlPushed = False
        End If

        If rbnBrush1.Checked = True Then
            blnNine = False
            blnSeven = False
            blnFive = False
            blnFour = False
            blnThree = False
            blnTwo = False
            rbnBrush1.Select()
        ElseIf rbnBrush2.Checked = True Then
            blnNine = False
            blnSeven = False
            blnFive = False
            blnFour = False
            blnThree = False
            blnTwo = True
            rbnBrush2.Select()
        ElseIf rbnBrush3.Checked = True Then
            blnNine = False
            blnSeven = False
            blnFive = False
            blnFour = False
            blnThree = True
            blnTwo = False
            rbnBrush3.Select()
        ElseIf rbnBrush4.Checked = True Then
            blnNine = False
            blnSeven = False
            blnFive = False
            blnFour = True
            blnThree = False
            blnTwo = False
            rbnBrush4.Select()
        ElseIf rbnBrush5.Checked = True Then
            blnNine = False
            blnSeven = False
            blnFive = True
            blnFour = False
            blnThree = False
            blnTwo = False
            rbnBrush5.Select()
        ElseIf rbnBrush7.Checked = True Then
            blnNine = False
            blnSeven = True
            blnFive = False
            blnFour = False
            blnThree = False
            blnTwo = False
            rbnBrush7.Select()
        ElseIf rbnBrush9.Checked = True Then
            blnNine = True
            blnSeven = False
            blnFive = False
            blnFour = False
            blnThree = False
            blnTwo = False
            rbnBrush9.Select()
        End If
    End Sub

    ''' <summary>
    ''' X and Y are pixel positions over picTerrainElevation. They are turned into rows and columns
    ''' at three resolutions, a feet window of Grid km around the center, and file grid locations
    ''' (Loc, WaterLoc, WaterRawLoc, TreeLoc) that the cursor labels display.
    ''' </summary>
    Private Sub UpdateMapPostion(ByVal X As Integer, ByVal Y As Integer)
        Dim wLoc As Point


        Dim wLocX As Single
        Dim wLocY As Single

        Dim wKmPBaseX As Single
        Dim wKmPBaseY As Single

        Dim RealLoc As Point
        Dim wRow As Integer
        Dim wCol As Integer

        Dim wElvRow As Integer
        Dim wElvCol As Integer

        Dim wHiResRow As Integer
        Dim wHiResCol As Integer

        Dim wTotalCells As Byte

        Dim wOffsetX As Integer

        wLoc.X = X
        wLoc.Y = Y

        '********************************************************************************
        '*** CONVERTS X, Y COORDINATED TO ROW / COL SUBSAMPLE 32x32 ARRAY COORS
        '*** PASSED X AND Y ARE THE ARRAY COORDINATES OF EACH STEP IN THE TERRAIN GRID (64 TO THE KILOMETER)
        '********************************************************************************
        If blnHighResElv = True Then
            ' Sets cells per km for the elevation lookup: 32 in high resolution, otherwise 16.
            ' Both values are halved for a 2048-wide theater.
            wTotalCells = 32
            wOffsetX = 31
        Else
            wTotalCells = 16
            wOffsetX = 15
        End If

        If fclsMain.CampaignTable(0).TheaterSizeX = 2048 Then
            wTotalCells = CByte(wTotalCells / 2)
            wOffsetX = CInt(wOffsetX / 2)
        End If

        ' wKmPBaseY holds cells per pixel here. For example, with Grid 8, 32 cells and a 512-pixel
        ' picture the factor is 0.5, so pixel 100 becomes row 50.
        wKmPBaseY = CSng((Grid * wTotalCells) / picTerrainElevation.Width)
        wElvRow = CInt(Math.Floor(wLoc.Y * wKmPBaseY))
        wElvCol = CInt(Math.Floor(wLoc.X * wKmPBaseY))

        '********************************************************************************
        '*** CONVERTS X, Y COORDINATED TO ROW / COL 32x32 ARRAY COORS
        '*** PASSED X AND Y ARE THE ARRAY COORDINATES OF EACH STEP IN THE TERRAIN GRID (64 TO THE KILOMETER)
        '********************************************************************************
        wKmPBaseY = CSng((Grid * 32) / picTerrainElevation.Width)
        ' The high-resolution row and column always use 32 cells per km, whatever the theater
        ' size. They index waterCell in SetCursorWaterRaw.
        wHiResRow = CInt(Math.Floor(wLoc.Y * wKmPBaseY))
        wHiResCol = CInt(Math.Floor(wLoc.X * wKmPBaseY))

        '********************************************************************************
        '*** CONVERTS X, Y COORDINATED TO ROW / COL 16x16 ARRAY COORS
        '*** PASSED X AND Y ARE THE ARRAY COORDINATES OF EACH STEP IN THE TERRAIN GRID (64 TO THE KILOMETER)
        '********************************************************************************

        wTotalCells = 16
        ' The 16-per-km row and column, or 8 for a 2048 theater, are used for the labels, the cell
        ' lookups and GlobalAlphaRed.
        If fclsMain.CampaignTable(0).TheaterSizeX = 2048 Then
            wTotalCells = 8
        End If

        wKmPBaseY = CSng((Grid * wTotalCells) / picTerrainElevation.Width)
        wRow = CInt(Math.Floor(wLoc.Y * wKmPBaseY))
        wCol = CInt(Math.Floor(wLoc.X * wKmPBaseY))
        '------------------------------------------------------------------------------------------------------------

        If wRow < 0 Or wCol < 0 Then
            ' A negative row or column means the mouse is left of or above the grid. The sub exits
            ' before any label or the feet window changes.
            Exit Sub
        End If

        lblMouseX.Text = "X: " & wLoc.X & " Col: " & wCol
        lblMouseY.Text = "Y: " & wLoc.Y & " Row: " & wRow

        '*** Scale
        wKmPBaseX = CSng((Grid * L.KM_TO_FT) / picTerrainElevation.Width)

        '*** Convert Center Lats and Longs to X / Y Values
        wLocY = CInt(Math.Floor(m_Y))
        ' The center is snapped to a whole km and moved to the middle of that km, then converted
        ' with KM_TO_FT. The window reaches Grid/2 km on each side of it.
        wLocY = (wLocY + 0.5F) * L.KM_TO_FT

        '*** Convert Center Lats and Longs to X / Y Values
        wLocX = CInt(Math.Floor(m_X))
        wLocX = (wLocX + 0.5F) * L.KM_TO_FT

        MinFeetX = wLocX - ((Grid / 2) * L.KM_TO_FT)
        MaxFeetX = wLocX + ((Grid / 2) * L.KM_TO_FT)
        MinFeetY = wLocY - ((Grid / 2) * L.KM_TO_FT)
        MaxFeetY = wLocY + ((Grid / 2) * L.KM_TO_FT)

        '****************************************************************************

        Dim wMinPerFeetX As Single
        Dim wMinPerFeetY As Single

        ' The minimum edge is rounded to the nearest whole km, and each maximum is rebuilt as
        ' minimum plus Grid km. The window therefore always starts on a km boundary and is exactly
        ' Grid km wide. For example, an edge at 99.6 km becomes 100 km.
        wMinPerFeetX = CSng(MinFeetX / L.FEET_PER_KM)
        wMinPerFeetY = CSng(MinFeetY / L.FEET_PER_KM)
        lblKmBaseX.Text = "KM X: " & Math.Round(wMinPerFeetX)
        lblKmBaseY.Text = "KM Y: " & Math.Round(wMinPerFeetY)

        MinFeetX = CType(Math.Round(wMinPerFeetX), Double) * L.FEET_PER_KM
        MinFeetY = CType(Math.Round(wMinPerFeetY), Double) * L.FEET_PER_KM
        MaxFeetX = MinFeetX + (Grid * L.FEET_PER_KM)
        MaxFeetY = MinFeetY + (Grid * L.FEET_PER_KM)

        ' Row counts are read from the files only once. A value of -1 or 0 means the count has not
        ' been read yet.
        If ElevationRows = -1 Or ElevationRows = 0 Then
            ElevationRows = GetIntMapRows(m_HeightmapFile)
        End If

        If ForestRows = -1 Or ForestRows = 0 Then
            ForestRows = GetByteMapRows(m_ForestmapFile)
        End If

        ' Both variables are reused as the feet position under the mouse. Y is measured down from
        ' MaxFeetY because pixel Y grows downward, and X is measured right from MinFeetX. Y must
        ' be computed first, because the line for X overwrites the feet-per-pixel scale that both
        ' lines read.
        wKmPBaseY = CSng(MaxFeetY - (wLoc.Y * wKmPBaseX))
        wKmPBaseX = CSng(MinFeetX + (wLoc.X * wKmPBaseX))

        '********************************************************************************
        '*** CONVERTS X, Y COORDINATED TO REAL X, Y COORDINATES
        '*** PASSED X AND Y ARE THE ARRAY COORDINATES OF EACH STEP IN THE TERRAIN GRID (64 TO THE KILOMETER)
        '********************************************************************************
        RealLoc = GetElvGrid(wKmPBaseY, wKmPBaseX)
        Loc = RealLoc


        '********************************************************************************
        '*** CONVERTS X, Y COORDINATED TO REAL X, Y WATER COORDINATES
        '*** PASSED X AND Y ARE THE ARRAY COORDINATES OF EACH STEP IN THE TERRAIN GRID (64 TO THE KILOMETER)
        '********************************************************************************
        WaterLoc = GetWaterElvGrid(wKmPBaseY, wKmPBaseX)

        ' The raw water grid is looked up only when raw water or coastline is shown. Otherwise
        ' WaterRawLoc keeps its previous value.
        If chbShowRawWater.Checked = True Then
            WaterRawLoc = GetWaterRawGrid(wKmPBaseY, wKmPBaseX)
        End If

        If chbShowCoastline.Checked = True Then
            WaterRawLoc = GetWaterRawGrid(wKmPBaseY, wKmPBaseX)
        End If

        '********************************************************************************
        '*** CONVERTS X, Y COORDINATED TO REAL X, Y TREE COORDINATES
        '*** PASSED X AND Y ARE THE ARRAY COORDINATES OF EACH STEP IN THE TERRAIN GRID (64 TO THE KILOMETER)
        '********************************************************************************
        If ElevationRows = ForestRows Then
            ' When the forest map has as many rows as the elevation map, they share one grid. The
            ' elevation location is then reused instead of doing a second lookup.
            TreeLoc.X = Loc.X
            TreeLoc.Y = Loc.Y
        Else
            TreeLoc = GetTreeElvGrid(wKmPBaseY, wKmPBaseX)
        End If

        ' The three setters each get a different resolution: the elevation sub-sample, the 16 or 8
        ' per km grid, and the 32 per km grid.
        SetCursorElv(Loc, wElvRow, wElvCol)
        SetCursorLabels(WaterLoc, TreeLoc, wRow, wCol)
        SetCursorWaterRaw(WaterRawLoc, wHiResRow, wHiResCol)

        If rbnGlobalAlphaRedMode.Checked = True Then

            Try
                ' An index outside GlobalAlphaRed is swallowed, which leaves the previous value on
                ' the label.
                lblBlendValue.Text = "Value: " & GlobalAlphaRed(wRow, wCol)
            Catch ex As Exception
            End Try

            SetCursorHiResTile(wLoc.Y, wLoc.X)

            ' In global alpha red mode the row and column labels set earlier are overwritten with
            ' the high-resolution tile column and row from SetCursorHiResTile.
            lblMouseX.Text = "X: " & wLoc.X & " Col: " & HiResLoc.X
            lblMouseY.Text = "Y: " & wLoc.Y & " Row: " & HiResLoc.Y
        End If


    End Sub

    Private Sub SetCursorLabels(ByVal WaterLoc As Point, ByVal TreeLoc As Point, ByVal Row As Integer, ByVal Col As Integer)

        lblWaterLocX.Text = "X: " & WaterLoc.X
        lblWaterLocY.Text = "Y: " & WaterLoc.Y

        lblTreeLocX.Text = "X: " & TreeLoc.X
        lblTreeLocY.Text = "Y: " & TreeLoc.Y


        ' The length check is only a rough guard. An index still out of range is caught, and the
        ' water and forest labels then keep their old text.
        If cell IsNot Nothing Then
            If cell.Length >= Row * Col And cell.Length > 1 Then
                Try
                    lblWaterElv.Text = "Water: " & cell(Row, Col).Water
                    lblTreeVal.Text = "Val: " & cell(Row, Col).Forest
                Catch ex As Exception

                End Try
            End If
        End If

    End Sub

    Private Sub SetCursorElv(ElvLoc As Point, Row As Integer, Col As Integer)

        Dim wSide As Integer

        lblLocX.Text = "X: " & ElvLoc.X
        lblLocY.Text = "Y: " & ElvLoc.Y

        ' The array is treated as square, so its side is the square root of its length. For
        ' example, 1024 elements give a side of 32. When Row or Col reaches the side, the label
        ' keeps its old text instead of being cleared.
        If elvCell IsNot Nothing Then wSide = CInt(Math.Sqrt(elvCell.Length))
        If elvCell IsNot Nothing Then
            If elvCell.Length >= Row * Col And elvCell.Length > 1 Then
                If Row < wSide And Col < wSide Then
                    lblLocElv.Text = "Val: " & elvCell(Row, Col)
                End If
            Else
                lblLocElv.Text = ""
            End If
        Else
            lblLocElv.Text = ""
        End If
    End Sub

    Private Sub SetCursorWaterRaw(WaterRawLoc As Point, Row As Integer, Col As Integer)

        lblWaterMapLocX.Text = "X: " & WaterRawLoc.X
        lblWaterMapLocY.Text = "Y: " & WaterRawLoc.Y

        ' Uses the same square-side rule as SetCursorElv, with a side of 0 when no water array is
        ' loaded.
        Dim wSide As Integer = If(waterCell IsNot Nothing, CInt(Math.Sqrt(waterCell.Length)), 0)

        If waterCell IsNot Nothing Then
            If waterCell.Length >= Row * Col And waterCell.Length > 1 Then
                If Row < wSide And Col < wSide Then
                    Dim wWaterCell As Integer = waterCell(Row, Col)
                    Dim wWater As String
                    ' These are the same value and name pairs that GetWaterValue maps back. Any
                    ' other value shows only its number.
                    Select Case wWaterCell
                        Case 0
                            wWater = "No Water"
                        Case 25
                            wWater = "Inland"
                        Case 45
                            wWater = "Sea"
                        Case 65
                            wWater = "Coast"
                        Case Else
                            wWater = ""
                    End Select
                    lblWaterMapVal.Text = "Val: " & wWaterCell & " " & wWater
                End If
            Else
                lblWaterMapVal.Text = ""
            End If
        Else
            lblWaterMapVal.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Turns the mouse position into a 1-based tile row and column, stores it in HiResLoc, and
    ''' reports whether that tile has data.
    ''' </summary>
    Private Sub SetCursorHiResTile(MouseY As Single, MouseX As Single)
        Dim Row As Integer
        Dim wTileID As UInteger
        Dim wIdxWidth As Integer = 4096

        ' The kilometer divisor doubles with the theater size, so the feet per pixel stay the
        ' same. A 1024 theater gives 1024×FEET_PER_KM/16/4096 = FEET_PER_KM/64, and a 2048 theater
        ' gives 2048×FEET_PER_KM/32/4096, also FEET_PER_KM/64.
        Dim wTotalKMs As Integer = 16
        If fclsMain.CampaignTable(0).TheaterSizeX = 2048 Then
            wTotalKMs = 32
        End If
        Dim wFeetPerPixel As Single = fclsMain.CampaignTable(0).TheaterSizeX * P.FEET_PER_KM / wTotalKMs / wIdxWidth

        Dim wHalfWidth As Integer = CInt(picTerrainElevation.Width / 2)

        Dim wKmPBase As Single

        '*** CALCULATE HOW MANY FEET / PIXEL (example: 64x64 bars per pixel = 25 feet per pixel)
        wKmPBase = (Grid * L.KM_TO_FT) / picTerrainElevation.Width

        ' Distances are measured from the picture center. The Y distance also uses half the width,
        ' because the picture is treated as square.
        Dim wDistFeetX As Single = ((MouseX - wHalfWidth) * wKmPBase)

        Dim wDistFeetY As Single = ((MouseY - wHalfWidth) * wKmPBase)

        Dim OffsetX As Single
        Dim OffsetY As Single
        ' The correction from GetTileCorrection depends on the current center. It is converted to
        ' feet and then scaled by the width factor below.
        GetTileCorrection(CInt(m_X), CInt(m_Y), OffsetX, OffsetY)

        Dim wCorrFeetX As Single = OffsetX * wFeetPerPixel
        Dim wCorrFeetY As Single = OffsetY * wFeetPerPixel
        '***************************************************************
        '*** THE UI IMAGE SQUARE AND THE ACTUAL TEXIDS IMAGE ARE OFF
        '*** BY THE FACTOR BELOW.  ALSO THE UI IMAGE IS OFF BY WHOLE
        '*** NUMBERS SO FAR TESTED FROM -3 TO 3 KILOMETERS
        '*** SO APPLY A CORRECTION FACTOR FROM FEET TO KMs
        Dim wPicWidth As Integer = picTerrainElevation.BackgroundImage.Width
        ' The picture width cancels out, so wWidthFactor is always 3/Grid. For example, Grid 12
        ' gives 0.25.
        Dim wGridWidth1 As Single = CSng(wPicWidth / Grid)
        Dim wMetersXPixel As Single = CSng(wPicWidth / 3)
        Dim wWidthFactor As Single = wGridWidth1 / wMetersXPixel
        wCorrFeetX *= wWidthFactor
        wCorrFeetY *= wWidthFactor
        ' The X correction is subtracted and the Y correction is added, because tile rows are
        ' counted downward while the picture's feet Y is measured from the bottom.
        wDistFeetX -= wCorrFeetX
        wDistFeetY += wCorrFeetY
        '***************************************************************

        Dim tileLocX As Single = CSng(wDistFeetX / L.KM_TO_FT)
        Dim titleLocY As Single = CSng(wDistFeetY / L.KM_TO_FT)
        ' The column is numX plus the km offset plus one. The row counts from the top as
        ' TheaterSizeY minus numY plus the offset. CInt rounds halves to even.
        Dim wLocX As Integer = CInt(numX.Value + tileLocX + 1)
        Dim wLocY As Integer = CInt(fclsMain.CampaignTable(0).TheaterSizeY - numY.Value + titleLocY)


        HiResLoc.X = wLocX
        HiResLoc.Y = wLocY

        '*******************************************************************
        '*** SHOWS TILES IN COLOR = 0.4 SP3 / 0.4 SP4 / 1.034+ OR NEWER
        If m_MinorPart >= 37 And m_Build >= 24823 Then

            lblTile.Text = "R" & wLocY & "_" & "C" & wLocX
            If TileDataLoaded = True Then
                ' TileData is zero-based, so the 1-based row and column from HiResLoc are each
                ' reduced by one.
                If TileData(wLocY - 1, wLocX - 1) > 0 Then
                    lblTexIdBinActive.Text = "Active"
                    lblTexIdBinActive.BackColor = Color.LimeGreen
                Else
                    lblTexIdBinActive.Text = "Missing"
                    lblTexIdBinActive.BackColor = Color.Red
                End If
            Else
                lblTile.BackColor = grpGlobalAlphaRed.BackColor
            End If
        Else
            If File.Exists(TexIdFile) = True Then
                Row = GetTexIdRowsCol(HiResLoc.Y, HiResLoc.X, wTileID)

                ' GetTexIdRowsCol returns -999 when the lookup fails. This is shown as an error in
                ' red.
                If Row = -999 Then
                    lblTile.Text = "Tile: ERROR"
                    lblTile.BackColor = Color.Red
                Else
                    lblTile.Text = "Tile: " & Row
                    lblTile.BackColor = grpGlobalAlphaRed.BackColor
                End If
            End If
        End If
    End Sub

    Private Sub SetWaterReplace()
        ' The replace controls are enabled only while the checkbox is checked. Unchecking it also
        ' clears blnCtlPushed.
        If chbWaterReplace.Checked = True Then
            lblReplaceFrom.Enabled = True
            lblReplaceTo.Enabled = True
            cboReplaceFrom.Enabled = True
            cboReplaceTo.Enabled = True
            grpReplaceWater.BackColor = Color.SteelBlue
        Else
            lblReplaceFrom.Enabled = False
            lblReplaceTo.Enabled = False
            cboReplaceFrom.Enabled = False
            cboReplaceTo.Enabled = False
            grpReplaceWater.BackColor = Me.BackColor
            blnCtlPushed = False
        End If
    End Sub

    ''' <summary>
    ''' Reverses the names shown by SetCursorWaterRaw. An unknown or empty string returns -1.
    ''' </summary>
    Private Function GetWaterValue(thisString As String) As Integer
        Dim wInt As Integer = -1

        If thisString = "No Water" Then
            wInt = 0
        ElseIf thisString = "Inland" Then
            wInt = 25
        ElseIf thisString = "Sea" Then
            wInt = 45
        ElseIf thisString = "Coast" Then
            wInt = 65
        End If

        Return wInt
    End Function

    ''' <summary>
    ''' True while one of the numeric boxes has focus; ProcessKeyPreview leaves their keys alone.
    ''' </summary>
    Private Function NumBoxFocused() As Boolean
        Return numX.Focused = True Or numY.Focused = True Or numElevation.Focused = True Or numTreeDrawValue.Focused = True Or numWaterDrawValue.Focused = True _
            Or numGlobalAlphaRed.Focused = True Or numHiResTile.Focused = True Or numCampId.Focused = True
    End Function

    ''' <summary>
    ''' Tracks modifier keys and shortcuts before the focused control sees them. The function has no
    ''' Return, so it yields False and every message still goes on to the control.
    ''' </summary>
    Protected Overrides Function ProcessKeyPreview(ByRef m As System.Windows.Forms.Message) As Boolean
        Dim WM_KEYDOWN As Integer = &H100
        Dim WM_KEYUP As Integer = &H101
        Dim WM_SYSKEYDOWN As Integer = &H104
        Dim WM_SYSKEYUP As Integer = &H105

        If m.Msg() = WM_KEYUP Then

            ' Releasing any key clears Ctrl. Outside the numeric and text boxes, the size flags
            ' are also rebuilt from the radio buttons, which ends a temporary Shift brush.
            blnCtlPushed = False
            If NumBoxFocused() Then
            Else
                If Me.ActiveControl.Name IsNot "txtCampID" And Me.ActiveControl.Name IsNot "txtName" And Me.ActiveControl.Name IsNot "txtElevation" Then
                    SetBrush(True)
                End If
            End If

        ElseIf m.Msg() = WM_SYSKEYUP Then
            ' Releasing a system key ends the temporary Alt size 5 brush.
            blnFive = False

            If NumBoxFocused() Then
            Else
                If Me.ActiveControl.Name IsNot "txtCampID" And Me.ActiveControl.Name IsNot "txtName" And Me.ActiveControl.Name IsNot "txtElevation" Then
                    SetBrush(True)
                End If
            End If

        ElseIf m.Msg() = WM_KEYDOWN Then

            ' A key press outside the numeric boxes drops the size flags. Ctrl marks blnCtlPushed, and Shift gives a
            ' temporary 3 brush until key up.
            If Not NumBoxFocused() Then
                blnNine = False
                blnSeven = False
                blnFive = False
                blnFour = False
                blnThree = False
                blnTwo = False
            End If

            ' WParam holds the key code of the pressed key.
            If m.WParam = CType(Keys.ControlKey, System.IntPtr) Then
                blnCtlPushed = True
            ElseIf m.WParam = CType(Keys.ShiftKey, System.IntPtr) Then
                blnThree = True
            End If


        ElseIf m.Msg() = WM_SYSKEYDOWN Then

            ' A system key clears Ctrl and every size flag. Alt held then gives a size 5 brush
            ' until the system key is released.
            blnCtlPushed = False
            blnNine = False
            blnSeven = False
            blnFive = False
            blnFour = False
            blnThree = False
            blnTwo = False

            If (Control.ModifierKeys And Keys.Alt) = Keys.Alt Then
                blnFive = True
            End If

            If Me.ActiveControl.Name IsNot "txtCampID" And Me.ActiveControl.Name IsNot "txtName" And Me.ActiveControl.Name IsNot "txtElevation" Then
                ' Alt with A, D, W or S moves the view through the Step methods instead of
                ' changing the numeric boxes.
                If m.WParam = CType(Keys.A, System.IntPtr) Then
                    StepLeft()
                ElseIf m.WParam = CType(Keys.D, System.IntPtr) Then
                    StepRight()
                ElseIf m.WParam = CType(Keys.W, System.IntPtr) Then
                    StepUp()
                ElseIf m.WParam = CType(Keys.S, System.IntPtr) Then
                    StepDown()
                End If
            End If


        Else

            ' Any other previewed message is matched on WParam against the digit keys. SetBrush
            ' runs even when no digit matched, so the flags always end up matching the radio
            ' buttons.
            If NumBoxFocused() Then
            Else
                If Me.ActiveControl.Name IsNot "txtCampID" And Me.ActiveControl.Name IsNot "txtName" And Me.ActiveControl.Name IsNot "txtElevation" Then
                    If m.WParam = CType(Keys.D1, System.IntPtr) Then
                        Me.rbnBrush1.Checked = True
                    ElseIf m.WParam = CType(Keys.D2, System.IntPtr) Then
                        Me.rbnBrush2.Checked = True
                    ElseIf m.WParam = CType(Keys.D3, System.IntPtr) Then
                        Me.rbnBrush3.Checked = True
                    ElseIf m.WParam = CType(Keys.D4, System.IntPtr) Then
                        Me.rbnBrush4.Checked = True
                    ElseIf m.WParam = CType(Keys.D5, System.IntPtr) Then
                        Me.rbnBrush5.Checked = True
                    ElseIf m.WParam = CType(Keys.D7, System.IntPtr) Then
                        Me.rbnBrush7.Checked = True
                    ElseIf m.WParam = CType(Keys.D9, System.IntPtr) Then
                        Me.rbnBrush9.Checked = True
                    End If
                    SetBrush(True)
                End If
            End If

            ' A and D step numX, and W and S step numY, by one within each box's Minimum and
            ' Maximum. W increases Y.
            If Me.ActiveControl.Name IsNot "txtCampID" And Me.ActiveControl.Name IsNot "txtName" And Me.ActiveControl.Name IsNot "txtElevation" Then
                If m.WParam = CType(Keys.A, System.IntPtr) Then
                    If numX.Value > numX.Minimum Then
                        numX.Value -= 1
                    End If
                ElseIf m.WParam = CType(Keys.D, System.IntPtr) Then
                    If numX.Value < numX.Maximum Then
                        numX.Value += 1
                    End If
                ElseIf m.WParam = CType(Keys.W, System.IntPtr) Then
                    If numY.Value < numY.Maximum Then
                        numY.Value += 1
                    End If
                ElseIf m.WParam = CType(Keys.S, System.IntPtr) Then
                    If numY.Value > numY.Minimum Then
                        numY.Value -= 1
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Runs only when exactly one row is selected. Pending forest, elevation, water map and global
    ''' alpha red edits are flushed before the selection changes.
    ''' </summary>
    Private Sub dgvFlattening_Click(sender As Object, e As EventArgs) Handles dgvFlattening.Click
        Dim wRow As Integer


        If dgvFlattening.Rows.Count < 1 Then
            Exit Sub
        End If

        If dgvFlattening.SelectedRows.Count > 1 Then
            Exit Sub
        End If

        If SaveForest = True Then
            ProcessTreesCells()
        End If

        If SaveElevation = True Then
            ProcessElevationCells()
        End If

        If SaveWaterMap = True Then
            ProcessWaterMapCells()
        End If

        If SaveGlobalAlphaRed = True Then
            ProcessGlobalAlphaRed()
        End If

        SelFlat = -1
        ' SelFlat takes the value in column 0 of the first selected row. That value is then used
        ' directly as an index into FlatData.
        For wRow = 0 To dgvFlattening.Rows.Count - 1

            If dgvFlattening.Rows(wRow).Selected = True Then
                dgvFlattening.CurrentCell = dgvFlattening(0, wRow)
                SelFlat = dgvFlattening.CurrentCell.Value
                Exit For
            End If

        Next


        If SelFlat <> -1 Then

            ' The selected entry's CampID is resolved to an object number before FillText fills
            ' the fields from it.
            m_ObjNr = GetObjByCampID(FlatData(SelFlat).CampID)

            FillText()

        End If

    End Sub
#End Region
#Region "PUBLIC FUNCTIONS"
    '***************************************************************************************************
    '*** PUBLIC FUNCTIONS
    '***************************************************************************************************

    Public Function OpenFlatFile(fName As String) As BMSUtils.BMSUtils.Terrain.Structs.FlatteningData.Flattening()
        ' The version read from the file comes back through the ByRef argument and is kept in
        ' FileVer.
        Dim wReturn As FlatteningData.Flattening()
        Dim wCheckVer As Short

        Dim wTerrainFlattening As New TerrainFlattening
        wReturn = wTerrainFlattening.ReadElevationFlat(fName, wCheckVer)

        FileVer = wCheckVer

        Return wReturn
    End Function

    Public Sub SaveFlatFile(fName As String, SaveFlatData As BMSUtils.BMSUtils.Terrain.Structs.FlatteningData.Flattening())
        Dim wTerrainFlattening As New TerrainFlattening
        Me.Cursor = Cursors.WaitCursor
        ' Data is always written with LastFileVersion, whatever version was read.
        wTerrainFlattening.WriteElevationFlat(fName, SaveFlatData, LastFileVersion)
        Me.Cursor = Cursors.Arrow
        Exit Sub
    End Sub

#End Region
End Class
End Namespace
