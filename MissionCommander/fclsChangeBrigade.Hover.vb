Namespace MissionCommander
Partial Public Class fclsChangeBrigade

    ''' <summary>
    ''' Hover test, run by Timer1 as in fclsTaskForce: the first unit on the map (battalions when
    ''' ChangeWhat is 1, brigades when it is 4) within one grid cell of the cursor in X and Y becomes
    ''' HoverID, and its entry of cboBrigades is shown beside the cursor, so that a map click
    ''' (SetLocation) selects it. Away from every unit the label is hidden.
    ''' </summary>
    Private Sub MouseContact()
        Dim UnitX As Integer
        Dim UnitY As Integer
        Dim UnitID As BMSUtils.F4Structs.VU_ID
        Dim Count As Integer = 0

        If m_ChangeWhat = 1 AndAlso m_BattalionTable IsNot Nothing Then Count = m_BattalionTable.Length
        If m_ChangeWhat = 4 AndAlso m_BrigadeTable IsNot Nothing Then Count = m_BrigadeTable.Length

        For i As Integer = 0 To Count - 1
            If m_ChangeWhat = 1 Then
                UnitX = m_BattalionTable(i).x
                UnitY = m_BattalionTable(i).y
                UnitID = m_BattalionTable(i).id
            Else
                UnitX = m_BrigadeTable(i).x
                UnitY = m_BrigadeTable(i).y
                UnitID = m_BrigadeTable(i).id
            End If

            If cntChangeBrigadeMap.IntX >= UnitX - 1 And cntChangeBrigadeMap.IntX <= UnitX + 1 AndAlso (cntChangeBrigadeMap.IntY >= UnitY - 1 And cntChangeBrigadeMap.IntY <= UnitY + 1) Then
                Me.Cursor = Cursors.Hand
                HoverID = UnitID
                lblInfo.Text = CStr(UnitID.num_)
                ' Items end in "(id)": the item of the hovered unit names it.
                For cnt As Integer = 0 To cboBrigades.Items.Count - 1
                    If GetIDFromObj(CStr(cboBrigades.Items(cnt))) = UnitID.num_ Then
                        lblInfo.Text = CStr(cboBrigades.Items(cnt))
                        Exit For
                    End If
                Next
                lblInfo.Location = New Point(cntChangeBrigadeMap.Location.X + cntChangeBrigadeMap.MouseX - 10, cntChangeBrigadeMap.Location.Y + cntChangeBrigadeMap.MouseY - 20)
                lblInfo.Visible = True
                lblInfo.BringToFront()
                ' The first unit in range wins.
                Exit Sub
            End If
        Next
        lblInfo.Visible = False
    End Sub

End Class
End Namespace
