Namespace MissionCommander
Partial Public Class fclsAddBrigade

    ''' <summary>
    ''' Hover test, run by Timer1 as in fclsTaskForce: the first objective within one grid cell of
    ''' the cursor in X and Y becomes HoverID and its name is shown beside the cursor, so that a map
    ''' click (SetLocation) puts the brigade on it. Away from every objective the label is hidden.
    ''' </summary>
    Private Sub MouseContact()
        If fclsMain.ObjectiveTable Is Nothing Then Exit Sub
        For i As Integer = 0 To fclsMain.ObjectiveTable.Length - 1
            If cntAddBrigadeMap.IntX >= fclsMain.ObjectiveTable(i).x - 1 And cntAddBrigadeMap.IntX <= fclsMain.ObjectiveTable(i).x + 1 AndAlso (cntAddBrigadeMap.IntY >= fclsMain.ObjectiveTable(i).y - 1 And cntAddBrigadeMap.IntY <= fclsMain.ObjectiveTable(i).y + 1) Then
                Me.Cursor = Cursors.Hand
                HoverID = fclsMain.ObjectiveTable(i).id
                lblInfo.Location = New Point(cntAddBrigadeMap.Location.X + cntAddBrigadeMap.MouseX - 10, cntAddBrigadeMap.Location.Y + cntAddBrigadeMap.MouseY - 20)
                lblInfo.Text = fclsMain.GetObjName(HoverID)
                lblInfo.Visible = True
                lblInfo.BringToFront()
                ' The first objective in range wins.
                Exit Sub
            End If
        Next
        lblInfo.Visible = False
    End Sub

End Class
End Namespace
