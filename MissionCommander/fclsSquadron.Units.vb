Imports BMSUtils
Imports BMSUtils.F4Structs

Namespace MissionCommander
Partial Public Class fclsSquadron

    ''' <summary>
    ''' True while FillStores fills the stores grid or dgvStores_CellValueChanged handles an edit,
    ''' so the grid's own changes (rows added, CurrentCell moved, a count written back) do not
    ''' run the handler again.
    ''' </summary>
    Private blnStoresBusy As Boolean

    ''' <summary>
    ''' Moves the squadron to a base picked in the move dialog (an airbase, carrier or off-map
    ''' position): its airbase and position become the new base's.
    ''' </summary>
    Private Sub MoveSquadron()
        Dim frm As New fclsMoveSquad With {.OwnerNr = thisSquadron.owner, .Category = Category, .AcType = Category, _
                                           .AirbaseID = thisSquadron.airbase_id, .X = thisSquadron.x, .Y = thisSquadron.y, _
                                           .OffMapAbList = m_OffMapAbList}
        ' While the dialog is open its own map takes the map clicks (the main window's Deactivate,
        ' which clears MainMapFocused, does not come where no window manager runs).
        fclsMain.MainMapFocused = False
        Dim Result As DialogResult = frm.ShowDialog()
        fclsMain.MainMapFocused = True
        If Result = Windows.Forms.DialogResult.OK Then
            thisSquadron.airbase_id = frm.AirbaseID
            thisSquadron.x = frm.X
            thisSquadron.y = frm.Y
            thisSquadron.dest_x = frm.X
            thisSquadron.dest_y = frm.Y
            txtX.Text = CStr(thisSquadron.x)
            txtY.Text = CStr(thisSquadron.y)
            If thisSquadron.airbase_id.num_ = 0 Then
                lblAirbase.Text = "Airbase: " & fclsMain.GetOffMapAbName(thisSquadron.dest_x, thisSquadron.dest_y) & " (Offmap)"
            Else
                lblAirbase.Text = "Airbase: " & fclsMain.GetAirbaseName(thisSquadron.airbase_id)
            End If
            objNr = fclsMain.GetObjNr(thisSquadron.airbase_id)
            If objNr = -1 Then objNr = fclsMain.GetCarrierObjNr(thisSquadron.airbase_id)
            If objNr <> -1 Then CheckHeli(thisSquadron.airbase_id)
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Writes the dialog back: the boxes into thisSquadron, then thisSquadron into the squadron's
    ''' record in SquadronTable (the record UnitTable and the save use), and refreshes the grid.
    ''' </summary>
    Private Sub SaveSquadron()
        If cboOwner.SelectedIndex <> -1 Then thisSquadron.owner = CByte(cboOwner.SelectedIndex)
        ' Off-map positions show with a "*" and are the destination, not the position.
        If IsNumeric(txtX.Text) Then thisSquadron.x = CShort(txtX.Text)
        If IsNumeric(txtY.Text) Then thisSquadron.y = CShort(txtY.Text)
        If IsNumeric(txtRoster.Text) Then thisSquadron.roster = CInt(txtRoster.Text)
        If IsNumeric(txtUnitName.Text) Then thisSquadron.name_id = CShort(txtUnitName.Text)
        If txtSquadronName.Visible Then thisSquadron.squadronName = txtSquadronName.Text
        If IsNumeric(txtFuel.Text) Then thisSquadron.fuel = CInt(txtFuel.Text)
        If IsNumeric(txtSpotted.Text) Then thisSquadron.spotted = CInt(txtSpotted.Text)
        If cboSpeciality.SelectedIndex <> -1 Then thisSquadron.specialty = CByte(cboSpeciality.SelectedIndex)
        thisSquadron.squadron_patch = CShort(numPatch.Value)
        If numTexSet.Visible Then thisSquadron.texSet = CInt(numTexSet.Value)

        Dim Sq As Squadron = fclsMain.SquadronTable(m_SquadNr)
        Sq.aa_kills = thisSquadron.aa_kills
        Sq.ag_kills = thisSquadron.ag_kills
        Sq.airbase_id = thisSquadron.airbase_id
        Sq.an_kills = thisSquadron.an_kills
        Sq.as_kills = thisSquadron.as_kills
        Sq.baseFlags = thisSquadron.baseFlags
        Sq.current_wp = thisSquadron.current_wp
        Sq.dest_x = thisSquadron.dest_x
        Sq.dest_y = thisSquadron.dest_y
        Sq.entityType = thisSquadron.entityType
        Sq.fuel = thisSquadron.fuel
        Sq.name_id = thisSquadron.name_id
        Sq.owner = thisSquadron.owner
        Sq.pilots = thisSquadron.pilots
        Sq.roster = thisSquadron.roster
        Sq.schedule = thisSquadron.schedule
        Sq.specialty = thisSquadron.specialty
        Sq.campSpecificRating = thisSquadron.campSpecificRating
        Sq.spotted = thisSquadron.spotted
        Sq.squadronName = thisSquadron.squadronName
        Sq.squadron_patch = thisSquadron.squadron_patch
        Sq.stores = thisSquadron.stores
        Sq.texSet = thisSquadron.texSet
        Sq.unit_flags = thisSquadron.unit_flags
        Sq.x = thisSquadron.x
        Sq.y = thisSquadron.y
        Sq.squadronRetaskAt = thisSquadron.squadronRetaskAt
        Dim UnitNr As Integer = fclsMain.GetUnitNrinUnitTable(Sq.id)
        If UnitNr <> -1 Then fclsMain.UnitTable(UnitNr) = Sq
        fclsMain.FillUnits()
    End Sub

    ''' <summary>Shows the squadron's ids and raw flags, which the dialog has no boxes for.</summary>
    Private Sub ShowAdvOptions()
        Dim Info As New fclsInfo
        Info.infoHeight = 200
        Info.Text = "Advanced squadron values"
        Info.infoText = "Id: " & thisSquadron.id.num_ & "/" & thisSquadron.id.creator_ & vbCrLf & _
                        "CampId: " & thisSquadron.campId & vbCrLf & _
                        "Class Id: " & thisSquadron.entityType & vbCrLf & _
                        "Base flags: " & thisSquadron.baseFlags & " (0x" & Hex(thisSquadron.baseFlags) & ")" & vbCrLf & _
                        "Unit flags: " & thisSquadron.unit_flags & " (0x" & Hex(thisSquadron.unit_flags) & ")" & vbCrLf & _
                        "Destination: " & thisSquadron.dest_x & " / " & thisSquadron.dest_y & vbCrLf & _
                        "Airbase id: " & thisSquadron.airbase_id.num_ & "/" & thisSquadron.airbase_id.creator_
        Info.ShowDialog()
        Info.Dispose()
    End Sub

End Class
End Namespace
