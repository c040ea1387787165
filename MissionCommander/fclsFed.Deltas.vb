Namespace MissionCommander
Partial Public Class fclsFed

    ''' <summary>
    ''' Finds the delta record of the viewed objective; ObjDeltaRow is -1 when it has none.
    ''' </summary>
    Private Sub FindObjDeltaRow()
        ObjDeltaRow = fclsMain.CheckForObjDelta(fclsMain.ObjectiveTable(SelObjective).id)
    End Sub

    ''' <summary>
    ''' Apply: once the runway craters and other features are set, a delta record left without
    ''' damage and with the objective's own owner is dropped, and the grid and map show the
    ''' objective as it now stands.
    ''' </summary>
    Private Sub CheckRwyCrater()
        fclsMain.CleanObjDeltas()
        FindObjDeltaRow()
        FillDataGrid()
        DrawRecon()
    End Sub

End Class
End Namespace
