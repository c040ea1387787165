Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsAddSamOrAAA

    ''' <summary>True when a SAM battalion is already assigned to objective ObjNr (ObjectiveTable index).</summary>
    Private Function ObjHasSamAssigned(ByVal ObjNr As Integer) As Boolean
        Return ObjHasAdAssigned(ObjNr, 1)
    End Function

    ''' <summary>True when an AAA battalion is already assigned to objective ObjNr (ObjectiveTable index).</summary>
    Private Function ObjHasAaaAssigned(ByVal ObjNr As Integer) As Boolean
        Return ObjHasAdAssigned(ObjNr, 2)
    End Function

    ''' <summary>
    ''' True when a battalion whose type is SAM (AdKind 1) or AAA (AdKind 2) has the objective as
    ''' its assigned objective.
    ''' </summary>
    Private Function ObjHasAdAssigned(ByVal ObjNr As Integer, ByVal AdKind As Integer) As Boolean
        Dim ObjId As F4Structs.VU_ID = fclsMain.ObjectiveTable(ObjNr).id
        For i As Integer = 0 To fclsMain.BattalionTable.Length - 1
            Dim Bat As Battalion = fclsMain.BattalionTable(i)
            If Bat.aobj.num_ = ObjId.num_ AndAlso Bat.aobj.creator_ = ObjId.creator_ Then
                If fclsMain.UnitIsSamOrAaa(Bat.entityType - ENTITY_TYPE_OFFSET) = AdKind Then Return True
            End If
        Next
        Return False
    End Function

End Class
End Namespace
