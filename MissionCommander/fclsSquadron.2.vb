' Drives the squadron editor form: it loads one row of the main form's squadron table into a local
' copy, lets handlers edit that copy, and passes save, delete and model-view requests on to shared
' helpers. Load checks the index, adapts controls to the running build, copies the row with
' CreateCopy and fills the controls; Shown then sizes and centres the window and sets blnLoaded.
' Resize acts only once blnLoaded is true. The four time labels and numTime together build a new
' retask time that Set writes into the copy.
Imports System.IO
Imports BMSUtils
Namespace MissionCommander
Partial Public Class fclsSquadron
    Inherits System.Windows.Forms.Form

    ''' <summary>Squadron nr in the squadrontable.</summary>
    ''' <value>The squadron nummer.</value>
    ''' <returns>The squadron nummer.</returns>
    Public Property SquadNr() As Integer
        Set(SquadVal As Integer)
            ' A value of -1 makes the Load handler show a message and close the form before
            ' anything is copied, so this must be set before the form is shown.
            m_SquadNr = SquadVal
        End Set
        Get
            Return m_SquadNr
        End Get
    End Property

    ''' <summary>Loads the BMSUtils.F4Structs.OffMapAb list.</summary>
    ''' <value>The BMSUtils.F4Structs.OffMapAb list.</value>
    ''' <returns>The BMSUtils.F4Structs.OffMapAb list.</returns>
    Public Property OffMapAbList() As BMSUtils.F4Structs.OffMapAb()
        Set(OffMapAbVal As BMSUtils.F4Structs.OffMapAb())
            ' Array assignment stores the reference, so the form and the caller share the same
            ' array object.
            m_OffMapAbList = OffMapAbVal
        End Set
        Get
            Return m_OffMapAbList
        End Get
    End Property

    ''' <summary>Loads the ClassTable.</summary>
    ''' <value>The ClassTable.</value>
    ''' <returns>The ClassTable.</returns>
    Public Property classTableEntries() As BMSUtils.F4Structs.Falcon4EntityClassType()
        Set(classTableEntriesVal As BMSUtils.F4Structs.Falcon4EntityClassType())
            ' The handlers index this array both by entity type minus ENTITY_TYPE_OFFSET and by
            ' dataType values read from other entries, so it must be assigned before any
            ' view-model button is used.
            m_classTableEntries = classTableEntriesVal
        End Set
        Get
            Return m_classTableEntries
        End Get
    End Property

    ''' <summary>Loads the Unit class data.</summary>
    ''' <value>The Unit class data.</value>
    ''' <returns>The Unit class data.</returns>
    Public Property UnitDataEntries() As BMSUtils.F4Structs.UnitClassDataType()
        Set(UnitDataEntriesVal As BMSUtils.F4Structs.UnitClassDataType())
            ' Indexed by the squadron's class dataType; its VehicleType array maps a roster row
            ' index to a class-table entry.
            m_UnitDataEntries = UnitDataEntriesVal
        End Set
        Get
            Return m_UnitDataEntries
        End Get
    End Property

    ''' <summary>Loads the Weapon class data.</summary>
    ''' <value>The Weapon class data.</value>
    ''' <returns>The Weapon class data.</returns>
    Public Property WeaponDataEntries() As BMSUtils.F4Structs.WeaponClassDataType()
        Set(WeaponDataEntriesVal As BMSUtils.F4Structs.WeaponClassDataType())
            ' Indexed by the store type read from the first column of the stores grid.
            m_WeaponDataEntries = WeaponDataEntriesVal
        End Set
        Get
            Return m_WeaponDataEntries
        End Get
    End Property


    Private Sub fclsSquadron_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cleared first so that resizes raised during loading and Shown do not trigger the button
        ' relayout.
        blnLoaded = False
        If m_SquadNr = -1 Then
            MessageBox.Show("Squadron not found...", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        'old build doesn't have ships or ground vehicles
        'but you can add new ships.....
        If fclsMain.Build < 15517 Then
            lblShipAssignment.Visible = False
            cboVehicle.Visible = False
        End If

        ' With Or, either an older minor part or an older build hides the campaign-specific rating
        ' grid and moves the buttons left; both must be new enough for the wider layout.
        If fclsMain.MinorPart < 35 Or fclsMain.Build < 19028 Then
            btnCancel.Location = New Point(1044, 745)
            btnApply.Location = New Point(1155, 745)
            dgvCampSpecificRating.Visible = False
            lblCampSpecificRole.Visible = False
        Else
            btnCancel.Location = New Point(1314, 745)
            btnApply.Location = New Point(1425, 745)
        End If
        ' With And, the name box and retask group are hidden only when both the minor part is
        ' below 35 and the build is below 20088.
        If fclsMain.MinorPart < 35 And fclsMain.Build < 20088 Then
            txtSquadronName.Visible = False
            grpRetaskTime.Visible = False
        End If
        If fclsMain.MinorPart < 36 Or fclsMain.Build < 22524 Then
            numTexSet.Visible = False
        End If

        ' Caps the patch selector at the last PatchList index.
        numPatch.Maximum = fclsMain.PatchList.Length - 1
        ' CreateCopy must run before the title is built below, because ThisSquadron.id is only
        ' filled by the copy.
        CreateCopy()
        FillData()
        SetSkinSet()
        ' The skin viewer button stays enabled only if SkinSet.exe sits in the program folder.
        If File.Exists(fclsMain.ProgramPath & "\SkinSet.exe") = False Then
            btnViewSkin.Enabled = False
        End If
        Text = "Squadron Unit Nr: " & fclsMain.GetUnitNrinUnitTable(ThisSquadron.id)
    End Sub

    Private Sub fclsSquadron_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Places Apply 35 pixels below the pilots grid, then sizes the form around it and lines
        ' the other buttons up on the same row.
        btnApply.Location = New Point(btnApply.Location.X, dgvPilots.Location.Y + dgvPilots.Height + 35)

        Width = btnApply.Location.X + btnApply.Width + 35
        Height = btnApply.Location.Y + btnApply.Height + 50
        btnCancel.Location = New Point(btnCancel.Location.X, btnApply.Location.Y)
        btnViewWpnModel.Location = New Point(btnViewWpnModel.Location.X, btnApply.Location.Y)
        btnDelete.Location = New Point(btnDelete.Location.X, btnApply.Location.Y)
        Dim FormScreenLoc As Point
        Dim FormLocation As Point

        ' The "/" operator yields a Double that is converted back to Integer when stored in the
        ' point. Example: a main form at (100,100) sized 1600x900 has its centre at (900,550); a
        ' 1500x800 editor is then placed at (150,150).
        FormScreenLoc.X = fclsMain.Location.X + (fclsMain.Width / 2)
        FormScreenLoc.Y = fclsMain.Location.Y + (fclsMain.Height / 2)

        FormLocation.X = FormScreenLoc.X - (Width / 2)
        FormLocation.Y = FormScreenLoc.Y - (Height / 2)

        Location = New Point(FormLocation)
        ' Only set after the sizing above, so the Resize events caused by setting Width and Height
        ' here are ignored.
        blnLoaded = True


        Cursor = Cursors.Arrow
    End Sub

    Private Sub fclsSquadron_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' After loading, Apply is pinned 35 pixels from the right edge and 50 from the bottom, and
        ' Cancel sits 10 pixels to its left.
        If blnLoaded = True Then
            btnApply.Location = New Point(Me.Width - btnApply.Width - 35, Me.Height - btnApply.Height - 50)
            btnCancel.Location = New Point(btnApply.Location.X - btnCancel.Width - 10, btnApply.Location.Y)
            'APPLY buttonrow
            btnCancel.Location = New Point(btnCancel.Location.X, btnApply.Location.Y)
            btnViewWpnModel.Location = New Point(btnViewWpnModel.Location.X, btnApply.Location.Y)
            btnDelete.Location = New Point(btnDelete.Location.X, btnApply.Location.Y)
            btnApply.BringToFront()
            btnCancel.BringToFront()
            btnViewModel.BringToFront()
            btnDelete.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Copies the selected table row field by field into thisSquadron, so the handlers on this form
    ''' change the copy instead of the table row.
    ''' </summary>
    Private Sub CreateCopy()
        thisSquadron.aa_kills = fclsMain.SquadronTable(m_SquadNr).aa_kills
        thisSquadron.ag_kills = fclsMain.SquadronTable(m_SquadNr).ag_kills
        thisSquadron.airbase_id = fclsMain.SquadronTable(m_SquadNr).airbase_id
        thisSquadron.an_kills = fclsMain.SquadronTable(m_SquadNr).an_kills
        thisSquadron.as_kills = fclsMain.SquadronTable(m_SquadNr).as_kills
        thisSquadron.baseFlags = fclsMain.SquadronTable(m_SquadNr).baseFlags
        thisSquadron.campId = fclsMain.SquadronTable(m_SquadNr).campId
        thisSquadron.cargo_id = fclsMain.SquadronTable(m_SquadNr).cargo_id
        thisSquadron.current_wp = fclsMain.SquadronTable(m_SquadNr).current_wp
        thisSquadron.dest_x = fclsMain.SquadronTable(m_SquadNr).dest_x
        thisSquadron.dest_y = fclsMain.SquadronTable(m_SquadNr).dest_y
        thisSquadron.entityType = fclsMain.SquadronTable(m_SquadNr).entityType
        thisSquadron.fuel = fclsMain.SquadronTable(m_SquadNr).fuel
        thisSquadron.hot_spot = fclsMain.SquadronTable(m_SquadNr).hot_spot
        thisSquadron.id = fclsMain.SquadronTable(m_SquadNr).id
        thisSquadron.junk = fclsMain.SquadronTable(m_SquadNr).junk
        thisSquadron.last_check = fclsMain.SquadronTable(m_SquadNr).last_check
        thisSquadron.losses = fclsMain.SquadronTable(m_SquadNr).losses
        thisSquadron.mission_score = fclsMain.SquadronTable(m_SquadNr).mission_score
        thisSquadron.missions_flown = fclsMain.SquadronTable(m_SquadNr).missions_flown
        thisSquadron.moved = fclsMain.SquadronTable(m_SquadNr).moved
        thisSquadron.name_id = fclsMain.SquadronTable(m_SquadNr).name_id
        thisSquadron.numWaypoints = fclsMain.SquadronTable(m_SquadNr).numWaypoints
        thisSquadron.owner = fclsMain.SquadronTable(m_SquadNr).owner
        thisSquadron.pilot_losses = fclsMain.SquadronTable(m_SquadNr).pilot_losses
        thisSquadron.pilots = fclsMain.SquadronTable(m_SquadNr).pilots
        thisSquadron.rating = fclsMain.SquadronTable(m_SquadNr).rating
        thisSquadron.reinforcement = fclsMain.SquadronTable(m_SquadNr).reinforcement
        thisSquadron.roster = fclsMain.SquadronTable(m_SquadNr).roster
        ' Each array field is resized and filled element by element, so the copy gets its own
        ' array object rather than the table row's; when the source array is Nothing, the copy's
        ' array is left as it was.
        If fclsMain.SquadronTable(m_SquadNr).schedule IsNot Nothing Then
            Array.Resize(thisSquadron.schedule, fclsMain.SquadronTable(m_SquadNr).schedule.Length)
            For intIndex = 0 To fclsMain.SquadronTable(m_SquadNr).schedule.Length - 1
                thisSquadron.schedule(intIndex) = fclsMain.SquadronTable(m_SquadNr).schedule(intIndex)
            Next
        End If
        thisSquadron.specialty = fclsMain.SquadronTable(m_SquadNr).specialty
        If fclsMain.SquadronTable(m_SquadNr).campSpecificRating IsNot Nothing Then
            Array.Resize(thisSquadron.campSpecificRating, fclsMain.SquadronTable(m_SquadNr).campSpecificRating.Length)
            For intIndex = 0 To fclsMain.SquadronTable(m_SquadNr).campSpecificRating.Length - 1
                thisSquadron.campSpecificRating(intIndex) = fclsMain.SquadronTable(m_SquadNr).campSpecificRating(intIndex)
            Next
        End If
        thisSquadron.spotted = fclsMain.SquadronTable(m_SquadNr).spotted
        thisSquadron.spotTime = fclsMain.SquadronTable(m_SquadNr).spotTime
        thisSquadron.squadronName = fclsMain.SquadronTable(m_SquadNr).squadronName
        thisSquadron.squadron_patch = fclsMain.SquadronTable(m_SquadNr).squadron_patch
        If fclsMain.SquadronTable(m_SquadNr).stores IsNot Nothing Then
            Array.Resize(thisSquadron.stores, fclsMain.SquadronTable(m_SquadNr).stores.Length)
            For intIndex = 0 To fclsMain.SquadronTable(m_SquadNr).stores.Length - 1
                thisSquadron.stores(intIndex) = fclsMain.SquadronTable(m_SquadNr).stores(intIndex)
            Next
        End If
        thisSquadron.tactic = fclsMain.SquadronTable(m_SquadNr).tactic
        thisSquadron.target_id = fclsMain.SquadronTable(m_SquadNr).target_id
        thisSquadron.texSet = fclsMain.SquadronTable(m_SquadNr).texSet
        thisSquadron.total_losses = fclsMain.SquadronTable(m_SquadNr).total_losses
        thisSquadron.unit_flags = fclsMain.SquadronTable(m_SquadNr).unit_flags
        If fclsMain.SquadronTable(m_SquadNr).waypoints IsNot Nothing Then
            Array.Resize(thisSquadron.waypoints, fclsMain.SquadronTable(m_SquadNr).waypoints.Length)
            For intIndex = 0 To fclsMain.SquadronTable(m_SquadNr).waypoints.Length - 1
                thisSquadron.waypoints(intIndex) = fclsMain.SquadronTable(m_SquadNr).waypoints(intIndex)
            Next
        End If
        thisSquadron.x = fclsMain.SquadronTable(m_SquadNr).x
        thisSquadron.y = fclsMain.SquadronTable(m_SquadNr).y
        thisSquadron.z = fclsMain.SquadronTable(m_SquadNr).z
        thisSquadron.squadronRetaskAt = fclsMain.SquadronTable(m_SquadNr).squadronRetaskAt
    End Sub

    ''' <summary>
    ''' Escape closes the form without calling SaveSquadron.
    ''' </summary>
    Private Sub fclsSquadron_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub

    Private Sub btnChangeAircraft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeAircraft.Click
        ' Task force assignment is refreshed after the aircraft change, as it is after a move.
        ChangeAircraft()
        SetTaskForceAssign()
    End Sub

    Private Sub btnMoveSquad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveSquad.Click
        MoveSquadron()
        SetTaskForceAssign()
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        SaveSquadron()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' The squadron is removed by its table index, then the main unit list is refilled and the
        ' form closes, since m_SquadNr no longer points to this squadron.
        fclsMain.DeleteSquadron(m_SquadNr)
        fclsMain.FillUnits()
        Me.Close()
    End Sub

    Private Sub btnMaxRoster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaxRoster.Click
        ' The button caption carries the maximum roster size; only numeric captions are copied,
        ' and the change to txtRoster raises TextChanged, which refills the roster.
        If IsNumeric(btnMaxRoster.Text) = True Then
            txtRoster.Text = btnMaxRoster.Text
        End If
    End Sub

    Private Sub btnResupply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResupply.Click
        ResupplyStores()
    End Sub

    Private Sub btnClearSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSchedule.Click
        ClearSchedule()
    End Sub

    Private Sub btnAdvOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvOptions.Click
        ShowAdvOptions()
    End Sub

    Private Sub btnViewModel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewModel.Click

        ' Resolves the 3D model by following a chain: squadron entity type to class entry, its
        ' dataType to unit data, the selected roster row through VehicleType to another class
        ' entry, then through vehicle data to a class entry whose first visType names the visual
        ' model.
        Dim intSqdEntity As Integer = ThisSquadron.entityType - ENTITY_TYPE_OFFSET
        Dim intSqdClass As Integer = m_classTableEntries(intSqdEntity).dataType
        ' Without a selected roster row there is no slot to resolve, so nothing is shown.
        If dgvRoster.CurrentRow Is Nothing Then Exit Sub
        Dim intSlot As Integer = dgvRoster.CurrentRow.Index
        Dim intPilotSlot As Integer = m_UnitDataEntries(intSqdClass).VehicleType(intSlot)

        Dim intDataEntry As Integer = m_classTableEntries(intPilotSlot).dataType
        Dim intVehicleEntry As Integer = fclsMain.VehicleDataEntries(intDataEntry).Index
        Dim intVisEntry As Integer = m_classTableEntries(intVehicleEntry).visType(0)

        ' The HDR file number from the first LOD is passed only to the older viewer; newer builds
        ' use the visual entry directly.
        Dim strHdrFile As String = fclsMain.HDRTable.Parents(intVisEntry).Lods(0).Nr
        ' Both conditions must hold: minor part 36 with build 20500 uses clsModelInBms, while
        ' minor part 34 with build 25000 still uses clsOglLod.
        If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20413 Then
            Dim OglLod As New clsModelInBms
            OglLod.FalconDir = fclsMain.strFalconDir
            OglLod.Theater = fclsMain.Theater
            Dim UseSet = 0
            ' A texture set of -1 is shown with set 0.
            If ThisSquadron.texSet = -1 Then
                UseSet = 0
            Else
                UseSet = ThisSquadron.texSet
            End If
            OglLod.ViewModel(intVisEntry, CShort(UseSet))
        Else
            Dim OglLod As New clsOglLod
            OglLod.Build = fclsMain.Build
            OglLod.ProgramPath = fclsMain.ProgramPath
            OglLod.FalconDir = fclsMain.strFalconDir
            OglLod.Objectdir = fclsMain.Objectdir
            OglLod.ViewModel(strHdrFile)
        End If
    End Sub

    ''' <summary>
    ''' Follows store type to weapon data, then its Index to a class entry whose first visType gives
    ''' the model, and views it the same way as the aircraft model.
    ''' </summary>
    Private Sub btnViewWpnModel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewWpnModel.Click
        'get storetype
        If dgvStores.RowCount = 0 Then Exit Sub
        Dim intRow As Integer = dgvStores.CurrentRow.Index
        ' Column 0 of the stores grid holds the store type used as the weapon data index.
        Dim intStoreType As Integer = dgvStores.Item(0, intRow).Value
        Dim intStoresDataEntry As Integer = m_WeaponDataEntries(intStoreType).Index
        Dim intStoresVisEntry As Integer = m_classTableEntries(intStoresDataEntry).visType(0)
        Dim strHdrFile As String = fclsMain.HDRTable.Parents(intStoresVisEntry).Lods(0).Nr
        If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20413 Then
            Dim OglLod As New clsModelInBms
            OglLod.FalconDir = fclsMain.strFalconDir
            OglLod.Theater = fclsMain.Theater
            Dim UseSet = 0
            If ThisSquadron.texSet = -1 Then
                UseSet = 0
            Else
                UseSet = ThisSquadron.texSet
            End If
            OglLod.ViewModel(intStoresVisEntry, CShort(UseSet))
        Else
            Dim OglLod As New clsOglLod
            OglLod.Build = fclsMain.Build
            OglLod.ProgramPath = fclsMain.ProgramPath
            OglLod.FalconDir = fclsMain.strFalconDir
            OglLod.Objectdir = fclsMain.Objectdir
            OglLod.ViewModel(strHdrFile)
        End If
    End Sub

    Private Sub btnHowTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHowTo.Click
        Dim Info As New fclsInfo
        Info.infoHeight = 435
        Info.Text = "Default skin for squadron"
        ' Help text for how the default skin set is chosen; the "*" and "***" markers it mentions
        ' are shown next to the used set.
        Info.infoText = "Which skin set is used by default depends mainly on the name of the squadron." & vbCrLf & _
            "However, it also depends on several other factors." & vbCrLf & vbCrLf & _
            "First," & vbCrLf & _
            "Is the squadron in the Camo.cfg?" & vbCrLf & _
            "If the squadron is in the Camo.cfg, it will use the appointed skin." & vbCrLf & _
            "This is indicated with the * after the ""Use set""." & vbCrLf & _
            "See the CAMO tab for the squadrons in the Camo.cfg" & vbCrLf & vbCrLf & _
            "Second," & vbCrLf & _
            "For some F-16 Squadron names, the skinsets are hardcoded." & vbCrLf & _
            "149th uses skinset 0" & vbCrLf & _
            " 35th uses skinset 1" & vbCrLf & _
            " 80th uses skinset 2" & vbCrLf & _
            "161st uses skinset 3" & vbCrLf & _
            " 36th uses skinset 4" & vbCrLf & _
            "194th uses skinset 5" & vbCrLf & _
            "This is indicated with the *** after the ""Use set""." & vbCrLf & vbCrLf & _
            "Third," & vbCrLf & _
            "Which skin is used, depends on the squad name and the amount of skins the model has." & vbCrLf & vbCrLf & _
            "To see the skin, click on ""View 3D Model"" to open OglLod." & vbCrLf & _
            "Use the space key to open the menu." & vbCrLf & _
            "Click on the ""+"" for the Display." & vbCrLf & _
        "Insert the ""Texture Sets"" and ""Used Set""."
        Info.ShowDialog()

    End Sub

    Private Sub btnViewSkin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewSkin.Click
        ViewSkins()
    End Sub

    Private Sub btnHdr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHdr.Click
        ShowHDR()
    End Sub

    Private Sub btnRetaskTimeSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetaskTimeSet.Click
        ' lblNewTime holds the total built by numTime_ValueChanged; CUInt throws if that text is
        ' negative or not numeric.
        thisSquadron.squadronRetaskAt = CUInt(lblNewTime.Text)
        lblRetaskTimeVal.Text = thisSquadron.squadronRetaskAt
        CheckRetaskTime()
    End Sub

    Private Sub chbHQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbHQ.Click
        ' Click fires after the box has changed state, so the branch reads the new state: a
        ' checked box calls RemoveHq and an unchecked one calls SetHq.
        If chbHQ.Checked = True Then
            RemoveHq()
        Else
            SetHq()
        End If
    End Sub

    Private Sub chbStoresAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbStoresAll.CheckedChanged
        FillStores()
    End Sub

    Private Sub cboOwner_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOwner.SelectedIndexChanged
        ' OwnerNr is updated first so the flag picture and skin set are refreshed after the owner
        ' has changed.
        OwnerNr = cboOwner.SelectedIndex
        SetFlagPicture()
        SetSkinSet()
    End Sub

    Private Sub cboSpeciality_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSpeciality.KeyDown
    End Sub

    Private Sub txtRoster_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRoster.TextChanged
        FillRoster()
    End Sub


    Private Sub txtUnitName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUnitName.Leave
        ' Only numeric text below 6000 is stored; negatives pass the check, and CShort rounds
        ' decimals, so "12.6" becomes 13. Any rejected entry puts back the current name_id.
        If IsNumeric(txtUnitName.Text) = True Then
            If CDbl(txtUnitName.Text) < 6000 Then
                thisSquadron.name_id = CShort(txtUnitName.Text)
            Else
                MessageBox.Show("Keep names numeric and below 6000")
                txtUnitName.Text = thisSquadron.name_id
            End If
        Else
            MessageBox.Show("Keep names numeric and below 6000")
            txtUnitName.Text = thisSquadron.name_id
        End If
        ' The skin set is recomputed because the default skin depends on the squadron name.
        SetSkinSet()
    End Sub

    Private Sub lblDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDay.Click
        ' Clicking a time label marks it with TimeColor, which numTime_ValueChanged uses to decide
        ' which label to write, and sets the spinner limit for that part; the other labels are
        ' turned black before the limit drops to 15.
        lblHour.ForeColor = Color.Black
        lblMin.ForeColor = Color.Black
        lblSec.ForeColor = Color.Black
        numTime.Maximum = 15
        lblDay.ForeColor = fclsMain.TimeColor
        ' Assigning a Value different from the current one raises ValueChanged, which rewrites the
        ' label and recomputes the total.
        numTime.Value = lblDay.Text
    End Sub

    Private Sub lblHour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHour.Click
        lblDay.ForeColor = Color.Black
        lblMin.ForeColor = Color.Black
        lblSec.ForeColor = Color.Black
        ' Hours are limited to 24 and minutes and seconds to 59.
        numTime.Maximum = 24
        lblHour.ForeColor = fclsMain.TimeColor
        numTime.Value = lblHour.Text
    End Sub

    Private Sub lblMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMin.Click
        lblDay.ForeColor = Color.Black
        lblHour.ForeColor = Color.Black
        lblMin.ForeColor = fclsMain.TimeColor
        lblSec.ForeColor = Color.Black
        numTime.Maximum = 59
        numTime.Value = lblMin.Text
    End Sub

    Private Sub lblSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSec.Click
        lblDay.ForeColor = Color.Black
        lblHour.ForeColor = Color.Black
        lblMin.ForeColor = Color.Black
        lblSec.ForeColor = fclsMain.TimeColor
        numTime.Maximum = 59
        numTime.Value = lblSec.Text
    End Sub

    Private Sub numPatch_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numPatch.ValueChanged
        SetSqPatch()
    End Sub


    Private Sub numTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTime.ValueChanged
        ' Only the label coloured with TimeColor receives the new spinner value; if none is
        ' highlighted, the total is still recomputed from the labels.
        If lblDay.ForeColor = fclsMain.TimeColor Then
            lblDay.Text = numTime.Value

        ElseIf lblHour.ForeColor = fclsMain.TimeColor Then
            ' Hours, minutes and seconds are padded to two digits, so 5 shows as "05"; the day is
            ' written as is.
            lblHour.Text = Format(Math.Abs(numTime.Value), "00")

        ElseIf lblMin.ForeColor = fclsMain.TimeColor Then
            lblMin.Text = Format(Math.Abs(numTime.Value), "00")
        ElseIf lblSec.ForeColor = fclsMain.TimeColor Then
            lblSec.Text = Format(Math.Abs(numTime.Value), "00")

        End If
        ' The label texts are converted to numbers and multiplied by the matching L constants; the
        ' day is counted from 1, so day 1 adds nothing for days and day 3 adds two day units.
        Dim intTime As Integer = (lblDay.Text - 1) * L.CampaignDay
        intTime = intTime + (lblHour.Text * L.CampaignHours)
        intTime = intTime + (lblMin.Text * L.CampaignMinutes)
        intTime = intTime + (lblSec.Text * L.CampaignSeconds)
        ' The total is only shown here; Set copies it into the squadron, and CheckRetaskTime runs
        ' after every change.
        lblNewTime.Text = intTime
        CheckRetaskTime()
    End Sub


End Class
End Namespace
