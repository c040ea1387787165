' Collects the unit group, owning team, name number and map position for a new task force before
' it is placed. The caller fills the data tables and the Type, Country, NameId, X, Y, Objective,
' ByMap and year properties, shows the form, and reads the same properties back afterwards. On
' load the year filter, team list and type list are filled. Selecting a type runs SetTaskforce,
' which decodes the list entry back to a unit index, fills the 16-slot roster and redraws the
' preview map. A 5 ms timer tracks the pointer on the map and picks up a placed location whenever
' fclsMain.SetTfLoc is raised. That flag, together with fclsMain.MapZoom and fclsMain.MapPoint, is
' state shared with the main form.
Imports BMSLocation
Imports BMSUtils
Imports BMSUtils.F4Structs

Namespace MissionCommander
Public Class fclsAddTaskforce
    ''' <summary>
    ''' Supplies the KM_TO_FT factor used for the feet and coordinate labels.
    ''' </summary>
    Private P As New clsPhyconst
    Private L As New CampLib
    ''' <summary>
    ''' Converts feet positions to latitude and longitude text. Load copies fclsMain's theater
    ''' origin, size and projection settings into it before first use.
    ''' </summary>
    Private objC As New clsCoordinates
    ''' <summary>
    ''' True while Load sets controls, so the year handlers return early instead of rebuilding the
    ''' type list mid-setup.
    ''' </summary>
    Private blnLoading As Boolean
    Private HoverID As BMSUtils.F4Structs.VU_ID
    ''' <summary>
    ''' Last roster row a tooltip was built for. The initial -1 matches no row, so the first hover
    ''' always builds one.
    ''' </summary>
    Private RosterRow As Integer = -1
    ''' <summary>
    ''' Index into m_UnitDataEntries of the group chosen in cboType. SetTaskforce sets it, and
    ''' FillRoster, Draw, btnViewModel and the roster tooltip read it. It stays 0 until a list entry
    ''' is matched.
    ''' </summary>
    Private UnitNr As Integer
    Private m_classTableEntries As Falcon4EntityClassType()
    Private m_UnitDataEntries As UnitClassDataType()
    Private m_VehicleDataEntries As VehicleClassDataType()
    Private m_ObjectiveTable As BMSUtils.Objective()
    Private m_TaskForceTable As TaskForce()
    Private m_Type As UShort
    Private m_Country As Integer
    Private m_NameId As Short
    Private m_X As Integer
    Private m_Y As Integer
    Private m_Objective As F4Structs.VU_ID
    Private m_ByMap As Boolean
    ''' <summary>
    ''' Map cell under the pointer, refreshed on every timer tick by SetPosLabels.
    ''' </summary>
    Private m_Pos As PointF
    Private m_YearOn As Boolean
    Private m_YearSelected As Integer
    ''' <summary>
    ''' Team index used to pick the flag picture, kept equal to m_Country whenever the team changes.
    ''' </summary>
    Private OwnerNr As Integer
    ''' <summary>
    ''' "Combat", "Carrier" or "Supply", derived in SetTaskforce from the class entry's VU_STYPE
    ''' value and read by btnOk_Click.
    ''' </summary>
    Private strSubType As String

    Public Property classTableEntries() As Falcon4EntityClassType()
        Get
            Return m_classTableEntries
        End Get

        Set(value As Falcon4EntityClassType())
            m_classTableEntries = value
        End Set
    End Property

    Public Property UnitDataEntries() As UnitClassDataType()
        Get
            Return m_UnitDataEntries
        End Get

        Set(value As UnitClassDataType())
            m_UnitDataEntries = value
        End Set
    End Property

    Public Property VehicleDataEntries() As VehicleClassDataType()
        Get
            Return m_VehicleDataEntries
        End Get

        Set(value As VehicleClassDataType())
            m_VehicleDataEntries = value
        End Set
    End Property

    Public Property ObjectiveTable() As BMSUtils.Objective()
        Get
            Return m_ObjectiveTable
        End Get

        Set(value As BMSUtils.Objective())
            m_ObjectiveTable = value
        End Set
    End Property

    Public Property TaskForceTable() As TaskForce()
        Get
            Return m_TaskForceTable
        End Get

        Set(value As TaskForce())
            m_TaskForceTable = value
        End Set
    End Property

    Public Property Type() As UShort
        Get
            Return m_Type
        End Get

        Set(value As UShort)
            m_Type = value
        End Set
    End Property

    Public Property Objective() As F4Structs.VU_ID
        Get
            Return m_Objective
        End Get

        Set(value As F4Structs.VU_ID)
            m_Objective = value
        End Set
    End Property

    Public Property X() As Integer
        Get
            Return m_X
        End Get

        Set(value As Integer)
            m_X = value
        End Set
    End Property

    Public Property Y() As Integer
        Get
            Return m_Y
        End Get

        Set(value As Integer)
            m_Y = value
        End Set
    End Property

    Public Property Country() As Integer
        Get
            Return m_Country
        End Get

        Set(value As Integer)
            m_Country = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as Short, so CType throws OverflowException for values outside -32768 to 32767.
    ''' </summary>
    Public Property NameId() As Integer
        Get
            Return m_NameId
        End Get

        Set(value As Integer)
            m_NameId = CType(value, Short)
        End Set
    End Property

    Public Property ByMap() As Boolean
        Get
            Return m_ByMap
        End Get

        Set(value As Boolean)
            m_ByMap = value
        End Set
    End Property

    Public Property YearOn() As Boolean
        Get
            Return m_YearOn
        End Get
        Set(value As Boolean)
            m_YearOn = value
        End Set
    End Property

    Public Property YearSelected() As Integer
        Get
            Return m_YearSelected
        End Get
        Set(value As Integer)
            m_YearSelected = value
        End Set
    End Property

    Private Sub fclsAddTaskforce_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Raised first so the year handlers ignore the control values set below.
        blnLoading = True
        ' Cleared so a location request pending from before the form opened is not consumed by
        ' SetLocation on the first tick.
        fclsMain.SetTfLoc = False
        fclsMain.SelMapMode = MapMode.mmNormal
        objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = fclsMain.CampW
        objC.CampH = fclsMain.CampH
        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta

        ' The year filter is offered only when fclsMain reports MinorPart 38 or later and Build
        ' 43800125 or later. Otherwise it is forced off and hidden, so FillTypeList and FillRoster
        ' skip all year checks.
        If (fclsMain.MinorPart >= 38) And (fclsMain.Build >= 43800125) Then
            chbYearFilter.Checked = m_YearOn

            ' A stored year outside the spinner range falls back to 2015, because assigning an
            ' out-of-range Value to a NumericUpDown throws. For example, an unset year of 0 shows
            ' 2015.
            If m_YearSelected < numYearSelected.Minimum Then
                numYearSelected.Value = CDec(2015)
            ElseIf m_YearSelected > numYearSelected.Maximum Then
                numYearSelected.Value = CDec(2015)
            Else
                numYearSelected.Value = CDec(m_YearSelected)
            End If
        Else
            chbYearFilter.Checked = False
            chbYearFilter.Visible = False
            numYearSelected.Visible = False
        End If

        ' Runs before m_Country is settled, since FillCountry restores the value it finds (see
        ' FillCountry).
        FillCountry()

        ' When placing by map, the task force takes the position and owner of objective
        ' m_Objective if GetObjNr finds it (result not -1). Otherwise it keeps the X and Y passed
        ' in. SetMapLocation then zooms the view onto that point.
        If m_ByMap Then
            Dim iObjNr As Integer
            iObjNr = fclsMain.GetObjNr(m_Objective)
            FillTypeList()


            If iObjNr <> -1 Then
                m_X = m_ObjectiveTable(iObjNr).x
                m_Y = m_ObjectiveTable(iObjNr).y
                m_Country = m_ObjectiveTable(iObjNr).owner
            End If

            lblLocX.Text = CStr(m_X)
            lblLocY.Text = CStr(m_Y)

            '' Set the map location after m_X and m_Y have been set
            SetMapLocation()
        Else
            ' Without a map position, the view resets to the origin at zoom 1 and the team
            ' defaults to index 1.
            fclsMain.MapPoint = New Point(0, 0)
            fclsMain.MapZoom = 1.0
            FillTypeList()
            m_Country = 1
        End If

        cntAddTaskForceMap.DrawingBoard1.Origin = fclsMain.MapPoint

        ' Selecting index 0 raises cboType_SelectedIndexChanged, which runs SetTaskforce and Draw.
        ' If the list is empty, UnitNr stays 0.
        If cboType.Items.Count >= 1 Then cboType.SelectedIndex = 0
        OwnerNr = m_Country
        ' Raises cboCountry_SelectedIndexChanged, which refreshes the flag and redraws. The index
        ' must exist in the team list or the assignment throws.
        cboCountry.SelectedIndex = m_Country

        If m_NameId = 0 Then
            ' A zero name number shows 1234 by default. mxtName_TextChanged parses the text back
            ' into m_NameId.
            mxtName.Text = CStr(1234)
        Else
            mxtName.Text = CStr(m_NameId)
        End If

        blnLoading = False
        ' Cleared again so a request raised while the controls were being set is dropped.
        fclsMain.SetTfLoc = False

        Draw()

        ' Both handlers run on every tick: SetPosLabels follows the pointer and SetLocation
        ' consumes placement requests. VB's relaxed delegate conversion lets the parameterless
        ' subs handle Tick.
        Timer1.Interval = 5
        AddHandler Timer1.Tick, AddressOf SetPosLabels
        AddHandler Timer1.Tick, AddressOf SetLocation
        Timer1.Start()

        dgvRoster.Width = 164
        dgvRoster.Height = 375

    End Sub
    Private Sub btnViewModel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewModel.Click
        ' Follows a chain of lookups from the current roster row to a model: the unit's
        ' VehicleType slot gives the class entry, its dataType gives the vehicle data entry, that
        ' entry's Index gives a class entry whose visType(0) is the visual type, and the HDR
        ' parent of that type gives LOD 0.
        Dim iRow As Integer = dgvRoster.CurrentRow.Index
        Dim entityClassNr As Integer = m_UnitDataEntries(UnitNr).VehicleType(iRow)
        Dim dataType As Integer = m_classTableEntries(entityClassNr).dataType
        Dim visType0 As Integer = m_classTableEntries(m_VehicleDataEntries(dataType).Index).visType(0)
        Dim strModel As String = fclsMain.HDRTable.Parents(visType0).Lods(0).Nr

        ' Builds MinorPart 35 and later with Build 20413 and later open the visual type in the BMS
        ' model viewer. Older builds open the LOD file name in the OpenGL viewer.
        If (fclsMain.MinorPart >= 35) And (fclsMain.Build >= 20413) Then
            Dim objH As New BMSUtils.clsModelInBms
            objH.FalconDir = fclsMain.strFalconDir
            objH.Theater = fclsMain.Theater
            objH.ViewModel(visType0, 0)
        Else
            Dim objO As New clsOglLod
            objO.Build = fclsMain.Build
            objO.ProgramPath = fclsMain.ProgramPath
            objO.FalconDir = fclsMain.strFalconDir
            objO.objectdir = fclsMain.objectdir
            objO.ViewModel(strModel)
        End If

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Ticks the main-form checkboxes that match the chosen group's subtype. "Combat" ticks all
        ' five combat-type boxes. Any other value ticks nothing.
        If strSubType = "Carrier" Then
            fclsMain.chbSeaCarrier.Checked = True
        ElseIf strSubType = "Combat" Then
            fclsMain.chbSeaAmphibious.Checked = True
            fclsMain.chbSeaCruiser.Checked = True
            fclsMain.chbSeaDestroyer.Checked = True
            fclsMain.chbSeaFrigate.Checked = True
            fclsMain.chbSeaPatrol.Checked = True
        ElseIf strSubType = "Supply" Then
            fclsMain.chbSeaSupply.Checked = True
        End If
    End Sub


    Private Sub cboCountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCountry.SelectedIndexChanged
        ' The list index is the team index, because FillCountry adds TeamTable entries in table
        ' order.
        m_Country = cboCountry.SelectedIndex
        OwnerNr = m_Country
        SetFlagPicture()

        Draw()
    End Sub
    Private Sub cboCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboCountry.KeyDown
        ' Blocks typing so the selection changes only through list picks.
        e.SuppressKeyPress = True
    End Sub

    Private Sub cboType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        SetTaskforce()
        Draw()
    End Sub
    Private Sub cboType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboType.KeyDown
        ' Blocks typing so cboType only ever holds the generated entries that SetTaskforce parses.
        e.SuppressKeyPress = True
    End Sub
    Private Sub chbYearFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbYearFilter.Click
        If blnLoading Then Return
        ' CheckState Checked (1) converts to True and Unchecked (0) to False. The list is rebuilt
        ' only once the class table has been supplied.
        m_YearOn = CBool(chbYearFilter.CheckState)

        If Not (m_classTableEntries Is Nothing) Then FillTypeList()
    End Sub
    Private Sub numYearSelected_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numYearSelected.ValueChanged
        If blnLoading Then Return
        m_YearSelected = Convert.ToInt32(numYearSelected.Value)

        If Not (m_classTableEntries Is Nothing) Then FillTypeList()
    End Sub
    Private Sub dgvRoster_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvRoster.MouseMove
        '' Show a bubble help with details about the vehicle the mouse is hovering over.
        '' This prevents a rather annoying display of the whole cell content, in case the column is too small.

        Dim hti As DataGridView.HitTestInfo

        hti = dgvRoster.HitTest(e.X, e.Y)

        ' Skipped while the left button is held, or when the pointer is not over a row. Staying in
        ' the same row keeps the current tooltip.
        If e.Button <> MouseButtons.Left AndAlso hti.RowIndex <> -1 Then
            Dim iRow As Integer = hti.RowIndex
            If iRow <> RosterRow Then
                '' The mouse moved into another row, so update display
                RosterRow = iRow
                If iRow < 0 Then
                    '' moved to a cell that does not exist, do nothing
                Else
                    '' Set the right vehicle type as being selected in case
                    '' a new cell is selected.

                    dgvRoster.CurrentCell = dgvRoster(0, iRow)
                    ' Column 0 holds the slot number written by FillRoster, so iType lies between
                    ' 0 and 15.
                    Dim iType As Integer = CType(dgvRoster.CurrentCell.Value, Integer)
                    Dim iClass As Integer
                    If iType < m_UnitDataEntries(iType).VehicleType.Length Then
                        iClass = m_UnitDataEntries(UnitNr).VehicleType(iType)
                    Else
                        iClass = -1
                    End If

                    Dim vehName As Object = ""
                    Dim InServiceDate As Object = ""
                    Dim strDescription As Object = "No extra info"

                    ' Hidden first so the new text appears as the pointer enters the new row.
                    ttpVehicle.Hide(dgvRoster)

                    ' Only a class number inside the class table gets a description; otherwise the
                    ' tooltip reads "No extra info". For example, a date of "1990" and a name of
                    ' "X" give "1990, X".
                    If (iClass >= 0) And (iClass < m_classTableEntries.Length) Then
                        vehName = fclsMain.GetVehDescription(iClass)
                        InServiceDate = fclsMain.GetVehInServiceDate(iClass)

                        If (InServiceDate = "") And (vehName = "") Then
                            strDescription = "No extra info"
                        Else
                            strDescription = InServiceDate & ", " & vehName
                        End If
                    End If

                    ttpVehicle.SetToolTip(dgvRoster, CStr(strDescription))

                    Return

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds cboType from every unit entry whose class index is inside the class table and
    ''' passes the domain and type test. When the year filter is on, each entry must also pass
    ''' InTimeSlot. Names rejected by DoNotAdd are skipped.
    ''' </summary>
    Private Sub FillTypeList()
        cboType.Items.Clear()

        For i As Integer = 0 To m_UnitDataEntries.Length - 1
            Dim vehicleClassNr As Integer = m_UnitDataEntries(i).Index

            If vehicleClassNr < 0 Then Continue For
            If vehicleClassNr > m_classTableEntries.Length - 1 Then Continue For

            ' Only groups whose class entry has classInfo_(VU_DOMAIN) = 4 and classInfo_(VU_TYPE) = 1 are
            ' listed. SetTaskforce tests the same pair.
            If (m_classTableEntries(vehicleClassNr).vuClassData.classInfo_(VU_DOMAIN) = 4) AndAlso (m_classTableEntries(vehicleClassNr).vuClassData.classInfo_(VU_TYPE) = 1) Then
                If chbYearFilter.Checked Then
                    If InTimeSlot(i) Then
                        Dim Description As String
                        Description = fclsMain.GetVehName(i)

                        If Not DoNotAdd(Description) Then
                            Dim CheckSumStr As String = L.FixName(New String(m_UnitDataEntries(i).Name))
                            ' Produces entries such as "name - fixed unit name (CT:123)".
                            ' SetTaskforce parses this text back, so any format change must be
                            ' made there too.
                            Description = Description & " - " & CheckSumStr & " (CT:" & vehicleClassNr & ")"
                            cboType.Items.Add(Description)
                        End If

                    End If
                Else
                    Dim Description As String
                    Description = fclsMain.GetVehName(i)

                    If Not DoNotAdd(Description) Then
                        Dim CheckSumStr As String = L.FixName(New String(m_UnitDataEntries(i).Name))
                        Description = Description & " - " & CheckSumStr & " (CT:" & vehicleClassNr & ")"
                        cboType.Items.Add(Description)
                    End If
                End If
            End If
        Next

        ' Sorting makes the list alphabetical, so index 0 selected in Load is the first entry by
        ' name, not by table order.
        cboType.Sorted = True
    End Sub
    Private Sub FillCountry()
        Dim i As Integer

        cboCountry.Items.Clear()

        For i = 0 To fclsMain.TeamTable.Length - 1
            ' Team names are listed in TeamTable order, so each list index equals the team index.
            cboCountry.Items.Add(L.FixName(fclsMain.TeamTable(i).name))
        Next

        ' Setting SelectedIndex raises the change handler, which overwrites m_Country, so the
        ' caller's value is saved and restored. With two or fewer teams no selection is made here.
        If cboCountry.Items.Count > 2 Then
            Dim iKeepCountry As Integer = m_Country
            cboCountry.SelectedIndex = 1
            m_Country = iKeepCountry
        End If

    End Sub

    ''' <summary>
    ''' Shows the 16 vehicle slots of unit UnitNr, one row each: slot number, vehicle name and
    ''' element mask.
    ''' </summary>
    Private Sub FillRoster()
        '' Fill it all up sheet by sheet
        dgvRoster.Rows.Clear()

        Dim bitBuffer As New BitArray(32)
        Dim mask As Integer
        Dim unitIndex As Integer

        Dim iCurVehicle As Integer
        Dim iYearStart, iYearEnd As Integer
        Dim strVehicle As String
        Dim oldChar As Char
        Dim newChar As Char
        Dim MSB, LSB As Boolean
        Name = New String(m_UnitDataEntries(UnitNr).Name)


        For i As Integer = 0 To 15
            iCurVehicle = m_UnitDataEntries(UnitNr).VehicleType(i)

            ' Type 0 marks an empty slot, which gets a blank name.
            If iCurVehicle = 0 Then
                strVehicle = ""
            Else
                unitIndex = m_classTableEntries(iCurVehicle).dataType
                strVehicle = New String(m_VehicleDataEntries(unitIndex).Name)
                ' Names are fixed-length character arrays padded with nulls. The nulls become
                ' spaces and are then trimmed away.
                oldChar = Chr(0) '' (&H0) ==> the Null character
                newChar = Chr(32) '' (&H20) ==> space
                strVehicle = strVehicle.Replace(oldChar, newChar)


                strVehicle = Trim(strVehicle)

                iYearStart = m_VehicleDataEntries(unitIndex).InServiceStart
                iYearEnd = m_VehicleDataEntries(unitIndex).InServiceEnd

                ' An end year of 0 is treated as 9999, meaning still in service.
                If iYearEnd = 0 Then iYearEnd = 9999


            End If

            ' Reads NumElements from fclsMain's copy of the unit table. CInt rounds to nearest
            ' with ties to even: 512 gives 2, 384 (1.5) gives 2, and 100 (about 0.39) gives 0.
            mask = CInt(fclsMain.UnitDataEntries(UnitNr).NumElements(i) / 256)
            ' Mask 1 sets MSB only, 2 sets LSB only, 3 sets both and 0 sets neither. Any other
            ' value leaves MSB and LSB as they were for the previous slot.
            If mask = 0 Then : MSB = False : LSB = False : 
            ElseIf mask = 1 Then : MSB = True : LSB = False : 
            ElseIf mask = 2 Then : MSB = False : LSB = True : 
            ElseIf mask = 3 Then : MSB = True : LSB = True : End If

            ' Slot i writes bits 2i and 2i+1, so the 16 slots fill the 32-bit buffer. For example,
            ' slot 3 writes bits 6 and 7.
            If i = 0 Then : bitBuffer.Set(0, MSB) : bitBuffer.Set(1, LSB) : 
            ElseIf i = 1 Then : bitBuffer.Set(2, MSB) : bitBuffer.Set(3, LSB) : 
            ElseIf i = 2 Then : bitBuffer.Set(4, MSB) : bitBuffer.Set(5, LSB) : 
            ElseIf i = 3 Then : bitBuffer.Set(6, MSB) : bitBuffer.Set(7, LSB) : 
            ElseIf i = 4 Then : bitBuffer.Set(8, MSB) : bitBuffer.Set(9, LSB) : 
            ElseIf i = 5 Then : bitBuffer.Set(10, MSB) : bitBuffer.Set(11, LSB) : 
            ElseIf i = 6 Then : bitBuffer.Set(12, MSB) : bitBuffer.Set(13, LSB) : 
            ElseIf i = 7 Then : bitBuffer.Set(14, MSB) : bitBuffer.Set(15, LSB) : 
            ElseIf i = 8 Then : bitBuffer.Set(16, MSB) : bitBuffer.Set(17, LSB) : 
            ElseIf i = 9 Then : bitBuffer.Set(18, MSB) : bitBuffer.Set(19, LSB) : 
            ElseIf i = 10 Then : bitBuffer.Set(20, MSB) : bitBuffer.Set(21, LSB) : 
            ElseIf i = 11 Then : bitBuffer.Set(22, MSB) : bitBuffer.Set(23, LSB) : 
            ElseIf i = 12 Then : bitBuffer.Set(24, MSB) : bitBuffer.Set(25, LSB) : 
            ElseIf i = 13 Then : bitBuffer.Set(26, MSB) : bitBuffer.Set(27, LSB) : 
            ElseIf i = 14 Then : bitBuffer.Set(28, MSB) : bitBuffer.Set(29, LSB) : 
            ElseIf i = 15 Then : bitBuffer.Set(30, MSB) : bitBuffer.Set(31, LSB) : End If

            Dim intArray(4) As Byte
            ' BitArray.CopyTo packs eight bits per byte with the lowest index in the least
            ' significant bit, so bits 0 to 7 land in byte 0. intArray(4) declares five bytes,
            ' indexes 0 to 4.
            bitBuffer.CopyTo(intArray, 0)
            BitConverter.ToInt32(intArray, 0)

            dgvRoster.Rows.Add(New Object() {i, strVehicle, mask})

            ' Highlights a slot whose service years do not include the selected year. For example,
            ' a span of 1985 to 1999 with 2005 selected turns the row yellow.
            If (chbYearFilter.Checked) AndAlso (iYearStart > (numYearSelected.Value) Or iYearEnd < numYearSelected.Value) Then
                dgvRoster.Rows(i).DefaultCellStyle.BackColor = Color.Yellow
            End If

        Next


        ' Places the current cell on the mask column of the first row. The loop always adds 16
        ' rows, so row 0 exists.
        dgvRoster.CurrentCell = dgvRoster(2, 0)


    End Sub
    Private Sub SetFlagPicture()
        ' Picks the flag by the team's teamFlag value, 0 to 16. Any other value leaves the
        ' previous image in place.
        Select Case fclsMain.TeamTable(OwnerNr).teamFlag
            Case 0 : picFlag.BackgroundImage = fclsMain.FlagImage0
            Case 1 : picFlag.BackgroundImage = fclsMain.FlagImage1
            Case 2 : picFlag.BackgroundImage = fclsMain.FlagImage2
            Case 3 : picFlag.BackgroundImage = fclsMain.FlagImage3
            Case 4 : picFlag.BackgroundImage = fclsMain.FlagImage4
            Case 5 : picFlag.BackgroundImage = fclsMain.FlagImage5
            Case 6 : picFlag.BackgroundImage = fclsMain.FlagImage6
            Case 7 : picFlag.BackgroundImage = fclsMain.FlagImage7
            Case 8 : picFlag.BackgroundImage = fclsMain.FlagImage8
            Case 9 : picFlag.BackgroundImage = fclsMain.FlagImage9
            Case 10 : picFlag.BackgroundImage = fclsMain.FlagImage10
            Case 11 : picFlag.BackgroundImage = fclsMain.FlagImage11
            Case 12 : picFlag.BackgroundImage = fclsMain.FlagImage12
            Case 13 : picFlag.BackgroundImage = fclsMain.FlagImage13
            Case 14 : picFlag.BackgroundImage = fclsMain.FlagImage14
            Case 15 : picFlag.BackgroundImage = fclsMain.FlagImage15
            Case 16 : picFlag.BackgroundImage = fclsMain.FlagImage16
        End Select
        picFlag.Refresh()
    End Sub
    Private Sub SetName()
        mxtName.Text = fclsMain.FreeTaskForceName(OwnerNr)
    End Sub
    Private Sub SetPosLabels()
        Dim posxkm As Integer
        Dim posykm As Integer

        Dim lastposx As Integer
        ' The previous values are read back from the labels to detect movement. A non-numeric
        ' label counts as 0.
        If IsNumeric(lblPosX.Text) Then lastposx = CInt(lblPosX.Text)

        Dim lastposy As Integer
        If IsNumeric(lblPosY.Text) Then lastposy = CInt(lblPosY.Text)

        m_Pos.X = cntAddTaskForceMap.IntX
        m_Pos.Y = cntAddTaskForceMap.IntY

        lblPosX.Text = CStr(m_Pos.X)
        lblPosY.Text = CStr(m_Pos.Y)

        ' Converts the centre of the cell to feet. For example, X = 10 gives 10.5 times KM_TO_FT,
        ' rounded by CInt.
        posxkm = CInt((m_Pos.X + 0.5F) * P.KM_TO_FT)
        posykm = CInt((m_Pos.Y + 0.5F) * P.KM_TO_FT)

        lblFeet.Text = "X: " & CStr(posxkm) & " / Y: " & CStr(posykm)

        Dim CoordinateString As String = ""

        ' The Y value is passed first and the X value second. The two parts are then shown with N
        ' and E prefixes.
        CoordinateString = objC.FeetToCoordsBoth(posykm, posxkm)
        lblCoordinates.Text = "N" & objC.GetNorthDeg(CoordinateString) & " / E" & objC.GetEastDeg(CoordinateString)

        ' When the pointer reaches a new cell, the map control takes focus and a cross cursor is
        ' shown. grpOptions_MouseHover restores the arrow.
        If (lastposx <> m_Pos.X) Or (lastposy <> m_Pos.Y) Then
            If Not cntAddTaskForceMap.Focused Then
                Cursor = Cursors.Cross
                cntAddTaskForceMap.Focus()
            End If
        End If
    End Sub
    Private Sub SetLocation()
        ' Clearing the shared flag first means each request is handled once. The position comes
        ' from the map control's current cell, and Draw then moves the marker there.
        If fclsMain.SetTfLoc Then
            fclsMain.SetTfLoc = False
            lblLocX.Text = CStr(cntAddTaskForceMap.IntX)
            lblLocY.Text = CStr(cntAddTaskForceMap.IntY)
            m_X = CInt(lblLocX.Text)
            m_Y = CInt(lblLocY.Text)
            Draw()
        End If

    End Sub
    Private Sub SetTaskforce()
        Dim domain As Integer
        Dim vehtype As Integer
        Dim entityClassType As Integer
        Dim dataType As Integer

        Dim i As Integer
        Dim uType As Integer
        Dim intPos As Integer

        ' An empty selection leaves UnitNr and the roster unchanged.
        If cboType.SelectedItem = "" Then Return

        Dim UnitInfo As String
        UnitInfo = cboType.SelectedItem

        ' Mid is 1-based, so intPos + 4 starts just after "CT:". For "A - B (CT:123)", this step
        ' gives "123)", which becomes 123 after removing ")" and trimming.
        intPos = UnitInfo.LastIndexOf("CT:")
        Dim strClasstable As String = Mid$(UnitInfo, intPos + 4, UnitInfo.Length)
        strClasstable = strClasstable.Replace(")", "")
        strClasstable = Trim(strClasstable)
        uType = -1

        If IsNumeric(strClasstable) Then uType = CInt(strClasstable)

        ' Keeps the text before the last "-". For "A - B (CT:123)" this is "A ".
        intPos = UnitInfo.LastIndexOf("-")
        UnitInfo = Mid$(UnitInfo, 1, intPos)
        UnitInfo = Trim(UnitInfo)

        For i = 0 To m_UnitDataEntries.Length - 1
            vehtype = m_UnitDataEntries(i).Index
            ' Uses the same class-index bounds and the same domain and type test as FillTypeList.
            If vehtype < 0 OrElse vehtype > m_classTableEntries.Length - 1 Then Continue For
            domain = m_classTableEntries(vehtype).vuClassData.classInfo_(VU_DOMAIN)
            entityClassType = m_classTableEntries(vehtype).vuClassData.classInfo_(VU_TYPE)
            Dim entityType As Integer = m_classTableEntries(CInt(m_UnitDataEntries(i).Index)).vuClassData.classInfo_(VU_STYPE)


            If (domain = 4) AndAlso (entityClassType = 1) Then
                Dim CurVeh As Integer
                Dim Nam As String

                ' VU_STYPE values 1, 2 and 4 to 7 mean "Combat", 3 means "Carrier", and 8 to 10
                ' mean "Supply". Any other value keeps the previous strSubType. The loop stops at
                ' the match, so a match leaves that entry's subtype.
                If entityType = 1 Or entityType = 2 Or entityType = 4 Or entityType = 5 Or entityType = 6 Or entityType = 7 Then
                    strSubType = "Combat"
                End If
                If entityType = 3 Then
                    strSubType = "Carrier"
                End If
                If entityType = 8 Or entityType = 9 Or entityType = 10 Then
                    strSubType = "Supply"
                End If

                ' The name of the unit's first vehicle must equal the parsed label text, and the
                ' class index must equal the parsed CT number.
                CurVeh = fclsMain.UnitDataEntries(i).VehicleType(0)
                dataType = fclsMain.classTableEntries(CurVeh).dataType
                Nam = L.FixName(New String(m_VehicleDataEntries(dataType).Name))

                ' On a match, the selection is stored and the roster and description labels are
                ' refreshed before the loop stops.
                If (UnitInfo = Nam) AndAlso (uType = CInt(m_UnitDataEntries(i).Index)) Then
                    m_Type = CType(i, UShort)
                    UnitNr = i

                    FillRoster()
                    lblDescription.Text = fclsMain.GetUnitDescription(vehtype)
                    lblInService.Text = fclsMain.GetUnitInServiceDate(vehtype)

                    Exit For
                End If

            End If
        Next
    End Sub
    Private Sub SetMapLocation()
        Dim intMapW As Integer
        ' A map width of 0 falls back to 4096 pixels.
        If fclsMain.picMapW = 0 Then : intMapW = 4096 : Else : intMapW = fclsMain.picMapW : End If

        Dim PosX As Double
        Dim PosY As Double
        Dim ratio As Double

        ' ratio2 scales theater units to map pixels. For example, 4096 / 1024 = 4, so m_X = 100
        ' and m_Y = 200 give PU = (400, 4096 - 800) = (3296 for Y, 400 for X), with Y flipped.
        Dim ratio2 As Double = intMapW / fclsMain.CampaignTable(0).TheaterSizeX
        Dim OrigMapLoc As PointF
        OrigMapLoc.X = m_X
        OrigMapLoc.Y = m_Y
        Dim PU As PointF
        Dim PL As Point
        PU.Y = intMapW - (OrigMapLoc.Y * ratio2)
        PU.X = OrigMapLoc.X * ratio2
        ' The box is 35 units either side of the point, so deltaX and deltaY are both always 70
        ' and the Y branch below is the one taken.
        PL.X = OrigMapLoc.X - 35
        PL.Y = OrigMapLoc.Y + 35
        Dim PR As Point
        PR.X = OrigMapLoc.X + 35
        PR.Y = OrigMapLoc.Y - 35
        Dim deltaX As Integer = Math.Abs(PL.X - PR.X)
        Dim deltaY As Integer = Math.Abs(PL.Y - PR.Y)


        If (deltaX > deltaY) Then
            If deltaX > fclsMain.CampaignTable(0).TheaterSizeX Then : ratio = (fclsMain.GameWorldW / (deltaX)) : Else : ratio = (fclsMain.GameWorldW / deltaX) - 0.8F : End If
        Else
            If deltaY > fclsMain.CampaignTable(0).TheaterSizeY Then : ratio = (fclsMain.GameWorldH / (deltaY)) : Else : ratio = (fclsMain.GameWorldH / deltaY) - 0.8F : End If
        End If

        ' Limits the zoom to the range 1 to 6. Values below 1 become 1, values above 4 and up to 6
        ' drop by 1, and values above 6 become 6. For example, 5.2 becomes 4.2.
        If ratio < 1 Then : ratio = 1
        ElseIf (ratio > 4) And (ratio <= 6) Then : ratio = ratio - 1
        ElseIf ratio > 6 Then : ratio = 6 : End If

        fclsMain.MapZoom = ratio

        PosX = deltaX * fclsMain.MapZoom
        PosY = deltaY * fclsMain.MapZoom

        Dim NL As Point
        ' Places the view's top-left corner so that PU sits in the middle. For example, zoom 2
        ' gives PosX = PosY = 140, so NL = (400 - 70, 3296 - 70) = (330, 3226). Negative values
        ' are clamped to 0.
        NL.X = (PU.X - (PosX * 0.5))
        NL.Y = (PU.Y - (PosY * 0.5))

        If NL.X < 0 Then NL.X = 0
        If NL.Y < 0 Then NL.Y = 0
        fclsMain.MapPoint = NL
    End Sub

    ''' <summary>
    ''' Compares the unit entry's service years against the spinner value directly rather than
    ''' m_YearSelected.
    ''' </summary>
    Private Function InTimeSlot(ByVal UnitNr As Integer) As Boolean
        '' Return true if this vehicle was active during the current campaign frame time

        Dim blnInTime As Boolean = False
        Dim YearStart As UShort
        Dim YearEnd As Integer

        If (UnitNr >= 0) And (UnitNr <= m_UnitDataEntries.Length) Then
            '' Get time start and stop

            YearStart = m_UnitDataEntries(UnitNr).InServiceStart
            YearEnd = m_UnitDataEntries(UnitNr).InServiceEnd
            ' An end year of 0 counts as 9999, so a unit with no end year passes for any year from
            ' its start onward.
            If YearEnd = 0 Then YearEnd = 9999

            '' This type of entity was already on the map before the campaign date (but may not have been already built for a particular group)
            If (YearStart <= numYearSelected.Value) AndAlso (YearEnd >= numYearSelected.Value) Then
                blnInTime = True
            End If
        End If
        Return blnInTime
    End Function
    Private Sub mxtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mxtName.TextChanged
        ' Under Mono, Text still holds the prompt characters ("1___") while TextChanged runs.
        Dim strName As String = mxtName.Text.Replace(mxtName.PromptChar, "")
        ' A numeric name sets m_NameId and shows its extension text from GetNumExt. Anything else
        ' sets 1234 and clears the label.
        If IsNumeric(strName) Then
            lblNameInfo.Text = L.GetNumExt(CInt(strName))
            m_NameId = CShort(strName)
        Else
            lblNameInfo.Text = ""
            m_NameId = CShort(1234)
        End If
    End Sub

    Private Sub Draw()
        ' Without a base map there is nothing to draw, so the preview keeps its old image.
        If fclsMain.Map Is Nothing Then
            Return
        End If

        '' Create a new empty bitmap, same size as the original
        Dim sourceRectangle As Rectangle = New Rectangle(0, 0, fclsMain.Map.Width, fclsMain.Map.Height)
        Dim PxFormat As System.Drawing.Imaging.PixelFormat = Imaging.PixelFormat.Format32bppRgb
        Dim bmpMap As Bitmap = fclsMain.Map.Clone(sourceRectangle, PxFormat)
        Dim bmpTmp As Bitmap = New Bitmap(CType(bmpMap, Image), fclsMain.Map.Width, fclsMain.Map.Height)
        Dim gTmp As Graphics = Graphics.FromImage(bmpTmp)
        Dim FontSize As Integer = 10
        Dim MyFont As New Font("Microsoft Sans Serif", FontSize, FontStyle.Regular)
        Dim TextColor As Color = Color.White
        Dim myBrush As New SolidBrush(TextColor)
        Dim myPen As Pen = New Pen(TextColor, 2)
        Dim PosX As Integer
        Dim PosY As Integer
        ' The map bitmap has 2 pixels per unit with Y counted from the bottom. For example, m_X =
        ' 100 and m_Y = 200 on a map 2048 pixels high give the pixel (200, 1648).
        PosX = m_X * 2
        PosY = bmpTmp.Height - (m_Y * 2)

        ' Draws a black 4-pixel box with a blue 2-pixel box inside it to mark the exact position.
        gTmp.DrawRectangle(Pens.Black, PosX - 2, PosY - 2, 4, 4)
        gTmp.DrawRectangle(Pens.Blue, PosX - 1, PosY - 1, 2, 2)
        gTmp.Dispose()
        MyFont.Dispose()
        myBrush.Dispose()
        myPen.Dispose()

        Dim entityType As Integer = m_classTableEntries(CInt(m_UnitDataEntries(UnitNr).Index)).vuClassData.classInfo_(VU_STYPE)

        '' Draw map icon

        Dim strLetter As String = ""
        Dim iconNr As Integer
        iconNr = m_UnitDataEntries(UnitNr).IconIndex
        '' display the sea unit for this country and unit type
        bmpTmp = fclsMain.DrawSeaUnitsLoc(bmpTmp, iconNr, m_Country, m_X, m_Y, strLetter, False)

        ' The zoom is held at 1 or more before it is handed to the map control.
        If fclsMain.MapZoom < 1 Then : fclsMain.MapZoom = 1 : End If


        cntAddTaskForceMap.BackgroundImage = bmpTmp
        cntAddTaskForceMap.ZoomLimit = fclsMain.ZoomLimit
        cntAddTaskForceMap.ZoomFactor = fclsMain.MapZoom
        cntAddTaskForceMap.DrawingBoard1.Origin = fclsMain.MapPoint

        bmpMap.Dispose()
        bmpTmp.Dispose()
    End Sub

    Private Function DoNotAdd(ByVal VehName As String) As Boolean
        ' Lower-casing makes the checks case-insensitive. Empty names, names ending in "*", and
        ' names containing "_empty" are rejected. The empty test comes first, so Mid is never
        ' reached for "".
        VehName = LCase(VehName)
        Return ((VehName = "") OrElse (Mid(VehName, VehName.Length, 1) = "*") OrElse (VehName = "_empty slot") OrElse (VehName = "_empty") OrElse (InStr(VehName, "_empty") > 0)) '' empty
    End Function

    Private Sub grpOptions_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboType.MouseHover, lblType.MouseHover, picFlag.MouseHover, _
        cboCountry.MouseHover, lblName.MouseHover, mxtName.MouseHover, lblNameInfo.MouseHover, lblCoordinates.MouseHover, lblFeet.MouseHover, _
        lblLocationX.MouseHover, lblLocX.MouseHover, lblLocY.MouseHover, dgvRoster.MouseHover, lblInfo.MouseHover, lblY.MouseHover, lblX.MouseHover, _
        lblPosY.MouseHover, lblPosX.MouseHover, grpOptions.MouseHover
        ' Restores the arrow cursor that SetPosLabels switches to a cross while the pointer is
        ' over the map.
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
End Namespace
