' Edits the waypoints of one route inside a dialog, one waypoint at a time. numWpt picks the
' waypoint, and SetWpt loads its times, patrol time, target, formation and flags into the
' controls. The handlers then write each edit straight into the selected Waypoint, except position
' and formation, which SaveWpt stores on Apply. A change of arrival time or leg speed is spread
' over the route by recalculate_waypoint_list, which keeps waypoints with the time-lock bit &H4000
' fixed and retimes those between them. Each time is edited through one numeric field, and the
' label drawn in fclsMain.TimeColor decides which part it changes. Four Boolean fields keep
' handlers from acting on values the code itself puts into controls.
Namespace MissionCommander
''' <summary>
''' A waypoint dialog whose waypoints and selected waypoint a WaypointEditor edits.
''' </summary>
Friend Interface IWaypointDialog
    ''' <summary>
    ''' Read and written through the m_Waypoints, m_SelWpt and SelWpt properties below; SelWpt is a
    ''' 0-based index, shown in numWpt as one more.
    ''' </summary>
    Property Waypoints() As BMSUtils.Waypoint()
    Property SelWpt() As Integer
End Interface

''' <summary>
''' The waypoint editing that the taskforce (fclsWaypointsSea) and the flight (fclsWaypoints)
''' dialogs share. A dialog makes one after InitializeComponent and hands over itself: each control
''' field below takes the dialog's control of the same name, so the handlers here serve that
''' dialog. The waypoints and the selection stay the dialog's own (IWaypointDialog) and are
''' edited in place. This class is the taskforce editor; the flight editor overrides where its
''' rules differ.
''' </summary>
Friend Class WaypointEditor

    ''' <summary>
    ''' Library instance used to split and join times (GetDay, TimesToInteger), for CampaignHours in
    ''' the speed and time formulas, and for action and formation names; being Protected, a derived
    ''' editor uses the same one.
    ''' </summary>
    Protected L As New BMSUtils.CampLib
    ''' <summary>
    ''' Gives the unit constants: KM_TO_FT in Coordinates and NM_TO_KM in Distance.
    ''' </summary>
    Private P As New clsPhyconst
    ''' <summary>
    ''' Converts campaign feet to latitude and longitude; Load copies its origin, size and terrain
    ''' settings from fclsMain before Coordinates can give sensible output.
    ''' </summary>
    Private objC As New clsCoordinates
    ''' <summary>
    ''' Bits of the selected waypoint's Flags, entry n for mask 2^n, filled by MakeArray and read by
    ''' CheckBox; 20 entries cover masks up to &amp;H80000.
    ''' </summary>
    Private myBitArray As New System.Collections.BitArray(20)
    ''' <summary>
    ''' Station time of the selected waypoint, Depart minus Arrive in the same units as those times;
    ''' SinkTime adds it to Arrive to give Depart.
    ''' </summary>
    Private PatrolTime As UInteger = 0
    ''' <summary>
    ''' False until Load has filled the lists; SetWpt and numSpeed_ValueChanged do nothing before
    ''' that, so events raised while the dialog is built change no waypoint.
    ''' </summary>
    Private blnLoaded As Boolean
    ''' <summary>
    ''' True only while numWpt_ValueChanged runs SetWpt, so the combo box handlers ignore the
    ''' selections FillLabels makes when it shows a waypoint.
    ''' </summary>
    Private blnByNum As Boolean
    ''' <summary>
    ''' Gates retiming: numArrive changes and recalculate_waypoint_list touch times only while it is
    ''' True. The arrival label clicks clear it while they load numArrive with the label's own
    ''' value.
    ''' </summary>
    Protected blnAllowRecalc As Boolean
    ''' <summary>
    ''' False while SetTas writes a computed speed into numSpeed and True otherwise, so only a speed
    ''' the user enters makes ChangeTime move the arrival.
    ''' </summary>
    Private blnByMouse As Boolean

    ''' <summary>
    ''' The dialog itself, for its Load and KeyDown events and for Close.
    ''' </summary>
    Private WithEvents Frm As Form
    ''' <summary>
    ''' The same dialog through IWaypointDialog; the CType in New throws for a form that does not
    ''' implement it.
    ''' </summary>
    Private Dlg As IWaypointDialog
    Protected WithEvents ttpWpt As ToolTip
    Protected WithEvents cmsTarget As ContextMenuStrip
    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses below attach to whatever New assigns; each
    ''' name must match the dialog's control name for New to find it.
    ''' </summary>
    Protected WithEvents btnApply, btnSpeedLock, btnTimeLock As Button
    Protected WithEvents btnClearObj, btnCloseSecTgt, btnOtherObj, btnSecTgtSelect As Button
    Protected WithEvents grpSecondaryTarget As GroupBox
    Protected WithEvents dgvSecTgt As DataGridView
    Protected WithEvents chbAlternate, chbAssemble, chbBreakPoint, chbCP, chbDivert, chbFuelTiming As CheckBox
    Protected WithEvents chbHoldCurrent, chbIP, chbInPackage, chbLand, chbRefuelInfo, chbRepeat As CheckBox
    Protected WithEvents chbRepeatCont, chbReqHelp, chbSpeedLocked, chbTakeoff, chbTarget, chbTimeLocked As CheckBox
    Protected WithEvents chbTiming, chbTurnPoint As CheckBox
    Protected WithEvents cboAction, cboFormation, cboRouteAction As ComboBox
    Protected WithEvents dgvTarget As DataGridView
    Protected WithEvents lblArriveDay, lblArriveHour, lblArriveMilSec, lblArriveMin, lblArriveSec, lblArriveVal As Label
    Protected WithEvents lblBuildingVal, lblCasVal, lblCoordinates, lblDepartDay, lblDepartHour, lblDepartMilSec As Label
    Protected WithEvents lblDepartMin, lblDepartSec, lblDepartval, lblDistVal, lblFlagDec, lblFlagHex As Label
    Protected WithEvents lblFormationSpacing, lblHaveDepTimeVal, lblHaveTargetVal, lblNewTime, lblNewTimeClock, lblPatrol As Label
    Protected WithEvents lblPatrolDay, lblPatrolHour, lblPatrolMin, lblPatrolSec, lblPatrolSymbol, lblPatrolVal As Label
    Protected WithEvents lblTarget, lblTargetEntity, lblTargetObj, lblTargetVal, lblTasVal, lblWaypoint As Label
    Protected WithEvents numArrive, numDepart, numFormationSpacing, numPatrol, numSpeed, numWpt As NumericUpDown
    Protected WithEvents numX, numY, numZ As NumericUpDown

    ''' <summary>
    ''' Frm, ttpWpt and cmsTarget are set before the loop, which skips properties already set, so
    ''' they are not looked up by name. VB exposes WithEvents fields as properties, which is why the
    ''' loop walks properties. GetType() is the runtime type, so a derived editor's own control
    ''' fields are filled the same way.
    ''' </summary>
    Public Sub New(ByVal Dialog As Form, ByVal Tips As ToolTip, ByVal TargetMenu As ContextMenuStrip)
        Frm = Dialog
        Dlg = CType(Dialog, IWaypointDialog)
        ttpWpt = Tips
        cmsTarget = TargetMenu
        For Each Prop As System.Reflection.PropertyInfo In Me.GetType().GetProperties(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic)
            If GetType(Control).IsAssignableFrom(Prop.PropertyType) AndAlso Prop.GetValue(Me, Nothing) Is Nothing Then
                ' Find with True also searches nested containers, so controls inside group boxes
                ' are found; the first match is used.
                Dim Found() As Control = Dialog.Controls.Find(Prop.Name, True)
                ' A control the dialog lacks (the flight dialog has no day field for the patrol
                ' time) gets one of its own that is never shown.
                Prop.SetValue(Me, If(Found.Length > 0, Found(0), Activator.CreateInstance(Prop.PropertyType)), Nothing)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The dialog's waypoints and selected waypoint, under the names of its own fields.
    ''' </summary>
    Protected ReadOnly Property m_Waypoints() As BMSUtils.Waypoint()
        Get
            Return Dlg.Waypoints
        End Get
    End Property
    ''' <summary>
    ''' 0-based index of the selected waypoint, -1 when there is none; SetWpt writes it from numWpt,
    ''' which changes the dialog's selection.
    ''' </summary>
    Protected Property m_SelWpt() As Integer
        Get
            Return Dlg.SelWpt
        End Get
        Set(ByVal value As Integer)
            Dlg.SelWpt = value
        End Set
    End Property
    ''' <summary>
    ''' Read-only form of the same index, used where the code reads the previous waypoint as SelWpt
    ''' - 1.
    ''' </summary>
    Protected ReadOnly Property SelWpt() As Integer
        Get
            Return Dlg.SelWpt
        End Get
    End Property

    ''' <summary>
    ''' Runs on the dialog's Load. Both gates are cleared first, so controls filled here make no
    ''' edits. With no selected waypoint nothing more is filled. CheckSpeeds rederives every leg
    ''' speed from the stored times before the first waypoint is shown.
    ''' </summary>
    Private Sub fclsWaypoints_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Frm.Load
        blnLoaded = False
        blnAllowRecalc = False
        Call ClearLabels()
        'set important variables to use the correct functions
        objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT 'double
        objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG 'double
        objC.CampW = fclsMain.CampW 'integer
        objC.CampH = fclsMain.CampH 'integer
        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta

        If m_SelWpt = -1 Then
            Exit Sub 'no selected wpt
        End If

        CheckSpeeds()
        SetToolTips()
        FillAction()
        FillRouteAction()
        FillFormationBox()
        ' numWpt counts from 1, so its maximum is the waypoint count: with 5 waypoints it runs to
        ' 5, which selects index 4.
        numWpt.Maximum = m_Waypoints.Length
        blnLoaded = True
        ' ShowSelWpt reaches SetWpt only through numWpt_ValueChanged, which is why blnLoaded is
        ' set just before it.
        Call ShowSelWpt()
        ' Retiming is allowed only after the first waypoint is on screen, so loading it never
        ' moves any time.
        blnAllowRecalc = True

    End Sub

    ''' <summary>
    ''' Escape closes the dialog without SaveWpt, so position and formation edits since opening are
    ''' not stored; other edits were already written to the waypoint as they were made.
    ''' </summary>
    Private Sub fclsWaypoints_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Frm.KeyDown
        If e.KeyCode = Keys.Escape Then
            Frm.Close()
        End If
    End Sub

    Private Sub SetToolTips()
        ttpWpt.SetToolTip(chbAlternate, "Alternate landing site")
        ttpWpt.SetToolTip(chbAssemble, "Wait for other elements here")
        ttpWpt.SetToolTip(chbBreakPoint, "Break point")
        ttpWpt.SetToolTip(chbCP, "Contact point")
        ttpWpt.SetToolTip(chbDivert, "This is a divert WP")
        ttpWpt.SetToolTip(chbFuelTiming, "Refueling time")
        ttpWpt.SetToolTip(chbHoldCurrent, "Stay at current altitude until last minute")
        ttpWpt.SetToolTip(chbInPackage, "This is a package-coordinated wp")
        ttpWpt.SetToolTip(chbIP, "IP waypoint")
        ttpWpt.SetToolTip(chbLand, "Land waypoint")
        ttpWpt.SetToolTip(chbRefuelInfo, "This waypoint is only an informational waypoint, no mission waypoint")
        ttpWpt.SetToolTip(chbRepeat, "Return to previous WP until time is exceeded")
        ttpWpt.SetToolTip(chbRepeatCont, "Do this until the end of time")
        ttpWpt.SetToolTip(chbReqHelp, "This divert waypoint is one from a request help call")
        ttpWpt.SetToolTip(chbSpeedLocked, "This waypoint will have a speed as given, and will not be changed")
        ttpWpt.SetToolTip(chbTakeoff, "Takeoff waypoint")
        ttpWpt.SetToolTip(chbTarget, "This is a target wp")
        ttpWpt.SetToolTip(chbTimeLocked, "This waypoint will have an arrive time as given, and will not be changed")
        ttpWpt.SetToolTip(chbTurnPoint, "Turn point")

    End Sub

    Private Sub ClearLabels()

        lblTargetVal.Text = ""
        lblBuildingVal.Text = ""

    End Sub

    ''' <summary>
    ''' Each speed is the one needed on the leg into a waypoint: GetTasGrid from the previous
    ''' waypoint's position and departure to this waypoint's position and arrival. Waypoint 0 has no
    ''' leg and gets 0. Values above 999 are capped and fractions round up, e.g. 412.2 is stored as
    ''' 413.
    ''' </summary>
    Private Sub CheckSpeeds()
        For i As Integer = 0 To m_Waypoints.Length - 1
            Dim Speed As Single
            If i = 0 Then
                Speed = 0
            Else
                Speed = fclsMain.GetTasGrid(m_Waypoints(i - 1).GridX, m_Waypoints(i - 1).GridY, m_Waypoints(i - 1).Depart, _
                                       m_Waypoints(i).GridX, m_Waypoints(i).GridY, m_Waypoints(i).Arrive)
            End If
            If Speed > 999 Then Speed = 999
            Speed = Math.Ceiling(Speed)
            m_Waypoints(i).Speed = CUInt(Speed)
        Next i

    End Sub

    ''' <summary>
    ''' Every change of the shown number reloads the form through SetWpt; blnByNum marks that reload
    ''' for the combo box handlers.
    ''' </summary>
    Protected Sub numWpt_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numWpt.ValueChanged
        blnByNum = True
        SetWpt()
        blnByNum = False
    End Sub

    ''' <summary>
    ''' Either grid coordinate changing refreshes the latitude and longitude label.
    ''' </summary>
    Private Sub numX_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numX.ValueChanged
        Call Coordinates()
    End Sub

    Private Sub numY_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numY.ValueChanged
        Call Coordinates()
    End Sub

    ''' <summary>
    ''' Shows the new true airspeed and its CAS. Only a change made by the user moves the arrival
    ''' time, since SetTas clears blnByMouse while it writes.
    ''' </summary>
    Private Sub numSpeed_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numSpeed.ValueChanged
        If blnLoaded Then
            lblTasVal.Text = numSpeed.Value
            Call SetCas()
            If blnByMouse Then
                Call ChangeTime()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Any flag box click rebuilds the whole Flags word from all the boxes.
    ''' </summary>
    Private Sub chbTarget_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbTarget.Click, chbCP.Click, chbAssemble.Click, chbDivert.Click, chbLand.Click, chbTakeoff.Click, chbTurnPoint.Click, chbRepeat.Click, chbReqHelp.Click, chbRefuelInfo.Click, chbBreakPoint.Click, chbInPackage.Click, chbIP.Click, chbHoldCurrent.Click, chbSpeedLocked.Click, chbTimeLocked.Click, chbAlternate.Click, chbRepeatCont.Click, chbFuelTiming.Click
        Call SetFlag()
    End Sub

    ''' <summary>
    ''' Skipped while SetWpt fills the box from a waypoint. Otherwise the chosen action is stored,
    ''' FollowAction copies it to the route action box, and the haves bits are reset to suit the
    ''' action.
    ''' </summary>
    Private Sub cboAction_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAction.SelectedIndexChanged
        If blnByNum Then Exit Sub 'speed change when loading new wpt
        Dim intAction As Integer = L.ActionInteger(cboAction.SelectedItem)
        m_Waypoints(m_SelWpt).Action = CByte(intAction)
        Call FollowAction()
        ' Action 8 gives the waypoint a departure time (WP_HAVE_DEPTIME), which SetWpt shows as
        ' patrol fields, and ORs in 2048 (&H800, the hold-current bit). Any other action keeps
        ' only WP_HAVE_TARGET, when it was set, and drops the other haves bits.
        If intAction = 8 Then
            m_Waypoints(m_SelWpt).haves = m_Waypoints(m_SelWpt).haves Or BMSUtils.Waypoint.WP_HAVE_DEPTIME
            m_Waypoints(m_SelWpt).Flags = m_Waypoints(m_SelWpt).Flags Or 2048
        ElseIf (m_Waypoints(m_SelWpt).haves And BMSUtils.Waypoint.WP_HAVE_TARGET) <> 0 Then
            m_Waypoints(m_SelWpt).haves = 0
            m_Waypoints(m_SelWpt).haves = m_Waypoints(m_SelWpt).haves Or BMSUtils.Waypoint.WP_HAVE_TARGET
        Else
            m_Waypoints(m_SelWpt).haves = 0
        End If
        ' Reloads the waypoint so the patrol fields and flag boxes follow the new haves and Flags.
        Call SetWpt()
    End Sub

    ''' <summary>
    ''' Overridable for the flight editor; stores the route action only for user selections, since
    ''' blnByNum skips reloads.
    ''' </summary>
    Protected Overridable Sub cboRouteAction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRouteAction.SelectedIndexChanged
        If blnByNum Then Exit Sub 'speed change when loading new wpt
        Dim intAction As Integer = L.ActionInteger(cboRouteAction.SelectedItem)
        m_Waypoints(m_SelWpt).RouteAction = CByte(intAction)
    End Sub

    ''' <summary>
    ''' Toggles the time lock (&amp;H4000) by flipping its box and rebuilding Flags; SetFlag also
    ''' swaps the lock image.
    ''' </summary>
    Private Sub btnTimeLock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTimeLock.Click
        If (m_Waypoints(m_SelWpt).Flags And &H4000) <> 0 Then
            chbTimeLocked.Checked = False
        Else
            chbTimeLocked.Checked = True
        End If
        Call SetFlag()

    End Sub

    ''' <summary>
    ''' Toggles the speed lock (&amp;H8000) the same way as the time lock button.
    ''' </summary>
    Private Sub btnSpeedLock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpeedLock.Click
        If (m_Waypoints(m_SelWpt).Flags And &H8000) <> 0 Then
            chbSpeedLocked.Checked = False
        Else
            chbSpeedLocked.Checked = True
        End If
        Call SetFlag()

    End Sub

    ''' <summary>
    ''' SaveWpt stores position and formation, then closes the dialog.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Call SaveWpt()
    End Sub

    ''' <summary>
    ''' A right-click on a row that is not selected makes it the only selection; a right-click on a
    ''' row already selected keeps a multi-row selection. The menu opens at the mouse for any
    ''' right-click, also outside the cells.
    ''' </summary>
    Private Sub dgvTarget_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvTarget.MouseClick
        Dim hti As DataGridView.HitTestInfo = sender.HitTest(e.X, e.Y)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If hti.Type = DataGridViewHitTestType.Cell Then

                If Not dgvTarget.Rows(hti.RowIndex).Selected Then
                    dgvTarget.ClearSelection()
                    dgvTarget.Rows(hti.RowIndex).Selected = True
                End If
            End If
            Me.cmsTarget.Show(Control.MousePosition)
        End If

    End Sub

    ''' <summary>
    ''' SelectString ends as the first cell of the last selected row, because each selected row
    ''' overwrites it; with no selection it stays empty. "Set as Target" stores it in
    ''' TargetBuilding. Every other item goes to DesignateTarget. The target list is refilled
    ''' afterwards.
    ''' </summary>
    Private Sub cmsTarget_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles cmsTarget.ItemClicked
        Dim SelectString As String = ""
        For i As Integer = 0 To dgvTarget.Rows.Count - 1 'Search all rows
            If dgvTarget.Rows(i).Selected Then
                dgvTarget.CurrentCell = dgvTarget(0, i)
                SelectString = dgvTarget.CurrentCell.Value
            End If
        Next

        If e.ClickedItem.Text = "Set as Target" Then
            m_Waypoints(m_SelWpt).TargetBuilding = SelectString
        Else
            Call DesignateTarget(e.ClickedItem, SelectString)
        End If
        cmsTarget.Visible = False
        Call FillTargets()
    End Sub

    ''' <summary>
    ''' Sel Other Obj: lists every objective in the secondary objective box, the nearest to the
    ''' waypoint first (distance in nm), and brings the box in front of the target box.
    ''' </summary>
    Private Sub btnOtherObj_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOtherObj.Click
        ' Cell 0 holds the objective's index in ObjectiveTable, so btnSecTgtSelect finds it again
        ' after sorting. Cell 2 is the distance from the selected waypoint in nm, to 0.1.
        dgvSecTgt.Rows.Clear()
        For i As Integer = 0 To fclsMain.ObjectiveTable.Length - 1
            Dim Obj As BMSUtils.Objective = fclsMain.ObjectiveTable(i)
            dgvSecTgt.Rows.Add(i, Obj.id.num_, Math.Round(Distance(m_Waypoints(m_SelWpt).GridX, m_Waypoints(m_SelWpt).GridY, Obj.x, Obj.y), 1), fclsMain.GetObjTName(Obj.id))
        Next
        ' Sorting on the distance column puts the nearest objective first.
        dgvSecTgt.Sort(dgvSecTgt.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
        grpSecondaryTarget.BringToFront()
    End Sub

    ''' <summary>
    ''' Select: the objective of the selected row becomes the waypoint's target (no building yet).
    ''' </summary>
    Private Sub btnSecTgtSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSecTgtSelect.Click
        If dgvSecTgt.CurrentRow Is Nothing Then Exit Sub
        ' CurrentRow's cell 0 gives the ObjectiveTable index whatever the sort order. 255 in
        ' TargetBuilding is the value both this and Clear Obj store when no building is chosen.
        m_Waypoints(m_SelWpt).TargetID = fclsMain.ObjectiveTable(CInt(dgvSecTgt.CurrentRow.Cells(0).Value)).id
        m_Waypoints(m_SelWpt).TargetBuilding = 255
        m_Waypoints(m_SelWpt).haves = m_Waypoints(m_SelWpt).haves Or BMSUtils.Waypoint.WP_HAVE_TARGET
        grpSecondaryTarget.SendToBack()
        ' Reloads through SetWpt so the target labels show the new objective.
        Call ShowSelWpt()
    End Sub

    Private Sub btnCloseSecTgt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseSecTgt.Click
        grpSecondaryTarget.SendToBack()
    End Sub

    ''' <summary>
    ''' Clear Obj: the waypoint keeps no target objective or building.
    ''' </summary>
    Private Sub btnClearObj_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearObj.Click
        ' An empty VU_ID replaces the target. The have-target bit is cleared with And Not so the
        ' other haves bits stay.
        m_Waypoints(m_SelWpt).TargetID = New BMSUtils.F4Structs.VU_ID
        m_Waypoints(m_SelWpt).TargetBuilding = 255
        m_Waypoints(m_SelWpt).haves = m_Waypoints(m_SelWpt).haves And Not BMSUtils.Waypoint.WP_HAVE_TARGET
        Call ShowSelWpt()
    End Sub

    ''' <summary>
    ''' Splits Arrive into the five labels through the library; lblArriveVal shows the raw number.
    ''' </summary>
    Private Sub SetArriveTime()
        lblArriveDay.Text = L.GetDay(m_Waypoints(m_SelWpt).Arrive)
        lblArriveHour.Text = L.GetHour(m_Waypoints(m_SelWpt).Arrive)
        lblArriveMin.Text = L.GetMin(m_Waypoints(m_SelWpt).Arrive)
        lblArriveSec.Text = L.GetSec(m_Waypoints(m_SelWpt).Arrive)
        lblArriveMilSec.Text = L.GetMilSec(m_Waypoints(m_SelWpt).Arrive)
        lblArriveVal.Text = m_Waypoints(m_SelWpt).Arrive
    End Sub

    ''' <summary>
    ''' Marks the day label as the one numArrive edits, since its TimeColor is what
    ''' numArrive_ValueChanged checks, and loads numArrive with 1 to 15 and the current day. The
    ''' text is read before anything changes. blnAllowRecalc stays off meanwhile, so selecting a
    ''' field does not rewrite Arrive. Days do not wrap.
    ''' </summary>
    Private Sub lblArriveDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblArriveDay.Click
        Dim dayText As String = lblArriveDay.Text
        lblArriveDay.ForeColor = fclsMain.TimeColor
        lblArriveHour.ForeColor = Color.Black
        lblArriveMin.ForeColor = Color.Black
        lblArriveSec.ForeColor = Color.Black
        lblArriveMilSec.ForeColor = Color.Black
        blnAllowRecalc = False
        numArrive.Minimum = 1
        numArrive.Maximum = 15
        numArrive.Value = dayText
        numArrive.Focus()
        blnAllowRecalc = True
    End Sub

    ''' <summary>
    ''' Hours get -1 to 24, one past each end, so numArrive_ValueChanged can turn 24 into 0 and -1
    ''' into 23.
    ''' </summary>
    Private Sub lblArriveHour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblArriveHour.Click
        Dim hourText As String = lblArriveHour.Text
        lblArriveDay.ForeColor = Color.Black
        lblArriveHour.ForeColor = fclsMain.TimeColor
        lblArriveMin.ForeColor = Color.Black
        lblArriveSec.ForeColor = Color.Black
        lblArriveMilSec.ForeColor = Color.Black
        blnAllowRecalc = False
        numArrive.Minimum = -1
        numArrive.Maximum = 24
        numArrive.Value = hourText
        numArrive.Focus()
        blnAllowRecalc = True

    End Sub

    Private Sub lblArriveMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblArriveMin.Click
        blnAllowRecalc = False
        Call ArriveMin()
        blnAllowRecalc = True
    End Sub
    ''' <summary>
    ''' Also called by SetWpt, so minutes are the part numArrive edits after a waypoint loads.
    ''' Minutes run -1 to 60 for wrapping.
    ''' </summary>
    Private Sub ArriveMin()
        Dim minText As String = lblArriveMin.Text
        lblArriveDay.ForeColor = Color.Black
        lblArriveHour.ForeColor = Color.Black
        lblArriveMin.ForeColor = fclsMain.TimeColor
        lblArriveSec.ForeColor = Color.Black
        lblArriveMilSec.ForeColor = Color.Black
        numArrive.Minimum = -1
        numArrive.Maximum = 60
        numArrive.Value = minText
        numArrive.Focus()
    End Sub
    Private Sub lblArriveSec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblArriveSec.Click
        blnAllowRecalc = False
        Call ArriveSec()
        blnAllowRecalc = True

    End Sub
    ''' <summary>
    ''' Seconds run -1 to 60 and wrap like minutes.
    ''' </summary>
    Private Sub ArriveSec()
        Dim secText As String = lblArriveSec.Text
        lblArriveDay.ForeColor = Color.Black
        lblArriveHour.ForeColor = Color.Black
        lblArriveMin.ForeColor = Color.Black
        lblArriveSec.ForeColor = fclsMain.TimeColor
        lblArriveMilSec.ForeColor = Color.Black
        numArrive.Minimum = -1
        numArrive.Maximum = 60
        numArrive.Value = secText
        numArrive.Focus()

    End Sub

    Private Sub lblArriveMilSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblArriveMilSec.Click
        blnAllowRecalc = False
        Call ArriveMilSec()
        blnAllowRecalc = True
    End Sub

    ''' <summary>
    ''' Milliseconds run -1 to 1000, so 1000 wraps to 0 and -1 to 999, shown with three digits.
    ''' </summary>
    Private Sub ArriveMilSec()
        lblArriveDay.ForeColor = Color.Black
        lblArriveHour.ForeColor = Color.Black
        lblArriveMin.ForeColor = Color.Black
        lblArriveSec.ForeColor = Color.Black
        lblArriveMilSec.ForeColor = fclsMain.TimeColor
        numArrive.Minimum = -1
        numArrive.Maximum = 1000
        numArrive.Value = lblArriveMilSec.Text
        numArrive.Focus()

    End Sub
    ''' <summary>
    ''' The label in TimeColor decides which part changes. Wrapping sets numArrive.Value again,
    ''' which raises this event once more with the wrapped value. For example, stepping hours up
    ''' from 23 gives 24; the nested call shows "00", and the outer call then formats the same 0.
    ''' </summary>
    Private Sub numArrive_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numArrive.ValueChanged
        If lblArriveDay.ForeColor = fclsMain.TimeColor Then
            lblArriveDay.Text = numArrive.Value
        ElseIf lblArriveHour.ForeColor = fclsMain.TimeColor Then
            If numArrive.Value = 24 Then numArrive.Value = 0 Else If numArrive.Value = -1 Then numArrive.Value = 23
            lblArriveHour.Text = Format(numArrive.Value, "00")
        ElseIf lblArriveMin.ForeColor = fclsMain.TimeColor Then
            If numArrive.Value = 60 Then numArrive.Value = 0 Else If numArrive.Value = -1 Then numArrive.Value = 59
            lblArriveMin.Text = Format(numArrive.Value, "00")
        ElseIf lblArriveSec.ForeColor = fclsMain.TimeColor Then
            If numArrive.Value = 60 Then numArrive.Value = 0 Else If numArrive.Value = -1 Then numArrive.Value = 59
            lblArriveSec.Text = Format(numArrive.Value, "00")
        ElseIf lblArriveMilSec.ForeColor = fclsMain.TimeColor Then
            If numArrive.Value = 1000 Then numArrive.Value = 0 Else If numArrive.Value = -1 Then numArrive.Value = 999
            lblArriveMilSec.Text = Format(numArrive.Value, "000")
        End If
        ' With recalculation allowed, all five labels are joined back into Arrive, so editing one
        ' part keeps the others; the route is then retimed.
        If blnAllowRecalc Then
            m_Waypoints(m_SelWpt).Arrive = L.TimesToInteger(lblArriveDay.Text, lblArriveHour.Text, lblArriveMin.Text, lblArriveSec.Text, lblArriveMilSec.Text)
            lblArriveVal.Text = m_Waypoints(m_SelWpt).Arrive
            Call RetimeFromArrival()
        End If
    End Sub

    ''' <summary>
    ''' Overridable. Here the leg speed is recomputed for the new arrival, the waypoints around the
    ''' time locks are retimed, and Depart follows as Arrive plus the patrol time.
    ''' </summary>
    Protected Overridable Sub RetimeFromArrival()
        Call SetTas() 'always?
        Call recalculate_waypoint_list()
        Call SinkTime()
    End Sub

    ''' <summary>
    ''' Time spent at a waypoint: Depart minus Arrive, but only for waypoints with WP_HAVE_DEPTIME,
    ''' otherwise 0. A departure before the arrival gives 0, which also keeps the UInteger
    ''' subtraction from going below zero. E.g. Arrive 1000 and Depart 4000 give 3000.
    ''' </summary>
    Private Function GetWPStationTime(ByVal wp As Integer) As UInteger
        Dim Stationtime As UInteger

        If (m_Waypoints(wp).haves And BMSUtils.Waypoint.WP_HAVE_DEPTIME) <> 0 Then
            If m_Waypoints(wp).Depart < m_Waypoints(wp).Arrive Then
                Stationtime = 0
            Else
                Stationtime = m_Waypoints(wp).Depart - m_Waypoints(wp).Arrive
            End If

        Else
            Stationtime = 0
        End If
        GetWPStationTime = Stationtime
    End Function
    ''' <summary>
    ''' Shows PatrolTime as day, hour, minute and second; the patrol has no millisecond part.
    ''' </summary>
    Private Sub SetPatrolTime()
        lblPatrolDay.Text = L.GetDay(PatrolTime)
        lblPatrolHour.Text = L.GetHour(PatrolTime)
        lblPatrolMin.Text = L.GetMin(PatrolTime)
        lblPatrolSec.Text = L.GetSec(PatrolTime)
        lblPatrolVal.Text = PatrolTime
    End Sub
    ''' <summary>
    ''' Patrol days run 1 to 15 without wrapping; SetWpt keeps this label hidden.
    ''' </summary>
    Private Sub lblPatrolDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPatrolDay.Click
        Dim dayText As String = lblPatrolDay.Text
        lblPatrolDay.ForeColor = fclsMain.TimeColor
        lblPatrolHour.ForeColor = Color.Black
        lblPatrolMin.ForeColor = Color.Black
        lblPatrolSec.ForeColor = Color.Black
        numPatrol.Minimum = 1
        numPatrol.Maximum = 15
        numPatrol.Value = dayText
        numPatrol.Focus()
    End Sub
    ''' <summary>
    ''' Hours run -1 to 24 for wrapping, as for the arrival.
    ''' </summary>
    Private Sub lblPatrolHour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPatrolHour.Click
        Dim hourText As String = lblPatrolHour.Text
        lblPatrolDay.ForeColor = Color.Black
        lblPatrolHour.ForeColor = fclsMain.TimeColor
        lblPatrolMin.ForeColor = Color.Black
        lblPatrolSec.ForeColor = Color.Black
        numPatrol.Minimum = -1
        numPatrol.Maximum = 24
        numPatrol.Value = hourText
        numPatrol.Focus()

    End Sub
    Private Sub lblPatrolMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPatrolMin.Click
        Call PatrolMin()
    End Sub

    ''' <summary>
    ''' SetWpt calls this so minutes are the part numPatrol edits; range -1 to 60 for wrapping.
    ''' </summary>
    Private Sub PatrolMin()
        lblPatrolDay.ForeColor = Color.Black
        lblPatrolHour.ForeColor = Color.Black
        lblPatrolMin.ForeColor = fclsMain.TimeColor
        lblPatrolSec.ForeColor = Color.Black
        numPatrol.Minimum = -1
        numPatrol.Maximum = 60
        numPatrol.Value = lblPatrolMin.Text
        numPatrol.Focus()
    End Sub

    Private Sub lblPatrolSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPatrolSec.Click
        Call PatrolSec()

    End Sub
    Private Sub PatrolSec()
        lblPatrolDay.ForeColor = Color.Black
        lblPatrolHour.ForeColor = Color.Black
        lblPatrolMin.ForeColor = Color.Black
        lblPatrolSec.ForeColor = fclsMain.TimeColor
        numPatrol.Minimum = -1
        numPatrol.Maximum = 60
        numPatrol.Value = lblPatrolSec.Text
        numPatrol.Focus()
    End Sub
    ''' <summary>
    ''' Uses the same field choice and wrapping as numArrive_ValueChanged. It always rebuilds
    ''' PatrolTime, with no millisecond argument, and moves Depart through SinkTime; no other
    ''' waypoint is retimed.
    ''' </summary>
    Private Sub numPatrol_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numPatrol.ValueChanged
        If lblPatrolDay.ForeColor = fclsMain.TimeColor Then
            lblPatrolDay.Text = numPatrol.Value
        ElseIf lblPatrolHour.ForeColor = fclsMain.TimeColor Then
            If numPatrol.Value = 24 Then numPatrol.Value = 0 Else If numPatrol.Value = -1 Then numPatrol.Value = 23
            lblPatrolHour.Text = Format(numPatrol.Value, "00")
        ElseIf lblPatrolMin.ForeColor = fclsMain.TimeColor Then
            If numPatrol.Value = 60 Then numPatrol.Value = 0 Else If numPatrol.Value = -1 Then numPatrol.Value = 59
            lblPatrolMin.Text = Format(numPatrol.Value, "00")
        ElseIf lblPatrolSec.ForeColor = fclsMain.TimeColor Then
            If numPatrol.Value = 60 Then numPatrol.Value = 0 Else If numPatrol.Value = -1 Then numPatrol.Value = 59
            lblPatrolSec.Text = Format(numPatrol.Value, "00")
        End If

        PatrolTime = L.TimesToInteger(lblPatrolDay.Text, lblPatrolHour.Text, lblPatrolMin.Text, lblPatrolSec.Text)
        lblPatrolVal.Text = PatrolTime
        Call SinkTime()
    End Sub
    ''' <summary>
    ''' Patrol time is known, so set departure time
    ''' </summary>
    Protected Sub SinkTime()

        ' Runs for any selected waypoint. Where SetWpt found no WP_HAVE_DEPTIME, PatrolTime is 0
        ' and Depart becomes equal to Arrive.
        m_Waypoints(m_SelWpt).Depart = (m_Waypoints(m_SelWpt).Arrive + PatrolTime)
        Call SetDepartTime()
    End Sub

    ''' <summary>
    ''' Splits Depart into the five depart labels; lblDepartval shows the raw number.
    ''' </summary>
    Private Sub SetDepartTime()
        lblDepartDay.Text = L.GetDay(m_Waypoints(m_SelWpt).Depart)
        lblDepartHour.Text = L.GetHour(m_Waypoints(m_SelWpt).Depart)
        lblDepartMin.Text = L.GetMin(m_Waypoints(m_SelWpt).Depart)
        lblDepartSec.Text = L.GetSec(m_Waypoints(m_SelWpt).Depart)
        lblDepartMilSec.Text = L.GetMilSec(m_Waypoints(m_SelWpt).Depart)
        lblDepartval.Text = m_Waypoints(m_SelWpt).Depart

    End Sub

    Private Sub lblDepartDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDepartDay.Click

    End Sub
    Private Sub lblDepartHour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDepartHour.Click

    End Sub
    Private Sub lblDepartMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDepartMin.Click
        Call DepartMin()

    End Sub
    Private Sub DepartMin()
    End Sub

    Private Sub lblDepartSec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDepartSec.Click
        Call DepartSec()
    End Sub
    Private Sub DepartSec()

    End Sub


    ''' <summary>
    ''' Uses the same wrap scheme as the arrival and rebuilds Depart from the depart labels, leaving
    ''' PatrolTime and the other waypoints as they are.
    ''' </summary>
    Private Sub numDepart_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numDepart.ValueChanged

        If lblDepartDay.ForeColor = fclsMain.TimeColor Then
            lblDepartDay.Text = numDepart.Value
        ElseIf lblDepartHour.ForeColor = fclsMain.TimeColor Then
            If numDepart.Value = 24 Then numDepart.Value = 0 Else If numDepart.Value = -1 Then numDepart.Value = 23
            lblDepartHour.Text = Format(numDepart.Value, "00")
        ElseIf lblDepartMin.ForeColor = fclsMain.TimeColor Then
            If numDepart.Value = 60 Then numDepart.Value = 0 Else If numDepart.Value = -1 Then numDepart.Value = 59
            lblDepartMin.Text = Format(numDepart.Value, "00")
        ElseIf lblDepartSec.ForeColor = fclsMain.TimeColor Then
            If numDepart.Value = 60 Then numDepart.Value = 0 Else If numDepart.Value = -1 Then numDepart.Value = 59
            lblDepartSec.Text = Format(numDepart.Value, "00")
        End If
        m_Waypoints(m_SelWpt).Depart = L.TimesToInteger(lblDepartDay.Text, lblDepartHour.Text, lblDepartMin.Text, lblDepartSec.Text, lblDepartMilSec.Text)
        lblDepartval.Text = m_Waypoints(m_SelWpt).Depart
    End Sub

    ''' <summary>
    ''' The taskforce editor offers only actions 0 and 8; the flight editor overrides this with its
    ''' own list. Items are names, which cboAction_SelectedIndexChanged turns back into numbers with
    ''' ActionInteger.
    ''' </summary>
    Protected Overridable Sub FillAction()
        Dim strAction As String = ""
        cboAction.Items.Clear()
        strAction = L.ActionString(0)
        cboAction.Items.Add(strAction) 'cannot change
        strAction = L.ActionString(8)
        cboAction.Items.Add(strAction) 'can change

    End Sub

    ''' <summary>
    ''' Same two actions for the route action box, in the same order, so FollowAction can copy the
    ''' index across.
    ''' </summary>
    Protected Overridable Sub FillRouteAction()
        Dim strAction As String = ""
        cboRouteAction.Items.Clear()
        strAction = L.ActionString(0)
        cboRouteAction.Items.Add(strAction) 'cannot change
        strAction = L.ActionString(8)
        cboRouteAction.Items.Add(strAction) 'can change

    End Sub

    ''' <summary>
    ''' Sorted is set after the eight names are added, so the list is alphabetical and an item's
    ''' index is not its formation number. FillLabels therefore selects by text, and SaveWpt
    ''' converts back with FormationInteger.
    ''' </summary>
    Private Sub FillFormationBox()
        Dim strFormation As String = ""
        cboFormation.Items.Clear()
        For i As Integer = 0 To 7
            strFormation = L.FormationString(i)
            cboFormation.Items.Add(strFormation)
        Next i
        cboFormation.Sorted = True

    End Sub

    Private Sub FillLabels()
        lblWaypoint.Text = "Waypoint:"
        ' The grid maxima come from the first campaign entry and are set before the values, so a
        ' waypoint inside the theater is not clamped.
        numX.Maximum = fclsMain.CampaignTable(0).TheaterSizeX
        numY.Maximum = fclsMain.CampaignTable(0).TheaterSizeY
        numX.Value = m_Waypoints(m_SelWpt).GridX
        numY.Value = m_Waypoints(m_SelWpt).GridY
        ' numZ shows GridZ times 10, and SaveWpt divides by 10 again; GridZ 250 shows as 2500.
        numZ.Value = m_Waypoints(m_SelWpt).GridZ * 10
        Dim Dist As Single
        ' Length in nm of the leg from the previous waypoint, shown to one decimal; waypoint 0
        ' shows 0.0.
        If m_SelWpt = 0 Then
            Dist = 0
        Else
            Dist = Distance(m_Waypoints(SelWpt - 1).GridX, m_Waypoints(SelWpt - 1).GridY, _
                            m_Waypoints(m_SelWpt).GridX, m_Waypoints(m_SelWpt).GridY)
        End If
        Dist = Math.Round(Dist, 1)
        lblDistVal.Text = Format(Dist, "#0.0")

        ' When SetWpt runs from numWpt, blnByNum keeps the combo handlers from writing these
        ' selections back.
        cboAction.SelectedItem = L.ActionString(m_Waypoints(m_SelWpt).Action)
        cboRouteAction.SelectedItem = L.ActionString(m_Waypoints(m_SelWpt).RouteAction)
        'for 4.33 formation was 8bit, for 4.35 it was split into 2*4bit
        Dim formation As Byte
        Dim spacing As Int16

        If fclsMain.Build < 13261 Then '4.33
            formation = m_Waypoints(m_SelWpt).Formation
            spacing = 0
            lblFormationSpacing.Enabled = False
            numFormationSpacing.Enabled = False
        Else 'formation needs to be reassembled from the now two 4bit in one byte
            Dim fspacing As Byte
            fspacing = m_Waypoints(m_SelWpt).Formation 'load byte
            formation = CByte(fspacing And &HF) 'load lowest 4bit for formation
            spacing = CShort(((fspacing >> 4) And &HF) - 8) 'extract highest 4bit and subtract 8 to get the [-4,4] range
            If spacing > 4 Then
                spacing = 4
            End If
            If spacing < -4 Then
                spacing = -4
            End If
            lblFormationSpacing.Enabled = True
            numFormationSpacing.Enabled = True
        End If
        cboFormation.Text = L.FormationString(formation)
        numFormationSpacing.Value = spacing
        If (m_Waypoints(m_SelWpt).haves And BMSUtils.Waypoint.WP_HAVE_DEPTIME) <> 0 Then
            lblHaveDepTimeVal.Text = "YES"
        Else
            lblHaveDepTimeVal.Text = "NO"
        End If

        If (m_Waypoints(m_SelWpt).haves And BMSUtils.Waypoint.WP_HAVE_TARGET) <> 0 Then
            lblHaveTargetVal.Text = "YES"
        Else
            lblHaveTargetVal.Text = "NO"
        End If

        Dim intObj, intUnit As Integer
        Dim intUnitNr, intClass As Integer
        Dim strName As String
        Dim uVehclass As Boolean
        ' TargetID is looked up as an objective first, then as a unit. uVehclass records the unit
        ' case, and intObj then holds the unit's index in UnitTable.
        intObj = fclsMain.GetObjNr(m_Waypoints(m_SelWpt).TargetID) 'turn ID into obj number
        If intObj = -1 Then
            'might have been an unit
            intUnit = fclsMain.GetUnitNrinUnitTable(m_Waypoints(m_SelWpt).TargetID)
            If intUnit <> -1 Then
                intObj = intUnit
                uVehclass = True
            End If

        End If
        Dim numStatuses As Integer

        If intObj <> -1 Then
            ' For a unit, entityType minus ENTITY_TYPE_OFFSET indexes classTableEntries, whose
            ' dataType indexes UnitDataEntries for the name.
            If uVehclass Then intUnitNr = CType(fclsMain.UnitTable(intObj), BMSUtils.CampaignBase).entityType - ENTITY_TYPE_OFFSET
            If uVehclass Then intClass = fclsMain.classTableEntries(intUnitNr).dataType
            If uVehclass Then numStatuses = fclsMain.classTableEntries(intUnitNr).vuClassData.classInfo_(VU_STYPE)
            If uVehclass Then
                strName = L.FixName(fclsMain.UnitDataEntries(intClass).Name)
                strName = fclsMain.GetUnitVehName(intClass) & " - " & strName
                lblTargetVal.Text = strName
                lblTargetEntity.Text = "T_Extra: "
                lblTargetObj.Text = "numStatuses: "

            Else
                strName = fclsMain.GetObjTName(fclsMain.ObjectiveTable(intObj).id)
                lblTargetVal.Text = strName & " (" & CStr(intObj) & ")"
                lblTargetEntity.Text = "T_Extra: " & CStr(fclsMain.ObjectiveTable(intObj).entityType) & " CT: " & CStr(fclsMain.ObjectiveTable(intObj).entityType - ENTITY_TYPE_OFFSET)
                lblTargetObj.Text = "numStatuses: " & fclsMain.ObjectiveTable(intObj).numStatuses
            End If

        Else
            ' Found neither as an objective nor as a unit: the target labels are blanked.
            lblTarget.Text = "Target: "
            lblTargetVal.Text = ""
            lblTargetEntity.Text = "T_Extra: "
            lblTargetObj.Text = "numStatuses: "

        End If
        ' These set the boxes for bits 0 to 17. SetWpt calls FillWptFlags after FillLabels, which
        ' sets every box again from the same Flags.
        MakeArray()
        Call CheckBox()
    End Sub 'FillLabels

    ''' <summary>
    ''' Sets each flag box from its mask in Flags. The masks must match SetFlag, which builds Flags
    ''' back from these boxes, or a click would move bits. All boxes are cleared first, so a box
    ''' whose bit is clear ends unchecked.
    ''' </summary>
    Private Sub FillWptFlags()

        chbAlternate.Checked = False
        chbAssemble.Checked = False
        chbBreakPoint.Checked = False
        chbCP.Checked = False
        chbDivert.Checked = False
        chbFuelTiming.Checked = False
        chbHoldCurrent.Checked = False
        chbInPackage.Checked = False
        chbIP.Checked = False
        chbLand.Checked = False
        chbRefuelInfo.Checked = False
        chbRepeat.Checked = False
        chbRepeatCont.Checked = False
        chbReqHelp.Checked = False
        chbSpeedLocked.Checked = False
        chbTakeoff.Checked = False
        chbTarget.Checked = False
        chbTimeLocked.Checked = False
        chbTurnPoint.Checked = False
        chbTiming.Checked = False
        If (m_Waypoints(m_SelWpt).Flags And &H400) <> 0 Then
            chbAlternate.Checked = True
        End If
        If (m_Waypoints(m_SelWpt).Flags And &H2) <> 0 Then
            chbAssemble.Checked = True
        End If
        If (m_Waypoints(m_SelWpt).Flags And &H4) <> 0 Then
            chbBreakPoint.Checked = True
        End If
        If (m_Waypoints(m_SelWpt).Flags And &H20) <> 0 Then
            chbCP.Checked = True
        End If
        If (m_Waypoints(m_SelWpt).Flags And &H200) <> 0 Then
            chbDivert.Checked = True
        End If
        If (m_Waypoints(m_SelWpt).Flags And &H40000) <> 0 Then
            chbFuelTiming.Checked = True
        End If

        If (m_Waypoints(m_SelWpt).Flags And &H800) <> 0 Then
            chbHoldCurrent.Checked = True
        End If
        If (m_Waypoints(m_SelWpt).Flags And &H2000) <> 0 Then
            chbInPackage.Checked = True
        End If
        If (m_Waypoints(m_SelWpt).Flags And &H8) <> 0 Then
            chbIP.Checked = True
        End If
        If (m_Waypoints(m_SelWpt).Flags And &H100) <> 0 Then
            chbLand.Checked = True
        End If
        If (m_Waypoints(m_SelWpt).Flags And &H10000) <> 0 Then
            chbRefuelInfo.Checked = True
        End If
        If (m_Waypoints(m_SelWpt).Flags And &H40) <> 0 Then
            chbRepeat.Checked = True
        End If
        If (m_Waypoints(m_SelWpt).Flags And &H1000) <> 0 Then
            chbRepeatCont.Checked = True
        End If
        If (m_Waypoints(m_SelWpt).Flags And &H20000) <> 0 Then
            chbReqHelp.Checked = True
        End If
        If (m_Waypoints(m_SelWpt).Flags And &H8000) <> 0 Then
            chbSpeedLocked.Checked = True
        End If
        If (m_Waypoints(m_SelWpt).Flags And &H80) <> 0 Then
            chbTakeoff.Checked = True
        End If
        If (m_Waypoints(m_SelWpt).Flags And &H1) <> 0 Then
            chbTarget.Checked = True
        End If
        If (m_Waypoints(m_SelWpt).Flags And &H4000) <> 0 Then
            chbTimeLocked.Checked = True
        End If
        If (m_Waypoints(m_SelWpt).Flags And &H10) <> 0 Then
            chbTurnPoint.Checked = True
        End If
        If (m_Waypoints(m_SelWpt).Flags And &H80000) <> 0 Then
            chbTiming.Checked = True
        End If
        ' Shows Flags in decimal and hexadecimal, e.g. 16384 and 0x4000 for the time lock alone;
        ' then the lock buttons follow the lock bits.
        lblFlagDec.Text = m_Waypoints(m_SelWpt).Flags
        lblFlagHex.Text = "0x" & Hex(m_Waypoints(m_SelWpt).Flags)
        TimeLock()
        SpeedLock()
    End Sub
    ''' <summary>
    ''' Sets the boxes for bits 0 to 18 from a BitArray of Flags, where bit n is mask 2^n, the same
    ''' mapping FillWptFlags uses with masks. strAllBits collects the bits lowest first, with a
    ''' comma every four.
    ''' </summary>
    Private Sub FillWptFlagsOld()

        Dim intflag As UInteger = m_Waypoints(m_SelWpt).Flags
        Dim m_arr() As Integer = {CInt(intflag)}
        Dim bit As New System.Collections.BitArray(m_arr)
        Dim strAllBits As String = "" ' The string containing all the bits
        Dim intCounter As Integer = 0 ' This counter you use to count bits. You add "," every 4 bits just to make it nicer
        Dim i As Integer ' Counter
        For i = 0 To bit.Length - 1
            intCounter = intCounter + 1
            If intCounter = 5 Or intCounter = 9 Or intCounter = 13 Or intCounter = 17 Or intCounter = 21 Or intCounter = 25 Or intCounter = 29 Then strAllBits = strAllBits + ","
            If bit(i) Then
                strAllBits = strAllBits + "1"
            Else
                strAllBits = strAllBits + "0"
            End If
        Next
        If bit(0) Then
            chbTarget.Checked = True
        Else
            chbTarget.Checked = False
        End If
        If bit(1) Then
            chbAssemble.Checked = True
        Else
            chbAssemble.Checked = False
        End If
        If bit(2) Then
            chbBreakPoint.Checked = True
        Else
            chbBreakPoint.Checked = False
        End If
        If bit(3) Then
            chbIP.Checked = True
        Else
            chbIP.Checked = False
        End If
        If bit(4) Then
            chbTurnPoint.Checked = True
        Else
            chbTurnPoint.Checked = False
        End If
        If bit(5) Then
            chbCP.Checked = True
        Else
            chbCP.Checked = False
        End If
        If bit(6) Then
            chbRepeat.Checked = True
        Else
            chbRepeat.Checked = False
        End If
        If bit(7) Then
            chbTakeoff.Checked = True
        Else
            chbTakeoff.Checked = False
        End If
        If bit(8) Then
            chbLand.Checked = True
        Else
            chbLand.Checked = False
        End If
        If bit(9) Then
            chbDivert.Checked = True
        Else
            chbDivert.Checked = False
        End If
        If bit(10) Then
            chbAlternate.Checked = True
        Else
            chbAlternate.Checked = False
        End If
        If bit(11) Then
            chbHoldCurrent.Checked = True
        Else
            chbHoldCurrent.Checked = False
        End If
        If bit(12) Then
            chbRepeatCont.Checked = True
        Else
            chbRepeatCont.Checked = False
        End If
        If bit(13) Then
            chbInPackage.Checked = True
        Else
            chbInPackage.Checked = False
        End If
        If bit(14) Then
            chbTimeLocked.Checked = True
        Else
            chbTimeLocked.Checked = False
        End If
        If bit(15) Then
            chbSpeedLocked.Checked = True
        Else
            chbSpeedLocked.Checked = False
        End If
        If bit(16) Then
            chbRefuelInfo.Checked = True
        Else
            chbRefuelInfo.Checked = False
        End If
        If bit(17) Then
            chbReqHelp.Checked = True
        Else
            chbReqHelp.Checked = False
        End If
        If bit(18) Then
            chbFuelTiming.Checked = True
        Else
            chbFuelTiming.Checked = False
        End If
        lblFlagDec.Text = m_Waypoints(m_SelWpt).Flags
        lblFlagHex.Text = "0x" & Hex(m_Waypoints(m_SelWpt).Flags)

    End Sub

    ''' <summary>
    ''' Maps status 0 to an empty string, 1 to REPAIRED, 2 to DAMAGED and 3 to DESTROYED; any other
    ''' value gives NO_DAMAGE.
    ''' </summary>
    Friend Shared Function StatusText(ByVal Status As Integer) As String

        Dim strStatus As String = ""
        Select Case Status
            Case Is = 0
                strStatus = ""
            Case Is = 1
                strStatus = "REPAIRED"
            Case Is = 2
                strStatus = "DAMAGED"
            Case Is = 3
                strStatus = "DESTROYED"
            Case Else
                strStatus = "NO_DAMAGE"
        End Select
        StatusText = strStatus

    End Function

    ''' <summary>
    ''' Loads the waypoint that numWpt shows. The order matters: m_SelWpt is taken from numWpt
    ''' first, PatrolTime is set before its labels, and SetTas runs after FillLabels. SinkTime then
    ''' rewrites Depart as Arrive plus PatrolTime, and FillWptFlags runs last, so the flag boxes
    ''' follow Flags.
    ''' </summary>
    Private Sub SetWpt()
        If Not blnLoaded Then Exit Sub
        ' numWpt is 1-based: value 3 selects index 2.
        m_SelWpt = numWpt.Value - 1
        PatrolTime = GetWPStationTime(m_SelWpt)
        dgvTarget.Rows.Clear()
        Call SetArriveTime()
        Call ArriveMin()
        ' Patrol fields appear only for waypoints with a departure time; the day part stays hidden
        ' either way.
        If (m_Waypoints(m_SelWpt).haves And BMSUtils.Waypoint.WP_HAVE_DEPTIME) <> 0 Then
            'departure time needs to be entered
            lblPatrol.Visible = True
            lblPatrolSymbol.Visible = True
            lblPatrolDay.Visible = False
            lblPatrolHour.Visible = True
            lblPatrolMin.Visible = True
            lblPatrolSec.Visible = True
            numPatrol.Visible = True
            lblPatrolVal.Visible = True
        Else
            lblPatrol.Visible = False
            lblPatrolSymbol.Visible = False
            lblPatrolDay.Visible = False
            lblPatrolHour.Visible = False
            lblPatrolMin.Visible = False
            lblPatrolSec.Visible = False
            numPatrol.Visible = False
            lblPatrolVal.Visible = False
        End If
        Call SetPatrolTime()
        Call PatrolMin()
        Call SetDepartTime()
        Call FillLabels()
        Call FillTargets()
        Call SetTas()
        Call SinkTime()
        Call FillWptFlags()
    End Sub

    ''' <summary>
    ''' Convert.ToString with base 2 puts the highest bit first, so character intcorrect - i is bit
    ''' i. E.g. Flags 5 gives "101": bits 0 and 2 set, bit 1 clear. Only as many entries as the
    ''' string has digits are written.
    ''' </summary>
    Private Sub MakeArray()
        Dim strbits As String = Convert.ToString(m_Waypoints(m_SelWpt).Flags, 2)
        Dim intcorrect As Integer = strbits.Length - 1
        For i = 0 To strbits.Length - 1
            myBitArray(i) = (strbits(intcorrect - i) = "1"c)
        Next i

    End Sub

    ''' <summary>
    ''' Checks the boxes for bits 0 to 17 of myBitArray, in the bit order SetFlag uses.
    ''' </summary>
    Private Sub CheckBox()
        If myBitArray(0) Then
            chbTarget.Checked = True
        Else
            chbTarget.Checked = False
        End If
        If myBitArray(1) Then
            chbAssemble.Checked = True
        Else
            chbAssemble.Checked = False
        End If
        If myBitArray(2) Then
            chbBreakPoint.Checked = True
        Else
            chbBreakPoint.Checked = False
        End If
        If myBitArray(3) Then
            chbIP.Checked = True
        Else
            chbIP.Checked = False
        End If
        If myBitArray(4) Then
            chbTurnPoint.Checked = True
        Else
            chbTurnPoint.Checked = False
        End If
        If myBitArray(5) Then
            chbCP.Checked = True
        Else
            chbCP.Checked = False
        End If
        If myBitArray(6) Then
            chbRepeat.Checked = True
        Else
            chbRepeat.Checked = False
        End If
        If myBitArray(7) Then
            chbTakeoff.Checked = True
        Else
            chbTakeoff.Checked = False
        End If
        If myBitArray(8) Then
            chbLand.Checked = True
        Else
            chbLand.Checked = False
        End If
        If myBitArray(9) Then
            chbDivert.Checked = True
        Else
            chbDivert.Checked = False
        End If
        If myBitArray(10) Then
            chbAlternate.Checked = True
        Else
            chbAlternate.Checked = False
        End If
        If myBitArray(11) Then
            chbHoldCurrent.Checked = True
        Else
            chbHoldCurrent.Checked = False
        End If
        If myBitArray(12) Then
            chbRepeatCont.Checked = True
        Else
            chbRepeatCont.Checked = False
        End If
        If myBitArray(13) Then
            chbInPackage.Checked = True
        Else
            chbInPackage.Checked = False
        End If
        If myBitArray(14) Then
            chbTimeLocked.Checked = True
        Else
            chbTimeLocked.Checked = False
        End If
        If myBitArray(15) Then
            chbSpeedLocked.Checked = True
        Else
            chbSpeedLocked.Checked = False
        End If
        If myBitArray(16) Then
            chbRefuelInfo.Checked = True
        Else
            chbRefuelInfo.Checked = False
        End If
        If myBitArray(17) Then
            chbReqHelp.Checked = True
        Else
            chbReqHelp.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Builds Flags from zero out of the boxes, so any bit without a box, above &amp;H80000, is
    ''' cleared whenever a flag is edited. E.g. Target and Turn point checked gives &amp;H11, shown
    ''' as 17. The flag labels and lock images then follow.
    ''' </summary>
    Private Sub SetFlag()
        Dim intFlag As UInteger = 0

        If chbTarget.Checked Then
            intFlag = intFlag Or &H1
        End If
        If chbAssemble.Checked Then
            intFlag = intFlag Or &H2
        End If
        If chbBreakPoint.Checked Then
            intFlag = intFlag Or &H4
        End If
        If chbIP.Checked Then
            intFlag = intFlag Or &H8
        End If
        If chbTurnPoint.Checked Then
            intFlag = intFlag Or &H10
        End If
        If chbCP.Checked Then
            intFlag = intFlag Or &H20
        End If
        If chbRepeat.Checked Then
            intFlag = intFlag Or &H40
        End If
        If chbTakeoff.Checked Then
            intFlag = intFlag Or &H80
        End If
        If chbLand.Checked Then
            intFlag = intFlag Or &H100
        End If
        If chbDivert.Checked Then
            intFlag = intFlag Or &H200
        End If
        If chbAlternate.Checked Then
            intFlag = intFlag Or &H400
        End If
        If chbHoldCurrent.Checked Then
            intFlag = intFlag Or &H800
        End If
        If chbRepeatCont.Checked Then
            intFlag = intFlag Or &H1000
        End If
        If chbInPackage.Checked Then
            intFlag = intFlag Or &H2000
        End If
        If chbTimeLocked.Checked Then
            intFlag = intFlag Or &H4000
        End If
        If chbSpeedLocked.Checked Then
            intFlag = intFlag Or &H8000
        End If
        If chbRefuelInfo.Checked Then
            intFlag = intFlag Or &H10000
        End If
        If chbReqHelp.Checked Then
            intFlag = intFlag Or &H20000
        End If
        If chbFuelTiming.Checked Then
            intFlag = intFlag Or &H40000
        End If
        If chbTiming.Checked Then
            intFlag = intFlag Or &H80000
        End If
        m_Waypoints(m_SelWpt).Flags = intFlag
        lblFlagDec.Text = m_Waypoints(m_SelWpt).Flags
        lblFlagHex.Text = "0x" & Hex(m_Waypoints(m_SelWpt).Flags)
        TimeLock()
        SpeedLock()
    End Sub

    ''' <summary>
    ''' Takes the centre of the grid cell in feet: cell 10 gives (10 + 0.5) × KM_TO_FT.
    ''' FeetToCoordsBoth gets the Y value first, and its result string is split into the north and
    ''' east degrees for the label.
    ''' </summary>
    Private Sub Coordinates()
        Dim intX As Integer = (Convert.ToSingle(numX.Value) + 0.5F) * P.KM_TO_FT
        Dim intY As Integer = (Convert.ToSingle(numY.Value) + 0.5F) * P.KM_TO_FT

        Dim strCoordinates As String = ""
        strCoordinates = objC.FeetToCoordsBoth(intY, intX)
        lblCoordinates.Text = "N" & objC.GetNorthDeg(strCoordinates) & " / E" & objC.GetEastDeg(strCoordinates)

    End Sub
    ''' <summary>
    ''' Lock image follows the time-lock bit &amp;H4000.
    ''' </summary>
    Private Sub TimeLock()
        If (m_Waypoints(m_SelWpt).Flags And &H4000) <> 0 Then
            btnTimeLock.BackgroundImage = My.Resources.stock_lock
        Else
            btnTimeLock.BackgroundImage = My.Resources.stock_lock_open
        End If
    End Sub

    ''' <summary>
    ''' Lock image follows the speed-lock bit &amp;H8000.
    ''' </summary>
    Private Sub SpeedLock()
        If (m_Waypoints(m_SelWpt).Flags And &H8000) <> 0 Then
            btnSpeedLock.BackgroundImage = My.Resources.stock_lock
        Else
            btnSpeedLock.BackgroundImage = My.Resources.stock_lock_open
        End If
    End Sub

    Private Function GetWpDepartureTime(ByVal Wpt As Integer) As UInteger
        GetWpDepartureTime = m_Waypoints(Wpt).Depart
    End Function
    Private Function GetWpArrivalTime(ByVal Wpt As Integer) As UInteger
        GetWpArrivalTime = m_Waypoints(Wpt).Arrive
    End Function

    ''' <summary>
    ''' Speed needed to leave the previous waypoint at its departure and reach this one at its
    ''' arrival, rounded up. Waypoint 0 gives 0. An arrival earlier than that departure gives 150
    ''' instead of a negative time span.
    ''' </summary>
    Private Function GetWPSpeed(ByVal wp As Integer)
        Dim AvailTime As UInteger
        Dim NeedTime As UInteger
        Dim Speed As Single

        If wp = 0 Then
            Speed = 0
        Else
            NeedTime = GetWpDepartureTime(wp - 1)
            AvailTime = GetWpArrivalTime(wp)

            If AvailTime < NeedTime Then
                Speed = 150
            Else
                Speed = fclsMain.GetTasGrid(m_Waypoints(wp - 1).GridX, m_Waypoints(wp - 1).GridY, NeedTime, _
                                        m_Waypoints(wp).GridX, m_Waypoints(wp).GridY, AvailTime)
            End If
            Speed = Math.Ceiling(Speed)
        End If
        Return Speed
    End Function
    ''' <summary>
    ''' Puts the leg speed of the selected waypoint into numSpeed, clamped to 1..999. blnByMouse is
    ''' False meanwhile, so the ValueChanged handler only shows TAS and CAS and does not call
    ''' ChangeTime.
    ''' </summary>
    Protected Sub SetTas()
        Dim speed As Single
        If Not SelWpt = 0 Then
            Dim Distance As Single = Me.Distance(m_Waypoints(SelWpt - 1).GridX, m_Waypoints(SelWpt - 1).GridY, _
                               m_Waypoints(m_SelWpt).GridX, m_Waypoints(m_SelWpt).GridY)
        End If
        speed = GetWPSpeed(m_SelWpt)
        blnByMouse = False
        If speed > 999 Then
            numSpeed.Value = 999
        ElseIf speed < 1 Then
            numSpeed.Value = 1
        Else
            numSpeed.Value = speed
        End If
        blnByMouse = True
    End Sub

    ''' <summary>
    ''' CAS for the shown TAS at altitude GridZ × 10, rounded up; the first waypoint (numWpt 1)
    ''' shows 0.
    ''' </summary>
    Private Sub SetCas()
        Dim CAS As Single
        If numWpt.Value = 1 Then 'no Speed for WP 1
            CAS = 0
        Else
            CAS = fclsMain.GetCasFromTas(numSpeed.Value, m_Waypoints(m_SelWpt).GridZ * 10)
        End If
        lblCasVal.Text = Math.Ceiling(CAS)

    End Sub

    ''' <summary>
    ''' Runs when the user sets a speed. The arrival becomes the previous waypoint's departure plus
    ''' the leg time, distance in nm × CampaignHours / speed, converted to UInteger; e.g. 10 nm at
    ''' 200 takes CampaignHours / 20. Depart then follows through SinkTime, and
    ''' recalculate_waypoint_list retimes the rest when allowed. lblNewTime shows departure, leg
    ''' time and arrival.
    ''' </summary>
    Private Sub ChangeTime()
        If Not SelWpt = 0 Then
            Dim intDist As UInteger
            Dim intArrive As UInteger

            Dim intDepart As UInteger
            intDist = Me.Distance(m_Waypoints(SelWpt - 1).GridX, m_Waypoints(SelWpt - 1).GridY, _
                                   m_Waypoints(m_SelWpt).GridX, m_Waypoints(m_SelWpt).GridY) * L.CampaignHours / numSpeed.Value

            intDepart = GetWpDepartureTime(SelWpt - 1)
            intArrive = intDepart + intDist
            lblNewTime.Text = intDepart & " " & intDist & " " & intArrive
            lblNewTimeClock.Text = L.GetTimeDayMilSec(intArrive)

            m_Waypoints(m_SelWpt).Arrive = intArrive

            Call SetArriveTime()
            Call SinkTime()
            Call recalculate_waypoint_list()
        End If
    End Sub

    ''' <summary>
    ''' A time-locked selected waypoint keeps its times, so each neighbouring leg is reworked on its
    ''' own. Otherwise the stretch between the nearest time-locked waypoints is retimed. Nothing
    ''' runs while blnAllowRecalc is False.
    ''' </summary>
    Protected Overridable Sub recalculate_waypoint_list()
        If Not blnAllowRecalc Then Exit Sub
        If (m_Waypoints(m_SelWpt).Flags And &H4000) <> 0 Then
            If m_SelWpt > 0 Then Call recalculate_leg(m_SelWpt - 1)
            If m_SelWpt < m_Waypoints.Length - 1 Then Call recalculate_leg(m_SelWpt + 1)
        Else
            Call recalculate_waypoint(m_SelWpt)
        End If

    End Sub

    ''' <summary>
    ''' The leg between the time-locked selected waypoint and its neighbour Nb (the one before or
    ''' after it). If the neighbour is not time-locked, its span is re-timed. If it is locked too,
    ''' both times are fixed and only the leg speed is recomputed; speeds belong to the leg
    ''' arriving at a waypoint, so it is stored on the later of the two.
    ''' </summary>
    Protected Sub recalculate_leg(ByVal Nb As Integer)
        Dim xa As Integer
        Dim ya As Integer
        Dim xb As Integer
        Dim yb As Integer
        Dim numDistance As Single
        Dim wp_time As UInteger
        ' First and Last order the pair, so the leg runs from First's departure to Last's arrival;
        ' e.g. selected 4 with Nb 3 gives First 3 and Last 4.
        Dim First As Integer = Math.Min(m_SelWpt, Nb)
        Dim Last As Integer = Math.Max(m_SelWpt, Nb)

        ' Not applies to Flags before And, so the test is true when Nb lacks the time-lock bit.
        If (Not (m_Waypoints(Nb).Flags) And &H4000) <> 0 Then
            recalculate_waypoint(Nb)
        Else
            xa = m_Waypoints(m_SelWpt).GridX
            ya = m_Waypoints(m_SelWpt).GridY
            xb = m_Waypoints(Nb).GridX
            yb = m_Waypoints(Nb).GridY
            numDistance = Distance(xa, ya, xb, yb)
            ' Both ends are locked: speed = distance × CampaignHours / (Last.Arrive −
            ' First.Depart), rounded. A zero time stores 0 instead of dividing.
            wp_time = m_Waypoints(Last).Arrive - m_Waypoints(First).Depart
            If wp_time <> 0 Then
                m_Waypoints(Last).Speed = Math.Round(numDistance * L.CampaignHours / wp_time)
            Else
                m_Waypoints(Last).Speed = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Retimes around waypoint wp, which is not time-locked, between the nearest time-locked
    ''' waypoints below and above it. Three cases follow: locked on both sides, locked only above,
    ''' or else forward from the lower waypoint.
    ''' </summary>
    Private Sub recalculate_waypoint(ByVal wp As Integer)

        Dim locked_pt_x, locked_pt_y As Integer
        Dim unlocked_pt_x, unlocked_pt_y As Integer
        Dim lower_locked_pt, higher_locked_pt As Integer
        Dim total_distance, numDistance As Single
        Dim total_travel_time, available_time, wp_time As UInteger
        Dim wp_speed As Single
        Dim current_arrive_time As UInteger
        Dim i As Integer, j As Integer
        ' Searches down for the nearest time-locked waypoint; with none, lower_locked_pt ends at
        ' 0.
        For i = 1 To wp
            lower_locked_pt = wp - i
            If (m_Waypoints(lower_locked_pt).Flags) And &H4000 Then
                Exit For
            End If
        Next

        ' Searches up the same way; when wp is below the last waypoint and none above is locked,
        ' it ends on the last waypoint.
        For i = 1 To m_Waypoints.Length - 1 - wp
            higher_locked_pt = wp + i
            If (m_Waypoints(higher_locked_pt).Flags) And &H4000 Then
                Exit For
            End If
        Next
        ' The And chain is bitwise: the result is non-zero only when both waypoints have &H4000.
        If (m_Waypoints(lower_locked_pt).Flags) And &H4000 And (m_Waypoints(higher_locked_pt).Flags) And &H4000 Then
            available_time = m_Waypoints(lower_locked_pt).Depart
            total_travel_time = m_Waypoints(higher_locked_pt).Arrive
            total_distance = 0
            locked_pt_x = m_Waypoints(lower_locked_pt).GridX
            locked_pt_y = m_Waypoints(lower_locked_pt).GridY

            ' First pass over the legs from the lower locked waypoint up to the higher one.
            ' Speed-locked legs (&H8000) add their travel time at their own speed to wp_time; the
            ' others add their distance to total_distance.
            For j = lower_locked_pt + 1 To m_Waypoints.Length - 2
                unlocked_pt_x = m_Waypoints(j).GridX
                unlocked_pt_y = m_Waypoints(j).GridY
                numDistance = Distance(locked_pt_x, locked_pt_y, unlocked_pt_x, unlocked_pt_y)
                If (m_Waypoints(j).Flags) And &H8000 Then
                    wp_time = CType(CType(wp_time, Single) + numDistance * L.CampaignHours / m_Waypoints(j).Speed, UInteger)
                Else
                    total_distance = total_distance + numDistance
                End If
                locked_pt_x = unlocked_pt_x
                locked_pt_y = unlocked_pt_y
                If j = higher_locked_pt Then Exit For
            Next

            ' The free legs share one speed: their distance × CampaignHours over the time left,
            ' which is the span from the lower departure to the higher arrival minus wp_time. E.g.
            ' a span of 3 × CampaignHours with 1 × CampaignHours on locked legs and 300 nm free
            ' gives 150. When the lower departure is later, the same difference is formed in
            ' Int64, where it is negative.
            If available_time > total_travel_time Then
                wp_speed = total_distance * L.CampaignHours / (CType(available_time - total_travel_time, Int64) * -1 - CType(wp_time, Int64))
            Else
                wp_speed = total_distance * L.CampaignHours / (total_travel_time - available_time - wp_time)
            End If

            locked_pt_x = m_Waypoints(lower_locked_pt).GridX
            locked_pt_y = m_Waypoints(lower_locked_pt).GridY
            current_arrive_time = available_time
            ' Second pass lays out the times. Free legs get wp_speed, replaced by GetWPSpeed at 10
            ' or below, while locked legs keep their own speed. The loop leaves at the higher
            ' locked waypoint before SetWPTimes, so its times stay. Each waypoint between gets its
            ' arrival, and its station time is added before the next leg.
            For j = lower_locked_pt + 1 To m_Waypoints.Length - 2
                unlocked_pt_x = m_Waypoints(j).GridX
                unlocked_pt_y = m_Waypoints(j).GridY
                numDistance = Distance(locked_pt_x, locked_pt_y, unlocked_pt_x, unlocked_pt_y)
                If ((Not (m_Waypoints(j).Flags)) And &H8000) <> 0 Then
                    If wp_speed <= 10 Then wp_speed = GetWPSpeed(j) 'only new wps have unlocked speed: speed is buggy
                    m_Waypoints(j).Speed = Math.Round(wp_speed)
                    current_arrive_time = CType(CType(current_arrive_time, Single) + numDistance * L.CampaignHours / wp_speed, UInteger)
                Else
                    wp_speed = CType(m_Waypoints(j).Speed, Single)
                    If wp_speed > 0 Then
                        current_arrive_time = CType(CType(current_arrive_time, Single) + numDistance * L.CampaignHours / wp_speed, UInteger)
                    End If
                End If
                If j = higher_locked_pt Then Exit For
                SetWPTimes(j, current_arrive_time)
                current_arrive_time = current_arrive_time + GetWPStationTime(j)
                locked_pt_x = unlocked_pt_x
                locked_pt_y = unlocked_pt_y
            Next
            Return
        End If

        ' Only the higher waypoint is locked, so the walk goes back from it to waypoint 1. Each
        ' arrival is the next arrival minus the leg time, minus the waypoint's own station time.
        ' higher_locked_pt moves down with j, so each leg uses the speed stored on its later end.
        ' Waypoint 0 is not changed.
        If (m_Waypoints(higher_locked_pt).Flags) And &H4000 Then  'only higher point is locked
            current_arrive_time = m_Waypoints(higher_locked_pt).Arrive
            locked_pt_x = m_Waypoints(higher_locked_pt).GridX
            locked_pt_y = m_Waypoints(higher_locked_pt).GridY
            For j = higher_locked_pt - 1 To 1 Step -1
                unlocked_pt_x = m_Waypoints(j).GridX
                unlocked_pt_y = m_Waypoints(j).GridY
                numDistance = Distance(locked_pt_x, locked_pt_y, unlocked_pt_x, unlocked_pt_y)
                wp_speed = CType(m_Waypoints(higher_locked_pt).Speed, Single)
                If wp_speed <= 10 Then wp_speed = GetWPSpeed(j) 'only new wps have unlocked speed: speed is buggy
                current_arrive_time = CType(CType(current_arrive_time, Single) - numDistance * L.CampaignHours / wp_speed, UInteger)
                current_arrive_time = current_arrive_time - GetWPStationTime(j)
                SetWPTimes(j, current_arrive_time)
                If j = higher_locked_pt Then Exit For
                locked_pt_x = unlocked_pt_x
                locked_pt_y = unlocked_pt_y

                higher_locked_pt = j
            Next
            Return
        End If

        'lower point is locked
        current_arrive_time = GetWpDepartureTime(lower_locked_pt)
        locked_pt_x = m_Waypoints(lower_locked_pt).GridX
        locked_pt_y = m_Waypoints(lower_locked_pt).GridY
        ' From the lower waypoint's departure, each following waypoint gets its arrival from the
        ' leg time at its own speed. Speeds of 10 or less are replaced by GetWPSpeed, and at least
        ' 1 is used. The loop ends at the last waypoint, or at higher_locked_pt after setting its
        ' times.
        For j = lower_locked_pt + 1 To m_Waypoints.Length - 1
            unlocked_pt_x = m_Waypoints(j).GridX
            unlocked_pt_y = m_Waypoints(j).GridY
            numDistance = Distance(locked_pt_x, locked_pt_y, unlocked_pt_x, unlocked_pt_y)
            wp_speed = CType(m_Waypoints(j).Speed, Single)
            If wp_speed <= 10 Then wp_speed = GetWPSpeed(j) 'always use speed hack if speed is 0
            wp_speed = Math.Max(1, wp_speed)
            current_arrive_time = CType(CType(current_arrive_time, Single) + numDistance * L.CampaignHours / wp_speed, UInteger)
            SetWPTimes(j, current_arrive_time)
            If j = higher_locked_pt Then Exit For

            locked_pt_x = unlocked_pt_x
            locked_pt_y = unlocked_pt_y
        Next

    End Sub
    ''' <summary>
    ''' Straight-line distance between two grid points in nm: the grid length in km divided by
    ''' NM_TO_KM. E.g. (0,0) to (3,4) is 5 km, about 2.7 nm.
    ''' </summary>
    Private Function Distance(ByVal BeginX As Integer, ByVal BeginY As Integer, _
                          ByVal EndX As Integer, ByVal EndY As Integer) As Single

        Dim HorLeg As Integer = Math.Abs(EndX - BeginX)
        Dim VertLeg As Integer = Math.Abs(EndY - BeginY)
        Distance = CSng(Math.Sqrt((HorLeg ^ 2) + (VertLeg ^ 2))) / P.NM_TO_KM
    End Function
    ''' <summary>
    ''' The station time is read before Arrive changes, so Depart becomes the new arrival plus the
    ''' old Depart − Arrive; swapping these two lines would lose it.
    ''' </summary>
    Private Sub SetWPTimes(ByVal wp As Integer, ByVal Time As UInt32)
        m_Waypoints(wp).Depart = Time + GetWPStationTime(wp)
        m_Waypoints(wp).Arrive = Time
    End Sub

    ''' <summary>
    ''' Stores what is not written while editing, namely formation, spacing and position, then
    ''' closes the dialog.
    ''' </summary>
    Private Sub SaveWpt()
        If fclsMain.Build >= 13261 Then
            'fuse formation and spacing 
            Dim formation As Byte = CLng(L.FormationInteger(CStr(cboFormation.SelectedItem))) And &HF
            ' Newer format: formation in the low nibble and spacing + 8 in the high nibble; e.g.
            ' formation 3 with spacing -2 gives 3 Xor &H60 = &H63. As the shifted part has a zero
            ' low nibble, Xor acts as Or here.
            formation = formation Xor ((CLng(numFormationSpacing.Value + 8) And &HF) << 4)
            m_Waypoints(m_SelWpt).Formation = formation
        Else
            m_Waypoints(m_SelWpt).Formation = CByte(L.FormationInteger(CStr(cboFormation.SelectedItem)))
        End If
        m_Waypoints(m_SelWpt).GridX = Convert.ToInt16(numX.Value)
        m_Waypoints(m_SelWpt).GridY = Convert.ToInt16(numY.Value)
        ' Altitude goes back to GridZ divided by 10, with Convert rounding the Decimal to a whole
        ' number; 2500 stores 250.
        m_Waypoints(m_SelWpt).GridZ = Convert.ToInt16(numZ.Value / 10)
        Frm.Close()
    End Sub

    ''' <summary>
    ''' Puts the selected waypoint into numWpt, which loads it through numWpt_ValueChanged. Setting
    ''' Maximum may already have moved Value onto the selected waypoint (the last one), and then no
    ''' change event comes: the handler is called here.
    ''' </summary>
    Protected Sub ShowSelWpt()
        If numWpt.Value = m_SelWpt + 1 Then
            numWpt_ValueChanged(numWpt, EventArgs.Empty)
        Else
            numWpt.Value = m_SelWpt + 1
        End If
    End Sub

    ''' <summary>
    ''' The route action box takes the same index as the action box, and its handler then stores it
    ''' as RouteAction; the flight editor can override this rule.
    ''' </summary>
    Protected Overridable Sub FollowAction()
        cboRouteAction.SelectedIndex = cboAction.SelectedIndex
    End Sub

    ''' <summary>
    ''' The taskforce editor lists no target features and designates no targets per aircraft.
    ''' </summary>
    Protected Overridable Sub FillTargets()
    End Sub

    ''' <summary>
    ''' Called for context menu items other than "Set as Target"; empty here, so those items only
    ''' refill the target list.
    ''' </summary>
    Protected Overridable Sub DesignateTarget(ByVal Item As ToolStripItem, ByVal SelectString As String)
    End Sub

End Class
End Namespace
