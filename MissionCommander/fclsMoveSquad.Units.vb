Imports BMSUtils.F4Structs
Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsMoveSquad

    ''' <summary>
    ''' Lists the bases the squadron can move to, as "Name (id)": the airbases, highway strips and
    ''' army bases (by their check boxes) owned by the squadron's country or an ally (any team with
    ''' All Teams), a carrier by the name of its taskforce, and last " Off Map (0)".
    ''' </summary>
    Private Sub FillAirbase()
        cboAirbase.Items.Clear()
        For i As Integer = 0 To fclsMain.ObjectiveTable.Length - 1
            Dim classNr As Integer = fclsMain.ObjectiveTable(i).entityType - ENTITY_TYPE_OFFSET
            If classNr < 0 Or classNr >= fclsMain.classTableEntries.Length Then Continue For
            Dim ci() As Byte = fclsMain.classTableEntries(classNr).vuClassData.classInfo_
            If ci(VU_DOMAIN) <> 3 Or ci(VU_CLASS) <> 4 Then Continue For
            Dim Owner As Integer = fclsMain.GetObjCurrentOwner(fclsMain.ObjectiveTable(i).id)
            Dim Name As String = ""
            If ci(VU_TYPE) = 1 AndAlso fclsMain.IsCarrierObjective(i) Then
                If chbCarrier.Checked Then Name = fclsMain.GetCarrierName(classNr)
            ElseIf (ci(VU_TYPE) = 1 And chbAirports.Checked) Or (ci(VU_TYPE) = 2 And chbHighwayStrips.Checked) Or (ci(VU_TYPE) = 3 And chbArmyBase.Checked) Then
                Name = fclsMain.GetObjName(fclsMain.ObjectiveTable(i).id)
            End If
            If Name = "" Then Continue For
            If chbAllTeams.Checked Or fclsMain.IsAllied(Country, Owner) Then
                cboAirbase.Items.Add(Name & " (" & fclsMain.ObjectiveTable(i).id.num_ & ")")
            End If
        Next
        If fclsMain.Build > 13261 Then cboAirbase.Items.Add(" Off Map (0)")
    End Sub

    ''' <summary>Selects the base with this id (id 0: the off-map entry) in the base list.</summary>
    Private Sub SelectAirbase(ByVal ID As VU_ID)
        For i As Integer = 0 To cboAirbase.Items.Count - 1
            Dim Item As String = CStr(cboAirbase.Items(i))
            If Item.EndsWith("(" & ID.num_ & ")") Then
                cboAirbase.SelectedIndex = i
                Exit Sub
            End If
        Next
    End Sub

End Class
End Namespace
