' Part of the stand-in for the game's install (see Program.vb): the campaign's squadron list of
' te_new.tac (TeMission.vb), which the program's Campaign > Airbases grid shows.

Imports S = BMSUtils.F4Structs

Public Module Units

    ''' <summary>
    ''' An entry of the campaign's squadron list (SquadInfo): squadron sq of unit data entry
    ''' dataIndex at its airbase, as the campaign record keeps it (position, ids, airbase name,
    ''' air role, strength, country and its class table entry).
    ''' </summary>
    Public Function SquadInfo(ByVal sq As BMSUtils.Squadron, ByVal dataIndex As Short, ByVal airbase As BMSUtils.Objective, ByVal airbaseName As String, ByVal role As Byte) As S.SquadUIInfo
        Dim s As New S.SquadUIInfo
        s.x = airbase.x : s.y = airbase.y
        s.id = sq.id
        s.dataIndex = dataIndex
        s.nameId = sq.name_id
        s.airbaseName = airbaseName
        s.specialty = role
        s.currentStrength = 12
        s.country = sq.owner
        s.descriptionIndex = CShort(sq.entityType - ENTITY_TYPE_OFFSET)
        Return s
    End Function

End Module
