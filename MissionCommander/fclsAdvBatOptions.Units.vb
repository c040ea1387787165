Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsAdvBatOptions

    ''' <summary>Shows thisBattalion's owner, ids, class, destination, route, parent and state values.</summary>
    Private Sub LoadData()
        ' Teams are added in TeamTable order, so a list index equals a team number; Apply writes
        ' SelectedIndex back as the owner.
        cboOwner.Items.Clear()
        For t As Integer = 0 To fclsMain.TeamTable.Length - 1
            cboOwner.Items.Add(L.FixName(fclsMain.TeamTable(t).name))
        Next
        ' An owner beyond the team list leaves no selection, and Apply then keeps the owner
        ' unchanged.
        If thisBattalion.owner < cboOwner.Items.Count Then cboOwner.SelectedIndex = thisBattalion.owner
        ' Each id is shown as "num/creator", the same form used for the parent, target, cargo and
        ' last objective below.
        txtBattalionId.Text = thisBattalion.id.num_ & "/" & thisBattalion.id.creator_
        txtCampId.Text = CStr(thisBattalion.campId)
        txtClassId.Text = CStr(thisBattalion.entityType)
        ' The class table index is entityType minus ENTITY_TYPE_OFFSET; an index outside the table
        ' leaves the four class boxes as they were.
        Dim ClassNr As Integer = thisBattalion.entityType - ENTITY_TYPE_OFFSET
        If ClassNr >= 0 And ClassNr < fclsMain.classTableEntries.Length Then
            txtDomain.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(VU_DOMAIN))
            txtClass.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(VU_CLASS))
            txtType.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(VU_TYPE))
            txtSubType.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(VU_STYPE))
        End If
        txtDestX.Text = CStr(thisBattalion.dest_x)
        txtDestY.Text = CStr(thisBattalion.dest_y)
        txtWpts.Text = CStr(thisBattalion.numWaypoints)
        txtParent.Text = thisBattalion.parent_id.num_ & "/" & thisBattalion.parent_id.creator_
        txtUnitFlags.Text = CStr(thisBattalion.unit_flags)
        txtCurrWpt.Text = CStr(thisBattalion.current_wp)
        txtTargetId.Text = thisBattalion.target_id.num_ & "/" & thisBattalion.target_id.creator_
        txtCargoId.Text = thisBattalion.cargo_id.num_ & "/" & thisBattalion.cargo_id.creator_
        txtLastObj.Text = thisBattalion.last_obj.num_ & "/" & thisBattalion.last_obj.creator_
        txtLastTime.Text = CStr(thisBattalion.last_check)
        txtLastMove.Text = CStr(thisBattalion.last_move)
        txtLastCombat.Text = CStr(thisBattalion.last_combat)
        txtMoved.Text = CStr(thisBattalion.moved)
        txtLosses.Text = CStr(thisBattalion.losses)
        txtReinf.Text = CStr(thisBattalion.reinforcement)
        txtHeading.Text = CStr(thisBattalion.heading)
        txtFinalHeading.Text = CStr(thisBattalion.final_heading)
        txtPostion.Text = CStr(thisBattalion.position)
        ' A tactic above numTactic's maximum is not shown, so the control keeps its previous
        ' value.
        If thisBattalion.tactic <= numTactic.Maximum Then numTactic.Value = thisBattalion.tactic
    End Sub

    ''' <summary>Writes the flags, owner, destination and tactic back to thisBattalion.</summary>
    Private Sub Apply()
        ' baseFlags is written only when IsShortText accepts the text; the other text fields need
        ' only IsNumeric, and a text failing its test leaves that field unchanged.
        If fclsMain.IsShortText(txtBaseFlagVal.Text) Then thisBattalion.baseFlags = CShort(txtBaseFlagVal.Text)
        If IsNumeric(txtUnitFlags.Text) Then thisBattalion.unit_flags = CInt(txtUnitFlags.Text)
        If cboOwner.SelectedIndex <> -1 Then thisBattalion.owner = CByte(cboOwner.SelectedIndex)
        If IsNumeric(txtDestX.Text) Then thisBattalion.dest_x = CShort(txtDestX.Text)
        If IsNumeric(txtDestY.Text) Then thisBattalion.dest_y = CShort(txtDestY.Text)
        ' Tactic has no test and is always written, so a tactic LoadData could not show is
        ' replaced by the control's value.
        thisBattalion.tactic = CByte(numTactic.Value)
    End Sub

End Class
End Namespace
