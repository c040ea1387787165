Namespace MissionCommander
''' <summary>
''' The flight waypoint editor: fclsFlight passes in the flight's waypoints (copies), the selected one
''' and the file version, and reads the waypoints back after OK. Edits go into the copies as they
''' are made; Apply writes formation and position and closes.
''' </summary>
Partial Public Class fclsWaypoints
    Implements IWaypointDialog

    Public Property Waypoints() As Waypoint() Implements IWaypointDialog.Waypoints
        Get
            Return m_Waypoints
        End Get
        Set(ByVal value As Waypoint())
            m_Waypoints = value
        End Set
    End Property

    Public Property SelWpt() As Integer Implements IWaypointDialog.SelWpt
        Get
            Return m_SelWpt
        End Get
        Set(ByVal value As Integer)
            m_SelWpt = value
        End Set
    End Property

    Public Property FileVer() As Integer
        Get
            Return m_FileVer
        End Get
        Set(ByVal value As Integer)
            m_FileVer = value
        End Set
    End Property

    ''' <summary>
    ''' Edits this dialog's waypoints through its controls: the taskforce editor with the flight's
    ''' rules (FlightWaypointEditor below).
    ''' </summary>
    Private m_Editor As FlightWaypointEditor

    ''' <summary>
    ''' Designated targets per aircraft exist from file version 104 on; each aircraft has its colour.
    ''' The editor fills the rest of the form.
    ''' </summary>
    Private Sub fclsWaypoints_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A SelWpt of -1 means no waypoint was passed in, and the form is left unfilled.
        If m_SelWpt = -1 Then Exit Sub
        grpDetailedTargeting.Visible = m_FileVer >= 104
        lblTarget_Ac1.BackColor = ColorAc1
        lblTarget_Ac2.BackColor = ColorAc2
        lblTarget_Ac3.BackColor = ColorAc3
        lblTarget_Ac4.BackColor = ColorAc4
    End Sub

    ''' <summary>
    ''' "Target for AC n" designates the building SelectString for aircraft n.
    ''' </summary>
    Private Sub DesignateTarget(ByVal Item As ToolStripItem, ByVal SelectString As String)
        Dim Ac As Integer = Array.IndexOf(New ToolStripItem() {tsmTargetAc1, tsmTargetAc2, tsmTargetAc3, tsmTargetAc4}, Item)
        If Ac <> -1 And SelectString <> "" Then
            m_Waypoints(m_SelWpt).DesignatedTargetID(Ac) = m_Waypoints(m_SelWpt).TargetID
            m_Waypoints(m_SelWpt).DesignatedTargetBuilding(Ac) = SelectString
            m_Waypoints(m_SelWpt).haves = m_Waypoints(m_SelWpt).haves Or Waypoint.WP_HAVE_DESIGNATED
        End If
    End Sub

    ''' <summary>
    ''' Lists the features of the waypoint's target objective (with Show All unchecked only those
    ''' with a value): their number in the objective, class table index, name and status. The
    ''' target building's row is light green, each aircraft's designated building has its colour.
    ''' "Building:" names the target building.
    ''' </summary>
    Private Sub FillTargets()
        Dim Wpt As Waypoint = m_Waypoints(m_SelWpt)
        Dim AcLabels() As Label = {lblTarget_Ac1, lblTarget_Ac2, lblTarget_Ac3, lblTarget_Ac4}
        Dim AcColors() As Color = {ColorAc1, ColorAc2, ColorAc3, ColorAc4}
        For a As Integer = 0 To 3
            AcLabels(a).Text = "Target AC " & CStr(a + 1) & ": " & If(Wpt.DesignatedTargetBuilding(a) = 255, "", CStr(Wpt.DesignatedTargetBuilding(a)))
        Next
        dgvTarget.Rows.Clear()
        lblBuildingVal.Text = ""
        TgtObjNr = fclsMain.GetObjNr(Wpt.TargetID)
        If TgtObjNr = -1 Or fclsMain.FeatureEntryDataTable Is Nothing Then Exit Sub
        Dim DataNr As Integer = fclsMain.classTableEntries(fclsMain.ObjectiveTable(TgtObjNr).entityType - ENTITY_TYPE_OFFSET).dataType
        Dim St() As Byte = fclsMain.ObjectiveTable(TgtObjNr).fStatus
        For c As Integer = 0 To fclsMain.ObjectDataEntries(DataNr).Features - 1
            Dim f As Integer = fclsMain.ObjectDataEntries(DataNr).FirstFeature + c
            If f >= fclsMain.FeatureEntryDataTable.Length Then Exit For
            Dim Ct As Integer = fclsMain.FeatureEntryDataTable(f).Index
            Dim strName As String = L.FixName(New String(fclsMain.FeatureDataEntries(fclsMain.classTableEntries(Ct).dataType).Name))
            If Wpt.TargetBuilding = c Then lblBuildingVal.Text = strName & " (" & CStr(c) & ")"
            If Not chbShowAllTargets.Checked AndAlso fclsMain.FeatureEntryDataTable(f).Value <= 0 Then Continue For
            ' Status: one byte per feature from file version 107 on, two bits per feature before.
            Dim Status As Integer = -1
            If m_FileVer >= 107 Then
                If c < St.Length Then Status = St(c)
            ElseIf c \ 4 < St.Length Then
                Status = (St(c \ 4) >> ((c Mod 4) * 2)) And 3
            End If
            Dim Row As Integer = dgvTarget.Rows.Add(c, Ct, strName, WaypointEditor.StatusText(Status))
            If Wpt.TargetBuilding = c Then dgvTarget.Rows(Row).DefaultCellStyle.BackColor = Color.LightGreen
            For a As Integer = 0 To 3
                If Wpt.DesignatedTargetBuilding(a) = c Then dgvTarget.Rows(Row).DefaultCellStyle.BackColor = AcColors(a)
            Next
        Next
    End Sub

    Private Sub chbShowAllTargets_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbShowAllTargets.Click
        FillTargets()
    End Sub

    ''' <summary>Selects the row of the building aircraft numAcTarget has as its target.</summary>
    Private Sub numAcTarget_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles numAcTarget.Click
        Dim Bld As Integer = m_Waypoints(m_SelWpt).DesignatedTargetBuilding(CInt(numAcTarget.Value) - 1)
        dgvTarget.ClearSelection()
        For i As Integer = 0 To dgvTarget.Rows.Count - 1
            If CInt(dgvTarget(0, i).Value) = Bld Then dgvTarget.Rows(i).Selected = True
        Next
    End Sub

    ''' <summary>
    ''' Shows numDepart editing departure field Field.
    ''' </summary>
    Private Sub SelectDepartField(ByVal Field As Label, ByVal Min As Integer, ByVal Max As Integer)
        numDepart.Visible = True
        SelectTimeField(Field, New Label() {lblDepartDay, lblDepartHour, lblDepartMin, lblDepartSec}, fclsMain.TimeColor, numDepart, Min, Max)
    End Sub

    Private Sub lblDepartDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDepartDay.Click
        SelectDepartField(lblDepartDay, 1, 15)
    End Sub

    Private Sub lblDepartHour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDepartHour.Click
        SelectDepartField(lblDepartHour, -1, 24)
    End Sub

    Private Sub lblDepartMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDepartMin.Click
        SelectDepartField(lblDepartMin, -1, 60)
    End Sub

    Private Sub lblDepartSec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDepartSec.Click
        SelectDepartField(lblDepartSec, -1, 60)
    End Sub

    ''' <summary>
    ''' Where the flight editor's rules differ from the taskforce editor's.
    ''' </summary>
    Private Class FlightWaypointEditor
        Inherits WaypointEditor

        Private Dlg As fclsWaypoints

        Public Sub New(ByVal Dialog As fclsWaypoints)
            MyBase.New(Dialog, Dialog.ttpWpt, Dialog.cmsTarget)
            Dlg = Dialog
        End Sub

        Protected Overrides Sub FillAction()
            FillAllActions(cboAction)
        End Sub

        Protected Overrides Sub FillRouteAction()
            FillAllActions(cboRouteAction)
        End Sub

        ''' <summary>A flight's waypoint takes every waypoint action.</summary>
        Private Sub FillAllActions(ByVal cbo As ComboBox)
            cbo.Items.Clear()
            Dim i As Integer = 0
            Do While L.ActionString(i) <> ""
                cbo.Items.Add(L.ActionString(i))
                i += 1
            Loop
        End Sub

        ''' <summary>
        ''' The route action list holds every action too; it does not follow the action, and the
        ''' editor keeps the route action as read.
        ''' </summary>
        Protected Overrides Sub FollowAction()
        End Sub

        Protected Overrides Sub cboRouteAction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        End Sub

        Protected Overrides Sub FillTargets()
            Dlg.FillTargets()
        End Sub

        Protected Overrides Sub DesignateTarget(ByVal Item As ToolStripItem, ByVal SelectString As String)
            Dlg.DesignateTarget(Item, SelectString)
        End Sub

        ''' <summary>
        ''' Order matters: arrival first, then the speed from it, then departure from arrival plus
        ''' patrol, then the neighbours (the next leg starts from that departure), as in ChangeTime.
        ''' </summary>
        Protected Overrides Sub RetimeFromArrival()
            Call SetTas() 'always?
            Call SinkTime()
            Call recalculate_waypoint_list()
        End Sub

        ''' <summary>
        ''' Runs only while blnAllowRecalc is True. The selected waypoint keeps the time just set:
        ''' while its neighbours are updated it counts as time-locked (its own lock flag is restored
        ''' after). The first and the last waypoint have a neighbour on one side only.
        ''' </summary>
        Protected Overrides Sub recalculate_waypoint_list()
            If Not blnAllowRecalc Then Exit Sub
            Dim SelFlags As Integer = m_Waypoints(m_SelWpt).Flags
            m_Waypoints(m_SelWpt).Flags = SelFlags Or &H4000
            If m_SelWpt > 0 Then Call recalculate_leg(m_SelWpt - 1)
            If m_SelWpt < m_Waypoints.Length - 1 Then Call recalculate_leg(m_SelWpt + 1)
            m_Waypoints(m_SelWpt).Flags = SelFlags
        End Sub

    End Class

End Class
End Namespace
