Namespace MissionCommander
''' <summary>
''' Events tab: the campaign events of the .evt section.
''' </summary>
Partial Public Class fclsMain

    ''' <summary>
    ''' One row an event of EventsTable: its number in the table, its id and its status flags.
    ''' </summary>
    Public Sub FillEvents()
        dgvEvents.Rows.Clear()
        For i As Integer = 0 To EventsTable.Length - 1
            dgvEvents.Rows.Add(i, EventsTable(i).id, EventsTable(i).status)
        Next
    End Sub

End Class
End Namespace
