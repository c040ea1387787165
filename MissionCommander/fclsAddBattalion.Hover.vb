Namespace MissionCommander
Partial Public Class fclsAddBattalion

    ''' <summary>
    ''' Hover test, run by Timer1 as in fclsTaskForce: the first objective within one grid cell of
    ''' the cursor in X and Y becomes HoverID and its name is shown beside the cursor, so that a map
    ''' click (SetLocation) puts the battalion on it. Away from every objective the label is hidden.
    ''' </summary>
    Private Sub MouseContact()
        If m_ObjectiveTable Is Nothing Then Exit Sub
        For i As Integer = 0 To m_ObjectiveTable.Length - 1
            If cntAddBatMap.IntX >= m_ObjectiveTable(i).x - 1 And cntAddBatMap.IntX <= m_ObjectiveTable(i).x + 1 AndAlso (cntAddBatMap.IntY >= m_ObjectiveTable(i).y - 1 And cntAddBatMap.IntY <= m_ObjectiveTable(i).y + 1) Then
                Me.Cursor = Cursors.Hand
                HoverID = m_ObjectiveTable(i).id
                lblInfo.Location = New Point(cntAddBatMap.Location.X + cntAddBatMap.MouseX - 10, cntAddBatMap.Location.Y + cntAddBatMap.MouseY - 20)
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
