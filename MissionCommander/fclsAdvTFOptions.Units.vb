Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsAdvTFOptions

    ''' <summary>Shows thisTaskF's owner, ids, class, route, flags and state values.</summary>
    Private Sub LoadData()
        ' Teams are added in TeamTable order, so the combo index equals the team index that Apply
        ' writes back as owner.
        cboOwner.Items.Clear()
        For t As Integer = 0 To fclsMain.TeamTable.Length - 1
            cboOwner.Items.Add(L.FixName(fclsMain.TeamTable(t).name))
        Next
        ' An owner past the team list leaves the combo unselected, and Apply then keeps the stored
        ' owner because SelectedIndex stays -1.
        If thisTaskF.owner < cboOwner.Items.Count Then cboOwner.SelectedIndex = thisTaskF.owner
        txtBattalionId.Text = thisTaskF.id.num_ & "/" & thisTaskF.id.creator_
        txtCampId.Text = CStr(thisTaskF.campId)
        txtClassId.Text = CStr(thisTaskF.entityType)
        ' entityType is offset from the class table index, so entityType 105 with an offset of 100
        ' reads class entry 5. A result outside the table skips the four class boxes, and they
        ' keep their previous text.
        Dim ClassNr As Integer = thisTaskF.entityType - ENTITY_TYPE_OFFSET
        If ClassNr >= 0 And ClassNr < fclsMain.classTableEntries.Length Then
            txtDomain.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(VU_DOMAIN))
            txtClass.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(VU_CLASS))
            txtType.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(VU_TYPE))
            txtSubType.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(VU_STYPE))
        End If
        txtCurrWpt.Text = CStr(thisTaskF.current_wp)
        txtWpts.Text = CStr(thisTaskF.numWaypoints)
        txtUnitFlags.Text = CStr(thisTaskF.unit_flags)
        txtDestX.Text = CStr(thisTaskF.dest_x)
        txtDestY.Text = CStr(thisTaskF.dest_y)
        txtTargetId.Text = thisTaskF.target_id.num_ & "/" & thisTaskF.target_id.creator_
        txtCargoId.Text = thisTaskF.cargo_id.num_ & "/" & thisTaskF.cargo_id.creator_
        txtLastTime.Text = CStr(thisTaskF.last_check)
        txtMoved.Text = CStr(thisTaskF.moved)
        txtLosses.Text = CStr(thisTaskF.losses)
        txtReinf.Text = CStr(thisTaskF.reinforcement)
        ' A tactic above the control's Maximum leaves numTactic at its prior value, and Apply
        ' writes that value into tactic.
        If thisTaskF.tactic <= numTactic.Maximum Then numTactic.Value = thisTaskF.tactic
    End Sub

    ''' <summary>Writes the flags, owner and tactic back to thisTaskF.</summary>
    Private Sub Apply()
        ' Only text that IsShortText accepts is written, and anything else leaves baseFlags
        ' unchanged.
        If fclsMain.IsShortText(txtBaseFlagVal.Text) Then thisTaskF.baseFlags = CShort(txtBaseFlagVal.Text)
        If IsNumeric(txtUnitFlags.Text) Then thisTaskF.unit_flags = CInt(txtUnitFlags.Text)
        If cboOwner.SelectedIndex <> -1 Then thisTaskF.owner = CByte(cboOwner.SelectedIndex)
        ' Tactic is written on every Apply, even when it was not edited.
        thisTaskF.tactic = CByte(numTactic.Value)
    End Sub

End Class
End Namespace
