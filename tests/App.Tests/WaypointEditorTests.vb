Imports System.Reflection
Imports System.Windows.Forms
Imports MissionCommander

''' <summary>
''' The taskforce (fclsWaypointsSea) and flight (fclsWaypoints) waypoint dialogs share one
''' WaypointEditor, each with its own arrival rule. They open a form, so they run under xvfb-run.
''' </summary>
Public Class WaypointEditorTests

    ''' <summary>
    ''' Opens dialog frm on the second of three waypoints (01:00, 02:00 and 02:30, 50 km apart) as
    ''' its Load does, and sets the arrival minutes (the field numArrive edits first) to 40.
    ''' </summary>
    Private Shared Function EditArrival(ByVal frm As Form) As BMSUtils.Waypoint()
        ' A fresh main form (the default instance the dialogs read as fclsMain), dropped afterwards.
        Dim MyForms As Object = GetType(fclsMain).Assembly.GetType("My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        MyForms.GetType().GetProperty("fclsMain").SetValue(MyForms, Nothing)
        Dim main As fclsMain = CType(MyForms.GetType().GetProperty("fclsMain").GetValue(MyForms), fclsMain)
        main.CampaignTable(0).TheaterSizeX = 1024
        main.CampaignTable(0).TheaterSizeY = 1024
        Dim wpts(2) As BMSUtils.Waypoint
        Dim times() As UInteger = {3600000UI, 7200000UI, 9000000UI}
        For i As Integer = 0 To 2
            wpts(i) = New BMSUtils.Waypoint(New Byte(200) {}, 0, 109)
            wpts(i).GridX = CShort(50 * i)
            wpts(i).Arrive = times(i)
            wpts(i).Depart = times(i)
        Next
        frm.GetType().GetProperty("Waypoints").SetValue(frm, wpts)
        frm.GetType().GetProperty("SelWpt").SetValue(frm, 1)
        Try
            GetType(Form).GetMethod("OnLoad", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, New Object() {EventArgs.Empty})
            CType(frm.Controls.Find("numArrive", True)(0), NumericUpDown).Value = 40
        Finally
            frm.Dispose()
            MyForms.GetType().GetProperty("fclsMain").SetValue(MyForms, Nothing)
        End Try
        Return wpts
    End Function

    <Fact>
    Public Sub ArrivalEdit_TaskforceRetimesFromTheLegSpeeds_FlightKeepsTheTime()
        ' The taskforce editor re-times the unlocked waypoint from the leg speeds it had.
        Dim tf = EditArrival(New fclsWaypointsSea)
        Assert.InRange(CLng(tf(1).Arrive), 7190000L, 7210000L)
        Assert.InRange(CLng(tf(2).Arrive), 8990000L, 9010000L)
        ' The flight editor keeps 02:40 and moves the next leg, which keeps its 30 minutes.
        Dim flt = EditArrival(New fclsWaypoints)
        Assert.Equal(9600000UI, flt(1).Arrive)
        Assert.Equal(0, flt(1).Flags)
        Assert.InRange(CLng(flt(2).Arrive), 11390000L, 11410000L)
    End Sub
End Class
