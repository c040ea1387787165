Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsAdvTFOptions

    ''' <summary>Shows thisTaskF's owner, ids, class, route and flags.</summary>
    Private Sub LoadData()
        cboOwner.Items.Clear()
        For t As Integer = 0 To fclsMain.TeamTable.Length - 1
            cboOwner.Items.Add(L.FixName(fclsMain.TeamTable(t).name))
        Next
        If thisTaskF.owner < cboOwner.Items.Count Then cboOwner.SelectedIndex = thisTaskF.owner
        txtBattalionId.Text = thisTaskF.id.num_ & "/" & thisTaskF.id.creator_
        txtCampId.Text = CStr(thisTaskF.campId)
        txtClassId.Text = CStr(thisTaskF.entityType)
        Dim ClassNr As Integer = thisTaskF.entityType - 100
        If ClassNr >= 0 And ClassNr < fclsMain.classTableEntries.Length Then
            txtDomain.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(0))
            txtClass.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(1))
            txtType.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(2))
            txtSubType.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(3))
        End If
        txtCurrWpt.Text = CStr(thisTaskF.current_wp)
        txtWpts.Text = CStr(thisTaskF.numWaypoints)
        txtUnitFlags.Text = CStr(thisTaskF.unit_flags)
    End Sub

    ''' <summary>Writes the flags and owner back to thisTaskF.</summary>
    Private Sub Apply()
        If IsNumeric(txtBaseFlagVal.Text) Then thisTaskF.baseFlags = CShort(txtBaseFlagVal.Text)
        If IsNumeric(txtUnitFlags.Text) Then thisTaskF.unit_flags = CInt(txtUnitFlags.Text)
        If cboOwner.SelectedIndex <> -1 Then thisTaskF.owner = CByte(cboOwner.SelectedIndex)
    End Sub

End Class
End Namespace
