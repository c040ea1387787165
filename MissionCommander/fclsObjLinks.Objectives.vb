Option Explicit On
Option Strict On

Namespace MissionCommander
Partial Public Class fclsObjLinks

    ''' <summary>
    ''' Lists the id of every objective but the one the link starts from (OrigObjX/OrigObjY) and
    ''' selects ID, the linked objective, which shows its name.
    ''' </summary>
    Private Sub FillObjId()
        cboObjId.Items.Clear()
        For i As Integer = 0 To fclsMain.ObjectiveTable.Length - 1
            Dim Obj As BMSUtils.CampaignBase = fclsMain.ObjectiveTable(i)
            If Obj.x = OrigObjX AndAlso Obj.y = OrigObjY Then Continue For
            cboObjId.Items.Add(CStr(Obj.id.num_))
        Next
        If cboObjId.Items.Contains(CStr(ID.num_)) Then cboObjId.SelectedItem = CStr(ID.num_)
    End Sub

End Class
End Namespace
