Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsAddBattalion

    ''' <summary>
    ''' Lists the objectives the battalion can be assigned to: "No Objective (0)" first, then every
    ''' objective held by the chosen country or an ally, as "Name (id)" sorted by name.
    ''' </summary>
    Private Sub FillObjective()
        Dim Names(-1) As String
        For i As Integer = 0 To m_ObjectiveTable.Length - 1
            If fclsMain.IsAllied(m_Country, fclsMain.GetObjCurrentOwner(m_ObjectiveTable(i).id)) Then
                ReDim Preserve Names(Names.Length)
                Names(Names.Length - 1) = fclsMain.GetObjName(m_ObjectiveTable(i).id) & " (" & m_ObjectiveTable(i).id.num_ & ")"
            End If
        Next
        Array.Sort(Names)
        cboObjectives.Items.Clear()
        cboObjectives.Items.Add("No Objective (0)")
        cboObjectives.Items.AddRange(Names)
    End Sub

#Region "Campaign names (the form's CampLib)"
    Private Function FixName(ByVal Name As String) As String
        Return L.FixName(Name)
    End Function

    Private Function OrdersString(ByVal Orders As Integer) As String
        Return L.OrdersString(Orders)
    End Function

    Private Function SubTypeToString(ByVal Domain As Integer, ByVal [Class] As Integer, ByVal Type As Integer, ByVal SubType As Integer) As String
        Return L.SubTypeToString(Domain, [Class], Type, SubType)
    End Function

    ''' <summary>Sub type number of a sub type name (SubTypeToString read back), -1 when unknown.</summary>
    Private Function SubTypeToInteger(ByVal Domain As Integer, ByVal [Class] As Integer, ByVal Type As Integer, ByVal SubType As String) As Integer
        For i As Integer = 0 To 255
            If L.SubTypeToString(Domain, [Class], Type, i) = SubType Then Return i
        Next
        Return -1
    End Function
#End Region

End Class
End Namespace
