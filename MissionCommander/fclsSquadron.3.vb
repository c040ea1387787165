' Edits one squadron record held in thisSquadron through grid, text box and picture handlers, and
' loads every control from that record in FillData. The roster grid packs per-row vehicle counts
' into bit pairs of a 32-bit roster value. The stores grid clamps counts to a per-weapon maximum
' and colours each cell by its fill level. The campaign rating grid shows the lower of each role's
' rating and the unit's maximum. Handlers write back only when blnLoaded is true, and
' blnStoresBusy and blnFillCampSp stop grid changes made by code from re-entering the edit logic.
Imports BMSUtils
Imports BMSUtils.F4Structs

Namespace MissionCommander
Partial Public Class fclsSquadron
    Inherits System.Windows.Forms.Form

#Region "  Declarations  "

#End Region
#Region " Something Went Changed "
    ''' <summary>
    ''' Changes made while the form is still loading are not copied into the squadron record.
    ''' </summary>
    Private Sub numTexSet_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTexSet.ValueChanged
        If blnLoaded Then
            thisSquadron.texSet = numTexSet.Value
        End If
    End Sub

    ''' <summary>
    ''' Cycles a roster row's vehicle count from 0 up to the row maximum and back to 0. It then
    ''' stores the new count as two bits of the roster value shown in txtRoster.
    ''' </summary>
    Private Sub dgvRoster_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvRoster.Click
        Dim ScrollNr As Integer
        Dim RowNr As Integer
        Dim MaxNr As Integer
        Dim VehNr As Integer
        Dim txtRosterVal As Integer
        Dim blnLeft As Boolean
        Dim blnRight As Boolean
        Dim arr(0) As Integer
        Dim arrIn As BitArray
        Dim ToPlain As Integer
        Dim newBytes() As Byte

        ' The scroll position is saved first because moving CurrentCell below can scroll the grid;
        ' it is restored at the end.
        ScrollNr = dgvRoster.FirstDisplayedScrollingRowIndex
        RowNr = dgvRoster.CurrentCell.RowIndex


        ' Both cells are read by making them current. Column 3 holds the row maximum and column 2
        ' the count being cycled.
        dgvRoster.CurrentCell = dgvRoster(3, RowNr)
        MaxNr = CInt(dgvRoster.CurrentCell.Value)

        dgvRoster.CurrentCell = dgvRoster(2, RowNr)
        VehNr = CInt(dgvRoster.CurrentCell.Value)
        If VehNr < MaxNr Then
            VehNr += 1
        Else
            VehNr = 0
        End If
        dgvRoster.CurrentCell.Value = VehNr

        ' Only counts 0 to 3 fit in the two bits. 1 sets the first bit, 2 the second, and 3 sets
        ' both.
        If VehNr = 0 Then
            blnLeft = False
            blnRight = False
        ElseIf VehNr = 1 Then
            blnLeft = True
            blnRight = False
        ElseIf VehNr = 2 Then
            blnLeft = False
            blnRight = True
        ElseIf VehNr = 3 Then
            blnLeft = True
            blnRight = True
        End If

        ' If the text box does not parse as an integer, the squadron's saved roster is used as the
        ' starting value.
        Try
            txtRosterVal = CInt(txtRoster.Text)
        Catch ex As Exception
            txtRosterVal = thisSquadron.roster
        End Try

        ' A one-element Integer array gives a 32-bit BitArray in which bit 0 is the lowest bit of
        ' the roster.
        arr(0) = txtRosterVal
        arrIn = New BitArray(arr)

        ' Row N owns bits 2N and 2N+1. For example, row 2 with count 3 sets bits 4 and 5, adding
        ' 16 + 32 = 48 to the roster. Rows above 15 leave the value unchanged.
        If RowNr = 0 Then
            arrIn.Set(0, blnLeft)
            arrIn.Set(1, blnRight)
        ElseIf RowNr = 1 Then
            arrIn.Set(2, blnLeft)
            arrIn.Set(3, blnRight)
        ElseIf RowNr = 2 Then
            arrIn.Set(4, blnLeft)
            arrIn.Set(5, blnRight)
        ElseIf RowNr = 3 Then
            arrIn.Set(6, blnLeft)
            arrIn.Set(7, blnRight)
        ElseIf RowNr = 4 Then
            arrIn.Set(8, blnLeft)
            arrIn.Set(9, blnRight)
        ElseIf RowNr = 5 Then
            arrIn.Set(10, blnLeft)
            arrIn.Set(11, blnRight)
        ElseIf RowNr = 6 Then
            arrIn.Set(12, blnLeft)
            arrIn.Set(13, blnRight)
        ElseIf RowNr = 7 Then
            arrIn.Set(14, blnLeft)
            arrIn.Set(15, blnRight)
        ElseIf RowNr = 8 Then
            arrIn.Set(16, blnLeft)
            arrIn.Set(17, blnRight)
        ElseIf RowNr = 9 Then
            arrIn.Set(18, blnLeft)
            arrIn.Set(19, blnRight)
        ElseIf RowNr = 10 Then
            arrIn.Set(20, blnLeft)
            arrIn.Set(21, blnRight)
        ElseIf RowNr = 11 Then
            arrIn.Set(22, blnLeft)
            arrIn.Set(23, blnRight)
        ElseIf RowNr = 12 Then
            arrIn.Set(24, blnLeft)
            arrIn.Set(25, blnRight)
        ElseIf RowNr = 13 Then
            arrIn.Set(26, blnLeft)
            arrIn.Set(27, blnRight)
        ElseIf RowNr = 14 Then
            arrIn.Set(28, blnLeft)
            arrIn.Set(29, blnRight)
        ElseIf RowNr = 15 Then
            arrIn.Set(30, blnLeft)
            arrIn.Set(31, blnRight)
        End If

        ' CopyTo fills the first four bytes, which ToInt32 reads back as the new roster integer.
        ReDim newBytes(4)
        arrIn.CopyTo(newBytes, 0)
        ToPlain = BitConverter.ToInt32(newBytes, 0)

        ' The result goes into the text box only, and VehCount then works from the updated text.
        ' Focus returns to the count cell of the same row.
        txtRoster.Text = ToPlain
        VehCount()
        dgvRoster.CurrentCell = dgvRoster(2, RowNr)
        ' Restoring the scroll position can throw, for example when the grid has changed shape.
        ' The failure is ignored.
        Try
            dgvRoster.FirstDisplayedScrollingRowIndex = ScrollNr
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Saves an edited store count into thisSquadron.stores. The count is checked against the
    ''' weapon's maximum, and the cell is recoloured.
    ''' </summary>
    Private Sub dgvStores_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvStores.CellValueChanged
        ' Filling the grid also raises CellValueChanged, so nothing is written back to the
        ' squadron until the form has loaded, nor while FillStores or this handler changes the grid.
        If blnLoaded And Not blnStoresBusy Then
            blnStoresBusy = True
            Dim ScrollNr As Integer
            Dim RowNr As Integer
            Dim InventoryNr As Integer
            Dim WeaponName As String
            Dim StoreNumber As String
            Dim WeaponNr As Integer
            Dim MaxNr As Integer
            Dim PercentNr As Integer

            ' Column 0 holds the index into the stores array, column 1 the weapon name and column
            ' 2 the typed count.
            ScrollNr = dgvStores.FirstDisplayedScrollingRowIndex
            RowNr = dgvStores.CurrentCell.RowIndex

            dgvStores.CurrentCell = dgvStores(0, RowNr)
            InventoryNr = CInt(dgvStores.CurrentCell.Value)

            dgvStores.CurrentCell = dgvStores(1, RowNr)
            WeaponName = CStr(dgvStores.CurrentCell.Value)

            dgvStores.CurrentCell = dgvStores(2, RowNr)
            StoreNumber = CStr(dgvStores.CurrentCell.Value)

            ' The maximum comes from the stores table entry chosen by the unit data's
            ' SpecialIndex. A maximum of 0 means no limit beyond the 0–255 byte range.
            MaxNr = fclsMain.SquadronStoresDataTable(m_UnitDataEntries(UnitNr).SpecialIndex).Stores(InventoryNr)

            If IsNumeric(StoreNumber) Then
                If CDbl(StoreNumber) >= 0 And CDbl(StoreNumber) < 256 Then
                    If MaxNr = 0 Then
                        thisSquadron.stores(InventoryNr) = CByte(StoreNumber)
                    Else
                        ' A count above the maximum is saved as the maximum and written back into
                        ' the cell.
                        If CDbl(StoreNumber) > MaxNr Then
                            thisSquadron.stores(InventoryNr) = CByte(MaxNr)
                            dgvStores.CurrentCell.Value = CStr(MaxNr)
                        Else
                            thisSquadron.stores(InventoryNr) = CByte(StoreNumber)
                        End If
                    End If
                    ' blnContSave records whether the last edit was accepted. Rejected input
                    ' restores the cell from the saved value and clears the flag.
                    blnContSave = True
                Else
                    MessageBox.Show("For " & WeaponName & " only values between 0 and 255", "Warning")
                    dgvStores(2, RowNr).Value = CStr(thisSquadron.stores(InventoryNr))
                    blnContSave = False
                End If
            Else
                MessageBox.Show("For " & WeaponName & " only values between 0 and 255", "Warning")
                dgvStores(2, RowNr).Value = CStr(thisSquadron.stores(InventoryNr))
                blnContSave = False
            End If

            dgvStores.CurrentCell = dgvStores(2, RowNr)
            ' The colour is based on the value actually saved, which after clamping may differ
            ' from the typed text.
            WeaponNr = CInt(thisSquadron.stores(InventoryNr))
            If MaxNr = 0 Then
                PercentNr = WeaponNr
                dgvStores.CurrentCell.Style.BackColor = Color.LightGray
            Else
                ' CInt rounds to even. For example, 13 of 40 is 32.5, which becomes 32 and is
                ' shown yellow. 0% is red, below 35 yellow, below 75 white, and 75 or more green.
                PercentNr = CInt(WeaponNr / MaxNr * 100)
                If PercentNr <= 0 Then
                    dgvStores.CurrentCell.Style.BackColor = Color.Red
                ElseIf PercentNr < 35 Then
                    dgvStores.CurrentCell.Style.BackColor = Color.Yellow
                ElseIf PercentNr < 75 Then
                    dgvStores.CurrentCell.Style.BackColor = Color.White
                ElseIf PercentNr >= 75 Then
                    dgvStores.CurrentCell.Style.BackColor = Color.Green
                End If
            End If
            Try
                dgvStores.FirstDisplayedScrollingRowIndex = ScrollNr
            Catch ex As Exception

            End Try
            ' The flag is cleared only after all cell writes, so the writes above do not re-enter
            ' this handler.
            blnStoresBusy = False
        End If
    End Sub

    ''' <summary>
    ''' Any click in the stores grid moves focus to the count column of the clicked row and keeps
    ''' the current scroll position.
    ''' </summary>
    Private Sub dgvStores_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvStores.Click
        Dim ScrollNr As Integer
        Dim RowNr As Integer
        ScrollNr = dgvStores.FirstDisplayedScrollingRowIndex
        RowNr = dgvStores.CurrentCell.RowIndex

        dgvStores.CurrentCell = dgvStores(2, RowNr)

        Try
            dgvStores.FirstDisplayedScrollingRowIndex = ScrollNr
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows a tooltip with the in-service date and description of the weapon under the mouse. It
    ''' updates only when the hovered row changes and no left button is held.
    ''' </summary>
    Private Sub dgvStores_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvStores.MouseMove
        Dim cellUnderCursor As DataGridView.HitTestInfo = dgvStores.HitTest(e.X, e.Y)
        If e.Button <> Windows.Forms.MouseButtons.Left Then
            ' HitTest returns -1 for the header or empty space, so no tooltip work is done there.
            If cellUnderCursor.RowIndex <> -1 Then
                Dim rowIndex As Integer = cellUnderCursor.RowIndex
                ' StoresRow remembers the last hovered row, so moving within one row does not
                ' rebuild the tooltip.
                If rowIndex <> StoresRow Then
                    StoresRow = rowIndex
                    If rowIndex >= 0 Then

                        ' The inventory number is read by making column 0 current, so hovering
                        ' also moves the grid selection.
                        dgvStores.CurrentCell = dgvStores(0, rowIndex)
                        Dim InventoryNr As Integer = CInt(dgvStores.CurrentCell.Value)

                        Dim m_WeaponDataIndex As Integer
                        If InventoryNr >= 0 And InventoryNr < m_WeaponDataEntries.Length Then 'for Airbases with empty stores list
                            m_WeaponDataIndex = m_WeaponDataEntries(InventoryNr).Index
                        End If

                        Dim Description As Object = ""
                        Dim ServiceDate As Object = ""
                        Dim ToolTipData As Object = "No extra info"
                        ' The old tooltip is hidden before the new one is set, so the text changes
                        ' when the row changes.
                        ttpStores.Hide(dgvStores)
                        If m_WeaponDataIndex >= 0 And m_WeaponDataIndex < m_classTableEntries.Length Then 'for Airbases with empty stores list
                            Description = fclsMain.GetWpnDescription(m_WeaponDataIndex)
                            ServiceDate = fclsMain.GetWpnInServiceDate(m_WeaponDataIndex)
                            ' When neither date nor description is available, the generic text is
                            ' kept instead of a lone ", ".
                            If ServiceDate = "" And Description = "" Then
                                ToolTipData = "No extra info"
                            Else
                                ToolTipData = ServiceDate & ", " & Description
                            End If
                        End If
                        ttpStores.SetToolTip(dgvStores, ToolTipData)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clicking anywhere in the rating grid moves focus to column 2, the editable rating column.
    ''' </summary>
    Private Sub dgvSqSpecificRating_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvCampSpecificRating.Click
        Dim row As Integer = dgvCampSpecificRating.CurrentCell.RowIndex
        dgvCampSpecificRating.CurrentCell = dgvCampSpecificRating(2, row)
    End Sub

    ''' <summary>
    ''' Tab and Enter are handled by the handler rather than by the grid. Both move down one row and
    ''' stay in column 2, so ratings can be typed row after row.
    ''' </summary>
    Private Sub dgvCampSpecificRating_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvCampSpecificRating.KeyDown
        Dim RowNr As Integer
        RowNr = dgvCampSpecificRating.CurrentCell.RowIndex
        If e.KeyCode = Keys.Tab Then
            ' Suppressing the key stops the grid's own Tab or Enter handling from moving the
            ' selection a second time.
            e.SuppressKeyPress = True
            If RowNr < 16 Then
                RowNr += 1
            End If
            dgvCampSpecificRating.CurrentCell = dgvCampSpecificRating(2, RowNr)
        ElseIf e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            If RowNr < 16 Then
                RowNr += 1
            End If
            dgvCampSpecificRating.CurrentCell = dgvCampSpecificRating(2, RowNr)
        Else
            e.SuppressKeyPress = False
        End If
    End Sub
    ''' <summary>
    ''' Keeps column 4 equal to the lower of the edited rating in column 2 and the unit maximum in
    ''' column 3. For example, a rating of 200 with a maximum of 150 shows 150.
    ''' </summary>
    Private Sub dgvCampSpecificRating_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCampSpecificRating.CellValueChanged
        If blnLoaded Then
            ' blnFillCampSp is set while FillCampSpecificRating adds rows, so those rows are not
            ' processed here.
            If blnFillCampSp = False Then
                If e.ColumnIndex = 2 Then
                    Dim CampaignSpecific As Integer = CInt(dgvCampSpecificRating.CurrentCell.Value)
                    Dim CampaignMax As Integer = CInt(dgvCampSpecificRating.CurrentRow.Cells(3).Value)
                    Dim tmpValue As Integer = Math.Min(CampaignSpecific, CampaignMax)
                    ' Writing column 4 raises this event again, but with ColumnIndex 4, so the
                    ' update does not repeat.
                    If tmpValue <> CInt(dgvCampSpecificRating.CurrentRow.Cells(4).Value) Then
                        dgvCampSpecificRating.CurrentRow.Cells(4).Value = tmpValue
                    End If
                End If
            End If
        End If
    End Sub
