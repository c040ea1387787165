Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsAddBrigade

    ''' <summary>
    ''' Lists the objectives the brigade can be assigned to: "No Objective (0)" first, then every
    ''' objective held by the chosen country or an ally, as "Name (id)" sorted by name.
    ''' </summary>
    Private Sub FillObjective()
        Dim Names(-1) As String
        For i As Integer = 0 To fclsMain.ObjectiveTable.Length - 1
            If fclsMain.IsAllied(m_Country, fclsMain.GetObjCurrentOwner(fclsMain.ObjectiveTable(i).id)) Then
                ReDim Preserve Names(Names.Length)
                Names(Names.Length - 1) = fclsMain.GetObjName(fclsMain.ObjectiveTable(i).id) & " (" & fclsMain.ObjectiveTable(i).id.num_ & ")"
            End If
        Next
        Array.Sort(Names)
        cboObjectives.Items.Clear()
        cboObjectives.Items.Add("No Objective (0)")
        cboObjectives.Items.AddRange(Names)
    End Sub

End Class
End Namespace
