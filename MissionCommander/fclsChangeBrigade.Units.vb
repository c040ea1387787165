Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsChangeBrigade

    ''' <summary>
    ''' Battalions that can join the brigade: the owner's and allies' battalions without a parent
    ''' brigade, as "Name (id)".
    ''' </summary>
    Private Sub FillBattalions()
        cboBrigades.Items.Clear()
        For i As Integer = 0 To m_BattalionTable.Length - 1
            If m_BattalionTable(i).parent_id.num_ <= 0 AndAlso fclsMain.IsAllied(m_BattalionTable(i).owner, m_OwnerNr) Then
                cboBrigades.Items.Add(UnitName(m_BattalionTable(i).name_id, m_BattalionTable(i).entityType) & " (" & m_BattalionTable(i).id.num_ & ")")
            End If
        Next
        If cboBrigades.Items.Count > 0 Then cboBrigades.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Brigades of the owner and its allies, as "Name (id)"; to add a battalion to (mode 3) only
    ''' those with room for one more (fewer than five elements).
    ''' </summary>
    Private Sub FillBrigades()
        cboBrigades.Items.Clear()
        For i As Integer = 0 To m_BrigadeTable.Length - 1
            If Not fclsMain.IsAllied(m_BrigadeTable(i).owner, m_OwnerNr) Then Continue For
            If m_ChangeWhat = 3 AndAlso m_BrigadeTable(i).element.Length >= 5 Then Continue For
            cboBrigades.Items.Add(UnitName(m_BrigadeTable(i).name_id, m_BrigadeTable(i).entityType) & " " & GetBriVehName(i) & " (" & m_BrigadeTable(i).id.num_ & ")")
        Next
        If cboBrigades.Items.Count > 0 Then cboBrigades.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Objectives of the type chosen in cboType ("All" for any) held by the owner or an ally, as
    ''' "Name (id)".
    ''' </summary>
    Private Sub FillObjective()
        cboBrigades.Items.Clear()
        For i As Integer = 0 To fclsMain.ObjectiveTable.Length - 1
            Dim classNr As Integer = fclsMain.ObjectiveTable(i).entityType - ENTITY_TYPE_OFFSET
            If classNr < 0 Or classNr >= fclsMain.classTableEntries.Length Then Continue For
            If cboType.SelectedIndex > 0 AndAlso fclsMain.classTableEntries(classNr).vuClassData.classInfo_(VU_TYPE) <> cboType.SelectedIndex Then Continue For
            If fclsMain.IsAllied(fclsMain.GetObjCurrentOwner(fclsMain.ObjectiveTable(i).id), m_OwnerNr) Then
                cboBrigades.Items.Add(fclsMain.GetObjName(fclsMain.ObjectiveTable(i).id) & " (" & fclsMain.ObjectiveTable(i).id.num_ & ")")
            End If
        Next
        If cboBrigades.Items.Count > 0 Then cboBrigades.SelectedIndex = 0
    End Sub

    ''' <summary>"12th Name" of a unit from its name number and entity type.</summary>
    Private Function UnitName(ByVal NameId As Integer, ByVal EntityType As Integer) As String
        Dim DataNr As Integer = fclsMain.GetUnitNr(EntityType - ENTITY_TYPE_OFFSET)
        Dim TypeName As String = ""
        If DataNr >= 0 And DataNr < fclsMain.UnitDataEntries.Length Then TypeName = L.FixName(New String(fclsMain.UnitDataEntries(DataNr).Name))
        Return NameId & L.GetNumExt(NameId) & " " & TypeName
    End Function

End Class
End Namespace