#End Region
#Region "  PictureBox  "
    ''' <summary>
    ''' Toggles the patch image between a small 96×99 size and a large 384×396 size.
    ''' </summary>
    Private Sub picPatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPatch.Click
        If picPatch.Width = 96 Then
            picPatch.Width = 384
            picPatch.Height = 396
        Else
            picPatch.Width = 96
            picPatch.Height = 99
        End If

        ' Brought to front so the enlarged image is drawn over neighbouring controls.
        picPatch.BringToFront()
    End Sub

#End Region
    ''' <summary>
    ''' Lists the stores whose counts were reduced to their maximum while loading. The reduction has
    ''' not been written to disk yet.
    ''' </summary>
    Private Sub picStoresError_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picStoresError.Click
        MessageBox.Show("For the following stores, there were more in store than was maximum allowed, this has been corrected" & vbCrLf & _
                        "However this has not been saved yet!" & vbCrLf & _
                        ErrorList, "Caution", MessageBoxButtons.OK)
    End Sub
#Region "  Fill Data  "
    ''' <summary>
    ''' Copies every field of thisSquadron into the form's controls and fills the speciality,
    ''' rating, roster, pilot, stores and schedule lists. Nothing happens when m_SquadNr is -1.
    ''' </summary>
    Private Sub FillData()
        If m_SquadNr <> -1 Then

            Dim VehName As String
            Dim Family As String
            Dim VehDataNr As Integer

            'Generating Nr into Unit Table to Pickup all other variables
            CT = thisSquadron.entityType - ENTITY_TYPE_OFFSET
            ' The entity type minus ENTITY_TYPE_OFFSET indexes m_classTableEntries. That entry's
            ' dataType then indexes m_UnitDataEntries.
            UnitNr = m_classTableEntries(CT).dataType
            Type = L.FixName(m_UnitDataEntries(UnitNr).Name)

            'Pick up VehNr for Make/Model and Family
            VehNr = m_UnitDataEntries(UnitNr).VehicleType(0)

            'Get Make/Model and Family
            VehDataNr = m_classTableEntries(VehNr).dataType
            ' The unit's first vehicle type gives the make/model name and, through its class info,
            ' the family text.
            VehName = L.FixName(fclsMain.VehicleDataEntries(VehDataNr).Name)
            Category = m_classTableEntries(VehNr).vuClassData.classInfo_(VU_TYPE)
            Family = L.TypeToString(m_classTableEntries(VehNr).vuClassData.classInfo_(VU_DOMAIN), m_classTableEntries(VehNr).vuClassData.classInfo_(VU_CLASS), m_classTableEntries(VehNr).vuClassData.classInfo_(VU_TYPE))


            lblAircraft.Text = "Type: " & Family & " " & VehName
            lblDescription.Text = fclsMain.GetUnitDescription(CT)
            lblInService.Text = fclsMain.GetUnitInServiceDate(CT)

            'Country/Owner
            cboOwner.Items.Clear()

            ' The owner list is filled in TeamTable order, so thisSquadron.owner is used directly
            ' as a list index.
            For TeamNr As Integer = 0 To fclsMain.TeamTable.Length - 1
                cboOwner.Items.Add(fclsMain.TeamTable(TeamNr).name)
            Next

            OwnerNr = thisSquadron.owner
            cboOwner.SelectedIndex = OwnerNr
            lblCountry.Text = cboOwner.SelectedItem

            'Cooordinates
            txtX.Text = CInt(thisSquadron.x)
            txtY.Text = CInt(thisSquadron.y)
            txtZ.Text = thisSquadron.z
            txtSpotted.Text = CInt(thisSquadron.spotted)
            txtSpotTime.Text = L.GetTimeDay(thisSquadron.spotTime)

            'Instance of unit location in Unit File (0-based)
            SquadronInUnitFile = fclsMain.GetUnitNrinUnitTable(thisSquadron.id)

            ' A text set count of -1 is shown as 99 sets, and the texture selector then allows 0
            ' to 98.
            numSkinSets = fclsMain.GetNumTextSets(fclsMain.GetUnitNr(thisSquadron.entityType - ENTITY_TYPE_OFFSET), 0)
            If numSkinSets = -1 Then
                numSkinSets = 99
            End If
            lblSkinTotal.Text = "Texture Sets: " & numSkinSets

            'Squadron Name
            Dim nameNr As Integer
            nameNr = thisSquadron.name_id
            Unit = fclsMain.GetUnitNr(thisSquadron.entityType - ENTITY_TYPE_OFFSET)
            Type = L.FixName(m_UnitDataEntries(Unit).Name)
            txtUnitName.Text = CInt(thisSquadron.name_id)
            numTexSet.Maximum = numSkinSets - 1
            ' A stored texture set outside the selector's range is shown as 0.
            If thisSquadron.texSet >= 0 And thisSquadron.texSet <= numTexSet.Maximum Then
                numTexSet.Value = thisSquadron.texSet
            Else
                numTexSet.Value = 0
            End If

            ' Both MinorPart and Build must meet the thresholds before the free-text squadron name
            ' is used. Otherwise the label is built from the numeric name id.
            If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20088 Then
                If thisSquadron.squadronName = "" Then
                    lblName.Text = nameNr & " " & L.GetNumExt(nameNr) & " " & Type & " Squadron"
                Else
                    lblName.Text = thisSquadron.squadronName & " " & Type & " Squadron"
                End If
                txtSquadronName.Text = thisSquadron.squadronName
            Else
                lblName.Text = nameNr & " " & L.GetNumExt(nameNr) & " " & Type & " Squadron"
            End If

            'Roster
            txtRoster.Text = thisSquadron.roster

            'Score
            txtAAKills.Text = CInt(thisSquadron.aa_kills)
            txtAGKills.Text = CInt(thisSquadron.ag_kills)
            txtANKills.Text = CInt(thisSquadron.an_kills)
            txtASKills.Text = CInt(thisSquadron.as_kills)
            txtMissionScore.Text = CInt(thisSquadron.mission_score)
            txtMissionFlown.Text = CInt(thisSquadron.missions_flown)

            'Status
            txtFuel.Text = thisSquadron.fuel

            'Retask Total Time
            lblRetaskTimeVal.Text = thisSquadron.squadronRetaskAt
            lblNewTime.Text = thisSquadron.squadronRetaskAt
            lblDay.Text = L.GetDay(thisSquadron.squadronRetaskAt)
            lblHour.Text = L.GetHour(thisSquadron.squadronRetaskAt)
            lblMin.Text = L.GetMin(thisSquadron.squadronRetaskAt)
            lblSec.Text = L.GetSec(thisSquadron.squadronRetaskAt)
            lblHour.ForeColor = fclsMain.TimeColor
            ' The retask time is shown both as a raw value and split into day, hour, minute and
            ' second labels before CheckRetaskTime runs.
            CheckRetaskTime()

            'Airbase information
            Dim strAirbase As String = ""
            ' An airbase id num_ of 0 is treated as off-map. The name is looked up from the
            ' destination coordinates, and those coordinates, marked with "*", replace the X/Y
            ' shown above.
            If thisSquadron.airbase_id.num_ = 0 Then
                strAirbase = fclsMain.GetOffMapAbName(thisSquadron.dest_x, thisSquadron.dest_y) & " (Offmap)"
                txtX.Text = CInt(thisSquadron.dest_x) & "*"
                txtY.Text = CInt(thisSquadron.dest_y) & "*"
            Else
                strAirbase = fclsMain.GetAirbaseName(thisSquadron.airbase_id)
            End If
            lblAirbase.Text = "Airbase: " & strAirbase
            objNr = fclsMain.GetObjNr(thisSquadron.airbase_id)

            'Losses
            txtTotalLosses.Text = thisSquadron.total_losses
            txtPilotLost.Text = thisSquadron.pilot_losses

            'Patches
            If thisSquadron.squadron_patch = 0 Then
                numPatch.Value = thisSquadron.squadron_patch
                SetSqPatch()
            Else
                numPatch.Value = thisSquadron.squadron_patch
            End If

            'HQ (flags in unitInfo)
            If (Not thisSquadron.unit_flags And 128) <> 0 Then
                chbHQ.Checked = True
            End If

            'Speciality
            FillSpeciality()

            ' A stored speciality beyond the list length is shown as the first entry, General.
            If thisSquadron.specialty >= cboSpeciality.Items.Count Then
                cboSpeciality.SelectedIndex = 0
            Else
                cboSpeciality.SelectedIndex = thisSquadron.specialty
            End If

            FillCampSpecificRating()

            'Fill Roster
            Try
                FillRoster()
            Catch ex As Exception
            End Try

            'Fill Pilots
            Try
                FillPilots()
            Catch ex As Exception
            End Try
            'Fill Stores
            Try
                FillStores()
            Catch ex As Exception

            End Try
            'Fill Schedule
            Try
                FillSchedule()
            Catch ex As Exception

            End Try

            CheckHeli(thisSquadron.airbase_id)
            SetTaskForceAssign()
        End If
    End Sub
    ''' <summary>
    ''' Builds the speciality list whose positions match the stored specialty index. The longer list
    ''' of six is used only when both version thresholds are met.
    ''' </summary>
    Private Sub FillSpeciality()
        cboSpeciality.Items.Clear()

        If fclsMain.MinorPart >= 34 And fclsMain.Build >= 17473 Then
            cboSpeciality.Items.Add("General")
            cboSpeciality.Items.Add("Air-To-Air")
            cboSpeciality.Items.Add("Air-To-Ground")
            cboSpeciality.Items.Add("ASUW")
            cboSpeciality.Items.Add("SEAD")
            cboSpeciality.Items.Add("CSAR")
        Else
            cboSpeciality.Items.Add("General")
            cboSpeciality.Items.Add("Air-To-Air")
            cboSpeciality.Items.Add("Air-To-Ground")
        End If
    End Sub
    ''' <summary>
    ''' Fills one rating row per air role, 0 to 15, with the role name, campaign rating, unit
    ''' maximum and the lower of the two.
    ''' </summary>
    Private Sub FillCampSpecificRating()
        ' Set for the whole fill so the rating grid's CellValueChanged handler ignores the rows
        ' being added.
        blnFillCampSp = True
        Dim RoleName As String
        Dim RoleScore As Integer
        Dim MaxUnitScore As Integer
        Dim CampaignScore As Integer
        Dim unitNr As Integer = thisSquadron.entityType - ENTITY_TYPE_OFFSET
        Dim UnitDataNr As Integer
        If unitNr > 0 And unitNr < m_classTableEntries.Length Then
            UnitDataNr = m_classTableEntries(unitNr).dataType
        End If

        dgvCampSpecificRating.Rows.Clear()

        For RoleNr As Integer = 0 To 16 - 1
            RoleName = L.RoleAirToString(RoleNr)
            ' Without campaign-specific ratings, every role starts at 255, so only the unit
            ' maximum limits the shown value.
            If thisSquadron.campSpecificRating Is Nothing Then
                RoleScore = 255
            Else
                RoleScore = thisSquadron.campSpecificRating(RoleNr)
            End If

            ' If no valid unit data entry is found, the maximum defaults to 255.
            If UnitDataNr >= 0 And UnitDataNr < m_UnitDataEntries.Length Then
                MaxUnitScore = m_UnitDataEntries(UnitDataNr).Scores(RoleNr)
            Else
                MaxUnitScore = 255
            End If
            CampaignScore = Math.Min(MaxUnitScore, RoleScore)
            dgvCampSpecificRating.Rows.Add(RoleNr, RoleName, RoleScore, MaxUnitScore, CampaignScore)
        Next
        ' Focus is placed on the first editable rating. A failure to set it is ignored.
        Try
            dgvCampSpecificRating.CurrentCell = dgvCampSpecificRating(2, 0)
        Catch ex As Exception
        End Try
        blnFillCampSp = False
    End Sub
#End Region
End Class
End Namespace
