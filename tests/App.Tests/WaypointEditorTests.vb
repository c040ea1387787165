Imports System.Windows.Forms
Imports MissionCommander

''' <summary>
''' The taskforce waypoint dialog (fclsWaypointsSea) through the WaypointEditor it shares with the
''' flight dialog (whose own arrival rule FlightTests covers). It opens a form, so it runs under
''' xvfb-run.
''' </summary>
Public Class WaypointEditorTests

    <Fact>
    Public Sub TaskforceArrivalEdit_RetimesTheUnlockedWaypointFromTheLegSpeeds()
        ' A fresh main form (the dialog reads it as fclsMain), dropped afterwards.
        DefaultMain = Nothing
        Dim main As fclsMain = DefaultMain
        main.CampaignTable(0).TheaterSizeX = 1024
        main.CampaignTable(0).TheaterSizeY = 1024
        ' 01:00, 02:00 and 02:30, 50 km apart.
        Dim wpts(2) As BMSUtils.Waypoint
        Dim times() As UInteger = {3600000UI, 7200000UI, 9000000UI}
        For i As Integer = 0 To 2
            wpts(i) = New BMSUtils.Waypoint(New Byte(200) {}, 0, 109) With {.GridX = CShort(50 * i), .Arrive = times(i), .Depart = times(i)}
        Next
        Using frm As New fclsWaypointsSea With {.Waypoints = wpts, .SelWpt = 1}
            Try
                frm.Show()
                ' Minutes are the field numArrive edits first: 02:00 becomes 02:40.
                Ctl(Of NumericUpDown)(frm, "numArrive").Value = 40
            Finally
                DefaultMain = Nothing
            End Try
        End Using
        ' Not time-locked, the waypoint is re-timed from the leg speeds it had: back to 02:00.
        Assert.InRange(CLng(wpts(1).Arrive), 7190000L, 7210000L)
        Assert.InRange(CLng(wpts(2).Arrive), 8990000L, 9010000L)
    End Sub
End Class
