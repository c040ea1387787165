' Edits one brigade taken from the main form's BrigadeTable by working on a private copy in
' thisBrigade. On load the index is checked, CreateCopy fills thisBrigade, and a fixed chain of
' fill routines builds the controls from that copy while blnLoading is set. Buttons, the type
' combo and the flag check boxes each hand off to a helper that works on thisBrigade or on the
' main form. Double-clicking a battalion row opens a battalion dialog, and the Shown handler sizes
' the form and centres it over the main window. The support-battalion group and the button layout
' depend on the main form's MinorPart and Build.
Namespace MissionCommander
Partial Public Class fclsBrigade
    Inherits System.Windows.Forms.Form

#Region "VarDef"
    ''' <summary>
    ''' Index into My.Forms.fclsMain.BrigadeTable, which CreateCopy reads; set it before the form
    ''' loads, and -1 makes the load close the form.
    ''' </summary>
    Public Property BriNr() As Integer
        Get
            Return m_BriNr
        End Get
        Set(ByVal value As Integer)
            m_BriNr = value
        End Set
    End Property

    ''' <summary>
    ''' Only when this is True does double-clicking a row in dgvBrigadeElements open the battalion
    ''' dialog.
    ''' </summary>
    Public Property EnableBattalion() As Boolean
        Get
            Return m_EnableBattalion
        End Get
        Set(ByVal value As Boolean)
            m_EnableBattalion = value
        End Set
    End Property

#End Region

