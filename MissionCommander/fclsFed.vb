' Shows the features of one campaign objective on a top-down map and in a grid, and lets the user
' move, turn and re-centre that view, highlight a feature and change per-feature damage status.
' Load reads the objective's km position and heading, resolves its name and data entry, fills the
' grid and calls DrawRecon. Later control changes lead back into DrawRecon and often FillDataGrid.
' DrawRecon stacks terrain tiles, which are cached in StoredBackground and rebuilt only when the
' whole-km cell or grid size changes, then optional grid lines, then the DrawFeatures layer into
' the image of cntFedMap, using map zoom and origin shared on fclsMain. A 100 ms timer runs
' SetPosLabels, which turns the mouse pixel back into feet and lets MouseContact find the feature
' under the pointer. Status changes go through SetFeatureStatus into the objective's row of
' fclsMain.ObjectiveDeltaTable, so callers create that row first when ObjDeltaRow is -1.
Imports System.IO
Imports BMSUtils

Namespace MissionCommander
''' <summary>
''' Reads and writes tables and map state held on fclsMain throughout. SelObjective, EntityType,
''' SelectTgt and the objective position and heading properties must be set before the form loads,
''' since Load reads them.
''' </summary>
Public Class fclsFed

    Private L As New CampLib
    Private P As New clsPhyconst
    Private objC As New clsCoordinates
    ''' <summary>
    ''' False while Load runs, so the numX, numY, numHeading and cboSize change handlers, fired by
    ''' Load's own assignments, return without drawing.
    ''' </summary>
    Private blnLoaded As Boolean
    Public ProgramPath As String = My.Application.Info.DirectoryPath
    Public TgtElv As Single
    ''' <summary>
    ''' Feet added to every feature position to re-centre the map on a chosen feature.
    ''' SetFeatureAsCenter sets them to that feature's negated offset, and btnResetCenter sets them
    ''' back to 0.
    ''' </summary>
    Private NewCntX As Single
    Private NewCntY As Single
    ''' <summary>
    ''' Row of fclsMain.ObjectiveDeltaTable for this objective, or -1 when it has none. Status reads
    ''' and writes need a row.
    ''' </summary>
    Private ObjDeltaRow As Integer
    ''' <summary>
    ''' Grid row position that FillDataGrid selects again after sorting. It is a position, not a
    ''' feature number.
    ''' </summary>
    Private SelRow As Integer
    ''' <summary>
    ''' Position of the highlighted feature within the objective, where 0 is its first feature; -1
    ''' highlights none. DrawFeatures outlines it in red and FillDataGrid colours its row green.
    ''' </summary>
    Public TgtBld As Integer = -1
    ''' <summary>
    ''' Index into fclsMain.ObjectiveTable of the objective being shown.
    ''' </summary>
    Public SelObjective As Integer
    ''' <summary>
    ''' Index into fclsMain.ObjectDataEntries, found in Load from the class table entry; it gives
    ''' FirstFeature and the feature count.
    ''' </summary>
    Public SelObj As Integer
    ''' <summary>
    ''' Global FeatureEntryDataTable index of the highlighted feature, set by FillDataGrid.
    ''' </summary>
    Public Target As Integer
    ''' <summary>
    ''' When not -1, this value replaces the objective's own entity type when Load picks the class
    ''' table entry.
    ''' </summary>
    Public EntityType As Integer = -1
    ''' <summary>
    ''' Objective position in km with a fraction, for example 512.25. The whole part picks terrain
    ''' tiles and the fraction shifts features through RemainFeetX.
    ''' </summary>
    Private m_ObjX As Double
    Private m_ObjY As Double
    Private m_ObjHdg As Single
    Private KmX As Integer
    Private kmY As Integer
    ''' <summary>
    ''' Feet of the centre of the objective's km cell, (m_ObjX + 0.5) * KM_TO_FT, fixed at Load.
    ''' Grid coordinates and mouse readouts add feature offsets to it.
    ''' </summary>
    Private ObjFeetX As Single
    Private ObjFeetY As Single
    ''' <summary>
    ''' Fractional km of the position in feet: 512.25 gives 0.25 * KM_TO_FT. DrawFeatures adds it to
    ''' every feature and uses it to move the turning point.
    ''' </summary>
    Private RemainFeetX As Single
    Private RemainFeetY As Single
    ''' <summary>
    ''' Side in pixels of the square map image.
    ''' </summary>
    Private SetMapSize As Integer = 4096
    ''' <summary>
    ''' Km shown across the map: 3, 5, 7 or 9, chosen with cboSize.
    ''' </summary>
    Private Grid As Integer = 5
    ''' <summary>
    ''' Feet per map pixel, Grid * FEET_PER_KM / SetMapSize. Load, cboSize and DrawRecon recompute
    ''' it.
    ''' </summary>
    Private ScaleFact As Single = 6
    ''' <summary>
    ''' Mouse position in map pixels, and in feet relative to the objective, refreshed by
    ''' SetPosLabels on each timer tick.
    ''' </summary>
    Public CurPos As PointF
    Public CurFeet As PointF
    ''' <summary>
    ''' Picks which action lists SetOptions builds, and lets "Set as Target" in lsbSelect change
    ''' TgtBld.
    ''' </summary>
    Public SelectTgt As Boolean
    ''' <summary>
    ''' Global feature index under the mouse found by MouseContact, or -1 when none;
    ''' lsbSelect_MouseClick acts on it.
    ''' </summary>
    Private CurContact As Integer
    ''' <summary>
    ''' Written back to fclsMain's shared map point and zoom when the form closes.
    ''' </summary>
    Private OrigMapPoint As Point
    Private OrigMapZoom As Double

    ''' <summary>
    ''' Grid column that FillDataGrid sorts on, descending; 6 is the Value column. A header click
    ''' only stores the index, so the new order appears on the next refill.
    ''' </summary>
    Private SortColumn As Integer = 6
    ''' <summary>
    ''' True asks DrawRecon to rebuild the terrain background; False reuses StoredBackground.
    ''' </summary>
    Private CreateBackground As Boolean
    Private StoredBackground As Bitmap
    ''' <summary>
    ''' Km last used for the tile background; the numeric handlers compare its floor with the new
    ''' position's floor.
    ''' </summary>
    Private StoredX As Single
    Private StoredY As Single
    ''' <summary>
    ''' Objective position in km and heading in degrees. They are set before the form loads and
    ''' changed afterwards by the numeric editors.
    ''' </summary>
    Public Property ObjectiveX As Single
        Get
            Return m_ObjX
        End Get
        Set(value As Single)
            m_ObjX = value
        End Set
    End Property
    Public Property ObjectiveY As Single
        Get
            Return m_ObjY
        End Get
        Set(value As Single)
            m_ObjY = value
        End Set
    End Property

    Public Property ObjectiveHeading As Single
        Get
            Return m_ObjHdg
        End Get
        Set(value As Single)
            m_ObjHdg = value
        End Set
    End Property

    ''' <summary>
    ''' Runs once when the form opens. The order matters: the name, the grid and the drawing all
    ''' read SelObj, the km position and ObjDeltaRow set earlier in this method.
    ''' </summary>
    Private Sub fclsFed_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim ObjectiveName As String = ""
        Dim TextNr As Integer, ParentNr As Integer
        Dim i As Integer
        Me.Cursor = Cursors.WaitCursor
        blnLoaded = False
        ' Feature info is read before anything below uses the feature tables.
        fclsMain.ReadFedInfo()
        ' Index 1 is the 5 km view, matching Grid's starting value. blnLoaded is still False, so
        ' the change handler does nothing here.
        cboSize.SelectedIndex = 1
        ScaleFact = Grid * L.FEET_PER_KM / SetMapSize
        i = SelObjective
        ' Editors are narrowed to 2048 km in theatres of that size.
        If fclsMain.CampaignTable(0).TheaterSizeX = 2048 Then
            numX.Maximum = 2048
            numY.Maximum = 2048
        End If
        'Patch 1_35i beta Build 20434
        If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intFileVer >= 103 Then
            numX.Value = Math.Round(m_ObjX, 3)
            numY.Value = Math.Round(m_ObjY, 3)
            numHeading.Value = m_ObjHdg
            ' Example: m_ObjX = 512.25 gives ObjFeetX = 512.75 * KM_TO_FT, KmX = 512 and
            ' RemainFeetX = 0.25 * KM_TO_FT.
            ObjFeetX = (m_ObjX + 0.5) * P.KM_TO_FT
            ObjFeetY = (m_ObjY + 0.5) * P.KM_TO_FT
            KmX = Math.Floor(m_ObjX)
            kmY = Math.Floor(m_ObjY)
            RemainFeetX = (m_ObjX - KmX) * P.KM_TO_FT
            RemainFeetY = (m_ObjY - kmY) * P.KM_TO_FT
            TgtElv = fclsMain.ReadNewTerrainElvLoc(ObjFeetX, ObjFeetY)
        Else
            numX.Dispose()
            numY.Dispose()
            numHeading.Dispose()
            ObjFeetX = (m_ObjX + 0.5) * P.KM_TO_FT
            ObjFeetY = (m_ObjY + 0.5) * P.KM_TO_FT
            RemainFeetX = 0
            RemainFeetY = 0
            TgtElv = fclsMain.GetTerrainHeight(ObjFeetX, ObjFeetY)
        End If

        ' Sets the tile cache key, so that a small move in numX or numY within the same km does
        ' not rebuild the background.
        StoredX = numX.Value
        StoredY = numY.Value

        ' Copies the theatre projection settings from fclsMain, so objC can turn feet into
        ' latitude and longitude.
        objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = fclsMain.CampW
        objC.CampH = fclsMain.CampH
        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta

        ' The objective's entity type, or the EntityType override, minus ENTITY_TYPE_OFFSET
        ' indexes classTableEntries. Its dataType is the ObjectDataEntries index used for the
        ' feature list.
        If EntityType = -1 Then
            SelObj = fclsMain.classTableEntries(fclsMain.ObjectiveTable(i).entityType - ENTITY_TYPE_OFFSET).dataType
        Else
            SelObj = fclsMain.classTableEntries(EntityType - ENTITY_TYPE_OFFSET).dataType
        End If

        ' Builds the name for the window title. Objective 0 gets no name. A nameId of 0 takes the
        ' parent objective's name. A nameId past the text table gives "None".
        If i <> 0 Then
            TextNr = fclsMain.ObjectiveTable(i).nameId
            If TextNr = 0 Then
                ParentNr = fclsMain.GetObjNr(fclsMain.ObjectiveTable(i).parent)
                If ParentNr = -1 Then
                    ObjectiveName = "None"
                Else
                    'Patch 1_36 beta 23081
                    If fclsMain.MinorPart >= 36 And fclsMain.Build >= 23081 And fclsMain.intFileVer >= 106 Then
                        If fclsMain.ObjectiveTable(ParentNr).CampName Is Nothing Then
                            fclsMain.ObjectiveTable(ParentNr).CampName = ParentNr.ToString.ToCharArray
                        End If
                        ObjectiveName = New String(fclsMain.ObjectiveTable(ParentNr).CampName)
                    Else
                        ObjectiveName = fclsMain.ObjectsText(fclsMain.ObjectiveTable(ParentNr).nameId)
                    End If

                End If
            Else
                If TextNr >= fclsMain.ObjectsText.Length Then
                    ObjectiveName = "None"
                Else
                    ObjectiveName = fclsMain.ObjectsText(TextNr)
                End If
            End If
        End If

        Dim ObjectPrefix As String = ""
        If SelObj <= fclsMain.ObjectDataEntries.Length Then
            ObjectPrefix = L.FixName(New String(fclsMain.ObjectDataEntries(SelObj).Name))
        End If

        Me.Text = ObjectiveName & " (" & ObjectPrefix & ") features"
        lblFaclonXY.Text = "Falcon XY: " & ObjFeetX & " / " & ObjFeetY

        Dim Result As String
        ' FeetToCoordsBoth takes Y feet before X feet, and GetNorthDeg and GetEastDeg then read
        ' their parts from the single result string.
        Result = objC.FeetToCoordsBoth(ObjFeetY, ObjFeetX)
        lblBaseCoordinates.Text = "N" & objC.GetNorthDeg(Result) & " E" & objC.GetEastDeg(Result)
        lblNumFeatures.Text = "Num of Features: " & fclsMain.ObjectDataEntries(SelObj).Features
        lblBaseNorth.Text = "N: " & fclsMain.FALCON_ORIGIN_LAT
        lblBaseEast.Text = "E: " & fclsMain.FALCON_ORIGIN_LONG
        OrigMapPoint.X = 0
        OrigMapPoint.Y = 0
        OrigMapZoom = 0.1F
        ' Starting view chosen by map size and used by the first DrawRecon. With the default 4096
        ' it is zoom 1.5 at (1024, 1024).
        If SetMapSize = 2048 Then
            fclsMain.MapZoom = 1.3
            fclsMain.MapPoint = New Point(512, 512)
        ElseIf SetMapSize = 4096 Then
            fclsMain.MapZoom = 1.5
            fclsMain.MapPoint = New Point(1024, 1024)
        Else
            fclsMain.MapZoom = 3.6
            fclsMain.MapPoint = New Point(0, 0)
        End If
        cntFedMap.DrawingBoard1.Origin = fclsMain.MapPoint
        ' ZoomLimit is the zoom at which the whole map fits the control width: a 1024-pixel-wide
        ' control on a 4096 map gives 0.25.
        cntFedMap.ZoomLimit = cntFedMap.Width / SetMapSize
        SetOptions()
        ' ObjDeltaRow has to be known before FillDataGrid, which fills the Status column only when
        ' a delta row exists.
        FindObjDeltaRow()
        FillDataGrid()
        GC.Collect()
        ' With tiles on, the first draw must build the background, since StoredBackground is still
        ' empty.
        If chbTiles.Checked Then CreateBackground = True

        ' DrawRecon sets the wait cursor first. If it throws, the catch puts the arrow back so the
        ' form stays usable.
        Try
            DrawRecon()
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
        End Try
        ' After the first draw the view is reset to fit the whole map from its top-left corner;
        ' 0.01 is the lowest zoom allowed.
        fclsMain.MapZoom = cntFedMap.Width / SetMapSize
        If fclsMain.MapZoom <= 0 Then fclsMain.MapZoom = 0.01
        cntFedMap.ZoomFactor = fclsMain.MapZoom
        fclsMain.MapPoint.X = 0
        fclsMain.MapPoint.Y = 0
        cntFedMap.DrawingBoard1.Origin = fclsMain.MapPoint
        GC.Collect()
        cntFedMap.BringToFront()
        blnLoaded = True
        Me.Cursor = Cursors.Arrow
        ' Every 100 ms the timer refreshes the mouse readouts and the hover test through
        ' SetPosLabels.
        Timer1.Interval = 100
        AddHandler Timer1.Tick, Sub()
                                    SetPosLabels()
                                End Sub
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Writes OrigMapPoint and OrigMapZoom back into fclsMain's shared map state, which this form
    ''' changes while it is open.
    ''' </summary>
    Private Sub fclsFed_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        fclsMain.MapPoint.X = OrigMapPoint.X
        fclsMain.MapPoint.Y = OrigMapPoint.Y
        fclsMain.MapZoom = OrigMapZoom
    End Sub

    Private Sub fclsFed_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Show all changes which rows FillDataGrid lists, so the grid is refilled. The control's
    ''' current origin is copied into MapPoint first, because DrawRecon reapplies MapPoint to the
    ''' control.
    ''' </summary>
    Private Sub chbShowAll_Click(sender As Object, e As EventArgs) Handles chbShowAll.Click
        FillDataGrid()
        fclsMain.MapPoint = cntFedMap.DrawingBoard1.Origin

        Try
            DrawRecon()
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
        End Try
        GC.Collect()
    End Sub

    Private Sub chbNr_Click(sender As Object, e As EventArgs) Handles chbNr.Click
        fclsMain.MapPoint = cntFedMap.DrawingBoard1.Origin
        Try
            DrawRecon()
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
        End Try
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Options read only by DrawFeatures need a redraw but no grid refill.
    ''' </summary>
    Private Sub chbFill_Click(sender As Object, e As EventArgs) Handles chbFill.Click
        Try
            DrawRecon()
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
        End Try
        GC.Collect()
    End Sub

    Private Sub chbDrawEverything_Click(sender As Object, e As EventArgs) Handles chbDrawEverything.Click
        Try
            DrawRecon()
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
        End Try
        GC.Collect()
    End Sub

    Private Sub chbNoTaxiway_Click(sender As Object, e As EventArgs) Handles chbNoTaxiway.Click
        Try
            DrawRecon()
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub chbNoLights_Click(sender As Object, e As EventArgs) Handles chbNoLights.Click
        Try
            DrawRecon()
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub chbNoVasi_Click(sender As Object, e As EventArgs)
        Try
            DrawRecon()
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub chbDrawGrid_Click(sender As Object, e As EventArgs) Handles chbDrawGrid.Click
        Try
            DrawRecon()
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub chbCenter_Click(sender As Object, e As EventArgs) Handles chbCenter.Click
        Try
            DrawRecon()
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Turning tiles on while CreateBackground is False reuses StoredBackground.
    ''' </summary>
    Private Sub chbTiles_Click(sender As Object, e As EventArgs) Handles chbTiles.Click
        Try
            DrawRecon()
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Whole-km changes rebuild the tiles, and moves within the same km reuse the cache. Example:
    ''' going from 512.2 to 512.7 reuses it; going from 512.7 to 513.1 rebuilds it and sets StoredX
    ''' to 513.
    ''' </summary>
    Private Sub numX_ValueChanged(sender As Object, e As EventArgs) Handles numX.ValueChanged
        If blnLoaded = False Then Exit Sub
        m_ObjX = numX.Value
        ' Only the fraction is kept as feet; the tile code reads the whole km from m_ObjX.
        RemainFeetX = (m_ObjX - Math.Floor(m_ObjX)) * P.KM_TO_FT

        If Math.Floor(m_ObjX) <> Math.Floor(StoredX) Then
            StoredX = Math.Floor(m_ObjX)
            CreateBackground = True
        Else
            CreateBackground = False
        End If
        DrawRecon()
    End Sub

    Private Sub numY_ValueChanged(sender As Object, e As EventArgs) Handles numY.ValueChanged
        If blnLoaded = False Then Exit Sub
        m_ObjY = numY.Value
        RemainFeetY = (m_ObjY - Math.Floor(m_ObjY)) * P.KM_TO_FT

        If Math.Floor(m_ObjY) <> Math.Floor(StoredY) Then
            StoredY = Math.Floor(m_ObjY)
            CreateBackground = True
        Else
            CreateBackground = False
        End If
        DrawRecon()
    End Sub

    ''' <summary>
    ''' Heading only turns the feature layer in DrawFeatures, so the tiles are reused.
    ''' </summary>
    Private Sub numHeading_ValueChanged(sender As Object, e As EventArgs) Handles numHeading.ValueChanged
        If blnLoaded = False Then Exit Sub
        m_ObjHdg = numHeading.Value
        DrawRecon()
    End Sub

    Private Sub cboSize_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSize.SelectedIndexChanged
        If blnLoaded = False Then Exit Sub

        ' Index 0 to 3 picks 3, 5, 7 or 9 km across. Both the tile set and the scale change, so
        ' the background is rebuilt.
        If cboSize.SelectedIndex = 0 Then
            Grid = 3
        ElseIf cboSize.SelectedIndex = 1 Then
            Grid = 5
        ElseIf cboSize.SelectedIndex = 2 Then
            Grid = 7
        ElseIf cboSize.SelectedIndex = 3 Then
            Grid = 9
        Else
            Grid = 9
        End If
        ' Example: 9 km on 4096 pixels makes ScaleFact 9 * FEET_PER_KM / 4096 feet per pixel.
        ScaleFact = Grid * L.FEET_PER_KM / SetMapSize

        CreateBackground = True
        DrawRecon()
        GC.Collect()
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        CheckRwyCrater()
    End Sub


    Private Sub btnReloadFedInfo_Click(sender As Object, e As EventArgs) Handles btnReloadFedInfo.Click
        ' Feature info is read again and the map redrawn; the grid keeps its rows until the next
        ' refill.
        fclsMain.ReadFedInfo()
        DrawRecon()
    End Sub

    Private Sub btnViewModel_Click(sender As Object, e As EventArgs) Handles btnViewModel.Click
        Dim FedNr As Integer = -1
        Dim i As Integer

        ' Column 0 of each row holds the global feature index. The last selected row wins, because
        ' the loop does not stop at the first match.
        For i = 0 To dgvFed.Rows.Count - 1
            If dgvFed.Rows(i).Selected = True Then
                dgvFed.CurrentCell = dgvFed(0, i)
                FedNr = dgvFed.CurrentCell.Value
            End If
        Next
        If FedNr <> -1 Then
            ViewModel(FedNr)
        End If
    End Sub

    Private Sub btnNewCenter_Click(sender As Object, e As EventArgs) Handles btnNewCenter.Click
        SetFeatureAsCenter()
        GC.Collect()
    End Sub

    Private Sub btnResetCenter_Click(sender As Object, e As EventArgs) Handles btnResetCenter.Click

        ' Zero offsets put the objective origin back in the map centre.
        NewCntX = 0
        NewCntY = 0
        DrawRecon()
    End Sub

    Private Sub btnReloadTiles_Click(sender As Object, e As EventArgs) Handles btnReloadTiles.Click
        DrawRecon()
    End Sub

    Private Sub btnHdr_Click(sender As Object, e As EventArgs) Handles btnHdr.Click
        Dim FedNr As Integer = -1
        Dim i As Integer

        For i = 0 To dgvFed.Rows.Count - 1
            If dgvFed.Rows(i).Selected = True Then
                dgvFed.CurrentCell = dgvFed(0, i)
                FedNr = dgvFed.CurrentCell.Value
            End If
        Next
        If FedNr <> -1 Then
            ShowHDR(FedNr)
        End If
    End Sub

    Private Sub btnSavePic_Click(sender As Object, e As EventArgs) Handles btnSavePic.Click
        Dim saveFileDialog As New SaveFileDialog()
        Dim fileName As String
        Dim fileNameTrunk As String = ""
        Dim savePath As String
        ' Default file name is taken from the objective's data entry; the SavePics folder under
        ' the program folder goes through fclsMain.CheckForDir before the dialog opens.
        If SelObj <= fclsMain.ObjectDataEntries.Length Then
            fileNameTrunk = L.FixName(New String(fclsMain.ObjectDataEntries(SelObj).Name))
        End If

        savePath = ProgramPath & "\SavePics\"
        fclsMain.CheckForDir(savePath)

        saveFileDialog.InitialDirectory = savePath
        saveFileDialog.FileName = savePath & fileNameTrunk
        Dim ext As String
        saveFileDialog.Title = "Save Objective picture"
        saveFileDialog.Filter = "(*.jpg)|*.jpg|(*.png)|*.png"
        saveFileDialog.FilterIndex = 1
        If saveFileDialog.ShowDialog() = DialogResult.OK Then
            fileName = saveFileDialog.FileName
            ext = Path.GetExtension(fileName)

            ' Get the picture DrawRecon shows; it stays the board's own, so it is not disposed here.
            Dim bm As Bitmap = CType(cntFedMap.BackgroundImage, Bitmap)
            ' Copies into 32-bit premultiplied ARGB and then into a new Bitmap of the same size,
            ' so the file is written from copies, not from the control's own image.
            Dim boundsF As New Rectangle(0, 0, bm.Width, bm.Height)
            Dim fmt As Imaging.PixelFormat = Imaging.PixelFormat.Format32bppPArgb
            Dim bmOut As Bitmap = bm.Clone(boundsF, fmt)

            Dim bmOut2 As New Bitmap(bmOut, bm.Width, bm.Height)

            ' Save the result.
            bmOut.Dispose()

            ' Format follows the extension the user typed or picked; an extension other than these
            ' four writes no file.
            If ext = ".bmp" Then
                bmOut2.Save(fileName, Imaging.ImageFormat.Bmp)
            ElseIf ext = ".jpg" Then
                bmOut2.Save(fileName, Imaging.ImageFormat.Jpeg)
            ElseIf ext = ".png" Then
                bmOut2.Save(fileName, Imaging.ImageFormat.Png)
            ElseIf ext = ".tif" Then
                bmOut2.Save(fileName, Imaging.ImageFormat.Tiff)
            End If
            GC.Collect()
        End If
    End Sub

    Private Sub btnX_Up_Click(sender As Object, e As EventArgs) Handles btnX_Up.Click
        ' Steps one km, stopping at the editor's maximum; the ValueChanged handler then redraws.
        If numX.Value = numX.Maximum Then Exit Sub
        numX.Value += 1
    End Sub

    Private Sub btnX_Down_Click(sender As Object, e As EventArgs) Handles btnX_Down.Click
        If numX.Value = numX.Minimum Then Exit Sub
        numX.Value -= 1
    End Sub

    Private Sub btnY_Up_Click(sender As Object, e As EventArgs) Handles btnY_Up.Click
        If numY.Value = numY.Maximum Then Exit Sub
        numY.Value += 1
    End Sub

    Private Sub btnY_Down_Click(sender As Object, e As EventArgs) Handles btnY_Down.Click
        If numY.Value = numY.Minimum Then Exit Sub
        numY.Value -= 1
    End Sub

    Private Sub btnH_Up_Click(sender As Object, e As EventArgs) Handles btnH_Up.Click
        ' Heading moves in 5 degree steps and wraps: 355 or more going up becomes 0, and 5 or less
        ' going down becomes 355. So from 5 the next value down is 355, not 0.
        If numHeading.Value >= 355 Then
            numHeading.Value = 0
            Exit Sub
        End If
        numHeading.Value += 5
    End Sub

    Private Sub btnH_Down_Click(sender As Object, e As EventArgs) Handles btnH_Down.Click
        If numHeading.Value <= 5 Then
            numHeading.Value = 355
            Exit Sub
        End If
        numHeading.Value -= 5
    End Sub

    Private Sub dgvFed_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles dgvFed.MouseDoubleClick
        Dim DGhti As DataGridView.HitTestInfo
        Dim FedNr As String = ""
        Dim FedStatus As String = ""
        Dim i As Integer
        Dim Status As Integer = -1

        DGhti = sender.HitTest(e.X, e.Y)

        ' A left double-click selects the row under the pointer and highlights its feature. Any
        ' click other than a right one then refills the grid and re-centres the map on the
        ' selected row's feature.
        If e.Button <> System.Windows.Forms.MouseButtons.Right Then

            If e.Button = System.Windows.Forms.MouseButtons.Left Then

                If DGhti.Type = DataGridViewHitTestType.Cell Then
                    ' If the mouse is (still) over the selected row...
                    If dgvFed.Rows(DGhti.RowIndex).Selected = True Then
                        ' Do nothing...
                    Else
                        ' If the mouse is not on the selected row...
                        ' ...clear selection...
                        dgvFed.ClearSelection()
                        ' ...and select the row under the mouse.
                        dgvFed.Rows(DGhti.RowIndex).Selected = True
                    End If
                End If

                ' Takes the first selected row. Column 0 holds the global feature index, and
                ' SelRow keeps the row position for FillDataGrid.
                Try
                    For i = 0 To dgvFed.Rows.Count - 1

                        If dgvFed.Rows(i).Selected = True Then
                            dgvFed.CurrentCell = dgvFed(0, i)
                            FedNr = dgvFed.CurrentCell.Value
                            SelRow = i
                            Exit For
                        End If
                    Next
                Catch ex As Exception
                End Try

                ' Turns the global index into the feature's position in the objective by matching
                ' FirstFeature + i. Example: FirstFeature 120 and index 123 give TgtBld 3.
                For i = 0 To fclsMain.ObjectDataEntries(SelObj).Features - 1
                    If CDbl(FedNr) = fclsMain.ObjectDataEntries(SelObj).FirstFeature + i Then
                        TgtBld = i
                        DrawRecon()
                        Exit For
                    End If
                Next

            End If
            FillDataGrid()
            fclsMain.MapPoint = cntFedMap.DrawingBoard1.Origin
            SetFeatureAsCenter()
        End If
    End Sub

    Private Sub dgvFed_MouseClick(sender As Object, e As MouseEventArgs) Handles dgvFed.MouseClick
        Dim DGhti As DataGridView.HitTestInfo
        DGhti = sender.HitTest(e.X, e.Y)
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Stored so the next FillDataGrid selects the row that was at the top of the view.
            SelRow = dgvFed.FirstDisplayedScrollingRowIndex
            If DGhti.Type = DataGridViewHitTestType.Cell Then

                If dgvFed.Rows(DGhti.RowIndex).Selected = True Then
                    ' Do nothing...
                Else
                    ' If the mouse is not on the selected row...
                    ' ...clear selection...
                    dgvFed.ClearSelection()
                    ' ...and select the row under the mouse.
                    dgvFed.Rows(DGhti.RowIndex).Selected = True
                End If
            End If
            ' The menu opens at the pointer's screen position.
            cmsFed.Show(MousePosition)
        End If
    End Sub

    Private Sub cmsFed_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles cmsFed.ItemClicked
        Dim FedNr As String = ""
        Dim FirstFed As Integer
        Dim i As Integer
        Dim Status As Integer = -1
        Dim Selection As String

        For i = 0 To dgvFed.Rows.Count - 1
            If dgvFed.Rows(i).Selected = True Then
                dgvFed.CurrentCell = dgvFed(0, i)
                FedNr = dgvFed.CurrentCell.Value
            End If
        Next
        ' Status here is the feature's position within the objective, which SetFeatureStatus
        ' expects. Example: row index 123 with FirstFeature 120 gives 3.
        FirstFed = fclsMain.ObjectDataEntries(SelObj).FirstFeature
        Status = FedNr - FirstFed

        ' A status change needs an objective delta row, so one is created for this objective's id
        ' when there is none, and FindObjDeltaRow runs again afterwards.
        If ObjDeltaRow = -1 Then
            fclsMain.CreateObjDelta(fclsMain.ObjectiveTable(SelObjective).id)
            FindObjDeltaRow()
        End If

        Selection = e.ClickedItem.Text

        ' Both texts highlight the feature; which of them the menu offers depends on SelectTgt in
        ' SetOptions.
        If Selection = "Select Object" Or Selection = "Set as Target" Then
            For i = 0 To fclsMain.ObjectDataEntries(SelObj).Features - 1
                If CDbl(FedNr) = fclsMain.ObjectDataEntries(SelObj).FirstFeature + i Then
                    TgtBld = i
                    DrawRecon()
                    Exit For
                End If
            Next
        ElseIf Selection = "Set No Damage" Then
            ' Menu entries write 0 for no damage, 1 for repaired, 2 for damaged and 3 for
            ' destroyed.
            SetFeatureStatus(Status, 0)
        ElseIf Selection = "Set Destroyed" Then
            SetFeatureStatus(Status, 3)
        ElseIf Selection = "Set Damaged" Then
            SetFeatureStatus(Status, 2)
        ElseIf Selection = "Set Repaired" Then
            SetFeatureStatus(Status, 1)
        End If

        ' Hides the menu and refills the grid, so the Status column and the highlight show the
        ' change.
        cmsFed.Visible = False
        FillDataGrid()
    End Sub

    Private Sub dgvFed_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvFed.ColumnHeaderMouseClick
        SortColumn = e.ColumnIndex
    End Sub

    Private Sub lsbSelect_MouseLeave(sender As Object, e As EventArgs) Handles lsbSelect.MouseLeave
        lsbSelect.Visible = False
    End Sub

    ''' <summary>
    ''' Hovering keeps the list open only if it can take focus.
    ''' </summary>
    Private Sub lsbSelect_MouseHover(sender As Object, e As EventArgs) Handles lsbSelect.MouseHover
        If lsbSelect.Focus() Then
        Else
            lsbSelect.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Runs the lsbSelect action on the feature under the mouse (CurContact). The loop finds its
    ''' position i in the objective. When no feature matches, no action runs, but the map and grid
    ''' are still refreshed.
    ''' </summary>
    Private Sub lsbSelect_MouseClick(sender As Object, e As MouseEventArgs) Handles lsbSelect.MouseClick
        Dim Selection As String
        Dim i As Integer
        Selection = lsbSelect.SelectedItem

        Dim ObjectId As F4Structs.VU_ID
        ObjectId = fclsMain.ObjectiveTable(SelObjective).id

        For i = 0 To fclsMain.ObjectDataEntries(SelObj).Features - 1

            If CurContact = fclsMain.ObjectDataEntries(SelObj).FirstFeature + i Then

                ' View 3D Model hides the pop-ups and returns at once, without a redraw.
                If Selection = "View 3D Model" Then
                    cmsFed.Visible = False
                    lsbSelect.Visible = False
                    Me.Refresh()
                    ViewModel(fclsMain.ObjectDataEntries(SelObj).FirstFeature + i)
                    Exit Sub
                ElseIf Selection = "Set as Target" Then
                    ' Set as Target only changes TgtBld in target-selection mode.
                    If SelectTgt Then
                        TgtBld = i
                    End If
                ElseIf Selection = "Set No Damage" Then
                    ' Looks for a delta row by objective id and creates one if needed before any
                    ' status write.
                    If fclsMain.CheckForObjDelta(ObjectId) = -1 Then
                        fclsMain.CreateObjDelta(ObjectId)
                    End If
                    FindObjDeltaRow()
                    SetFeatureStatus(i, 0)
                ElseIf Selection = "Set Destroyed" Then
                    If fclsMain.CheckForObjDelta(ObjectId) = -1 Then
                        fclsMain.CreateObjDelta(ObjectId)
                    End If
                    FindObjDeltaRow()
                    SetFeatureStatus(i, 3)
                ElseIf Selection = "Set Damaged" Then
                    If fclsMain.CheckForObjDelta(ObjectId) = -1 Then
                        fclsMain.CreateObjDelta(ObjectId)
                    End If
                    FindObjDeltaRow()
                    SetFeatureStatus(i, 2)
                ElseIf Selection = "Set Repaired" Then
                    If fclsMain.CheckForObjDelta(ObjectId) = -1 Then
                        fclsMain.CreateObjDelta(ObjectId)
                    End If
                    FindObjDeltaRow()
                    SetFeatureStatus(i, 1)
                ElseIf Selection = "Select Object" Then
                    TgtBld = i
                End If
                Exit For
            End If
        Next

        ' The refresh before the slow redraw clears the hidden list and menu from the screen
        ' first.
        cmsFed.Visible = False
        lsbSelect.Visible = False
        Me.Refresh()
        FillDataGrid()
        fclsMain.MapPoint = cntFedMap.DrawingBoard1.Origin
        DrawRecon()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Rebuilds the map image from three layers: the terrain background (new or cached), optional
    ''' grid lines, then the feature layer from DrawFeatures. The result goes to cntFedMap with the
    ''' shared zoom and origin. Returns at once when no feature table is loaded.
    ''' </summary>
    Private Sub DrawRecon()
        If IsNothing(fclsMain.FeatureEntryDataTable) Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        cntFedMap.BackgroundImage = Nothing

        Dim i As Integer
        Dim Background As Bitmap = Nothing
        Dim LineCol As Color = Color.Black
        Dim LineColGr As Color = Color.Gray
        Dim LinePen As New Pen(LineCol, 1)
        Dim LinePenBold As New Pen(LineCol, 3)
        ' CenterX is only the side of the blank 4096-pixel background used when tiles are off.
        Dim CenterX As Integer = 4096
        Dim CenterY As Integer = CenterX * 2

        ScaleFact = Grid * L.FEET_PER_KM / SetMapSize
        If chbTiles.Checked Then
            ' The cache holds a clone and each draw works on a further clone, so grid lines and
            ' features never reach the cache.
            If CreateBackground Then
                StoredBackground = Nothing
                ' g_bEnableNewTerrain chooses between the tile mosaic and the cut from a single
                ' new-terrain image.
                If fclsMain.g_bEnableNewTerrain Then
                    Background = DrawBackgroundNew()
                Else
                    Background = DrawBackground()
                End If

                StoredBackground = CType(Background.Clone, Bitmap)
            Else
                Background = CType(StoredBackground.Clone, Bitmap)
            End If

        Else
            Background = New Bitmap(CenterX, CenterX)
        End If
        GC.Collect()

        Dim g2 As Graphics = Graphics.FromImage(Background)

        ' Grid lines fall every SetMapSize / Grid pixels, one per km. With 5 km on 4096 pixels
        ' that is 819: lines at 0, 819 and so on up to 4095, and the last of the Grid + 2 lines,
        ' at 4914, lies outside the image.
        If chbDrawGrid.Checked Then
            Dim NumGrids As Integer
            NumGrids = SetMapSize / Grid
            For i = 0 To Grid + 1
                g2.DrawLine(LinePenBold, 0, i * NumGrids, SetMapSize, i * NumGrids)
            Next
            For i = 0 To Grid + 1
                g2.DrawLine(LinePenBold, i * NumGrids, 0, i * NumGrids, SetMapSize)
            Next
        End If

        Dim tempImg As Bitmap = Nothing
        ' DrawFeatures gets the km fraction and the heading, and returns a transparent layer that
        ' is drawn over the background at 0,0.
        tempImg = DrawFeatures(RemainFeetX, RemainFeetY, m_ObjHdg)
        GC.Collect()

        g2.DrawImage(tempImg, 0, 0)

        g2.Dispose()
        tempImg.Dispose()
        GC.Collect()

        cntFedMap.BackgroundImage = Background

        ' Reapplies the shared zoom and origin. Callers that want to keep the user's view copy the
        ' control's origin into MapPoint first.
        cntFedMap.ZoomFactor = fclsMain.MapZoom
        cntFedMap.DrawingBoard1.Origin = fclsMain.MapPoint
        Background.Dispose()
        GC.Collect()
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Builds a 4096-pixel mosaic of terrain textures, one tile per km, around the objective's km
    ''' cell, with that cell's tile in the middle. For Grid 5 each tile is 819 pixels and GridSplit
    ''' is 3, so xTileG = 0 and yTileG = 0 give xx = 1638 and yy = 1639, a square that holds the
    ''' image centre.
    ''' </summary>
    Private Function DrawBackground() As Bitmap
        Dim Background As New Bitmap(4096, 4096)
        Dim xx, yy As Integer
        Dim GridScale As Integer
        Dim TileOffs As Single

        Dim xG As Single
        Dim yG As Single
        Dim xTileG As Integer
        Dim yTileG As Integer
        Dim ImgGrid As Bitmap = Nothing


        ' LoadTile depends on DdsToBmp.exe beside the program to produce the jpg textures. Without
        ' it, a blank image is returned.
        If Not IO.File.Exists(ProgramPath & "\DdsToBmp.exe") Then
            MessageBox.Show("Can't find DdsToBmp.exe" & vbCrLf & "Make sure it is located in the same directory as this tool.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return Background
        End If


        Dim g2 As Graphics = Graphics.FromImage(Background)
        TileOffs = P.FEET_PER_KM / 2

        Dim sY As Integer
        GridScale = CInt(Background.Width / Grid)
        sY = GridScale
        Dim GridSplit As Integer
        ' GridSplit is (Grid + 1) / 2 tiles on each side. The loops cover one more column than
        ' row, and tiles that land past the edges are clipped in part or in full.
        If Grid = 3 Then
            GridSplit = 2
        ElseIf Grid = 5 Then
            GridSplit = 3
        ElseIf Grid = 7 Then
            GridSplit = 4
        ElseIf Grid = 9 Then
            GridSplit = 5
        End If
        For xTileG = GridSplit * -1 To GridSplit
            For yTileG = GridSplit * -1 + 1 To GridSplit
                xG = Math.Floor(m_ObjX) + xTileG
                yG = Math.Floor(m_ObjY) + yTileG
                xx = (xTileG + GridSplit - 1) * GridScale
                yy = Background.Height - (yTileG + GridSplit) * sY
                ' LoadTile returns Nothing when no jpg can be found or read, which leaves that
                ' square blank.
                ImgGrid = LoadTile(xG, yG)
                If Not ImgGrid Is Nothing Then
                    ' Each tile is drawn one pixel wider and taller, so neighbours overlap and
                    ' rounding leaves no gap.
                    g2.DrawImage(ImgGrid, xx, yy, GridScale + 1, sY + 1)
                End If
            Next
        Next

        Return Background

    End Function

    ''' <summary>
    ''' Cuts the Grid-km square around the objective's km cell out of the image from
    ''' clsLoadNewTile.LoadNewTile and scales it to SetMapSize.
    ''' </summary>
    Private Function DrawBackgroundNew() As Bitmap
        Dim X As Integer
        Dim Y As Integer
        Dim TilesX As Integer
        Dim TilesY As Integer
        Dim Xfeet As Single
        Dim Yfeet As Single
        Dim Height As Single
        Dim Width As Single
        Dim PosX As Single
        Dim PosY As Single
        Dim MapScaleX As Double
        Dim msX As Double
        Dim MapScaleY As Double
        Dim mstX As Double
        Dim mstY As Double

        Dim xG As Integer = Math.Floor(m_ObjX)
        Dim yG As Integer = Math.Floor(m_ObjY)

        Dim ls As New clsLoadNewTile
        ls.MinorPart = fclsMain.MinorPart
        ls.Build = fclsMain.Build
        Dim Background As Bitmap
        Background = ls.LoadNewTile(xG, yG, Grid)

        GC.Collect()

        ' s1 is the span of one tile in feet and msX the feet per pixel of a 2048-pixel tile;
        ' Zoom2 doubles for 2048 km theatres. Example: a 1024 km theatre with Zoom2 16, or a 2048
        ' one with 32, gives 64 km per tile and 1/32 km per pixel, so Grid 5 crops mstX = 160
        ' pixels.
        Dim w1 As Integer = 2048
        Dim Zoom2 As Integer = 16
        If fclsMain.CampaignTable(0).TheaterSizeX = 2048 Then Zoom2 = 32

        Dim s1 As Double = fclsMain.CampaignTable(0).TheaterSizeX * P.FEET_PER_KM / Zoom2
        msX = s1 / w1
        Dim kmg As Double
        kmg = msX / P.FEET_PER_KM
        mstX = Grid / kmg
        mstY = mstX

        ' Centre of the objective's km cell in feet. GetNewTileXY returns the tile that holds it,
        ' and PosX and PosY hold that tile's start in feet.
        Xfeet = (xG + 0.5F) * L.FEET_PER_KM
        Yfeet = (yG + 0.5F) * L.FEET_PER_KM

        ls.GetNewTileXY(Xfeet, Yfeet, TilesX, TilesY)

        PosX = TilesX * s1
        PosY = TilesY * s1


        ' Offsets into the tile in feet, with Y counted down from CampH.
        Width = Xfeet - PosX
        Height = fclsMain.CampH - Yfeet - PosY


        ' Converts feet to pixels, shifts by half of the 2048-pixel width, then moves back by half
        ' the crop so the rectangle is centred on the point.
        MapScaleX = Width / msX
        MapScaleY = Height / msX

        MapScaleX = MapScaleX + (w1 / 2)
        MapScaleY = MapScaleY + (w1 / 2)

        X = MapScaleX - (mstX / 2)
        Y = MapScaleY - (mstY / 2)

        ' A further shift of 0 to 8 pixels that grows with the point's position across the
        ' theatre: halfway across, deltaX is 4.
        Dim deltaX As Single = Xfeet / fclsMain.CampW * 8
        Dim deltaY As Single = Yfeet / fclsMain.CampH * 8


        X = X - deltaX
        Y = Y + (deltaY - 1)

        Dim TilePart As New Rectangle(X, Y, CInt(mstX), CInt(mstY))


        Dim TilePart2 As Bitmap = Background.Clone(TilePart, Imaging.PixelFormat.Format32bppRgb)
        Dim newSize As Size = Nothing
        newSize.Width = SetMapSize
        newSize.Height = SetMapSize

        ' The crop is scaled to SetMapSize; the 160-pixel example on a 4096 map is enlarged 25.6
        ' times.
        TilePart2 = CType(fclsMain.ResizeImage(TilePart2, newSize, True), Bitmap)

        Background.Dispose()
        GC.Collect()
        Return TilePart2

    End Function

    ''' <summary>
    ''' Draws each shown feature of the objective as its model's bounding box, optionally filled and
    ''' labelled, on a transparent SetMapSize layer, then turns the layer by the heading. A feature
    ''' is skipped when its Value is 0 or less (unless Draw everything is on), when its data is
    ''' flagged Ignore, or when its VU type matches a checked hide option.
    ''' </summary>
    Private Function DrawFeatures(ByVal RemainFeetX As Single, ByVal RemainFeetY As Single, ByVal Hed As Single) As Bitmap
        Dim i As Integer
        Dim ObjPart As Integer
        Dim DoRotate As Boolean = True
        Dim fontsize As Integer = 8
        Dim MyFont As New Font("Microsoft Sans Serif", fontsize, FontStyle.Regular)
        Dim Black As Color = Color.Black
        Dim White As Color = Color.White
        Dim Red As Color = Color.Red
        Dim BoxColor As Color = Color.Red
        Dim RedPen As New Pen(Red, 3)
        Dim BoxPen As New Pen(BoxColor, 1)
        Dim BlackPen As New Pen(Black, 1)
        Dim blackbrush As New SolidBrush(Black)
        Dim R, G, B As Byte
        Dim MapSizeXY As Integer = SetMapSize
        Dim vis As Integer
        Dim facing As Integer
        Dim SearchClass As Integer
        Dim SearchType As String
        Dim CenterKmX As Integer
        Dim CenterKmY As Integer
        Dim scaleFac As Single
        Dim ptFeature As Point
        Dim GetColor As String
        Dim ColorR As String
        Dim ColorG As String
        Dim ColorB As String

        Dim cX, cY As Single
        Dim Xfeet As Single
        Dim Yfeet As Single

        Dim NewBack As Bitmap = New Bitmap(MapSizeXY, MapSizeXY)
        Dim g3 As Graphics = Graphics.FromImage(NewBack)
        g3.Clear(Color.Transparent)

        Dim lntn As New clsLoadNewTile
        lntn.MinorPart = fclsMain.MinorPart
        lntn.Build = fclsMain.Build
        Dim tX As Integer
        Dim tY As Integer
        Dim w As Integer = 4096
        Dim s As Double = fclsMain.CampaignTable(0).TheaterSizeX * P.FEET_PER_KM / 16
        Dim km As Double = s / w

        Xfeet = (Math.Floor(m_ObjX) + 0.5) * P.FEET_PER_KM
        Yfeet = (Math.Floor(m_ObjY) + 0.5) * P.FEET_PER_KM

        lntn.GetNewTileXY(Xfeet, Yfeet, tX, tY)

        GC.Collect()

        ' ObjPart is the feature's position in the objective, and i is its global index in
        ' FeatureEntryDataTable.
        For ObjPart = 0 To fclsMain.ObjectDataEntries(SelObj).Features - 1

            i = fclsMain.ObjectDataEntries(SelObj).FirstFeature + ObjPart

            If chbDrawEverything.Checked Or fclsMain.FeatureEntryDataTable(i).Value > 0 Then
                vis = fclsMain.FeatureEntryDataTable(i).Index

                ' vis is the class table index. SearchClass indexes the feature data for the name
                ' and colour, facing holds the VU type used by the hide options and colours, and
                ' visType(0) picks the HDR parent for the outline.
                If vis >= 0 And vis <= fclsMain.classTableEntries.Length Then
                    SearchClass = fclsMain.classTableEntries(vis).dataType
                    SearchType = L.FixName(New String(fclsMain.FeatureDataEntries(SearchClass).Name))
                    facing = fclsMain.classTableEntries(vis).vuClassData.classInfo_(VU_TYPE)

                    Dim VisType As Integer = fclsMain.classTableEntries(vis).visType(0)

                    If fclsMain.FeatureInfoTable(SearchClass).Ignore = 1 And chbDrawEverything.Checked = False Then Continue For
                    ' Each checked hide option drops the features of one VU type value.
                    If chbNoTaxiway.Checked = True AndAlso facing = 30 Then Continue For
                    If chbNoLights.Checked = True AndAlso facing = 46 Then Continue For
                    If chbNoVasi.Checked = True AndAlso facing = 47 Then Continue For
                    If chbNoTrees.Checked = True AndAlso facing = 36 Then Continue For
                    If chbNoFence.Checked = True AndAlso facing = 49 Then Continue For

                    ' A feature is placed by taking its offset in feet, adding the re-centre shift
                    ' and the km fraction, dividing by ScaleFact, moving it to the map centre and
                    ' flipping it so larger Y goes up. Example with Grid 5 on 4096 pixels: an
                    ' offset of one km east lands 4096 / 5 = 819.2 pixels right of centre, at
                    ' about x 2867.
                    cX = fclsMain.FeatureEntryDataTable(i).Offset.x
                    cY = fclsMain.FeatureEntryDataTable(i).Offset.y

                    cX = cX + CenterKmX * P.FEET_PER_KM + NewCntX
                    cY = cY + CenterKmY * P.FEET_PER_KM + NewCntY

                    cX = cX + RemainFeetX
                    cY = cY + RemainFeetY

                    cX = cX / ScaleFact
                    cY = cY / ScaleFact

                    cX = cX + SetMapSize / 2
                    cY = cY + SetMapSize / 2

                    cY = SetMapSize - cY

                    ptFeature.X = cX
                    ptFeature.Y = cY

                    ' The feature's own Facing value is the angle its outline is turned by.
                    scaleFac = fclsMain.FeatureEntryDataTable(i).Facing


                    ' Fill colour comes from the fixed table in GetFeatureColor when the type is
                    ' not -1. Otherwise it is the colour text stored for the feature data, or
                    ' white when that is empty.
                    If chbFill.Checked Then
                        If facing <> -1 Then
                            GetColor = GetFeatureColor(facing)
                        Else
                            GetColor = L.FixName(New String(fclsMain.FeatureInfoTable(SearchClass).Color))
                            If GetColor = Nothing Then GetColor = "255,255,255"
                        End If

                        Try
                            ' Splits "R,G,B": for "255,105,180" idx is 3 and idx2 is 7, so Mid
                            ' gives "255", "105" and "180". Missing commas or numbers outside 0 to
                            ' 255 make the conversion fail, and the colour is then white.
                            Dim idx As Integer = GetColor.IndexOf(","c)
                            Dim idx2 As Integer = GetColor.IndexOf(","c, idx + 1)

                            ColorR = Mid(GetColor, 1, idx)
                            ColorG = Mid(GetColor, idx + 2, idx2 - idx - 1)
                            ColorB = Mid(GetColor, idx2 + 2, GetColor.Length)

                            R = CByte(ColorR)
                            G = CByte(ColorG)
                            B = CByte(ColorB)
                        Catch ex As Exception
                            R = 255
                            G = 255
                            B = 255
                        End Try
                    Else
                        R = 255
                        G = 255
                        B = 255
                    End If

                    Dim brush1 As New SolidBrush(Color.FromArgb(R, G, B))

                    Dim gp As Drawing2D.GraphicsPath
                    ' CreateHitbox returns the box centred on 0,0; the matrix turns it and moves
                    ' it onto the feature.
                    gp = CreateHitbox(ptFeature, VisType)
                    Dim m As New Drawing2D.Matrix
                    m.RotateAt(scaleFac, ptFeature, Drawing2D.MatrixOrder.Append)
                    ' Translate is prepended by default, so points are moved to ptFeature first
                    ' and then turned about it.
                    m.Translate(ptFeature.X, ptFeature.Y)
                    gp.Transform(m)


                    If chbFill.Checked Then
                        ' Features of VU type 30 are never filled.
                        If facing <> 30 Then g3.FillPath(brush1, gp)
                    End If

                    ' The highlighted feature gets a red 3-pixel outline.
                    If TgtBld = ObjPart Then g3.DrawPath(RedPen, gp)

                    m.Dispose()
                    gp.Dispose()

                    If chbNr.Checked Then
                        g3.DrawString(SearchType, MyFont, blackbrush, cX + 4, cY - 6)
                    End If

                End If
            End If
        Next ObjPart

        ' Marks the map centre, where the objective origin (or the feature set as centre) sits
        ' before any fractional offset or heading is applied.
        If chbCenter.Checked Then
            cX = 0
            cY = 0

            cX = cX + SetMapSize / 2
            cY = cY + SetMapSize / 2

            cY = SetMapSize - cY
            g3.DrawRectangle(BoxPen, cX - 8, cY - 8, 16, 16)
            g3.DrawLine(BlackPen, cX - 6, cY - 6, cX + 6, cY + 6)
            g3.DrawLine(BlackPen, cX - 6, cY + 6, cX + 6, cY - 6)
        End If


        g3.Dispose()
        GC.Collect()

        ' The layer is returned as it is when there is no fraction and no heading. Otherwise it is
        ' redrawn turned by Hed about the objective's true spot, which is the map centre moved by
        ' the fraction in pixels. Example: Grid 5 on 4096 pixels and a RemainFeetX of half of
        ' FEET_PER_KM give DiffX = CInt(409.6) = 410, so the turning point is at x 2458.
        If DoRotate = True Then
            If RemainFeetX = 0 And RemainFeetY = 0 And Hed = 0 Then
                GC.Collect()
                Return NewBack
            End If
            Dim DiffX As Integer
            Dim DiffY As Integer

            If RemainFeetX = 0 And RemainFeetY = 0 Then
                DiffX = 0
                DiffY = 0
            Else

                DiffX = CInt(RemainFeetX / ScaleFact)
                DiffY = CInt(RemainFeetY / ScaleFact)
            End If
            Dim InnerBack As New Bitmap(SetMapSize, SetMapSize)
            Dim Back As Graphics = Graphics.FromImage(InnerBack)
            Dim mx As New Drawing2D.Matrix
            Dim CX2 As Integer
            Dim CY2 As Integer
            CX2 = CInt(SetMapSize / 2)
            CY2 = CInt(SetMapSize / 2)
            CX2 = CX2 + DiffX
            ' Y is subtracted because image rows grow downward.
            CY2 = CY2 - DiffY
            Dim c As New PointF(CX2, CY2)
            Back.Clear(Color.Transparent)
            mx.RotateAt(Hed, c, Drawing2D.MatrixOrder.Append)
            Back.Transform = mx
            Back.DrawImage(NewBack, New Point(0, 0))
            NewBack.Dispose()
            mx.Dispose()
            Back.Dispose()
            GC.Collect()
            Return InnerBack
        Else
            GC.Collect()
            Return NewBack
        End If

    End Function

    ''' <summary>
    ''' Returns the jpg texture for km cell X, Y from the program's Textures folder for the theatre.
    ''' When the jpg is absent it asks for it to be made from the terrain dds. Returns Nothing when
    ''' it still cannot be loaded.
    ''' </summary>
    Private Function LoadTile(ByVal X As Integer, ByVal Y As Integer) As Bitmap
        Dim ThBmp2 As Bitmap = Nothing

        Dim NewFile As String
        Dim file2 As String
        NewFile = GetTileName(X, Y)
        Dim TileHi As String = fclsMain.ProgramPath & "\Textures\" & fclsMain.CampaignTable(0).TheaterName & "\" & NewFile & ".jpg"
        If IO.File.Exists(TileHi) = False Then
            Dim Oldfile As String
            If fclsMain.tileSet <> "" Then
                ' A non-empty tileSet picks its own texture_ folder under the terrain directory.
                Oldfile = fclsMain.terraindir & "texture\" & "texture_" & fclsMain.tileSet & "\" & NewFile
            Else
                Oldfile = fclsMain.terraindir & "texture\" & "texture\" & NewFile
            End If
            file2 = Oldfile
            If IO.File.Exists(file2 & ".dds") Then
                fclsMain.GetDDSTexture(file2)
                ' Waits half a second after asking for the conversion, and again if the jpg has
                ' still not appeared, before the final check.
                System.Threading.Thread.Sleep(500)
            End If

        End If
        If IO.File.Exists(TileHi) = False Then
            System.Threading.Thread.Sleep(500)
        End If
        If IO.File.Exists(TileHi) Then
            Try
                ' The clone is kept and the file-backed bitmap disposed, so the jpg file is not
                ' left open; any load error returns Nothing.
                Dim ThBmp1 As New Bitmap(TileHi)
                ThBmp2 = CType(ThBmp1.Clone, Bitmap)
                ThBmp1.Dispose()
            Catch exn As Exception
            End Try
        End If

        Return ThBmp2

    End Function

    ''' <summary>
    ''' Looks up the texture name for the centre of km cell X, Y; GetTileInfo takes Y before X. A
    ''' texture set index past the list gives "Error in Tileset". An image index past the set's
    ''' tiles gives an empty name, so LoadTile finds no file.
    ''' </summary>
    Private Function GetTileName(ByVal X As Integer, ByVal Y As Integer) As String
        Dim TexNr As String = ""
        Dim TexSetNr As Integer
        Dim TexImageNr As Integer
        Dim TileIndex As Integer
        Dim RemTexNr As Integer
        Dim Xfeet As Single
        Dim Yfeet As Single
        Xfeet = (X + 0.5F) * P.KM_TO_FT
        Yfeet = (Y + 0.5F) * P.KM_TO_FT


        fclsMain.GetTileInfo(CInt(Yfeet), CInt(Xfeet), TileIndex, TexSetNr, TexImageNr, RemTexNr)

        If TexSetNr < fclsMain.textureSet.Length Then
            If TexImageNr < fclsMain.textureSet(TexSetNr).Tiles.Length Then
                TexNr = IO.Path.GetFileNameWithoutExtension(fclsMain.textureSet(TexSetNr).Tiles(TexImageNr).tName)
            End If
        Else
            TexNr = "Error in Tileset"
        End If

        Return TexNr

    End Function

    Private Function GetCorner(ByVal Corner As Integer, ByVal Center As Point, ByVal hdg As Integer, ByVal Lenght As Integer, ByVal Width As Integer) As Point
        Dim CornerPoint As Point
        Dim A As Single

        A = P.DTR * hdg
        If Corner = 1 Then
            CornerPoint.X = CInt(Center.X + (Width / 2) * Math.Cos(A) - (Lenght / 2) * Math.Sin(A))
            CornerPoint.Y = CInt(Center.Y + (Lenght / 2) * Math.Cos(A) + (Width / 2) * Math.Sin(A))
        ElseIf Corner = 2 Then
            CornerPoint.X = CInt(Center.X - (Width / 2) * Math.Cos(A) - (Lenght / 2) * Math.Sin(A))
            CornerPoint.Y = CInt(Center.Y + (Lenght / 2) * Math.Cos(A) - (Width / 2) * Math.Sin(A))
        ElseIf Corner = 3 Then
            CornerPoint.X = CInt(Center.X - (Width / 2) * Math.Cos(A) + (Lenght / 2) * Math.Sin(A))
            CornerPoint.Y = CInt(Center.Y - (Lenght / 2) * Math.Cos(A) - (Width / 2) * Math.Sin(A))
        ElseIf Corner = 4 Then
            CornerPoint.X = CInt(Center.X + (Width / 2) * Math.Cos(A) + (Lenght / 2) * Math.Sin(A))
            CornerPoint.Y = CInt(Center.Y - (Lenght / 2) * Math.Cos(A) + (Width / 2) * Math.Sin(A))
        End If
        Return CornerPoint
    End Function

    ''' <summary>
    ''' Works out a zoom from a box of ±35 around the given centre and stores it in fclsMain.MapZoom
    ''' and lblZoom. Both sides come to 70 here, so ZFact is 4 / 70, about 0.057, which the clamp
    ''' below leaves as it is.
    ''' </summary>
    Private Sub SetMapLocation(ByVal CenterX As Single, ByVal CenterY As Single)
        Dim CenterPt As New PointF
        Dim cP As New Point
        Dim BottomRight As Point
        Dim Breedte As Integer
        Dim Hoogte As Integer
        Dim ZFact As Double
        Dim W2 As Double
        Dim H2 As Double
        Dim Grootte As Integer = SetMapSize
        Dim GridScale As Double
        Dim PosM As Point

        GridScale = Grootte / Grid
        CenterPt.Y = CSng(Grootte - CenterY * GridScale)
        CenterPt.X = CSng(CenterX * GridScale)
        cP.X = CInt(CenterX - 35)
        cP.Y = CInt(CenterY + 35)
        BottomRight.X = CInt(CenterX + 35)
        BottomRight.Y = CInt(CenterY - 35)
        Breedte = Math.Abs(cP.X - BottomRight.X)
        Hoogte = Math.Abs(cP.Y - BottomRight.Y)

        If Breedte > Hoogte Then
            If Breedte > 4 Then
                ZFact = 4 / Breedte
            Else
                ZFact = 4 / Breedte - 0.8F
            End If
        Else
            If Hoogte > 4 Then
                ZFact = 4 / Hoogte
            Else
                ZFact = 4 / Hoogte - 0.8F
            End If
        End If

        ' Clamp: zero or less becomes 0.01, values above 4 and up to 6 are lowered by 1, and above
        ' 6 becomes 6.
        If ZFact <= 0 Then
            ZFact = 0.01
        ElseIf ZFact > 4 And ZFact <= 6 Then
            ZFact = ZFact - 1
        ElseIf ZFact > 6 Then
            ZFact = 6
        End If

        lblZoom.Text = ZFact
        fclsMain.MapZoom = ZFact
        W2 = Breedte * ZFact
        H2 = Hoogte * ZFact

        PosM.X = CInt(CenterPt.X + W2 * 0.5)
        PosM.Y = CInt(CenterPt.Y - H2 * 0.5)
        If PosM.X < 0 Then PosM.X = 0
        If PosM.Y < 0 Then PosM.Y = 0

    End Sub

    ''' <summary>
    ''' Makes the outline of HDR parent ParentNr as a rectangle centred on 0,0 in map pixels. The
    ''' bounds are divided by ScaleFact, the model's X axis is negated and laid along screen Y, and
    ''' its Y axis is laid along screen X. Returns an empty path when there is no HDR table or the
    ''' index is out of range, so such a feature gets a label but no box.
    ''' </summary>
    Private Function CreateHitbox(ByVal Center As Point, ByVal ParentNr As Integer) As Drawing2D.GraphicsPath
        Dim DrawingPath As New Drawing2D.GraphicsPath
        If fclsMain.HDRTable.Parents Is Nothing Then Return DrawingPath
        If ParentNr < 0 Or ParentNr >= fclsMain.HDRTable.Parents.Length Then Return DrawingPath

        Dim bb1x1, bb1y1, bb1x2, bb1y2 As Single
        Dim x1, y1, x2, y2 As Single
        Dim px1 As New PointF
        Dim px2 As New PointF
        Dim px3 As New PointF
        Dim px4 As New PointF

        ' Ordering each pair by size makes the corners the same whether min and max are stored in
        ' order or swapped.
        If fclsMain.HDRTable.Parents(ParentNr).maxX >= fclsMain.HDRTable.Parents(ParentNr).minX Then
            bb1x1 = fclsMain.HDRTable.Parents(ParentNr).maxX / ScaleFact
            bb1x2 = fclsMain.HDRTable.Parents(ParentNr).minX / ScaleFact
        Else
            bb1x1 = fclsMain.HDRTable.Parents(ParentNr).minX / ScaleFact
            bb1x2 = fclsMain.HDRTable.Parents(ParentNr).maxX / ScaleFact
        End If
        If fclsMain.HDRTable.Parents(ParentNr).maxY >= fclsMain.HDRTable.Parents(ParentNr).minY Then
            bb1y1 = fclsMain.HDRTable.Parents(ParentNr).maxY / ScaleFact
            bb1y2 = fclsMain.HDRTable.Parents(ParentNr).minY / ScaleFact
        Else
            bb1y1 = fclsMain.HDRTable.Parents(ParentNr).minY / ScaleFact
            bb1y2 = fclsMain.HDRTable.Parents(ParentNr).maxY / ScaleFact
        End If
        bb1x1 = bb1x1 * -1
        bb1x2 = bb1x2 * -1
        x1 = bb1x2
        y1 = bb1y1
        x2 = bb1x1
        y2 = bb1y2
        px1.Y = x1
        px1.X = y1
        px2.Y = x2
        px2.X = y1
        px3.Y = x2
        px3.X = y2
        px4.Y = x1
        px4.X = y2
        DrawingPath.AddLine(px1, px2)
        DrawingPath.AddLine(px2, px3)
        DrawingPath.AddLine(px3, px4)
        DrawingPath.AddLine(px4, px1)

        Return DrawingPath

    End Function

    Private Function CreateHitboxOld(ByVal Center As Point, ByVal ParentNr As Integer) As Drawing2D.GraphicsPath
        Dim DrawingPath As New Drawing2D.GraphicsPath
        Dim x1, y1 As Single
        Dim x2, y2 As Single
        If fclsMain.HDRTable.Parents(ParentNr).maxX >= fclsMain.HDRTable.Parents(ParentNr).minX Then
            x1 = Math.Abs(fclsMain.HDRTable.Parents(ParentNr).maxX / ScaleFact)
            x2 = Math.Abs(fclsMain.HDRTable.Parents(ParentNr).minX / ScaleFact)
        Else
            x1 = Math.Abs(fclsMain.HDRTable.Parents(ParentNr).minX / ScaleFact)
            x2 = Math.Abs(fclsMain.HDRTable.Parents(ParentNr).maxX / ScaleFact)
        End If
        If fclsMain.HDRTable.Parents(ParentNr).maxY >= fclsMain.HDRTable.Parents(ParentNr).minY Then
            y1 = Math.Abs(fclsMain.HDRTable.Parents(ParentNr).maxY / ScaleFact)
            y2 = Math.Abs(fclsMain.HDRTable.Parents(ParentNr).minY / ScaleFact)
        Else
            y1 = Math.Abs(fclsMain.HDRTable.Parents(ParentNr).minY / ScaleFact)
            y2 = Math.Abs(fclsMain.HDRTable.Parents(ParentNr).maxY / ScaleFact)
        End If

        Dim px1 As New PointF

        px1.Y = -x2
        px1.X = -y2

        Dim px2 As New PointF
        px2.Y = x1
        px2.X = -y2

        Dim px3 As New PointF
        px3.Y = x1
        px3.X = y2
        Dim px4 As New PointF
        px4.Y = -x2
        px4.X = y2

        DrawingPath.AddLine(px1, px2)
        DrawingPath.AddLine(px2, px3)
        DrawingPath.AddLine(px3, px4)
        DrawingPath.AddLine(px4, px1)

        Return DrawingPath

    End Function

    ''' <summary>
    ''' Maps a VU type value to an "R,G,B" string for DrawFeatures. Any type not given its own
    ''' colour, including those in the empty case, stays white.
    ''' </summary>
    Private Function GetFeatureColor(ByVal Type As Integer) As String
        Dim Color As String = "255,255,255"


        Select Case Type
            Case 2
                Color = "0,0,255"
            Case 6
                Color = "255,105,180"
            Case 9
                Color = "205,133,63"
            Case 11
                Color = "128,128,128"
            Case 12
                Color = "128,128,0"
            Case 14
                Color = "255,215,0"
            Case 15
                Color = "255,0,0"
            Case 35
                Color = "210,105,30"
            Case 45, 59
                Color = "211,211,211"
            Case 1, 60, 61, 62, 63, 64, 65, 66, 67
            Case Else
        End Select

        Return Color
    End Function

    Private Function BuildingSize(ByVal Fed As Integer) As System.Drawing.Size
        Dim Size As System.Drawing.Size
        Size.Width = 4
        Size.Height = 4
        Select Case Fed
            Case 3
                Size.Width = 8
                Size.Height = 8
            Case 64
                Size.Width = 30
                Size.Height = 60
            Case 94
                Size.Width = 40
                Size.Height = 80
            Case 170
                Size.Width = 20
                Size.Height = 240
            Case 171
                Size.Width = 20
                Size.Height = 290
            Case 172
                Size.Width = 20
                Size.Height = 240
            Case 174 To 175
                Size.Width = 30
                Size.Height = 300
            Case 205
                Size.Width = 10
                Size.Height = 16
            Case 244
                Size.Width = 20
                Size.Height = 30
            Case 317
                Size.Width = 10
                Size.Height = 16
            Case 332
                Size.Width = 30
                Size.Height = 20
            Case 340
                Size.Width = 30
                Size.Height = 30
            Case 341
                Size.Width = 20
                Size.Height = 30
            Case 344
                Size.Width = 20
                Size.Height = 25
            Case 365
                Size.Width = 20
                Size.Height = 20
            Case 367
                Size.Width = 20
                Size.Height = 460
            Case 368
                Size.Width = 20
                Size.Height = 160
            Case 406
                Size.Width = 20
                Size.Height = 20
            Case 619
                Size.Width = 12
                Size.Height = 25
            Case 653
                Size.Width = 10
                Size.Height = 10
            Case 654
                Size.Width = 10
                Size.Height = 10
            Case Else
        End Select
        Return Size
    End Function

    ''' <summary>
    ''' Fills lsbSelect and cmsFed with action names that the click handlers match by exact text, so
    ''' the names here and there must agree. With SelectTgt the lists offer "Set as Target"; without
    ''' it the context menu offers "Select Object". The list height fits its seven or six entries.
    ''' </summary>
    Private Sub SetOptions()

        lsbSelect.Items.Clear()
        cmsFed.Items.Clear()
        If SelectTgt = True Then
            lsbSelect.Items.Add("View 3D Model")
            lsbSelect.Items.Add("Select Object")
            lsbSelect.Items.Add("Set as Target")
            lsbSelect.Items.Add("Set No Damage")
            lsbSelect.Items.Add("Set Destroyed")
            lsbSelect.Items.Add("Set Damaged")
            lsbSelect.Items.Add("Set Repaired")
            lsbSelect.Width = 144
            lsbSelect.Height = 130
            cmsFed.Items.Add("Set as Target")
            cmsFed.Items.Add("Set No Damage")
            cmsFed.Items.Add("Set Destroyed")
            cmsFed.Items.Add("Set Damaged")
            cmsFed.Items.Add("Set Repaired")
        Else
            lsbSelect.Items.Add("View 3D Model")
            lsbSelect.Items.Add("Select Object")
            lsbSelect.Items.Add("Set No Damage")
            lsbSelect.Items.Add("Set Destroyed")
            lsbSelect.Items.Add("Set Damaged")
            lsbSelect.Items.Add("Set Repaired")
            lsbSelect.Width = 144
            lsbSelect.Height = 126
            cmsFed.Items.Add("Select Object")
            cmsFed.Items.Add("Set No Damage")
            cmsFed.Items.Add("Set Destroyed")
            cmsFed.Items.Add("Set Damaged")
            cmsFed.Items.Add("Set Repaired")
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the feature grid: one row per feature of the objective, or only those with Value
    ''' above 0 unless Show all is checked. Each row holds the global index, position in the
    ''' objective, class, latitude and longitude, heading, value, status, hit points, offsets and
    ''' distance. Then it sorts, selects SelRow again and restores the scroll position.
    ''' </summary>
    Private Sub FillDataGrid()
        Dim i As Integer
        Dim North As String
        Dim East As String
        Dim c As Integer
        Dim CurRow As Integer
        Dim NumRows As Integer
        Dim FedStatus As String
        Dim Status As Integer

        ' Scroll position is saved before clearing and restored at the end.
        CurRow = dgvFed.FirstDisplayedScrollingRowIndex
        dgvFed.Rows.Clear()

        If IsNothing(fclsMain.FeatureEntryDataTable) Then Exit Sub

        For c = 0 To fclsMain.ObjectDataEntries(SelObj).Features - 1

            i = fclsMain.ObjectDataEntries(SelObj).FirstFeature + c
            ' Stops at the end of the feature table even if Features counts more.
            If i >= fclsMain.FeatureEntryDataTable.Length Then Exit For

            If chbShowAll.CheckState = 0 AndAlso fclsMain.FeatureEntryDataTable(i).Value <= 0 Then
                Continue For
            End If

            'STATIC CAMPAIGN DATA
            Dim ClassTable As Integer = fclsMain.FeatureEntryDataTable(i).Index

            Dim DomainString As String = L.DomainToString(fclsMain.classTableEntries(ClassTable).vuClassData.classInfo_(VU_DOMAIN)) & " (" & fclsMain.classTableEntries(ClassTable).vuClassData.classInfo_(VU_DOMAIN) & ")"
            Dim ClassString As String = L.ClassToString(fclsMain.classTableEntries(ClassTable).vuClassData.classInfo_(VU_CLASS)) & " (" & fclsMain.classTableEntries(ClassTable).vuClassData.classInfo_(VU_CLASS) & ")"
            Dim TypeString As String = L.TypeToString(fclsMain.classTableEntries(ClassTable).vuClassData.classInfo_(VU_DOMAIN), fclsMain.classTableEntries(ClassTable).vuClassData.classInfo_(VU_CLASS), fclsMain.classTableEntries(ClassTable).vuClassData.classInfo_(VU_TYPE))

            North = ""
            East = ""

            ' Absolute feet of the feature: the objective cell centre plus the feature offset,
            ' rounded to whole feet.
            Dim ObjFeetTempX As Integer = CInt(ObjFeetX + fclsMain.FeatureEntryDataTable(i).Offset.x)
            Dim ObjFeetTempY As Integer = CInt(ObjFeetY + fclsMain.FeatureEntryDataTable(i).Offset.y)

            ' Distance from the objective origin in feet, also shown in nautical miles through
            ' FT_TO_NM.
            Dim Dist As Double = Math.Sqrt((fclsMain.FeatureEntryDataTable(i).Offset.x ^ 2) + (fclsMain.FeatureEntryDataTable(i).Offset.y ^ 2))

            Dim DistFT As String = Format(Dist, "#0") & "' / " & Format(Dist * P.FT_TO_NM, "#0.0") & "nm"

            Dim Result As String = ""
            Result = objC.FeetToCoordsBoth(ObjFeetTempY, ObjFeetTempX)

            North = objC.GetNorthDeg(Result)

            East = objC.GetEastDeg(Result)

            FedStatus = ""
            ' Status comes from the objective delta only when one exists; a failed read leaves the
            ' cell empty.
            Try
                If ObjDeltaRow <> -1 Then
                    Status = fclsMain.GetFeatureStatus(ObjDeltaRow, c)
                    FedStatus = StatusText(Status)
                End If
            Catch ex As Exception
                FedStatus = ""
            End Try

            Dim FedRowNr As String = CStr(i - fclsMain.ObjectDataEntries(SelObj).FirstFeature)
            Dim CpType As Integer = fclsMain.classTableEntries(ClassTable).dataType
            Dim ClassType As String = L.FixName(New String(fclsMain.FeatureDataEntries(CpType).Name)) & " (" & CpType & ")"

            Dim Hdgtext As String = Format(fclsMain.FeatureEntryDataTable(i).Facing, "#0.0")
            Dim OffX As String = Format(fclsMain.FeatureEntryDataTable(i).Offset.x, "#0.00")
            Dim OffY As String = Format(fclsMain.FeatureEntryDataTable(i).Offset.y, "#0.00")
            dgvFed.Rows.Add(New Object() {i, FedRowNr, ClassType, North, East, Hdgtext, fclsMain.FeatureEntryDataTable(i).Value,
                                          ValueText(fclsMain.FeatureEntryDataTable(i).Value), FedStatus, fclsMain.FeatureDataEntries(CpType).HitPoints, OffX, OffY, DistFT})
            ' NumRows counts the rows added so far, so before sorting it is the new row's index;
            ' the row's colour moves with it when Sort reorders.
            If TgtBld = c And Not TgtBld = 255 Then
                dgvFed.Rows(NumRows).DefaultCellStyle.BackColor = Color.LightGreen
                Target = i
                lblSelOffsetX.Text = "Sel X: " & ObjFeetTempX
                lblSelOffsetY.Text = "Sel Y: " & ObjFeetTempY
            End If
            NumRows += 1
        Next

        ' Always descending on SortColumn; the default of 6 puts the highest Value first.
        dgvFed.Sort(dgvFed.Columns(SortColumn), System.ComponentModel.ListSortDirection.Descending)

        ' SelRow is a position, so after a new sort it may select a different feature.
        If dgvFed.Rows.Count > SelRow Then
            dgvFed.Rows(SelRow).Selected = True
            dgvFed.CurrentCell = dgvFed.Rows(SelRow).Cells(0)
        End If

        ' The saved index is -1 on an empty grid or can exceed the new row count; the exception
        ' from the assignment is ignored.
        Try
            dgvFed.FirstDisplayedScrollingRowIndex = CurRow
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Re-centres on the feature in the selected grid row. NewCnt holds that feature's offset,
    ''' negated, which DrawFeatures adds to every feature. DrawRecon runs before SetMapLocation, so
    ''' the zoom stored there only reaches the control on the next redraw.
    ''' </summary>
    Private Sub SetFeatureAsCenter()
        Dim FedNr As Integer = -1
        Dim i As Integer

        For i = 0 To dgvFed.Rows.Count - 1
            If dgvFed.Rows(i).Selected = True Then
                dgvFed.CurrentCell = dgvFed(0, i)
                FedNr = dgvFed.CurrentCell.Value
                SelRow = i
            End If
        Next
        If FedNr <> -1 Then
            ' Example: a feature at offset (300, -150) gives NewCnt (-300, 150), which puts it on
            ' the map centre in DrawFeatures before the km fraction is added.
            NewCntX = fclsMain.FeatureEntryDataTable(FedNr).Offset.x * -1.0F
            NewCntY = fclsMain.FeatureEntryDataTable(FedNr).Offset.y * -1.0F

            DrawRecon()
            SetMapLocation(NewCntX, NewCntY)
        End If
    End Sub

    ''' <summary>
    ''' Bands: 0 is Zero, 1 to 9 Very Low, up to 24 Low, up to 39 Medium, up to 49 High, and 50 or
    ''' more Very High.
    ''' </summary>
    Private Function ValueText(ByVal Value As Integer) As String
        Dim vt As String

        If Value = 0 Then
            vt = "Zero"
        ElseIf Value > 0 And Value < 10 Then
            vt = "Very Low"
        ElseIf Value < 25 Then
            vt = "Low"
        ElseIf Value < 40 Then
            vt = "Medium"
        ElseIf Value < 50 Then
            vt = "High"
        Else
            vt = "Very High"
        End If
        Return vt
    End Function

    ''' <summary>
    ''' Writes status n (0 no damage, 1 repaired, 2 damaged, 3 destroyed) for the feature at
    ''' position f into the objective's delta row. Nothing changes when there is no delta row or the
    ''' status already matches. Data from file version 107 on keeps one byte per feature; older data
    ''' packs four features into a byte, two bits each.
    ''' </summary>
    Private Sub SetFeatureStatus(ByVal f As Integer, ByVal n As Integer)
        Dim Status As Integer = f \ 4

        If ObjDeltaRow = -1 Then
            MessageBox.Show("Objective not found in the ObjetiveDelta list, can't change the status for now", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If fclsMain.GetFeatureStatus(ObjDeltaRow, f) = n Then
            Exit Sub
        End If

        If fclsMain.intFileVer >= 107 Then
            ' When a feature's Flags has bit value 2 set, destroyed or repaired is also passed to
            ' its neighbours f-1 and f+1, those the objective has. Damaged and no damage stay on the one feature.
            If n = 3 OrElse n = 1 Then      'New  Approach, when destroyed or repaired then maybe check true value
                If f > 0 AndAlso (fclsMain.FeatureEntryDataTable(fclsMain.ObjectDataEntries(SelObj).FirstFeature + f).Flags And 2) Then
                    fclsMain.ObjectiveDeltaTable(ObjDeltaRow).fStatus(f - 1) = CByte(n)
                End If

                If f + 1 < fclsMain.ObjectiveDeltaTable(ObjDeltaRow).fStatus.Length AndAlso (fclsMain.FeatureEntryDataTable(fclsMain.ObjectDataEntries(SelObj).FirstFeature + f).Flags And 2) Then
                    fclsMain.ObjectiveDeltaTable(ObjDeltaRow).fStatus(f + 1) = CByte(n)
                End If
            End If

            If Status < fclsMain.ObjectiveDeltaTable(ObjDeltaRow).fStatus.Length Then
                fclsMain.ObjectiveDeltaTable(ObjDeltaRow).fStatus(f) = CByte(n)
            End If

        Else
            ' Older data passes destroyed and repaired on through ObjectiveClass_SetFeatureStatus,
            ' which keeps walking while linked features have bit value 2 set.
            If n = 3 OrElse n = 1 Then      'New  Approach, when destroyed or repaired then maybe check true value
                If (fclsMain.FeatureEntryDataTable(fclsMain.ObjectDataEntries(SelObj).FirstFeature + f).Flags And 2) Then
                    ObjectiveClass_SetFeatureStatus(f - 1, n, f)
                End If

                If (fclsMain.FeatureEntryDataTable(fclsMain.ObjectDataEntries(SelObj).FirstFeature + f).Flags And 2) Then
                    ObjectiveClass_SetFeatureStatus(f + 1, n, f)
                End If
            End If

            ' Packed write to byte f \ 4 at bits 2 * (f mod 4). Example: f = 6 with n = 3 uses
            ' byte 1 with a shift of 4. The mask 3 << 4 clears bits 4 and 5 and n << 4 sets them,
            ' leaving the byte's other three features as they were.
            f -= Status * 4
            If Status < fclsMain.ObjectiveDeltaTable(ObjDeltaRow).fStatus.Length Then
                fclsMain.ObjectiveDeltaTable(ObjDeltaRow).fStatus(Status) = CByte(fclsMain.ObjectiveDeltaTable(ObjDeltaRow).fStatus(Status) And Not (3 << f * 2) Or (n << f * 2))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recursive step for older data: sets feature f to n in the packed bytes. For destroyed or
    ''' repaired, when f has bit value 2 set, it goes on to the neighbour it did not come from, so a
    ''' linked run of features all change. It stops at a feature that already holds n.
    ''' </summary>
    Private Sub ObjectiveClass_SetFeatureStatus(ByVal f As Integer, ByVal n As Integer, ByVal from As Integer)
        Dim Status As Integer = f \ 4

        If fclsMain.GetFeatureStatus(ObjDeltaRow, f) = n Then
            Exit Sub
        End If

        If n = 3 OrElse n = 1 Then
            If from <> f - 1 AndAlso (fclsMain.FeatureEntryDataTable(fclsMain.ObjectDataEntries(SelObj).FirstFeature + f).Flags And 2) Then
                ObjectiveClass_SetFeatureStatus(f - 1, n, f)
            End If

            If from <> (f + 1) AndAlso (fclsMain.FeatureEntryDataTable(fclsMain.ObjectDataEntries(SelObj).FirstFeature + f).Flags And 2) Then
                ObjectiveClass_SetFeatureStatus(f + 1, n, f)
            End If
        End If

        f -= Status * 4
        fclsMain.ObjectiveDeltaTable(ObjDeltaRow).fStatus(Status) = CByte(fclsMain.ObjectiveDeltaTable(ObjDeltaRow).fStatus(Status) And Not (3 << f * 2) Or (n << f * 2))
    End Sub

    ''' <summary>
    ''' Text for the Status column: 1 REPAIRED, 2 DAMAGED and 3 DESTROYED; 0 shows blank and any
    ''' other value NO_DAMAGE.
    ''' </summary>
    Private Function StatusText(ByVal Status As Integer) As String
        Dim St As String = ""

        Select Case Status
            Case 0
                St = ""
            Case 1
                St = "REPAIRED"
            Case 2
                St = "DAMAGED"
            Case 3
                St = "DESTROYED"
            Case Else
                St = "NO_DAMAGE"
        End Select
        Return St
    End Function

    ''' <summary>
    ''' Timer step: turns the mouse position on cntFedMap into a map pixel, a feet offset from the
    ''' objective and absolute feet. It then shows the coordinates and terrain elevation and runs
    ''' MouseContact.
    ''' </summary>
    Public Sub SetPosLabels()
        Dim c As New clsCoordinates
        Dim CoordsAreBoth1 As String
        Dim North1, East1 As String
        Dim ZoomF2 As Double

        ' The zoom label shows MapZoom times ZoomLimit, while the position maths below uses the
        ' control's own ZoomFactor.
        ZoomF2 = fclsMain.MapZoom * cntFedMap.ZoomLimit

        If ZoomF2 = 0 Then ZoomF2 = 1
        lblZoom.Text = CStr(ZoomF2)

        ZoomF2 = cntFedMap.ZoomFactor

        ' Mouse pixels divided by zoom, plus the control's origin, give the map pixel.
        Dim Xp As Double = cntFedMap.MouseX / ZoomF2
        Dim yp As Double = cntFedMap.MouseY / ZoomF2
        Dim GridSize As Double

        ' GridSize is pixels per foot, the inverse of ScaleFact. Example with Grid 5 on 4096: map
        ' pixel x 2867 is 819 right of centre and gives CurFeet.X = 819 / GridSize, about one km
        ' in feet.
        GridSize = SetMapSize / (Grid * L.FEET_PER_KM)
        CurPos.X = CSng(cntFedMap.OrigX + Xp)
        CurPos.Y = CSng(cntFedMap.OrigY + yp)
        Dim TempX As Double = CurPos.X - SetMapSize / 2
        ' Y is flipped as in DrawFeatures, and subtracting NewCnt removes the re-centre shift so
        ' CurFeet can be compared with feature offsets.
        Dim TempY As Double = SetMapSize - CurPos.Y - SetMapSize / 2
        CurFeet.X = CSng(TempX / GridSize - NewCntX)
        CurFeet.Y = CSng(TempY / GridSize - NewCntY)

        Dim FeetX As Double = ObjFeetX + CurFeet.X
        Dim FeetY As Double = ObjFeetY + CurFeet.Y

        lblOffset.Text = "X: " & Math.Round(CurFeet.X, 0) & " Y: " & Math.Round(CurFeet.Y, 0)
        lblFeet.Text = "X: " & Math.Round(FeetX, 0) & " Y: " & Math.Round(FeetY, 0)

        ' A new converter on each tick, given the same theatre settings as objC.
        c.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        c.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        c.CampW = fclsMain.CampW
        c.CampH = fclsMain.CampH
        c.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        c.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta

        CoordsAreBoth1 = ""

        CoordsAreBoth1 = c.FeetToCoordsBoth(FeetY, FeetX)
        North1 = c.GetNorthDeg(CoordsAreBoth1)
        East1 = c.GetEastDeg(CoordsAreBoth1)
        Dim Elevation As Integer
        Try
            If fclsMain.NewTerrainElvLoaded Then
                ' Elevation lookups take Y before X; a failed lookup shows 0.
                Elevation = fclsMain.ReadNewTerrainElvLoc(CSng(FeetY), CSng(FeetX))
            Else
                Elevation = fclsMain.GetTerrainHeight(CSng(FeetY), CSng(FeetX))
            End If
        Catch ex As Exception
            Elevation = 0
        End Try

        lblCurCoord.Text = "N " & North1 & " - E " & East1 & " elv:" & Elevation & "'"
        MouseContact()

    End Sub

    ''' <summary>
    ''' Hover test: the first feature whose offset lies within 100 feet of CurFeet in both X and Y
    ''' gets a name label at the pointer and a hand cursor. If fclsMain.SelectObj is set, the action
    ''' list opens there too. With no hit, the label hides, SelectObj is cleared and the map
    ''' repaints.
    ''' </summary>
    Private Sub MouseContact()
        Dim Cont As Integer
        Dim lblp As Integer
        Dim lbltp As Integer
        Dim ClassTable As Integer
        Dim DataType As Integer
        Dim ProperName As String
        Dim i As Integer

        lblIgnore.Text = ""

        If IsNothing(fclsMain.ObjectDataEntries) Then Exit Sub
        If SelObj > fclsMain.ObjectDataEntries.Length Then Exit Sub

        For i = 0 To fclsMain.ObjectDataEntries(SelObj).Features - 1

            Cont = fclsMain.ObjectDataEntries(SelObj).FirstFeature + i

            ' Reset on each pass, so a hit that is then ignored does not last: CurContact ends as
            ' -1 unless a later feature is hit.
            CurContact = -1
            If CurFeet.X >= fclsMain.FeatureEntryDataTable(Cont).Offset.x - 100 And CurFeet.X <= fclsMain.FeatureEntryDataTable(Cont).Offset.x + 100 Then
                If CurFeet.Y >= fclsMain.FeatureEntryDataTable(Cont).Offset.y - 100 And CurFeet.Y <= fclsMain.FeatureEntryDataTable(Cont).Offset.y + 100 Then
                    ClassTable = fclsMain.FeatureEntryDataTable(Cont).Index
                    DataType = fclsMain.classTableEntries(ClassTable).dataType
                    ProperName = L.FixName(New String(fclsMain.FeatureDataEntries(DataType).Name))

                    CurContact = Cont
                    If fclsMain.SelectObj Then
                        ShowSelectList()
                    End If

                    ' Features whose data is flagged Ignore are passed over while Ignore is
                    ' checked and Draw everything is not.
                    If chbIgnore.Checked AndAlso fclsMain.FeatureInfoTable(DataType).Ignore = 1 AndAlso chbDrawEverything.Checked = False Then
                        Continue For
                    Else
                        Cursor = Cursors.Hand
                        lblp = cntFedMap.MouseX - 10
                        lbltp = cntFedMap.MouseY - 10
                        lblInfo.Location = New Point(lblp + 10, lbltp)
                        lblInfo.Text = ProperName
                        lblInfo.Visible = True
                        lblInfo.BringToFront()
                        ' The label hides while the action list is open so it does not cover it.
                        If lsbSelect.Visible Then
                            lblInfo.Visible = False
                        End If
                        Exit Sub
                    End If
                End If
            End If
        Next

        fclsMain.SelectObj = False

        lblInfo.Visible = False
        cntFedMap.Refresh()

    End Sub

    Private Sub ShowSelectList()
        Dim SelectListLocation As Point

        ' Opens lsbSelect at the mouse position on the map, in front of the other controls.
        SelectListLocation = New Point(cntFedMap.MouseX, cntFedMap.MouseY)
        lsbSelect.Location = New Point(SelectListLocation)
        lsbSelect.Visible = True
        lsbSelect.BringToFront()
    End Sub

    ''' <summary>
    ''' Opens the 3D model of the feature at global index FedNr; nothing happens when its class has
    ''' no visual type (-1). Newer builds use clsModelInBms with the visual type, older ones
    ''' clsOglLod with the number of LOD 0.
    ''' </summary>
    Private Sub ViewModel(ByVal FedNr As Integer)
        Dim vis2 As Integer
        vis2 = fclsMain.FeatureEntryDataTable(FedNr).Index
        Dim VisType As Integer = fclsMain.classTableEntries(vis2).visType(0)
        If VisType = -1 Then Exit Sub
        Dim Lod0 As String
        ' Lod0 is read before the build check, so the HDR parent entry is looked up on both paths.
        Lod0 = CStr(fclsMain.HDRTable.Parents(VisType).Lods(0).Nr)

        If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20413 Then
            Dim oInBms As New clsModelInBms With {.FalconDir = fclsMain.strFalconDir, .Theater = fclsMain.Theater}
            oInBms.ViewModel(VisType, 0)
            Return
        End If

        Dim olu As New clsOglLod With {.Build = fclsMain.Build, .ProgramPath = fclsMain.ProgramPath, .FalconDir = fclsMain.strFalconDir, .objectdir = fclsMain.objectdir}
        olu.ViewModel(Lod0)

    End Sub

    ''' <summary>
    ''' Opens fclsHdr for the feature's visual type without waiting for it to close; a visual type
    ''' of -1 opens nothing.
    ''' </summary>
    Private Sub ShowHDR(ByVal FedNr As Integer)
        Dim vis2 As Integer
        vis2 = fclsMain.FeatureEntryDataTable(FedNr).Index
        Dim VisType As Integer
        VisType = fclsMain.classTableEntries(vis2).visType(0)

        If VisType = -1 Then Exit Sub

        Dim frmHdr As New fclsHdr
        frmHdr.ParentNr = VisType
        frmHdr.Show()
    End Sub

End Class
End Namespace
