Imports BMSUtils
Imports BMSUtils.F4Structs

Namespace MissionCommander
Partial Public Class fclsBrigade

#Region "Load"
    ''' <summary>Shows thisBrigade's values in the dialog's boxes.</summary>
    Private Sub LoadData()
        ' Both lists are filled before anything is selected in them, because the selections below
        ' only work on items that already exist.
        FillOwner()
        FillOrders()
        ' The owner number is used directly as a list index, so it is set only when the list has
        ' that many entries; otherwise the owner box keeps its current selection.
        If thisBrigade.owner < cboOwner.Items.Count Then cboOwner.SelectedIndex = thisBrigade.owner
        ' The orders value is turned into its text and selected by that text; text that is not in
        ' the list leaves nothing selected.
        cboOrders.SelectedItem = L.OrdersString(thisBrigade.orders)

        ' ClassNr indexes the class table and DataNr the unit data; for example, an entityType of
        ' ENTITY_TYPE_OFFSET + 5 gives ClassNr 5.
        Dim ClassNr As Integer = thisBrigade.entityType - ENTITY_TYPE_OFFSET
        Dim DataNr As Integer = fclsMain.GetUnitNr(ClassNr)
        txtClassId.Text = CStr(thisBrigade.entityType)
        ' When ClassNr falls outside the class table, the four class boxes keep whatever they
        ' already show.
        If ClassNr >= 0 And ClassNr < fclsMain.classTableEntries.Length Then
            txtDomain.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(VU_DOMAIN))
            txtClass.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(VU_CLASS))
            txtType.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(VU_TYPE))
            txtSubType.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(VU_STYPE))
        End If
        ' TypeName stays empty when there is no unit data for the class, so the name label then
        ' ends with a bare space.
        Dim TypeName As String = ""
        If DataNr >= 0 And DataNr < fclsMain.UnitDataEntries.Length Then
            TypeName = L.FixName(New String(fclsMain.UnitDataEntries(DataNr).Name))
            lblDescription.Text = fclsMain.GetUnitDescription(ClassNr)
        End If
        lblName.Text = thisBrigade.name_id & L.GetNumExt(CInt(thisBrigade.name_id)) & " " & TypeName
        txtNameId.Text = CStr(thisBrigade.name_id)
        txtCampId.Text = CStr(thisBrigade.campId)
        ' Ids are shown as "num/creator", the same form used for the target, cargo and
        ' assigned-objective boxes.
        txtBrigadeId.Text = thisBrigade.id.num_ & "/" & thisBrigade.id.creator_
        txtX.Text = CStr(thisBrigade.x)
        txtY.Text = CStr(thisBrigade.y)
        txtDestX.Text = CStr(thisBrigade.dest_x)
        txtDestY.Text = CStr(thisBrigade.dest_y)
        txtRoster.Text = CStr(thisBrigade.roster)
        txtUnitFlags.Text = CStr(thisBrigade.unit_flags)
        txtLosses.Text = CStr(thisBrigade.losses)
        txtMoved.Text = CStr(thisBrigade.moved)
        txtReinf.Text = CStr(thisBrigade.reinforcement)
        txtLastTime.Text = CStr(thisBrigade.last_check)
        txtCurrWpt.Text = CStr(thisBrigade.current_wp)
        txtWpts.Text = CStr(thisBrigade.numWaypoints)
        txtTargetId.Text = thisBrigade.target_id.num_ & "/" & thisBrigade.target_id.creator_
        txtCargoId.Text = thisBrigade.cargo_id.num_ & "/" & thisBrigade.cargo_id.creator_
        ' Setting NumericUpDown.Value outside Minimum..Maximum raises ArgumentOutOfRangeException,
        ' so a value out of range leaves the control's current value in place.
        If thisBrigade.tactic >= numTactic.Minimum And thisBrigade.tactic <= numTactic.Maximum Then numTactic.Value = thisBrigade.tactic
        If thisBrigade.division >= numDivision.Minimum And thisBrigade.division <= numDivision.Maximum Then numDivision.Value = thisBrigade.division
        lblDivisionVal.Text = fclsMain.GetDivisionName(thisBrigade.division)
    End Sub
#End Region

#Region "Assigned objective"
    ''' <summary>The assigned-objective list: "No Objective (0)" and every objective as "Name (id)".</summary>
    Private Sub FillAObj()
        ' The array starts empty and grows by one slot for each objective, so an empty
        ' ObjectiveTable gives a list holding only the "No Objective" entry.
        Dim Names(-1) As String
        For i As Integer = 0 To fclsMain.ObjectiveTable.Length - 1
            ReDim Preserve Names(Names.Length)
            Names(Names.Length - 1) = fclsMain.GetObjName(fclsMain.ObjectiveTable(i).id) & " (" & fclsMain.ObjectiveTable(i).id.num_ & ")"
        Next
        ' Sorting runs before "No Objective (0)" is added, which keeps that entry at the top while
        ' the names below it are alphabetical.
        Array.Sort(Names)
        cboAobj.Items.Clear()
        cboAobj.Items.Add("No Objective (0)")
        cboAobj.Items.AddRange(Names)
    End Sub

    ''' <summary>Selects the brigade's assigned objective in the list.</summary>
    Private Sub SetAObj()
        ' Entries are matched by the id number in the brackets alone. For example, aobj.num_ 12
        ' matches "Bridge (12)" but not "(112)", because the "(" is part of the search. The first
        ' match wins, and when there is none the selection is unchanged.
        For i As Integer = 0 To cboAobj.Items.Count - 1
            If CStr(cboAobj.Items(i)).EndsWith("(" & thisBrigade.aobj.num_ & ")") Then
                cboAobj.SelectedIndex = i
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>Shows the assigned objective's id, name and position.</summary>
    Private Sub SetAobjBox()
        txtAobj.Text = thisBrigade.aobj.num_ & "/" & thisBrigade.aobj.creator_
        Dim ObjNr As Integer = fclsMain.GetObjNr(thisBrigade.aobj)
        ' GetObjNr returns -1 when the id matches no objective, for example after "No Objective"
        ' is picked; the name and location labels are then cleared.
        If ObjNr = -1 Then
            lblAobj_Val.Text = ""
            lblAObjLocation.Text = ""
        Else
            lblAobj_Val.Text = fclsMain.GetObjName(thisBrigade.aobj)
            lblAObjLocation.Text = "X: " & fclsMain.ObjectiveTable(ObjNr).x & " Y: " & fclsMain.ObjectiveTable(ObjNr).y
        End If
    End Sub

    ''' <summary>A new pick in the list becomes the brigade's assigned objective.</summary>
    Private Sub cboAobj_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAobj.SelectedIndexChanged
        ' While blnLoading is set, selections made by code during loading do not write back into
        ' thisBrigade.
        If blnLoading Then Exit Sub
        Dim AObj As VU_ID
        ' Only num_ is taken from the picked item's text; the brigade's previous aobj value is
        ' replaced as a whole.
        AObj.num_ = fclsMain.GetIdFromString(CStr(cboAobj.SelectedItem), True)
        thisBrigade.aobj = AObj
        SetAobjBox()
    End Sub

    ''' <summary>Gives every battalion of the brigade the brigade's assigned objective.</summary>
    Private Sub SetBattToSameAobj()
        For i As Integer = 0 To thisBrigade.element.Length - 1
            Dim BattNr As Integer = fclsMain.GetBattalionNr(thisBrigade.element(i))
            ' The assignment goes to the battalion's entry in BattalionTable itself, and element
            ' ids that match no battalion are passed over.
            If BattNr <> -1 Then fclsMain.BattalionTable(BattNr).aobj = thisBrigade.aobj
        Next
    End Sub
#End Region

#Region "Elements"
    ''' <summary>
    ''' Lists the brigade's battalions with their vehicles, division, country, position and
    ''' assigned objective, and the total of vehicles.
    ''' </summary>
    Private Sub FillElements()
        dgvBrigadeElements.Rows.Clear()
        TotalVeh = 0
        For i As Integer = 0 To thisBrigade.element.Length - 1
            Dim BattNr As Integer = fclsMain.GetBattalionNr(thisBrigade.element(i))
            ' Element ids that match no battalion add no row and nothing to the vehicle total.
            If BattNr = -1 Then Continue For
            Dim Tally As Integer = fclsMain.GetBatVehTally(BattNr)
            TotalVeh += Tally
            AddBatRow(dgvBrigadeElements, BattNr, Tally)
        Next
        lblTotalVehVal.Text = CStr(TotalVeh)
    End Sub

    ''' <summary>
    ''' Support battalions: battalions that name this brigade as their parent but are none of its
    ''' elements.
    ''' </summary>
    Private Sub GetSupportBat()
        ' The list is rebuilt from scratch on each call, so battalions that have since left do not
        ' remain in it.
        SupplyList = New VU_ID() {}
        For i As Integer = 0 To fclsMain.BattalionTable.Length - 1
            Dim Bat As Battalion = fclsMain.BattalionTable(i)
            ' A battalion counts only when both num_ and creator_ of its parent id equal the
            ' brigade's id.
            If Bat.parent_id.num_ = thisBrigade.id.num_ AndAlso Bat.parent_id.creator_ = thisBrigade.id.creator_ Then
                ' FindIndex returns -1 when no element id matches in both parts, which means the
                ' battalion is a support battalion and not an element.
                If Array.FindIndex(thisBrigade.element, Function(v) v.num_ = Bat.id.num_ AndAlso v.creator_ = Bat.id.creator_) = -1 Then
                    ReDim Preserve SupplyList(SupplyList.Length)
                    SupplyList(SupplyList.Length - 1) = Bat.id
                End If
            End If
        Next
    End Sub

    ''' <summary>Lists the support battalions and their total of vehicles.</summary>
    Private Sub FillSupport()
        dgvSupport.Rows.Clear()
        TotalSupportVeh = 0
        For i As Integer = 0 To SupplyList.Length - 1
            Dim BattNr As Integer = fclsMain.GetBattalionNr(SupplyList(i))
            If BattNr = -1 Then Continue For
            Dim Tally As Integer = fclsMain.GetBatVehTally(BattNr)
            TotalSupportVeh += Tally
            AddBatRow(dgvSupport, BattNr, Tally)
        Next
        lblTotalSupportVeh.Text = CStr(TotalSupportVeh)
    End Sub

    ''' <summary>One battalion row: Nr, Name, CT, Vehicles, Id "num/creator", Division, Country, X, Y, Assigned Obj.</summary>
    Private Sub AddBatRow(ByVal dgv As DataGridView, ByVal BattNr As Integer, ByVal Tally As Integer)
        ' Both grids share this row layout, so the values passed to Rows.Add must stay in the same
        ' order as the grids' columns.
        Dim Bat As Battalion = fclsMain.BattalionTable(BattNr)
        Dim ClassNr As Integer = Bat.entityType - ENTITY_TYPE_OFFSET
        Dim DataNr As Integer = fclsMain.GetUnitNr(ClassNr)
        Dim Name As String = Bat.name_id & L.GetNumExt(CInt(Bat.name_id))
        ' The type name is appended only when unit data is found for the class; otherwise the name
        ' is just name_id followed by L.GetNumExt's text.
        If DataNr >= 0 And DataNr < fclsMain.UnitDataEntries.Length Then Name &= " " & L.FixName(New String(fclsMain.UnitDataEntries(DataNr).Name))
        dgv.Rows.Add(BattNr, Name, ClassNr, Tally, Bat.id.num_ & "/" & Bat.id.creator_, Bat.division, _
                     fclsMain.GetTeamName(Bat.owner), Bat.x, Bat.y, fclsMain.GetObjName(Bat.aobj))
    End Sub
#End Region

#Region "Apply and move"
    ''' <summary>
    ''' Writes the dialog back: the boxes into thisBrigade, thisBrigade into the brigade's record
    ''' (BrigadeTable and UnitTable), battalions added get the brigade as parent, removed ones lose
    ''' it; then the divisions and the Units grid are rebuilt.
    ''' </summary>
    Private Sub ApplyBrigade()
        CheckOwner()
        thisBrigade.orders = CByte(L.OrdersInteger(cboOrders.Text))
        ' Boxes that do not hold a number leave the old value. The text must also fit the target
        ' type, because CShort or CInt of a larger number raises OverflowException.
        If IsNumeric(txtNameId.Text) Then thisBrigade.name_id = CShort(txtNameId.Text)
        If IsNumeric(txtX.Text) Then thisBrigade.x = CShort(txtX.Text)
        If IsNumeric(txtY.Text) Then thisBrigade.y = CShort(txtY.Text)
        If IsNumeric(txtDestX.Text) Then thisBrigade.dest_x = CShort(txtDestX.Text)
        If IsNumeric(txtDestY.Text) Then thisBrigade.dest_y = CShort(txtDestY.Text)
        If IsNumeric(txtRoster.Text) Then thisBrigade.roster = CInt(txtRoster.Text)
        If IsNumeric(txtUnitFlags.Text) Then thisBrigade.unit_flags = CInt(txtUnitFlags.Text)
        ' Base flags are checked with fclsMain.IsShortText rather than IsNumeric.
        If fclsMain.IsShortText(txtBaseFlagVal.Text) Then thisBrigade.baseFlags = CShort(txtBaseFlagVal.Text)
        ' These controls can only hold values within their own range, so no check is needed here.
        thisBrigade.tactic = CByte(numTactic.Value)
        thisBrigade.division = CShort(numDivision.Value)

        ' The table's record is the one UnitTable and the save use, so the copy's values go into it.
        Dim Bri As Brigade = fclsMain.BrigadeTable(BriNr)
        ' Fields that are not copied here, such as campId, losses or target_id, keep the values
        ' already in the table's record.
        Bri.aobj = thisBrigade.aobj
        Bri.baseFlags = thisBrigade.baseFlags
        Bri.dest_x = thisBrigade.dest_x
        Bri.dest_y = thisBrigade.dest_y
        Bri.division = thisBrigade.division
        Bri.element = thisBrigade.element
        Bri.elements = thisBrigade.elements
        Bri.entityType = thisBrigade.entityType
        Bri.name_id = thisBrigade.name_id
        Bri.numWaypoints = thisBrigade.numWaypoints
        Bri.orders = thisBrigade.orders
        Bri.owner = thisBrigade.owner
        Bri.roster = thisBrigade.roster
        Bri.tactic = thisBrigade.tactic
        Bri.unit_flags = thisBrigade.unit_flags
        Bri.waypoints = thisBrigade.waypoints
        Bri.x = thisBrigade.x
        Bri.y = thisBrigade.y
        ' When the brigade's id is not found in UnitTable, UnitTable keeps its old record.
        Dim UnitNr As Integer = fclsMain.GetUnitNrinUnitTable(Bri.id)
        If UnitNr <> -1 Then fclsMain.UnitTable(UnitNr) = Bri

        ' Removals run before additions, so a battalion that is in both lists ends up with this
        ' brigade as its parent.
        For i As Integer = 0 To RemoveList.Length - 1
            Dim BattNr As Integer = fclsMain.GetBattalionNr(RemoveList(i))
            ' A new VU_ID clears the parent, which also takes the battalion out of GetSupportBat's
            ' search for this brigade.
            If BattNr <> -1 Then fclsMain.BattalionTable(BattNr).parent_id = New VU_ID
        Next
        For i As Integer = 0 To AddList.Length - 1
            Dim BattNr As Integer = fclsMain.GetBattalionNr(AddList(i))
            If BattNr <> -1 Then fclsMain.BattalionTable(BattNr).parent_id = Bri.id
        Next
        ' Both lists are emptied so that a second apply does not repeat the parent changes.
        RemoveList = New VU_ID() {}
        AddList = New VU_ID() {}

        ' Division data is rebuilt only after the parents and the division have changed, and the
        ' Units grid is filled after that.
        fclsMain.BuildDivisionData()
        fclsMain.FillUnits()
    End Sub

    ''' <summary>
    ''' Places the brigade at an objective picked in the place dialog: its position and
    ''' destination become the objective's, and its route is cleared.
    ''' </summary>
    Private Sub MoveBrigade()
        ' The place dialog gets the brigade's current position and owner, along with the battalion
        ' and brigade tables.
        Dim frm As New fclsChangeBrigade With {.ChangeWhat = 2, .X = thisBrigade.x, .Y = thisBrigade.y, .OwnerNr = thisBrigade.owner, _
                                               .BattalionTable = fclsMain.BattalionTable, .BrigadeTable = fclsMain.BrigadeTable}
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' A pick that matches no objective leaves the brigade where it is.
            Dim ObjNr As Integer = fclsMain.GetObjNr(frm.Objective)
            If ObjNr <> -1 Then
                thisBrigade.x = fclsMain.ObjectiveTable(ObjNr).x
                thisBrigade.y = fclsMain.ObjectiveTable(ObjNr).y
                ' The destination is set to the new position and the route is emptied, so no
                ' earlier movement remains, and numWaypoints stays equal to the waypoints array's
                ' length.
                thisBrigade.dest_x = thisBrigade.x
                thisBrigade.dest_y = thisBrigade.y
                thisBrigade.numWaypoints = 0S
                ReDim thisBrigade.waypoints(-1)
                ' The boxes must show the new position because ApplyBrigade reads x, y and the
                ' destination back from them; stale text would otherwise restore the old position.
                txtX.Text = CStr(thisBrigade.x)
                txtY.Text = CStr(thisBrigade.y)
                txtDestX.Text = CStr(thisBrigade.dest_x)
                txtDestY.Text = CStr(thisBrigade.dest_y)
                txtWpts.Text = "0"
            End If
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here
        ' whatever the result was.
        frm.Dispose()
    End Sub
#End Region

End Class
End Namespace
