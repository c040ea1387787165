Namespace MissionCommander
Partial Public Class fclsTerrainElevation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Unit constants of the campaign grid, taken from the library.
    ''' </summary>
    Private Const FEET_PER_KM As Single = CampLib.FEET_PER_KM
    Private Const KM_TO_FT As Single = CampLib.KM_TO_FT
    Private Const FEET_PER_METER As Single = 1.0F / CampLib.FT_TO_METERS

    ''' <summary>
    ''' Paints the brush under the mouse into the layer of the checked mode. The left button sets,
    ''' the right button (or a held Ctrl) clears. Terrain mode adds or removes cells of the selected
    ''' area's list chosen by the Locations radio buttons, or with Direct Elevation sets the height
    ''' cells to the set elevation. Trees, water map, coastline and global alpha change the cells
    ''' held in memory, written to their files when the view moves or the form closes. Water height
    ''' is written cell by cell at once, so it is painted on clicks only, not while dragging, and
    ''' only with a water height map.
    ''' </summary>
    Private Sub PaintOnTerrain(ByVal e As MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.None Then Exit Sub
        If blnLoading Or StoredBmp Is Nothing Then Exit Sub
        Dim blnClear As Boolean = (e.Button = Windows.Forms.MouseButtons.Right) Or blnCtlPushed

        Dim intBrush As Integer = 1
        If blnTwo Then intBrush = 2
        If blnThree Then intBrush = 3
        If blnFour Then intBrush = 4
        If blnFive Then intBrush = 5
        If blnSeven Then intBrush = 7
        If blnNine Then intBrush = 9

        ' Cells across the picture per layer, as UpdateMapPostion counts them.
        Dim intCells As Integer = 16
        If fclsMain.CampaignTable(0).TheaterSizeX = 2048 Then intCells = 8
        Dim intElvCells As Integer = intCells
        If blnHighResElv Then intElvCells = intCells * 2
        Dim intCol As Integer = CInt(Math.Floor(e.X * Grid * intCells / picTerrainElevation.Width))
        Dim intRow As Integer = CInt(Math.Floor(e.Y * Grid * intCells / picTerrainElevation.Width))
        Dim intElvCol As Integer = CInt(Math.Floor(e.X * Grid * intElvCells / picTerrainElevation.Width))
        Dim intElvRow As Integer = CInt(Math.Floor(e.Y * Grid * intElvCells / picTerrainElevation.Width))
        Dim intRawCol As Integer = CInt(Math.Floor(e.X * Grid * 32 / picTerrainElevation.Width))
        Dim intRawRow As Integer = CInt(Math.Floor(e.Y * Grid * 32 / picTerrainElevation.Width))

        If rbnWaterMode.Checked And (e.Clicks = 0 Or WaterRows <= 0) Then Exit Sub
        ' Trees are painted only where a forest map was read (the cells are written back into it).
        If rbnTreeMode.Checked And ForestRows <= 0 Then Exit Sub

        For dr As Integer = -(intBrush - 1) \ 2 To intBrush \ 2
            For dc As Integer = -(intBrush - 1) \ 2 To intBrush \ 2
                If rbnTerrainMode.Checked Then
                    If chbDirectElevation.Checked Then
                        If Not blnClear AndAlso InCells(elvCell, intElvRow + dr, intElvCol + dc) Then
                            If Not (chbRaiseTerrainOnly.Checked And elvCell(intElvRow + dr, intElvCol + dc) > numElevation.Value) Then
                                elvCell(intElvRow + dr, intElvCol + dc) = CInt(numElevation.Value)
                                SaveElevation = True
                            End If
                        End If
                    ElseIf FlatData IsNot Nothing AndAlso SelFlat >= 0 AndAlso SelFlat < FlatData.Length Then
                        PaintAreaCell(New Point(Loc.X + dc, Loc.Y + dr), blnClear)
                    End If
                ElseIf rbnTreeMode.Checked Then
                    If InCells(cell, intRow + dr, intCol + dc) Then
                        cell(intRow + dr, intCol + dc).Forest = If(blnClear, CByte(0), CByte(numTreeDrawValue.Value))
                        SaveForest = True
                    End If
                ElseIf rbnWaterMode.Checked Then
                    If Not blnClear AndAlso InCells(cell, intRow + dr, intCol + dc) Then
                        cell(intRow + dr, intCol + dc).Water = CInt(numWaterDrawValue.Value)
                        ProcessWater(WaterLoc.Y + dr, WaterLoc.X + dc, CInt(numWaterDrawValue.Value))
                    End If
                ElseIf rbnWaterRawMode.Checked Then
                    If InCells(waterCell, intRawRow + dr, intRawCol + dc) Then
                        Dim intWater As Integer = GetWaterValue(RawWaterType())
                        If blnClear Then intWater = GetWaterValue("No Water")
                        If chbWaterReplace.Checked Then
                            If waterCell(intRawRow + dr, intRawCol + dc) <> GetWaterValue(cboReplaceFrom.Text) Then intWater = -1
                            If intWater <> -1 Then intWater = GetWaterValue(cboReplaceTo.Text)
                        End If
                        If intWater <> -1 Then
                            waterCell(intRawRow + dr, intRawCol + dc) = CByte(intWater)
                            SaveWaterMap = True
                        End If
                    End If
                ElseIf rbnCoastlineMode.Checked Then
                    If InCells(CoastCell, intRawRow + dr, intRawCol + dc) Then
                        CoastCell(intRawRow + dr, intRawCol + dc) = If(blnClear, CByte(0), CByte(255))
                        SaveCoastline = True
                    End If
                ElseIf rbnGlobalAlphaRedMode.Checked Then
                    If InCells(GlobalAlphaRed, intRow + dr, intCol + dc) Then
                        GlobalAlphaRed(intRow + dr, intCol + dc) = If(blnClear, CByte(255), CByte(numGlobalAlphaRed.Value))
                        SaveGlobalAlphaRed = True
                    End If
                End If
            Next
        Next

        DrawAreas(False, False, False, False)
    End Sub

    ''' <summary>
    ''' Adds a height map cell to, or removes it from, the selected area's list chosen by the
    ''' Locations radio buttons (normal cells or soft ring 1 to 3).
    ''' </summary>
    Private Sub PaintAreaCell(ByVal ptCell As Point, ByVal blnClear As Boolean)
        If rbnSoft1.Checked Then
            If blnClear Then DeleteLocSoft1(SelFlat, ptCell) Else If LocInSoft1List(SelFlat, ptCell) < 0 Then AddSoft1(SelFlat, ptCell)
        ElseIf rbnSoft2.Checked Then
            If blnClear Then DeleteLocSoft2(SelFlat, ptCell) Else If LocInSoft2List(SelFlat, ptCell) < 0 Then AddSoft2(SelFlat, ptCell)
        ElseIf rbnSoft3.Checked Then
            If blnClear Then DeleteLocSoft3(SelFlat, ptCell) Else If LocInSoft3List(SelFlat, ptCell) < 0 Then AddSoft3(SelFlat, ptCell)
        Else
            If blnClear Then DeleteLoc(SelFlat, ptCell) Else If LocInList(SelFlat, ptCell) < 0 Then AddLoc(SelFlat, ptCell)
        End If
    End Sub

    ''' <summary>
    ''' The water type of the checked raw water radio button, in the texts GetWaterValue reads.
    ''' </summary>
    Private Function RawWaterType() As String
        If rbnSea.Checked Then Return "Sea"
        If rbnCoast.Checked Then Return "Coast"
        If rbnNoWater.Checked Then Return "No Water"
        Return "Inland"
    End Function

    ''' <summary>
    ''' True when row and column lie inside the two-dimensional cell array.
    ''' </summary>
    Private Shared Function InCells(ByVal aCells As Array, ByVal intRow As Integer, ByVal intCol As Integer) As Boolean
        Return aCells IsNot Nothing AndAlso intRow >= 0 AndAlso intCol >= 0 AndAlso
            intRow <= aCells.GetUpperBound(0) AndAlso intCol <= aCells.GetUpperBound(1)
    End Function

End Class
End Namespace
