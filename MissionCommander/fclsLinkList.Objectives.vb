Namespace MissionCommander
Partial Public Class fclsLinkList

    ''' <summary>
    ''' Fills both objective combos with the same items, "Name (id)" per objective in table order,
    ''' so one index fits both (FindSelect), and the type combo with Deny (index 0) and Force.
    ''' </summary>
    Private Sub FillCombo()
        cboObj1ID.Items.Clear()
        cboObj2ID.Items.Clear()
        For i As Integer = 0 To fclsMain.ObjectiveTable.Length - 1
            Dim strItem As String = fclsMain.GetObjName(fclsMain.ObjectiveTable(i).id) & " (" & fclsMain.ObjectiveTable(i).id.num_ & ")"
            cboObj1ID.Items.Add(strItem)
            cboObj2ID.Items.Add(strItem)
        Next
        cboType.Items.Clear()
        cboType.Items.Add("Deny")
        cboType.Items.Add("Force")
        cboType.SelectedIndex = 0
    End Sub

End Class
End Namespace
