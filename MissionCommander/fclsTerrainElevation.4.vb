' Connects the terrain elevation editor's buttons, spinners, check boxes, radio buttons and map
' picture box to the form's editing and drawing routines. Most handlers change shared form state,
' such as the selected flat area, Grid, the draw mode or the hi-res tile selection, and then
' redraw: usually DrawRecon for the base map, then DrawAreas for the overlays, plus FillFlatList
' when the flat-area list may have changed. Before the draw mode or grid size changes, edits
' marked by the Save* flags are written out through the Process* routines. The blnLoading flag
' stops several handlers while the form is being filled, and a check on m_MinorPart and m_Build
' chooses between two hi-res tile workflows.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsTerrainElevation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Empties one location list of the selected flat area, chosen by whichever of the four list
    ''' radio buttons is checked, and then refreshes the list and the drawing.
    ''' </summary>
    Private Sub btnDelSelLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelSelLoc.Click

        ' The guard tests only the normal Locations array, even when a soft list is the one being
        ' cleared, so nothing happens while Locations is Nothing. SelFlat is used as an index into
        ' FlatData without a range check here.
        If FlatData IsNot Nothing AndAlso FlatData(SelFlat).Locations IsNot Nothing Then

            If rbnNormal.Checked = True Then
                ' Array.Resize to zero leaves an empty array rather than Nothing, so the count
                ' written next is 0 and later code can still read Length.
                Array.Resize(FlatData(SelFlat).Locations, 0)
                FlatData(SelFlat).numLoc = FlatData(SelFlat).Locations.Length
            ElseIf rbnSoft1.Checked = True Then
                Array.Resize(FlatData(SelFlat).LocSoft1, 0)
                FlatData(SelFlat).numSoft1 = FlatData(SelFlat).LocSoft1.Length
            ElseIf rbnSoft2.Checked = True Then
                Array.Resize(FlatData(SelFlat).LocSoft2, 0)
                FlatData(SelFlat).numSoft2 = FlatData(SelFlat).LocSoft2.Length
            ElseIf rbnSoft3.Checked = True Then
                Array.Resize(FlatData(SelFlat).LocSoft3, 0)
                FlatData(SelFlat).numSoft3 = FlatData(SelFlat).LocSoft3.Length
            End If

            ' The list is refilled before the redraw so both show the emptied location list.
            FillFlatList()
            DrawAreas(False, False, False, False)

        End If

    End Sub

    ''' <summary>
    ''' Both move buttons share MoveAreaUpDown; True moves the selected area up and False moves it
    ''' down.
    ''' </summary>
    Private Sub btnMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUp.Click
        MoveAreaUpDown(True)
    End Sub

    Private Sub btnMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDown.Click
        MoveAreaUpDown(False)
    End Sub

    ''' <summary>
    ''' Jumps the map back to the position in the X/Y spinners, rebuilding the base image and
    ''' overlays there.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

        ' Ignored while the form is loading, because the spinners may not hold final values yet.
        If blnLoading = True Then
            Exit Sub
        End If

        ' The spinner shows only part of the coordinate; the stored remainder is added back. For
        ' example, spinner 120 with OrigRemainX 0.5 gives m_X 120.5.
        m_X = CDbl(numX.Value) + OrigRemainX
        m_Y = CDbl(numY.Value) + OrigRemainY

        ' Clears the control-key state so the jump does not carry a pending Ctrl action into the
        ' next map click.
        blnCtlPushed = False

        ' Drawing errors are swallowed. The cursor reset below sits outside the Try, so the wait
        ' cursor is cleared even after a failure.
        Try
            Me.Cursor = Cursors.WaitCursor
            DrawRecon()
            DrawAreas(True, False, False, False)

            GC.Collect()

        Catch ex As Exception

        End Try

        Me.Cursor = Cursors.Arrow
        GC.Collect()

    End Sub

    Private Sub btnWaterHeightAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWaterHeightAll.Click
        WaterHeightMoveAll()
    End Sub


    ''' <summary>
    ''' The cursor is reset here whatever the soft-location routine left it as.
    ''' </summary>
    Private Sub btnRemoveSoft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveSoft.Click
        RemoveAllSoft()
        DrawAreas(False, False, False, False)
        FillFlatList()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same follow-up as removal: redraw the areas, refill the list, then restore the arrow cursor.
    ''' </summary>
    Private Sub btnAddSoft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSoft.Click
        AutoSelSoft()
        DrawAreas(False, False, False, False)
        FillFlatList()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The global alpha edge routines change map data only, so just the overlays are redrawn and
    ''' the flat list is left alone.
    ''' </summary>
    Private Sub btnGlobalAlphaAddEdge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGlobalAlphaAddEdge.Click
        GlobalAlphaAddEdge()
        DrawAreas(False, False, False, False)
    End Sub

    Private Sub btnGlobalAlphaRemoveEdge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGlobalAlphaRemoveEdge.Click
        GlobalAlphaRemoveEdge()
        DrawAreas(False, False, False, False)
    End Sub

    ''' <summary>
    ''' No redraw follows the conversion in this handler.
    ''' </summary>
    Private Sub btnHiResConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHiResConvert.Click
        HiResConvert()
    End Sub

    Private Sub btnInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInfo.Click
        Dim myTerrainInfo As New fclsTerrainInfo
        myTerrainInfo.ShowDialog()
    End Sub

    Private Sub btnColorInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorInfo.Click
        MessageBox.Show("Yellow - Name is found multiple times." & ControlChars.CrLf _
                        & "Orange - Name is different. Check CampId.", "Info", MessageBoxButtons.OK)
    End Sub

    ''' <summary>
    ''' Deletes the whole HiRes cache folder for the theater in the first campaign table entry,
    ''' including all subfolders, with no confirmation. A missing folder is skipped, and
    ''' CampaignTable must hold at least one entry.
    ''' </summary>
    Private Sub btnDeleteTileCache_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteTileCache.Click
        Dim myCachePath As String = fclsMain.ProgramPath & "\TexturesNew\" & fclsMain.CampaignTable(0).TheaterName & "\HiRes\"
        If Directory.Exists(myCachePath) Then
            Directory.Delete(myCachePath, True)
        End If
    End Sub

    ''' <summary>
    ''' Both spinners are repainted before ChangeLocation runs, so the values shown match the ones
    ''' used. numY's handler does the same.
    ''' </summary>
    Private Sub numX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numX.ValueChanged
        numX.Refresh()
        numY.Refresh()
        ChangeLocation()
    End Sub

    Private Sub numY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numY.ValueChanged
        numX.Refresh()
        numY.Refresh()
        ChangeLocation()
    End Sub

    ''' <summary>
    ''' Shows the airbase name for the typed campaign id as soon as the value changes. If the id
    ''' matches no objective, the label keeps its previous text; only the Leave handler clears it.
    ''' </summary>
    Private Sub numCampID_ValueChanged(sender As System.Object, e As System.EventArgs) Handles numCampId.ValueChanged
        Dim myCampID As Int32
        myCampID = CType(numCampId.Value, Int32)

        Dim myObj As Int32
        myObj = GetObjByCampID(myCampID)

        ' A lookup result outside the objective table, such as a negative result, leaves the label
        ' unchanged.
        If myObj >= 0 And myObj < m_ObjectiveTable.Length Then
            lblCampIdName.Text = fclsMain.GetAirbaseName((CType(m_ObjectiveTable(myObj), CampaignBase)).id)
        End If
    End Sub

    ''' <summary>
    ''' Repeats the ValueChanged lookup on key release, so the label follows typing that has not yet
    ''' committed a new spinner value.
    ''' </summary>
    Private Sub numCampId_KeyUp(sender As Object, e As KeyEventArgs) Handles numCampId.KeyUp
        Dim myCampID As Int32
        myCampID = CType(numCampId.Value, Int32)

        Dim myObj As Int32
        myObj = GetObjByCampID(myCampID)

        If myObj >= 0 And myObj < m_ObjectiveTable.Length Then
            lblCampIdName.Text = fclsMain.GetAirbaseName((CType(m_ObjectiveTable(myObj), CampaignBase)).id)
        End If
    End Sub

    ''' <summary>
    ''' Commits the campaign id when the spinner loses focus. The list is rebuilt only when
    ''' UpdateDgvFlatlist is raised, and the flag is cleared afterwards so the next focus change
    ''' does not rebuild it again.
    ''' </summary>
    Private Sub numCampID_Leave(sender As Object, e As EventArgs) Handles numCampId.Leave
        UpdateCampId()

        If UpdateDgvFlatlist = True Then
            FillFlatList()
            UpdateDgvFlatlist = False
        End If

        ' The label reflects the committed objective m_ObjNr, not the raw spinner value, and is
        ' blanked when m_ObjNr is outside the table.
        If m_ObjNr >= 0 And m_ObjNr < m_ObjectiveTable.Length Then
            lblCampIdName.Text = fclsMain.GetAirbaseName((CType(m_ObjectiveTable(m_ObjNr), CampaignBase)).id)
        Else
            lblCampIdName.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The name and elevation fields follow the same pattern: apply the value, then rebuild the
    ''' flat list once if the flag asks for it.
    ''' </summary>
    Private Sub txtName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.Leave
        UpdateName()

        If UpdateDgvFlatlist = True Then
            FillFlatList()
            UpdateDgvFlatlist = False
        End If
    End Sub

    Private Sub txtElevation_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtElevation.Leave
        UpdateElevation()

        If UpdateDgvFlatlist = True Then
            FillFlatList()
            UpdateDgvFlatlist = False
        End If
    End Sub

    ''' <summary>
    ''' Enter applies the campaign id, refreshes the list if needed and updates the name label, the
    ''' same steps as the spinner's Leave handler.
    ''' </summary>
    Private Sub txtCampID_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            UpdateCampId()

            If UpdateDgvFlatlist = True Then
                FillFlatList()
                UpdateDgvFlatlist = False
            End If

            If m_ObjNr >= 0 And m_ObjNr < m_ObjectiveTable.Length Then
                lblCampIdName.Text = fclsMain.GetAirbaseName((CType(m_ObjectiveTable(m_ObjNr), CampaignBase)).id)
            Else
                lblCampIdName.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter applies the name right away, but the flat list is rebuilt only when the field loses
    ''' focus.
    ''' </summary>
    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        If e.KeyCode = Keys.Enter Then
            UpdateName()
        End If
    End Sub

    Private Sub txtElevation_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtElevation.KeyUp
        If e.KeyCode = Keys.Enter Then
            UpdateElevation()
        End If
    End Sub

    ''' <summary>
    ''' Writes out the pending tree, water map, coastline and global alpha edits.
    ''' </summary>
    Private Sub ProcessPendingCells()
        ' Pending elevation edits are not written here; the grid-size and mouse-wheel handlers
        ' flush them separately.
        If SaveForest = True Then
            ProcessTreesCells()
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
    End Sub

    ''' <summary>
    ''' Each mode button first flushes pending edits made under the old mode, then switches the draw
    ''' mode. Water replace and hi-res tile selection are switched off on every mode change, and the
    ''' global alpha value spinner is enabled.
    ''' </summary>
    Private Sub rbnTerrainMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnTerrainMode.Click
        ProcessPendingCells()

        SetDrawMode()
        chbWaterReplace.Checked = False
        SetWaterReplace()
        numGlobalAlphaRed.Enabled = True
        numHiResTile.Enabled = False
        chbSetHiresTile.Checked = False
    End Sub

    Private Sub rbnWaterMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnWaterMode.Click
        ProcessPendingCells()

        ' Entering a mode also turns on that mode's visibility box and applies it, so the layer
        ' being edited is always shown.
        SetDrawMode()
        chbShowWater.Checked = True
        SetWater()
        chbWaterReplace.Checked = False
        SetWaterReplace()
        numGlobalAlphaRed.Enabled = True
        numHiResTile.Enabled = False
        chbSetHiresTile.Checked = False
    End Sub

    Private Sub rbnWaterRawMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnWaterRawMode.Click
        ProcessPendingCells()

        SetDrawMode()
        chbShowRawWater.Checked = True
        SetWaterRaw()
        chbWaterReplace.Checked = False
        SetWaterReplace()
        numGlobalAlphaRed.Enabled = True
        numHiResTile.Enabled = False
        chbSetHiresTile.Checked = False
    End Sub

    Private Sub rbnCoastlineMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnCoastlineMode.Click
        ProcessPendingCells()

        SetDrawMode()
        chbShowCoastline.Checked = True
        SetCoastLine()
        chbWaterReplace.Checked = False
        SetWaterReplace()
        numGlobalAlphaRed.Enabled = True
        numHiResTile.Enabled = False
        chbSetHiresTile.Checked = False
    End Sub

    Private Sub rbnTreeMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnTreeMode.Click
        ProcessPendingCells()

        SetDrawMode()
        chbShowForest.Checked = True
        SetForest()
        chbWaterReplace.Checked = False
        SetWaterReplace()
        numGlobalAlphaRed.Enabled = True
        numHiResTile.Enabled = False
        chbSetHiresTile.Checked = False

    End Sub

    ''' <summary>
    ''' Global alpha mode turns on the global alpha and hi-res tile layers. Whether tile selection
    ''' is switched on depends on the version check.
    ''' </summary>
    Private Sub rbnGlobalAlphaRedMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnGlobalAlphaRedMode.Click

        Me.Cursor = Cursors.WaitCursor

        ProcessPendingCells()

        ' Uses the same version check as the hi-res tile click handlers. When it passes and the
        ' form is not loading, tile selection is switched on and the base map is rebuilt.
        ' Otherwise tile selection is turned off.
        If m_MinorPart >= 37 And m_Build >= 24823 Then
            If blnLoading = False Then
                chbSetHiresTile.Checked = True

                DrawRecon()
                GC.Collect()
            End If
        Else
            chbSetHiresTile.Checked = False
        End If

        SetDrawMode()
        chbShowGlobalAlphaRed.Checked = True
        chbShowHiResTiles.Checked = True
        SetGlobal()
        chbWaterReplace.Checked = False
        SetWaterReplace()
        numGlobalAlphaRed.Enabled = True
        numHiResTile.Enabled = False

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Sets the brush grid to 3 after flushing all pending edits, elevation included, then rebuilds
    ''' the base map and overlays. The 5 to 13 grid handlers differ only in the value written to
    ''' Grid.
    ''' </summary>
    Private Sub rbn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbn3.Click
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

        ' Grid is set before SetBrush so the brush is rebuilt for the new size.
        Grid = 3
        SetBrush(True)

        Try

            Me.Cursor = Cursors.WaitCursor
            DrawRecon()
            GC.Collect()

            Dim myWater As Boolean = False
            Dim myRawWater As Boolean = False
            Dim myGlobalAlphaRed As Boolean = False

            ' The overlay flags passed to DrawAreas mirror the visibility check boxes.
            If chbShowWater.Checked = True Then
                myWater = True
            End If

            If chbShowRawWater.Checked = True Then
                myRawWater = True
            End If

            ' The coastline display reuses the raw-water flag; no separate coastline argument is
            ' passed to DrawAreas.
            If chbShowCoastline.Checked = True Then
                myRawWater = True
            End If

            If chbShowGlobalAlphaRed.Checked = True Then
                myGlobalAlphaRed = True
            End If

            ' Errors in this redraw are swallowed, and the cursor reset after End Try still runs.
            DrawAreas(True, myWater, myRawWater, myGlobalAlphaRed)

        Catch ex As Exception

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub rbn5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbn5.Click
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

        Grid = 5
        SetBrush(True)

        Try

            Me.Cursor = Cursors.WaitCursor
            DrawRecon()
            GC.Collect()

            Dim myWater As Boolean = False
            Dim myRawWater As Boolean = False
            Dim myGlobalAlphaRed As Boolean = False

            If chbShowWater.Checked = True Then
                myWater = True
            End If

            If chbShowRawWater.Checked = True Then
                myRawWater = True
            End If

            If chbShowCoastline.Checked = True Then
                myRawWater = True
            End If

            If chbShowGlobalAlphaRed.Checked = True Then
                myGlobalAlphaRed = True
            End If

            DrawAreas(True, myWater, myRawWater, myGlobalAlphaRed)

        Catch ex As Exception

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub rbn7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbn7.Click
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

        Grid = 7
        SetBrush(True)

        Try

            Me.Cursor = Cursors.WaitCursor
            DrawRecon()
            GC.Collect()

            Dim myWater As Boolean = False
            Dim myRawWater As Boolean = False
            Dim myGlobalAlphaRed As Boolean = False

            If chbShowWater.Checked = True Then
                myWater = True
            End If

            If chbShowRawWater.Checked = True Then
                myRawWater = True
            End If

            If chbShowCoastline.Checked = True Then
                myRawWater = True
            End If

            If chbShowGlobalAlphaRed.Checked = True Then
                myGlobalAlphaRed = True
            End If

            DrawAreas(True, myWater, myRawWater, myGlobalAlphaRed)

        Catch ex As Exception

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub rbn9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbn9.Click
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

        Grid = 9
        SetBrush(True)

        Try

            Me.Cursor = Cursors.WaitCursor
            DrawRecon()
            GC.Collect()

            Dim myWater As Boolean = False
            Dim myRawWater As Boolean = False
            Dim myGlobalAlphaRed As Boolean = False

            If chbShowWater.Checked = True Then
                myWater = True
            End If

            If chbShowRawWater.Checked = True Then
                myRawWater = True
            End If

            If chbShowCoastline.Checked = True Then
                myRawWater = True
            End If

            If chbShowGlobalAlphaRed.Checked = True Then
                myGlobalAlphaRed = True
            End If

            DrawAreas(True, myWater, myRawWater, myGlobalAlphaRed)

        Catch ex As Exception

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub rbn11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbn11.Click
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

        Grid = 11
        SetBrush(True)

        Try

            Me.Cursor = Cursors.WaitCursor
            DrawRecon()
            GC.Collect()

            Dim myWater As Boolean = False
            Dim myRawWater As Boolean = False
            Dim myGlobalAlphaRed As Boolean = False

            If chbShowWater.Checked = True Then
                myWater = True
            End If

            If chbShowRawWater.Checked = True Then
                myRawWater = True
            End If

            If chbShowCoastline.Checked = True Then
                myRawWater = True
            End If

            If chbShowGlobalAlphaRed.Checked = True Then
                myGlobalAlphaRed = True
            End If

            DrawAreas(True, myWater, myRawWater, myGlobalAlphaRed)

        Catch ex As Exception

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub rbn13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbn13.Click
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

        Grid = 13
        SetBrush(True)

        Try

            Me.Cursor = Cursors.WaitCursor
            DrawRecon()
            GC.Collect()

            Dim myWater As Boolean = False
            Dim myRawWater As Boolean = False
            Dim myGlobalAlphaRed As Boolean = False

            If chbShowWater.Checked = True Then
                myWater = True
            End If

            If chbShowRawWater.Checked = True Then
                myRawWater = True
            End If

            If chbShowCoastline.Checked = True Then
                myRawWater = True
            End If

            If chbShowGlobalAlphaRed.Checked = True Then
                myGlobalAlphaRed = True
            End If

            DrawAreas(True, myWater, myRawWater, myGlobalAlphaRed)

        Catch ex As Exception

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Each height-step button just redraws the overlays. Any exception is caught and only restores
    ''' the arrow cursor.
    ''' </summary>
    Private Sub rbn10Feet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbn10Feet.Click
        Try

            DrawAreas(False, False, False, False)

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub rbn20Feet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbn20Feet.Click
        Try

            DrawAreas(False, False, False, False)

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub rbn50Feet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbn50Feet.Click
        Try

            DrawAreas(False, False, False, False)

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub rbn100Feet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbn100Feet.Click
        Try

            DrawAreas(False, False, False, False)

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub


    ''' <summary>
    ''' Every brush button rebuilds the brush the same way, through SetBrush(True).
    ''' </summary>
    Private Sub rbnBrush1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnBrush1.Click
        SetBrush(True)
    End Sub

    Private Sub rbnBrush2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnBrush2.Click
        SetBrush(True)
    End Sub

    Private Sub rbnBrush3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnBrush3.Click
        SetBrush(True)
    End Sub

    Private Sub rbnBrush4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnBrush4.Click
        SetBrush(True)
    End Sub

    Private Sub rbnBrush5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnBrush5.Click
        SetBrush(True)
    End Sub

    Private Sub rbnBrush7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnBrush7.Click
        SetBrush(True)
    End Sub

    Private Sub rbnBrush9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnBrush9.Click
        SetBrush(True)
    End Sub

    ''' <summary>
    ''' Redraws the overlays, passing True as DrawAreas' first argument only while elevation colours
    ''' are on. Skipped during loading.
    ''' </summary>
    Private Sub chbElvColors_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbElvColors.CheckedChanged
        If blnLoading = True Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        If chbElvColors.Checked = True Then
            DrawAreas(True, False, False, False)
        Else
            DrawAreas(False, False, False, False)
        End If
        Me.Cursor = Cursors.Arrow

    End Sub


    Private Sub chbElvAverage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbElvAverage.Click
        Me.Cursor = Cursors.WaitCursor
        DrawAreas(False, False, False, False)
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub chbHideFlatArea_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbHideFlatArea.CheckedChanged
        If blnLoading = True Then
            Exit Sub
        End If

        ' Tree mode is forced while flat areas are hidden, and terrain mode is locked out.
        ' Changing Checked in code skips the mode Click handlers, so their flush of pending edits
        ' runs here. SetDrawMode is called directly instead.
        ProcessPendingCells()

        ' Hiding flat areas puts the editor in tree mode and disables terrain mode. Showing them
        ' again re-enables terrain mode and selects it.
        If chbHideFlatArea.Checked = True Then
            rbnTreeMode.Checked = True
            rbnTerrainMode.Checked = False
            rbnTerrainMode.Enabled = False
        Else
            rbnTreeMode.Checked = False
            rbnTerrainMode.Enabled = True
            rbnTerrainMode.Checked = True
        End If

        SetDrawMode()

        DrawAreas(False, False, False, False)
    End Sub


    Private Sub chbShowWater_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbShowWater.Click
        SetWater()
    End Sub


    Private Sub chbShowRawWater_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbShowRawWater.Click
        SetWaterRaw()
    End Sub

    Private Sub chbShowCoastline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbShowCoastline.Click
        SetCoastLine()
    End Sub

    Private Sub chbShowForest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbShowForest.Click
        SetForest()
    End Sub

    Private Sub chbTreeDark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbTreeDark.Click
        Me.Cursor = Cursors.WaitCursor
        DrawAreas(False, False, False, False)
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' The global alpha box and the hi-res tile box both go through SetGlobal, so both layers are
    ''' re-evaluated together.
    ''' </summary>
    Private Sub chbShowGlobalAlphaRed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbShowGlobalAlphaRed.Click
        SetGlobal()
    End Sub

    ''' <summary>
    ''' Uses CheckedChanged rather than Click, so the global alpha mode handler's code change to
    ''' this box also runs SetGlobal.
    ''' </summary>
    Private Sub chbShowHiResTiles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbShowHiResTiles.CheckedChanged
        SetGlobal()
    End Sub

    ''' <summary>
    ''' Direct elevation and the original-data box both go through SetDirectElevation.
    ''' </summary>
    Private Sub chbDirectElevation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbDirectElevation.Click
        SetDirectElevation()
    End Sub


    Private Sub chbOriginal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbOriginal.Click
        SetDirectElevation()
    End Sub

    ''' <summary>
    ''' The three correction and swap boxes each only rebuild the base map with DrawRecon; the
    ''' overlays are not redrawn.
    ''' </summary>
    Private Sub chbFeatureCorrection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        DrawRecon()
        GC.Collect()
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub chbReversCorrection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        DrawRecon()
        GC.Collect()
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub chbSwapXY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        DrawRecon()
        GC.Collect()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub chbWaterReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbWaterReplace.Click
        SetWaterReplace()
    End Sub

    ''' <summary>
    ''' Toggles hi-res tile selection. Both spinners are enabled first, then the branch below
    ''' decides which stays active.
    ''' </summary>
    Private Sub chbSetHiresTile_Click(sender As Object, e As EventArgs) Handles chbSetHiresTile.Click
        Me.Cursor = Cursors.WaitCursor

        numGlobalAlphaRed.Enabled = True
        numHiResTile.Enabled = True

        ' With the version check passing, selection draws the active-tile overlay onto a copy
        ' based on StoredBmp, and leaving selection rebuilds the plain base map.
        If m_MinorPart >= 37 And m_Build >= 24823 Then

            If chbSetHiresTile.Checked = True Then
                picTerrainElevation.BackgroundImage = DrawHiResActive(StoredBmp)
                picTerrainElevation.Refresh()
            Else
                DrawRecon()
            End If

            GC.Collect()

        Else

            ' Otherwise the two spinners take turns: selection on disables the global alpha value
            ' spinner, and selection off disables the hi-res tile spinner.
            If chbSetHiresTile.Checked = True Then
                numGlobalAlphaRed.Enabled = False
            Else
                numHiResTile.Enabled = False
            End If

        End If

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' A click updates the shown map position, then either edits hi-res tiles or paints with the
    ''' current brush.
    ''' </summary>
    Private Sub picTerrainElevation_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTerrainElevation.MouseClick
        ' The ToString/CInt round trip returns the same integer pixel coordinates as e.X and e.Y.
        Dim myX As Integer = CInt(e.X.ToString())
        Dim myY As Integer = CInt(e.Y.ToString())

        UpdateMapPostion(myX, myY)

        ' Tile editing happens only in global alpha mode with tile selection on; every other case
        ' paints.
        If rbnGlobalAlphaRedMode.Checked = True Then
            If chbSetHiresTile.Checked = True Then
                Me.Cursor = Cursors.WaitCursor

                ' Under the version check, the left button marks the clicked tile active and the
                ' right button clears it. Otherwise SetHiResTile is called whatever the button.
                If m_MinorPart >= 37 And m_Build >= 24823 Then
                    If e.Button = Windows.Forms.MouseButtons.Left Then
                        SetHiResActive(True)
                    ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                        SetHiResActive(False)
                    End If
                Else
                    SetHiResTile()
                End If

                ' Tile changes are shown by rebuilding the base map, not by an overlay redraw.
                DrawRecon()
            Else
                PaintOnTerrain(e)
            End If
        Else
            PaintOnTerrain(e)
        End If

        GC.Collect()
        ' The arrow cursor is restored on every click, including paint clicks that never set the
        ' wait cursor here.
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Dragging paints the same way clicking does, except during hi-res tile selection, where tiles
    ''' change only on clicks.
    ''' </summary>
    Private Sub picTerrainElevation_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTerrainElevation.MouseMove
        Dim myX As Integer = CInt(e.X.ToString())
        Dim myY As Integer = CInt(e.Y.ToString())

        UpdateMapPostion(myX, myY)

        If rbnGlobalAlphaRedMode.Checked = True Then
            If chbSetHiresTile.Checked = False Then
                PaintOnTerrain(e)
            End If
        Else
            PaintOnTerrain(e)
        End If

        GC.Collect()
    End Sub

    ''' <summary>
    ''' The flat list is refreshed once on release, and only for terrain edits made without direct
    ''' elevation.
    ''' </summary>
    Private Sub picTerrainElevation_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTerrainElevation.MouseUp
        If rbnTerrainMode.Checked = True AndAlso chbDirectElevation.Checked = False Then
            FillFlatList()
        End If
    End Sub

    ''' <summary>
    ''' The wheel moves the brush grid one size step: wheel up goes toward 3 and wheel down toward
    ''' 13. Setting Checked in code does not raise the grid buttons' Click handlers, so the flush
    ''' and redraw are repeated below.
    ''' </summary>
    Private Sub picTerrainElevation_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTerrainElevation.MouseWheel
        Dim myChanged As Boolean = False

        ' The checks run from small to large here. Each code change of Checked clears the old
        ' button, so a later check cannot match again. For example, with 7 selected, wheel up
        ' selects 5 and stops; checking in the reverse order would step 7 to 5 and then 5 to 3.
        If e.Delta > 0 Then
            ' At the smallest size, Grid is rewritten but myChanged stays False, so nothing is
            ' flushed or redrawn.
            If rbn3.Checked = True Then
                Grid = 3
            End If

            If rbn5.Checked = True Then
                rbn3.Checked = True
                Grid = 3
                myChanged = True
            End If

            If rbn7.Checked = True Then
                rbn5.Checked = True
                Grid = 5
                myChanged = True
            End If

            If rbn9.Checked = True Then
                rbn7.Checked = True
                Grid = 7
                myChanged = True
            End If

            If rbn11.Checked = True Then
                rbn9.Checked = True
                Grid = 9
                myChanged = True
            End If

            If rbn13.Checked = True Then
                rbn11.Checked = True
                Grid = 11
                myChanged = True
            End If
        ElseIf e.Delta < 0 Then
            ' Wheel down checks from large to small for the same reason, so 5 becomes 7 and not
            ' 13. At 13 nothing changes.
            If rbn13.Checked = True Then
                Grid = 13
            End If

            If rbn11.Checked = True Then
                rbn13.Checked = True
                Grid = 13
                myChanged = True
            End If

            If rbn9.Checked = True Then
                rbn11.Checked = True
                Grid = 11
                myChanged = True
            End If

            If rbn7.Checked = True Then
                rbn9.Checked = True
                Grid = 9
                myChanged = True
            End If

            If rbn5.Checked = True Then
                rbn7.Checked = True
                Grid = 7
                myChanged = True
            End If

            If rbn3.Checked = True Then
                rbn5.Checked = True
                Grid = 5
                myChanged = True
            End If
        End If

        ' Only a real size change flushes pending edits and redraws; SetBrush is not called on
        ' this path.
        If myChanged = True Then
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

            ' Clears the control-key state, as the back button does, before the full redraw.
            blnCtlPushed = False

            Dim myWater As Boolean = False
            Dim myRawWater As Boolean = False
            Dim myGlobalAlphaRed As Boolean = False

            If chbShowWater.Checked = True Then
                myWater = True
            End If

            If chbShowRawWater.Checked = True Then
                myRawWater = True
            End If

            If chbShowCoastline.Checked = True Then
                myRawWater = True
            End If

            If chbShowGlobalAlphaRed.Checked = True Then
                myGlobalAlphaRed = True
            End If

            Me.Cursor = Cursors.WaitCursor
            DrawRecon()
            DrawAreas(True, myWater, myRawWater, myGlobalAlphaRed)
            GC.Collect()
            Me.Cursor = Cursors.Arrow
            GC.Collect()
        End If

    End Sub


    ''' <summary>
    ''' Clicking the airbase name label copies it into the name field and applies it, with the same
    ''' one-time list refresh as leaving the name field.
    ''' </summary>
    Private Sub lblCampIdName_Click(sender As System.Object, e As System.EventArgs) Handles lblCampIdName.Click
        txtName.Text = lblCampIdName.Text
        UpdateName()

        If UpdateDgvFlatlist = True Then
            FillFlatList()
            UpdateDgvFlatlist = False
        End If
    End Sub

End Class
End Namespace
