' Lets the user edit one flight's record, m_thisFlight, on this form. Clicks on the steerpoint
' grid toggle lock flags or open either a target picker or the full waypoint editor, and
' FillFlight loads the record into the form's labels, text boxes and numeric controls. Grid row i
' is always treated as m_thisFlight.waypoints(i), so the grid must list the waypoints in array
' order. FillFlight reads FlightNr, Squad and m_Packages, so these must be set before it runs. It
' hands the steerpoint, loadout, roster and callsign sections to their own Fill methods, each
' wrapped so that a failure shows a warning and the load goes on.
Imports System.Windows.Forms

Namespace MissionCommander
Partial Public Class fclsFlight
    Inherits System.Windows.Forms.Form

#Region "STPTs"

    ''' <summary>
    ''' A left click first makes sure the clicked row is selected. A click in column 7 or 14 then
    ''' toggles "Locked" on that row and sets or clears waypoint flag bit 14 or 15. A click in any
    ''' other column moves the current cell to column 0 of the selected rows.
    ''' </summary>
    Private Sub dgvSTPTs_MouseClick(sender As Object, e As MouseEventArgs) Handles dgvSTPTs.MouseClick
        Dim tHT As DataGridView.HitTestInfo
        ' The hit test turns the pointer position into the row and column under it. Clicks on
        ' headers or empty grid area give a Type other than Cell and skip the reselection.
        tHT = sender.HitTest(e.X, e.Y)

        If e.Button = MouseButtons.Left Then
            If tHT.Type = DataGridViewHitTestType.Cell Then
                ' The row is reselected only when it isn't already selected, so clicking inside a
                ' multi-row selection keeps that selection.
                If dgvSTPTs.Rows(tHT.RowIndex).Selected = False Then
                    dgvSTPTs.ClearSelection()
                    dgvSTPTs.Rows(tHT.RowIndex).Selected = True
                End If
            End If
            ' Any error is swallowed, for example CurrentCell being Nothing or column 0 holding a
            ' value that can't convert to Integer, so a bad click does nothing.
            Try
                ' The column is read once before the loop because the loop reassigns CurrentCell,
                ' which changes ColumnIndex.
                Dim mc As Integer = dgvSTPTs.CurrentCell.ColumnIndex
                ' Rows are scanned in index order and the lock branches exit after one toggle, so
                ' with several rows selected only the lowest-index selected row is toggled.
                For i As Integer = 0 To dgvSTPTs.Rows.Count - 1
                    If dgvSTPTs.Rows(i).Selected = True Then
                        If mc = 7 Then
                            ' The lock cell of row i becomes current so its text can be read and
                            ' written.
                            dgvSTPTs.CurrentCell = dgvSTPTs(mc, i)
                            ' The cell text holds the toggle state. "Locked" becomes empty and
                            ' clears the bit, and any other text becomes "Locked" and sets it. An
                            ' empty cell gives CStr(Nothing) = "", so its first click locks it.
                            If CStr(dgvSTPTs.CurrentCell.Value) = "Locked" Then
                                dgvSTPTs.CurrentCell.Value = ""
                                ' SetWptFlag takes the current flags, the bit number and the new
                                ' state, and its result replaces Flags. Column 7 maps to bit 14.
                                m_thisFlight.waypoints(i).Flags = SetWptFlag(m_thisFlight.waypoints(i).Flags, 14, False)
                            Else
                                dgvSTPTs.CurrentCell.Value = "Locked"
                                m_thisFlight.waypoints(i).Flags = SetWptFlag(m_thisFlight.waypoints(i).Flags, 14, True)
                            End If
                            Exit For
                        ElseIf mc = 14 Then
                            ' Same toggle as column 7, but column 14 maps to flag bit 15.
                            dgvSTPTs.CurrentCell = dgvSTPTs(mc, i)
                            If CStr(dgvSTPTs.CurrentCell.Value) = "Locked" Then
                                dgvSTPTs.CurrentCell.Value = ""
                                m_thisFlight.waypoints(i).Flags = SetWptFlag(m_thisFlight.waypoints(i).Flags, 15, False)
                            Else
                                dgvSTPTs.CurrentCell.Value = "Locked"
                                m_thisFlight.waypoints(i).Flags = SetWptFlag(m_thisFlight.waypoints(i).Flags, 15, True)
                            End If
                            Exit For
                        Else
                            ' This branch has no Exit For, so the loop visits every selected row,
                            ' and the last selected row ends up with its column 0 cell current.
                            dgvSTPTs.CurrentCell = dgvSTPTs(0, i)

                            ' Column 0 is converted implicitly to Integer. A non-numeric value
                            ' throws here and the Catch below swallows it.
                            Dim iObj As Integer = dgvSTPTs.CurrentCell.Value

                        End If
                    End If
                Next
            Catch ex As Exception

            End Try


        End If

    End Sub

    ''' <summary>
    ''' Double click on the waypoint grid. A right double-click on a steerpoint with a target
    ''' objective opens the feature view on it, where "Set as Target" picks the target building.
    ''' Any button other than the right one opens the waypoint editor for the whole route.
    ''' </summary>
    Private Sub dgvSTPTs_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvSTPTs.CellMouseDoubleClick
        ' The clicked row plus 1; 0 for the column header row.
        Dim iCell As Integer = e.RowIndex + 1
        If e.Button = MouseButtons.Right Then
            If iCell > 0 Then
                ' A right double-click selects only the clicked row, the same way a left click
                ' does in the MouseClick handler.
                If dgvSTPTs.Rows(e.RowIndex).Selected = False Then
                    dgvSTPTs.ClearSelection()
                    dgvSTPTs.Rows(e.RowIndex).Selected = True
                End If
            End If
            If (iCell > 0) Then
                Dim j As Integer
                ' A zero target number means the steerpoint has no target objective. In that case
                ' a right double-click opens nothing.
                If m_thisFlight.waypoints(iCell - 1).TargetID.num_ <> 0 Then
                    ' GetObjCt gives a class table index for the target, and -1 means it wasn't
                    ' found, which also opens nothing.
                    j = fclsMain.GetObjCt(m_thisFlight.waypoints(iCell - 1).TargetID)
                    If j <> -1 Then
                        ' The selection is also stored on fclsMain, so other code reading
                        ' selObjective and SelObj sees this objective.
                        fclsMain.selObjective = fclsMain.GetObjNr(m_thisFlight.waypoints(iCell - 1).TargetID)
                        fclsMain.SelObj = fclsMain.classTableEntries(j).dataType

                        Dim frmFed As New fclsFed
                        frmFed.SelectTgt = True
                        frmFed.SelObj = fclsMain.classTableEntries(j).dataType
                        frmFed.SelObjective = fclsMain.GetObjNr(m_thisFlight.waypoints(iCell - 1).TargetID)
                        ' The objective table's x and y are the default position passed to the
                        ' feature view.
                        frmFed.ObjectiveX = fclsMain.ObjectiveTable(frmFed.SelObjective).x
                        frmFed.ObjectiveY = fclsMain.ObjectiveTable(frmFed.SelObjective).y

                        ' Both the minor part and the build must reach their limits, so a newer
                        ' minor part with a lower build keeps the default position. The sim
                        ' position replaces it only when both coordinates are positive: each is
                        ' divided by P.KM_TO_FT, 0.5 is subtracted, and the heading is passed too.
                        If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 Then
                            If fclsMain.ObjectiveTable(frmFed.SelObjective).simPostion.x > 0 And fclsMain.ObjectiveTable(frmFed.SelObjective).simPostion.y > 0 Then
                                frmFed.ObjectiveX = CSng(fclsMain.ObjectiveTable(frmFed.SelObjective).simPostion.x / P.KM_TO_FT - 0.5)
                                frmFed.ObjectiveY = CSng(fclsMain.ObjectiveTable(frmFed.SelObjective).simPostion.y / P.KM_TO_FT - 0.5)
                                frmFed.ObjectiveHeading = fclsMain.ObjectiveTable(frmFed.SelObjective).simHeaing
                            End If
                        End If

                        ' The current target building is preloaded and written back only when the
                        ' dialog returns OK.
                        frmFed.TgtBld = m_thisFlight.waypoints(iCell - 1).TargetBuilding
                        If frmFed.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                            m_thisFlight.waypoints(iCell - 1).TargetBuilding = frmFed.TgtBld
                        End If
                        ' Exit Sub ends the handler here, so the target path never reaches the
                        ' waypoint editor below.
                        frmFed.Dispose()
                        GC.Collect()
                        Exit Sub
                    End If
                End If
            End If
        Else
            ' Any button other than the right one ends up here. The editor gets its own array of
            ' Waypoint objects, and the flight's waypoints are assigned back only when it returns
            ' OK.
            Dim waypoints As New fclsWaypoints
            waypoints.SelWpt = 0
            waypoints.FileVer = m_FileVer

            ' SelWpt ends as the index of the last selected row, or stays 0 when no row is
            ' selected.
            For j = 0 To dgvSTPTs.Rows.Count - 1
                If dgvSTPTs.Rows(j).Selected = True Then waypoints.SelWpt = j
            Next

            ' The editor's array is sized to the flight's waypoint count, and each slot is then
            ' filled with a new Waypoint.
            Array.Resize(waypoints.Waypoints, m_thisFlight.waypoints.Length)

            For j = 0 To m_thisFlight.waypoints.Length - 1
                ' Each copy is built from bytes at offset 0 with fclsMain.intFileVer, and then
                ' every field the editor uses is overwritten from the flight's waypoint.
                waypoints.Waypoints(j) = New BMSUtils.Waypoint(bytes, 0, fclsMain.intFileVer)
                waypoints.Waypoints(j).Action = m_thisFlight.waypoints(j).Action
                waypoints.Waypoints(j).Arrive = m_thisFlight.waypoints(j).Arrive
                waypoints.Waypoints(j).Depart = m_thisFlight.waypoints(j).Depart
                waypoints.Waypoints(j).Flags = m_thisFlight.waypoints(j).Flags
                waypoints.Waypoints(j).Formation = m_thisFlight.waypoints(j).Formation
                waypoints.Waypoints(j).GridX = m_thisFlight.waypoints(j).GridX
                waypoints.Waypoints(j).GridY = m_thisFlight.waypoints(j).GridY
                waypoints.Waypoints(j).GridZ = m_thisFlight.waypoints(j).GridZ
                waypoints.Waypoints(j).haves = m_thisFlight.waypoints(j).haves
                waypoints.Waypoints(j).RouteAction = m_thisFlight.waypoints(j).RouteAction
                waypoints.Waypoints(j).Speed = m_thisFlight.waypoints(j).Speed
                waypoints.Waypoints(j).TargetBuilding = m_thisFlight.waypoints(j).TargetBuilding
                waypoints.Waypoints(j).TargetID = m_thisFlight.waypoints(j).TargetID

                ' Four designated target slots are copied one element at a time, so both arrays
                ' need at least four entries.
                For i = 0 To 3
                    waypoints.Waypoints(j).DesignatedTargetID(i) = m_thisFlight.waypoints(j).DesignatedTargetID(i)
                    waypoints.Waypoints(j).DesignatedTargetBuilding(i) = m_thisFlight.waypoints(j).DesignatedTargetBuilding(i)
                Next
            Next
            If waypoints.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' The copy back loops over the flight's own length, so the editor must return at
                ' least that many waypoints.
                For i = 0 To m_thisFlight.waypoints.Length - 1
                    m_thisFlight.waypoints(i).Action = waypoints.Waypoints(i).Action
                    m_thisFlight.waypoints(i).Arrive = waypoints.Waypoints(i).Arrive
                    m_thisFlight.waypoints(i).Depart = waypoints.Waypoints(i).Depart
                    m_thisFlight.waypoints(i).Flags = waypoints.Waypoints(i).Flags
                    m_thisFlight.waypoints(i).Formation = waypoints.Waypoints(i).Formation
                    m_thisFlight.waypoints(i).GridX = waypoints.Waypoints(i).GridX
                    m_thisFlight.waypoints(i).GridY = waypoints.Waypoints(i).GridY
                    m_thisFlight.waypoints(i).GridZ = waypoints.Waypoints(i).GridZ
                    m_thisFlight.waypoints(i).haves = waypoints.Waypoints(i).haves
                    m_thisFlight.waypoints(i).RouteAction = waypoints.Waypoints(i).RouteAction
                    m_thisFlight.waypoints(i).Speed = waypoints.Waypoints(i).Speed
                    m_thisFlight.waypoints(i).TargetBuilding = waypoints.Waypoints(i).TargetBuilding
                    m_thisFlight.waypoints(i).TargetID = waypoints.Waypoints(i).TargetID

                    For j = 0 To 3
                        m_thisFlight.waypoints(i).DesignatedTargetID(j) = waypoints.Waypoints(i).DesignatedTargetID(j)
                        m_thisFlight.waypoints(i).DesignatedTargetBuilding(j) = waypoints.Waypoints(i).DesignatedTargetBuilding(j)
                    Next
                Next
                FillSTPT()
            End If
            waypoints.Dispose()
            ' The grid is rebuilt after the editor closes, whether it was accepted or cancelled.
            FillSTPT()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Fills every control from m_thisFlight and looks up names in the fclsMain tables. It also
    ''' sets VehName, OwnerNr, FlightInUnitFile, SelAmis, Package and PackageName for the rest of
    ''' the form.
    ''' </summary>
    Private Sub FillFlight()
        Dim sMission, sCallsign, sSquadron, sAirbase, sUnitName As String
        Dim nSquadName As Integer
        ' The entity type minus ENTITY_TYPE_OFFSET indexes the class table, and that entry's
        ' dataType indexes UnitDataEntries.
        Dim nEntity As Integer = m_thisFlight.entityType - ENTITY_TYPE_OFFSET
        Dim nDataType As Integer = fclsMain.classTableEntries(nEntity).dataType
        Dim sCampId As String = CStr(m_thisFlight.campId) & L.GetNumExt(m_thisFlight.campId)
        ' The unit name is stored as a character array. It is turned into a String and passed
        ' through L.FixName.
        sUnitName = L.FixName(New String(fclsMain.UnitDataEntries(nDataType).Name))
        Dim sFlightName As String = sCampId & " " & sUnitName
        VehName = fclsMain.GetFlightVehName(FlightNr)
        OwnerNr = m_thisFlight.owner
        lblCountry.Text = fclsMain.TeamTable(OwnerNr).name
        txtX.Text = CStr(m_thisFlight.x)
        txtY.Text = CStr(m_thisFlight.y)
        ' The stored z is shown with its sign flipped, so a stored -5000 appears as 5000.
        txtZ.Text = CStr(m_thisFlight.z * -1)
        txtSpotted.Text = CStr(m_thisFlight.spotted)
        txtSpotTime.Text = L.GetTimeDay(m_thisFlight.spotTime)
        ShowSpotted()
        lblTotVal.Text = L.GetTimeDay(m_thisFlight.time_on_target)
        FlightInUnitFile = fclsMain.GetUnitNrinUnitTable(fclsMain.FlightTable(FlightNr).id)
        sMission = fclsMain.GetMissionName(m_thisFlight.mission)
        lblName.Text = sMission
        lblTypeName.Text = "Type: " & VehName
        cboMission.SelectedItem = fclsMain.GetMissionName(m_thisFlight.mission)
        lblMissionVal.Text = "(" & CStr(m_thisFlight.mission) & ")"
        SelAmis = m_thisFlight.mission
        sCallsign = fclsMain.GetFlightCallsign(m_thisFlight)
        lblCallsign.Text = "Callsign: " & sCallsign
        ' GetPackageNr returns -1 when no package matches. The warning then shows the package's
        ' num_ and creator_, and the package label reads "Error".
        Package = fclsMain.GetPackageNr(m_thisFlight.package)
        If Package = -1 Then
            MessageBox.Show("No Package found for this flight..." & vbCrLf & "num: " & CStr(m_thisFlight.package.num_) & vbCrLf & " creator: " & CStr(m_thisFlight.package.creator_), "Warning", MessageBoxButtons.OK)
            lblPackage.Text = "Error"
            btnPackage.Text = "Package"
        Else
            lblPackageNr.Text = CStr(m_thisFlight.package.num_)
            ' Minor parts below 33 name the package by campId, and later ones by name_id.
            If fclsMain.MinorPart < 33 Then
                PackageName = m_Packages(Package).campId
            Else
                PackageName = m_Packages(Package).name_id
            End If
            lblPackage.Text = "Package: " & CStr(PackageName)
            btnPackage.Text = "Package: " & CStr(PackageName)
        End If
        ' A Squad of -1 means no squadron was found. Only the warning is shown, and the squadron
        ' and airbase labels are left as they are.
        If Squad = -1 Then
            MessageBox.Show("Flight has no Squadron..." & vbCrLf & "num: " & CStr(m_thisFlight.squadron.num_) & vbCrLf & "creator: " & CStr(m_thisFlight.squadron.creator_), "Warning", MessageBoxButtons.OK)
        Else
            nSquadName = fclsMain.SquadronTable(Squad).name_id
            lblSquadNr.Text = CStr(nSquadName)
            fclsMain.GetSquadType(FlightNr)
            sSquadron = CStr(nSquadName) & L.GetNumExt(nSquadName)
            lblSquadron.Text = "Squadron: " & sSquadron
            sAirbase = fclsMain.GetAirbaseName(fclsMain.SquadronTable(Squad).airbase_id)
            lblAirbase.Text = "Airbase: " & sAirbase
            ' The button shows the flight's squadron num_, while the label above shows the
            ' squadron table's name_id.
            btnSquadron.Text = "Squadron: " & CStr(m_thisFlight.squadron.num_)
        End If
        ' SetFuel runs before the fuel labels below read IntFuel1..4, ExtFuel1..4 and Total1..4.
        SetFuel()
        ' Assigning a Value above Maximum makes NumericUpDown throw, so fuel_burnt is clamped
        ' first. The clamped value is also written back into the flight record.
        If m_thisFlight.fuel_burnt > numFuelUsed.Maximum Then
            m_thisFlight.fuel_burnt = CInt(numFuelUsed.Maximum)
        End If
        numFuelUsed.Value = m_thisFlight.fuel_burnt
        ' The remaining fuel is Total1 minus fuel used, for example 12000 - 3000 = 9000.
        lblTotalFuelVal.Text = CStr(Total1 - numFuelUsed.Value)
        lblIntFuel1.Text = CStr(IntFuel1)
        lblIntFuel2.Text = CStr(IntFuel2)
        lblIntFuel3.Text = CStr(IntFuel3)
        lblIntFuel4.Text = CStr(IntFuel4)
        lblExtFuel1.Text = CStr(ExtFuel1)
        lblExtFuel2.Text = CStr(ExtFuel2)
        lblExtFuel3.Text = CStr(ExtFuel3)
        lblExtFuel4.Text = CStr(ExtFuel4)
        lblTotalFuel1.Text = CStr(Total1)
        lblTotalFuel2.Text = CStr(Total2)
        lblTotalFuel3.Text = CStr(Total3)
        lblTotalFuel4.Text = CStr(Total4)
        lblFuelInit1.Text = CStr(m_thisFlight.fuel_initial(0))
        lblFuelInit2.Text = CStr(m_thisFlight.fuel_initial(1))
        lblFuelInit3.Text = CStr(m_thisFlight.fuel_initial(2))
        lblFuelInit4.Text = CStr(m_thisFlight.fuel_initial(3))
        txtLastDir.Text = CStr(m_thisFlight.last_direction)
        ' Each section has its own Try, so a failure in one still lets the sections after it load.
        Try
            FillSTPT()
        Catch ex As Exception
            MessageBox.Show("Error in STPTs", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
        Try
            FillLoadout()
        Catch ex As Exception
            MessageBox.Show("Error in loadout", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
        Try
            FillRoster()
        Catch ex As Exception
            MessageBox.Show("Error in Roster", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
        Try
            FillCallsign()
        Catch ex As Exception
            MessageBox.Show("Error in Callsign", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
        ' The combo shows the callsign name for callsign_id, and the label shows the ID found
        ' again from that name.
        cboCallsign.SelectedItem = fclsMain.CallsignTable(m_thisFlight.callsign_id).Name
        lblCsign.Text = "(" & CStr(fclsMain.GetCallsignID(CStr(cboCallsign.SelectedItem))) & ")"
        ' An out-of-range callsign number is reset to the control's minimum in the record before
        ' it is assigned, which avoids the NumericUpDown range exception.
        If m_thisFlight.callsign_num < numCallSign.Minimum Or m_thisFlight.callsign_num > numCallSign.Maximum Then
            m_thisFlight.callsign_num = CByte(numCallSign.Minimum)
        End If
        numCallSign.Value = m_thisFlight.callsign_num
        ' Laser codes are shown only for minor part 34 or later with build 17827 or later, and
        ' they are read from thisFlight.
        If fclsMain.MinorPart >= 34 And fclsMain.Build >= 17827 Then
            txtLaserCode_1.Text = CStr(thisFlight.laserCode(0))
            txtLaserCode_2.Text = CStr(thisFlight.laserCode(1))
            txtLaserCode_3.Text = CStr(thisFlight.laserCode(2))
            txtLaserCode_4.Text = CStr(thisFlight.laserCode(3))
        End If
        ' TACAN data also needs file version 108 or later. A channel of 0 is shown as an empty
        ' box.
        If fclsMain.MinorPart >= 36 And fclsMain.Build >= 24132 And m_FileVer >= 108 Then
            If thisFlight.TacanChannel(0) = 0 Then
                txtTcnChl_1.Text = ""
            Else
                txtTcnChl_1.Text = CStr(thisFlight.TacanChannel(0))
            End If
            If thisFlight.TacanChannel(1) = 0 Then
                txtTcnChl_2.Text = ""
            Else
                txtTcnChl_2.Text = CStr(thisFlight.TacanChannel(1))
            End If
            If thisFlight.TacanChannel(2) = 0 Then
                txtTcnChl_3.Text = ""
            Else
                txtTcnChl_3.Text = CStr(thisFlight.TacanChannel(2))
            End If
            If thisFlight.TacanChannel(3) = 0 Then
                txtTcnChl_4.Text = ""
            Else
                txtTcnChl_4.Text = CStr(thisFlight.TacanChannel(3))
            End If
            ' Each band is stored as a character code, and Chr turns it into its character, for
            ' example 88 becomes "X".
            txtTcnBand_1.Text = CStr(Chr(thisFlight.TacanBand(0)))
            txtTcnBand_2.Text = CStr(Chr(thisFlight.TacanBand(1)))
            txtTcnBand_3.Text = CStr(Chr(thisFlight.TacanBand(2)))
            txtTcnBand_4.Text = CStr(Chr(thisFlight.TacanBand(3)))
        Else
            ' For older versions all eight TACAN boxes are cleared, so values from a previously
            ' shown flight don't remain.
            txtTcnChl_1.Text = ""
            txtTcnChl_2.Text = ""
            txtTcnChl_3.Text = ""
            txtTcnChl_4.Text = ""
            txtTcnBand_1.Text = ""
            txtTcnBand_2.Text = ""
            txtTcnBand_3.Text = ""
            txtTcnBand_4.Text = ""
        End If
    End Sub
End Class

End Namespace
