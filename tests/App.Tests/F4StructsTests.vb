Imports BMSUtils.F4Structs

''' <summary>
''' Tests of the rules in BMSUtils.F4Structs and F4Enums: when two entity ids are the same entity,
''' how ids sort, and the waypoint flag bits the flight dialogs test.
''' </summary>
Public Class F4StructsTests

    <Fact>
    Public Sub VuIdIsSameEntityOnlyWhenNumAndCreatorMatch()
        Assert.True(Id(123, 4) = Id(123, 4))
        Assert.False(Id(123, 4) <> Id(123, 4))
        Assert.True(Id(123, 4) <> Id(123, 5))
        Assert.True(Id(123, 4) <> Id(124, 4))
        ' Boxed ids (grid cells, combo items, List.Contains) follow the same rule.
        Assert.True(CObj(Id(7, 1)).Equals(Id(7, 1)))
        Assert.False(CObj(Id(7, 1)).Equals(Id(1, 7)))
        Assert.Equal(Id(7, 1).GetHashCode(), Id(7, 1).GetHashCode())
        Assert.Contains(Id(9, 2), New List(Of VU_ID) From {Id(9, 1), Id(9, 2)})
    End Sub

    <Fact>
    Public Sub VuIdsSortByCreatorThenNum()
        Dim ids() As VU_ID = {Id(5, 2), Id(9, 1), Id(1, 2), Id(3, 1)}
        Array.Sort(ids)
        Assert.Equal(New VU_ID() {Id(3, 1), Id(9, 1), Id(1, 2), Id(5, 2)}, ids)
    End Sub

    <Fact>
    Public Sub WaypointLockFlagsAreTheBitsTheWaypointDialogsRead()
        ' fclsWaypointsSea reads time locked as &H4000 and speed locked as &H8000 of a waypoint's Flags.
        Dim flags As UInteger = &H4000UI Or &H1UI
        Assert.NotEqual(0UI, flags And CUInt(F4Enums.WptFlags.Locked))
        Assert.Equal(0UI, flags And CUInt(F4Enums.WptFlags.SpeedLocked))
        Assert.Equal(&H8000UI, CUInt(F4Enums.WptFlags.SpeedLocked))
    End Sub

End Class
