' Shows one waypoint of a ground battalion and lets the user change only its formation. The caller
' sets BattalionNr and Wpt before the form loads, and the Load handler reads that waypoint from
' fclsMain.BattalionTable into labels and the formation combo box. Apply converts the combo text
' back to a formation number and stores it in the same waypoint. MakeArray and CheckBox unpack a
' flight waypoint's Flags into myBitArray and then into check boxes, and SetFlag changes one bit
' of such a flag value.
Imports BMSUtils

Namespace MissionCommander
Public Class fclsWaypointsGnd
    ''' <summary>
    ''' Shared helper that turns times, actions and formations into display text, and formation text
    ''' back into numbers.
    ''' </summary>
    Dim L As New BMSUtils.CampLib
    ''' <summary>
    ''' Holds one unpacked waypoint flag per position, least significant bit first; CheckBox reads
    ''' positions 0 to 18.
    ''' </summary>
    Dim myBitArray As New BitArray(20)
    Public BattalionNr As Integer
    Public Wpt As Integer
    ''' <summary>
    ''' False while Load fills the controls and True once they hold the waypoint's values.
    ''' </summary>
    Dim blnLoaded As Boolean

    Private Sub fclsWaypointsGnd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        blnLoaded = False
        ' Wpt counts from zero, so the label shows it counting from one.
        lblWaypoint.Text = "Waypoint: " & Wpt + 1
        lblX.Text = "X: " & fclsMain.BattalionTable(BattalionNr).waypoints(Wpt).GridX
        lblY.Text = "Y: " & fclsMain.BattalionTable(BattalionNr).waypoints(Wpt).GridY
        ' The stored GridZ is multiplied by 10 for display.
        lblZ.Text = "Z: " & fclsMain.BattalionTable(BattalionNr).waypoints(Wpt).GridZ * 10
        lblArrive.Text = "Arrive: " & L.GetTimeDay(fclsMain.BattalionTable(BattalionNr).waypoints(Wpt).Arrive)
        lblDepart.Text = "Depart: " & L.GetTimeDay(fclsMain.BattalionTable(BattalionNr).waypoints(Wpt).Depart)
        lblAction.Text = "Action: " & L.WpActionString(fclsMain.BattalionTable(BattalionNr).waypoints(Wpt).Action)
        lblRouteAction.Text = "Route Action: " & L.WpActionString(fclsMain.BattalionTable(BattalionNr).waypoints(Wpt).RouteAction)
        ' The list must be filled before its text is set to the current formation.
        FillFormation()
        cboFormation.Text = L.GroundFormationString(fclsMain.BattalionTable(BattalionNr).waypoints(Wpt).Formation)
        blnLoaded = True
    End Sub

    ''' <summary>
    ''' Formation values 0 to 6 are listed except 2. Items therefore don't line up with formation
    ''' numbers by index, and CloseMe converts by text for that reason.
    ''' </summary>
    Private Sub FillFormation()
        cboFormation.Items.Clear()
        For x = 0 To 6
            If x <> 2 Then
                cboFormation.Items.Add(L.GroundFormationString(x))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads the flight's flags as a binary string and writes bit x into myBitArray(x) by reading
    ''' the string from its end. For example, Flags = 6 gives "110", so positions 0, 1 and 2 become
    ''' False, True and True. Positions above the highest set bit keep whatever value they already
    ''' had.
    ''' </summary>
    Private Sub MakeArray(ByVal Flight As Integer)
        Dim strFlags As String = Convert.ToString(fclsMain.FlightTable(Flight).waypoints(Wpt).Flags, 2)
        Dim y As Integer = strFlags.Length - 1
        For x = 0 To strFlags.Length - 1
            myBitArray(x) = strFlags(y - x) = "1"c
        Next
    End Sub

    ''' <summary>
    ''' Copies flag positions 0 to 18 onto one check box each. MakeArray has to run first.
    ''' </summary>
    Private Sub CheckBox()
        If myBitArray(0) = True Then
            chbTarget.Checked = True
        Else
            chbTarget.Checked = False
        End If
        If myBitArray(1) = True Then
            chbAssemble.Checked = True
        Else
            chbAssemble.Checked = False
        End If
        If myBitArray(2) = True Then
            chbBreakPoint.Checked = True
        Else
            chbBreakPoint.Checked = False
        End If
        If myBitArray(3) = True Then
            chbIP.Checked = True
        Else
            chbIP.Checked = False
        End If
        If myBitArray(4) = True Then
            chbTurnPoint.Checked = True
        Else
            chbTurnPoint.Checked = False
        End If
        If myBitArray(5) = True Then
            chbCP.Checked = True
        Else
            chbCP.Checked = False
        End If
        If myBitArray(6) = True Then
            chbRepeat.Checked = True
        Else
            chbRepeat.Checked = False
        End If
        If myBitArray(7) = True Then
            chbTakeoff.Checked = True
        Else
            chbTakeoff.Checked = False
        End If
        If myBitArray(8) = True Then
            chbLand.Checked = True
        Else
            chbLand.Checked = False
        End If
        If myBitArray(9) = True Then
            chbDivert.Checked = True
        Else
            chbDivert.Checked = False
        End If
        If myBitArray(10) = True Then
            chbAlternate.Checked = True
        Else
            chbAlternate.Checked = False
        End If
        If myBitArray(11) = True Then
            chbHoldCurrent.Checked = True
        Else
            chbHoldCurrent.Checked = False
        End If
        If myBitArray(12) = True Then
            chbRepeatCont.Checked = True
        Else
            chbRepeatCont.Checked = False
        End If
        If myBitArray(13) = True Then
            chbInPackage.Checked = True
        Else
            chbInPackage.Checked = False
        End If
        If myBitArray(14) = True Then
            chbTimeLocked.Checked = True
        Else
            chbTimeLocked.Checked = False
        End If
        If myBitArray(15) = True Then
            chbSpeedLocked.Checked = True
        Else
            chbSpeedLocked.Checked = False
        End If
        If myBitArray(16) = True Then
            chbRefuelInfo.Checked = True
        Else
            chbRefuelInfo.Checked = False
        End If
        If myBitArray(17) = True Then
            chbReqHelp.Checked = True
        Else
            chbReqHelp.Checked = False
        End If
        If myBitArray(18) = True Then
            chbCriticalMask.Checked = True
        Else
            chbCriticalMask.Checked = False
        End If
    End Sub

    Private Sub FillBuilding(ByVal ObjNr As Integer)
        Dim BldngNr As Integer
        dgvTarget.Rows.Clear()
        ' The objective's entity type minus ENTITY_TYPE_OFFSET gives the building number passed to
        ' fclsMain.GetFedNr.
        BldngNr = fclsMain.ObjectiveTable(ObjNr).entityType - ENTITY_TYPE_OFFSET
        Call fclsMain.GetFedNr(BldngNr)
    End Sub


    ''' <summary>
    ''' Copies the 32 bits of Flag into an Int32 without changing them, sets bit Nr (0 to 31, bit 0
    ''' lowest), and rebuilds the value from the first four bytes. For example, Flag = 5, Nr = 1 and
    ''' Value = True give 7.
    ''' </summary>
    Private Function SetFlag(ByVal Flag As UInt32, ByVal Nr As Integer, ByVal Value As Boolean) As UInt32
        Dim myPA(0) As Int32
        myPA(0) = BitConverter.ToInt32(BitConverter.GetBytes(Flag), 0)
        Dim myBA As New BitArray(myPA)
        myBA(Nr) = Value
        Dim myBA2(4) As Byte
        myBA.CopyTo(myBA2, 0)
        Return BitConverter.ToUInt32(myBA2, 0)
    End Function

    Private Sub fclsWaypoints_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then 'Close Form if ESC pressed
            Me.Close()
        End If
    End Sub

    Private Sub btnApply_Click(sender As System.Object, e As System.EventArgs) Handles btnApply.Click
        CloseMe()
    End Sub

    ''' <summary>
    ''' Stores the formation number matching the combo text in the battalion's waypoint. The form
    ''' stays open after this.
    ''' </summary>
    Private Sub CloseMe()
        Dim i As Integer
        i = L.GroundFormationInteger(cboFormation.Text)
        fclsMain.BattalionTable(BattalionNr).waypoints(Wpt).Formation = i
    End Sub
End Class
End Namespace