#Region "Load"
    Private Sub fclsBrigade_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' Closing here and exiting before CreateCopy keeps BrigadeTable from being indexed with
        ' -1.
        If m_BriNr = -1 Then
            MessageBox.Show("Brigade not found...", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Exit Sub
        End If

        ' The flag is raised before the fill calls and only cleared after all of them, so it
        ' covers every control change made while loading.
        blnLoading = True
        ' CreateCopy must come first: LoadData and the Fill routines read thisBrigade, and
        ' FillBaseFlags is passed thisBrigade.baseFlags directly.
        CreateCopy()
        LoadData()
        FillBaseFlags(thisBrigade.baseFlags)
        FillUnitFlags()
        SetFlagPicture()
        FillAObj()
        SetAObj()
        SetAobjBox()
        FillElements()
        FillType()

        ' Support Battalions
        If My.Forms.fclsMain.MinorPart >= 37 And My.Forms.fclsMain.Build >= 26052 Then
            ' Both tests must pass. For example, MinorPart 37 with Build 26000 hides the group.
            ' fclsBrigade_Shown uses the opposite test to move the buttons up.
            GetSupportBat()
            FillSupport()
        Else
            grpSupport.Visible = False
        End If

        ' Reset after all the fills, so changes made while filling the controls are not counted as
        ' a division change.
        DivChanged = False
        blnLoading = False
        ' The caption shows the number found by the brigade's id in the unit table, not BriNr.
        Me.Text = "Brigade Unit Nr: " & My.Forms.fclsMain.GetUnitNrinUnitTable(thisBrigade.id)
    End Sub
#End Region

#Region "Copy"
    ''' <summary>
    ''' Copies the table entry field by field into thisBrigade. The element and waypoints arrays are
    ''' rebuilt with Array.Resize and copied item by item, so resizing or replacing entries in the
    ''' copy's arrays leaves the table's arrays alone.
    ''' </summary>
    Private Sub CreateCopy()
        thisBrigade.aobj = My.Forms.fclsMain.BrigadeTable(BriNr).aobj
        thisBrigade.baseFlags = My.Forms.fclsMain.BrigadeTable(BriNr).baseFlags
        thisBrigade.campId = My.Forms.fclsMain.BrigadeTable(BriNr).campId
        thisBrigade.cargo_id = My.Forms.fclsMain.BrigadeTable(BriNr).cargo_id
        thisBrigade.current_wp = My.Forms.fclsMain.BrigadeTable(BriNr).current_wp
        thisBrigade.dest_x = My.Forms.fclsMain.BrigadeTable(BriNr).dest_x
        thisBrigade.dest_y = My.Forms.fclsMain.BrigadeTable(BriNr).dest_y
        thisBrigade.division = My.Forms.fclsMain.BrigadeTable(BriNr).division
        ' Nothing as an Integer is 0, so this tests for a non-empty array. When the source is
        ' empty the copy is skipped and thisBrigade.element keeps what it held before.
        If My.Forms.fclsMain.BrigadeTable(BriNr).element.Length <> Nothing Then
            Array.Resize(thisBrigade.element, My.Forms.fclsMain.BrigadeTable(BriNr).element.Length)
            For I = 0 To My.Forms.fclsMain.BrigadeTable(BriNr).element.Length - 1
                thisBrigade.element(I) = My.Forms.fclsMain.BrigadeTable(BriNr).element(I)
            Next
        End If
        ' The elements count is copied on its own and is not derived from the array length above.
        thisBrigade.elements = My.Forms.fclsMain.BrigadeTable(BriNr).elements
        thisBrigade.entityType = My.Forms.fclsMain.BrigadeTable(BriNr).entityType
        thisBrigade.id = My.Forms.fclsMain.BrigadeTable(BriNr).id
        thisBrigade.last_check = My.Forms.fclsMain.BrigadeTable(BriNr).last_check
        thisBrigade.losses = My.Forms.fclsMain.BrigadeTable(BriNr).losses
        thisBrigade.moved = My.Forms.fclsMain.BrigadeTable(BriNr).moved
        thisBrigade.name_id = My.Forms.fclsMain.BrigadeTable(BriNr).name_id
        thisBrigade.numWaypoints = My.Forms.fclsMain.BrigadeTable(BriNr).numWaypoints
        thisBrigade.orders = My.Forms.fclsMain.BrigadeTable(BriNr).orders
        thisBrigade.owner = My.Forms.fclsMain.BrigadeTable(BriNr).owner
        thisBrigade.reinforcement = My.Forms.fclsMain.BrigadeTable(BriNr).reinforcement
        thisBrigade.roster = My.Forms.fclsMain.BrigadeTable(BriNr).roster
        thisBrigade.spotted = My.Forms.fclsMain.BrigadeTable(BriNr).spotted
        thisBrigade.spotTime = My.Forms.fclsMain.BrigadeTable(BriNr).spotTime
        thisBrigade.tactic = My.Forms.fclsMain.BrigadeTable(BriNr).tactic
        thisBrigade.target_id = My.Forms.fclsMain.BrigadeTable(BriNr).target_id
        thisBrigade.unit_flags = My.Forms.fclsMain.BrigadeTable(BriNr).unit_flags
        ' Same pattern as element: an empty waypoints array is skipped, leaving
        ' thisBrigade.waypoints as it was.
        If My.Forms.fclsMain.BrigadeTable(BriNr).waypoints.Length <> Nothing Then
            Array.Resize(thisBrigade.waypoints, My.Forms.fclsMain.BrigadeTable(BriNr).waypoints.Length)
            For I = 0 To My.Forms.fclsMain.BrigadeTable(BriNr).waypoints.Length - 1
                thisBrigade.waypoints(I) = My.Forms.fclsMain.BrigadeTable(BriNr).waypoints(I)
            Next
        End If
        thisBrigade.x = My.Forms.fclsMain.BrigadeTable(BriNr).x
        thisBrigade.y = My.Forms.fclsMain.BrigadeTable(BriNr).y
        thisBrigade.z = My.Forms.fclsMain.BrigadeTable(BriNr).z
    End Sub
#End Region

#Region "Button Add Battalion"
    Private Sub btnAddBatt_Click(sender As Object, e As System.EventArgs) Handles btnAddBatt.Click
        AddBattalion()
    End Sub
#End Region

#Region "Button Remove Battalion"
    Private Sub btnRemoveBatt_Click(sender As Object, e As System.EventArgs) Handles btnRemoveBatt.Click
        RemoveBattalion()
    End Sub
#End Region

#Region "Button Move Battalions to Brigade Location"
    Private Sub btnBatAtBriLoc_Click(sender As Object, e As System.EventArgs) Handles btnBatAtBriLoc.Click
        ' Tests the working copy's element array, so battalions added or removed in this form are
        ' counted. MoveBattalion(True) runs only after the user answers Yes.
        If thisBrigade.element.Length > 0 Then
            If MessageBox.Show("This will move all the Battalions to the location of the Brigade." & vbCrLf & "Do you want to continue?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                MoveBattalion(True)
            End If
        Else
            MessageBox.Show("No Battalions in this Brigade.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region

#Region "Button Set Battalion To Same AObj"
    Private Sub btnBatSameAobj_Click(sender As Object, e As System.EventArgs) Handles btnBatSameAobj.Click
        'fix coordinates of all battalions
        SetBattToSameAobj()
        ' Refreshes the grid so it shows the battalions after SetBattToSameAobj.
        FillElements()
    End Sub
#End Region

#Region "Set Battalion To Same Division"
    Private Sub btnBatSameDiv_Click(sender As Object, e As System.EventArgs) Handles btnBatSameDiv.Click
        'fix divison of all battalions
        SetBattToSameDiv()
        FillElements()
    End Sub
#End Region

#Region "Button Apply"
    Private Sub btnApply_Click(sender As Object, e As System.EventArgs) Handles btnApply.Click
        ApplyBrigade()
    End Sub
#End Region

#Region "Button Move Brigade"
    Private Sub btnMove_Click(sender As Object, e As System.EventArgs) Handles btnMove.Click
        MoveBrigade()
    End Sub
#End Region

#Region "Button Delete Brigade"
    Private Sub btnDeleteBrigade_Click(sender As Object, e As System.EventArgs) Handles btnDeleteBrigade.Click
        DeleteBrigade()
    End Sub
#End Region

    ''' <summary>
    ''' Delete Brigade Complete
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDelBrigadeComplete_Click(sender As Object, e As EventArgs) Handles btnDelBrigadeComplete.Click
        ' Works directly on the main form's table by index, not through thisBrigade. The unit list
        ' is then refreshed and the form closes without applying the copy.
        My.Forms.fclsMain.DeleteBrigade(Me.BriNr, True)
        My.Forms.fclsMain.FillUnits()
        Me.Close()
    End Sub

#Region "Button View Campaign Division"
    Private Sub btnViewDivision_Click(sender As System.Object, e As System.EventArgs) Handles btnViewDivision.Click

        ViewDivision()
    End Sub
#End Region

#Region "Brigade Type"
    Private Sub cboType_Click(sender As Object, e As System.EventArgs) Handles cboType.Click

        ' Set Unit Class ID (EntityType) as per ComboBox selection
        ' GetBriTypeCT returns the uint16 index of the CT associated with the selected ComboBox item
        ' OR -1 if no selection was made.
        Dim NewSelection As Integer = GetBriTypeCT()
        ' A value other than -1 is a combo index, and 100 (&H64) is added to it. For example,
        ' index 5 stores entityType 105.
        If (NewSelection <> -1) Then
            thisBrigade.entityType = NewSelection + &H64 'Convert to FE/100 Class ID and Assign
            txtClassId.Text = thisBrigade.entityType 'Re-Populate Text Box that tracks EntityType
        End If
    End Sub

#End Region

#Region "Base Flags"
    Private Sub chbBaseEmitting_Click(sender As Object, e As System.EventArgs) Handles chbBaseNothing.Click, chbBaseEmitting.Click, chbBaseJammed.Click

        ' All three base-flag check boxes share this handler and call SetBaseFlags with 0.
        SetBaseFlags(0)
    End Sub
#End Region

#Region "Unit Flags"
    Private Sub chbDead_Click(sender As Object, e As System.EventArgs) Handles chbIaKill.Click, chbFired.Click, chbHasPilots.Click, chbNoAbort.Click, chbLocked.Click, chbDiverted.Click, chbFinal.Click, chbTempDest.Click, chbDetached.Click, chbTargetted.Click, _
                                                                               chbInactive.Click, chbSupported.Click, chbRetreating.Click, chbFragmented.Click, chbLosses.Click, chbBroken.Click, chbCargo.Click, chbRefused.Click, chbCommando.Click, chbB1.Click, _
                                                                               chbEngaged.Click, chbOrdered.Click, chbB3.Click, chbCombat.Click, chbHasEcm.Click, chbMoving.Click, chbScripted.Click, chbNoPlan.Click, chbParent.Click, chbAssigned.Click, chbDead.Click
        ' Every unit-flag check box is wired to this one handler, so a click on any of them runs
        ' SetUnitFlags.
        SetUnitFlags()
    End Sub
#End Region

    ''' <summary>
    ''' Open Battalion dialog
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvBrigadeElements_DoubleClick(sender As Object, e As MouseEventArgs) Handles dgvBrigadeElements.DoubleClick

        If m_EnableBattalion = True Then

            ' HitTest is called late-bound on sender. RowIndex is -1 when the click lands outside
            ' the data rows, for example on a header.
            If sender.HitTest(e.X, e.Y).RowIndex <> -1 Then

                Dim vu_id As BMSUtils.F4Structs.VU_ID
                Dim str As String
                Dim num_ As String
                Dim creator_ As String
                Dim location As Integer
                Dim current_row As Integer

                For row As Integer = 0 To dgvBrigadeElements.Rows.Count - 1
                    If dgvBrigadeElements.Rows(row).Selected = True Then
                        ' Column 4 holds "num/creator" text. For "123/4", IndexOf gives 3,
                        ' Mid(str, 1, 3) gives "123", and Mid from position 5 gives "4". Setting
                        ' CurrentCell also moves the grid's current cell to that row.
                        dgvBrigadeElements.CurrentCell = dgvBrigadeElements(4, row)
                        str = dgvBrigadeElements.CurrentCell.Value
                        location = str.IndexOf("/")
                        'num
                        num_ = Mid(str, 1, location)
                        'creator
                        creator_ = Mid(str, location + 2, str.Length)

                        ' A non-numeric number part ends the handler without opening the dialog.
                        If Not IsNumeric(num_) Then
                            Exit Sub
                        End If

                        vu_id.num_ = CUInt(num_)
                        vu_id.creator_ = CUInt(creator_)
                        current_row = row
                        Exit For

                    End If
                Next

                Dim pos As Integer = My.Forms.fclsMain.GetBattalionNr(vu_id)
                ' GetBattalionNr returns -1 when no battalion in the main tables has this id.
                If pos = -1 Then
                    MessageBox.Show("Error Battalion is missing", "Warning", MessageBoxButtons.OK)
                    Exit Sub
                End If
                ' BatNr is the position returned by GetBattalionNr. The tables are handed over
                ' from the main form's properties.
                Dim frm As New fclsBattalion With _
                                    {.BatNr = pos, _
                                     .classTableEntries = My.Forms.fclsMain.classTableEntries, _
                                     .UnitDataEntries = My.Forms.fclsMain.UnitDataEntries, _
                                     .VehicleDataEntries = My.Forms.fclsMain.VehicleDataEntries, _
                                     .ObjectiveTable = My.Forms.fclsMain.ObjectiveTable, _
                                     .BrigadeTable = My.Forms.fclsMain.BrigadeTable
                                    }

                ' The grid and support list are rebuilt only when the dialog returns OK; Cancel
                ' leaves them untouched.
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    FillElements()
                    FillSupport()
                End If

                'deselect all rows
                For row As Integer = 0 To dgvBrigadeElements.Rows.Count - 1
                    dgvBrigadeElements.Rows(row).Selected = False
                Next
                ' Restores the selection to the row the id was read from. current_row is 0 if the
                ' loop found no selected row.
                dgvBrigadeElements.Rows(current_row).Selected = True

            End If
        End If

    End Sub 'dgvBrigadeElements DoubleClick handler

    ''' <summary>
    ''' Show form at center of main window
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub fclsBrigade_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' set height of form
        If (My.Forms.fclsMain.MinorPart < 37) Or _
            (My.Forms.fclsMain.Build < 26052) Then
            ' Without the support group the buttons sit higher, at Y = 591, and the form height
            ' below shrinks with them.
            btnApply.Location = New Point(btnApply.Location.X, 591)
            btnCancel.Location = New Point(btnCancel.Location.X, 591)
        End If


        ' The size follows the Apply button. With Apply at Y 591 and height 23, the height becomes
        ' 591 + 23 + 50 = 664.
        Me.Width = btnApply.Location.X + btnApply.Width + 35
        Me.Height = btnApply.Location.Y + btnApply.Height + 50

        'ref  http://www.pcreview.co.uk/forums/centering-forms-t966465.html
        ' set form location
        Dim mainScreenCenter As Point
        ' Width / 2 is a Double and is rounded when stored in the Integer X. For example, X 100
        ' and width 801 give 500.5, which rounds to 500.
        mainScreenCenter.X = My.Forms.fclsMain.Location.X + My.Forms.fclsMain.Width / 2
        mainScreenCenter.Y = My.Forms.fclsMain.Location.Y + My.Forms.fclsMain.Height / 2

        Dim childScreenSize As Point
        ' Despite its name, childScreenSize holds the top-left corner: the main form's centre
        ' minus half of this form's size, which centres the form over the main window.
        childScreenSize.X = mainScreenCenter.X - (Me.Width / 2)
        childScreenSize.Y = mainScreenCenter.Y - (Me.Height / 2)

        Me.Location = childScreenSize

    End Sub 'Shown

End Class
End Namespace
