Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsAdvPackOptions

    ''' <summary>Shows thisPackage's owner, ids, name, flags and its route points.</summary>
    Private Sub LoadData()
        ' Clearing first keeps a reload from listing teams twice, and adding them in TeamTable
        ' order makes the combo index equal the team index.
        cboOwner.Items.Clear()
        For t As Integer = 0 To fclsMain.TeamTable.Length - 1
            cboOwner.Items.Add(L.FixName(fclsMain.TeamTable(t).name))
        Next
        ' An owner number past the team list leaves the combo unselected instead of throwing on
        ' SelectedIndex.
        If thisPackage.owner < cboOwner.Items.Count Then cboOwner.SelectedIndex = thisPackage.owner
        ' Ids are shown as "num/creator", so num 12 with creator 3 shows "12/3".
        txtFlightId.Text = thisPackage.id.num_ & "/" & thisPackage.id.creator_
        txtCampId.Text = CStr(thisPackage.campId)
        txtUnitName.Text = CStr(thisPackage.name_id)
        txtBaseFlagVal.Text = CStr(thisPackage.baseFlags)
        txtUnitFlags.Text = CStr(thisPackage.unit_flags)
        txtIAX.Text = CStr(thisPackage.iax)
        txtIAY.Text = CStr(thisPackage.iay)
        txtEAX.Text = CStr(thisPackage.eax)
        txtEAY.Text = CStr(thisPackage.eay)
        txtBPX.Text = CStr(thisPackage.bpx)
        txtBPY.Text = CStr(thisPackage.bpy)
        txtTPX.Text = CStr(thisPackage.tpx)
        txtTPY.Text = CStr(thisPackage.tpy)
    End Sub

End Class
End Namespace
