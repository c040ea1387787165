Imports BMSUtils.F4Structs
Imports BMSUtils.F4Constants
Imports BMSUtils
Imports BMSUtils.DBWDP

Namespace MissionCommander
Partial Public Class fclsMoveSquad

    ''' <summary>
    ''' Hover test, run by Timer1 as in fclsTaskForce: the first air base objective (domain 3,
    ''' class 4, the objectives Draw shows) within one grid cell of the cursor in X and Y becomes
    ''' HoverID and its name is shown beside the cursor, so that a map click (SetLocation) selects
    ''' that base. Away from every base the label is hidden.
    ''' </summary>
    Private Sub MouseContact()
        Dim lastData As Integer
        If fclsMain.ObjectiveTable Is Nothing Then Exit Sub
        For i As Integer = 0 To fclsMain.ObjectiveTable.Length - 1
            If cntMoveSqMap.IntX >= fclsMain.ObjectiveTable(i).x - 1 And cntMoveSqMap.IntX <= fclsMain.ObjectiveTable(i).x + 1 AndAlso (cntMoveSqMap.IntY >= fclsMain.ObjectiveTable(i).y - 1 And cntMoveSqMap.IntY <= fclsMain.ObjectiveTable(i).y + 1) Then
                lastData = fclsMain.ObjectiveTable(i).entityType - ENTITY_TYPE_OFFSET
                If fclsMain.classTableEntries(lastData).vuClassData.classInfo_(VU_DOMAIN) = 3 AndAlso fclsMain.classTableEntries(lastData).vuClassData.classInfo_(VU_CLASS) = 4 Then
                    Me.Cursor = Cursors.Hand
                    HoverID = fclsMain.ObjectiveTable(i).id
                    lblInfo.Location = New Point(cntMoveSqMap.Location.X + cntMoveSqMap.MouseX - 10, cntMoveSqMap.Location.Y + cntMoveSqMap.MouseY - 20)
                    lblInfo.Text = fclsMain.GetAirbaseName(HoverID)
                    lblInfo.Visible = True
                    lblInfo.BringToFront()
                    ' The first base in range wins.
                    Exit Sub
                End If
            End If
        Next
        lblInfo.Visible = False
    End Sub

End Class
End Namespace
