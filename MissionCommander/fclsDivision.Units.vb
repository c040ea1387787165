Imports BMSUtils
Imports BMSUtils.F4Structs

Namespace MissionCommander
Partial Public Class fclsDivision

    ''' <summary>
    ''' Lists the division's elements: each brigade as "Name (num/creator)" with its battalions
    ''' below it under Sub Elements, and battalions of no brigade in the Element column.
    ''' </summary>
    Private Sub FillElements()
        ' The grid is cleared and rebuilt on every call. Row counts top-level elements only, and
        ' the battalion rows under a brigade get an empty number: a brigade with two battalions
        ' followed by a lone battalion is numbered 1, "", "", 2.
        dgvElements.Rows.Clear()
        Dim Row As Integer = 0
        For i As Integer = 0 To fclsMain.DivisionTable(dNr).element.Length - 1
            Dim id As VU_ID = fclsMain.DivisionTable(dNr).element(i)
            Dim BriNr As Integer = fclsMain.GetBrigadeNr(id)
            Dim BatNr As Integer = fclsMain.GetBattalionNr(id)
            ' An element id is tried as a brigade first and as a battalion only when no brigade
            ' matches. An id found in neither table adds no row.
            If BriNr <> -1 Then
                Dim Bri As Brigade = fclsMain.BrigadeTable(BriNr)
                Row += 1
                dgvElements.Rows.Add(Row, GetIcon(Bri.owner, GetBriSubType(BriNr)), UnitName(Bri.name_id, Bri.entityType, Bri.id), Nothing, "")
                For j As Integer = 0 To Bri.element.Length - 1
                    Dim SubNr As Integer = fclsMain.GetBattalionNr(Bri.element(j))
                    ' Sub-elements that are not found in the battalion table are skipped.
                    If SubNr = -1 Then Continue For
                    Dim Bat As Battalion = fclsMain.BattalionTable(SubNr)
                    ' Battalion rows under a brigade leave the first three columns empty and fill
                    ' the Sub Elements icon and name columns.
                    dgvElements.Rows.Add("", Nothing, "", GetIcon(Bat.owner, GetBatSubType(SubNr)), UnitName(Bat.name_id, Bat.entityType, Bat.id))
                Next
            ElseIf BatNr <> -1 Then
                Dim Bat As Battalion = fclsMain.BattalionTable(BatNr)
                Row += 1
                dgvElements.Rows.Add(Row, GetIcon(Bat.owner, GetBatSubType(BatNr)), UnitName(Bat.name_id, Bat.entityType, Bat.id), Nothing, "")
            End If
        Next
    End Sub

    ''' <summary>"12th Name (num/creator)" of a unit.</summary>
    Private Function UnitName(ByVal NameId As Integer, ByVal EntityType As Integer, ByVal id As VU_ID) As String
        Dim L As New CampLib
        Dim DataNr As Integer = fclsMain.GetUnitNr(EntityType - ENTITY_TYPE_OFFSET)
        Dim TypeName As String = ""
        ' TypeName carries its own leading space. An out-of-range data number gives "12th (5/1)"
        ' rather than a double space.
        If DataNr >= 0 And DataNr < fclsMain.UnitDataEntries.Length Then TypeName = " " & L.FixName(New String(fclsMain.UnitDataEntries(DataNr).Name))
        Return NameId & L.GetNumExt(NameId) & TypeName & " (" & id.num_ & "/" & id.creator_ & ")"
    End Function

End Class
End Namespace
