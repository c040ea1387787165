' A dialog for choosing a replacement aircraft type for a squadron. The caller must set
' classTableEntries, UnitDataEntries and CT before the form loads, because FillTypeList indexes
' them directly. On load, the form sets up an optional in-service-year filter and fills the combo
' box through FillTypeList. Choosing an entry copies its text into VehName and shows that unit's
' description and in-service date. Apply reads VehName again and warns when it is not one of the
' listed entries. Changing the year checkbox or the year value rebuilds the list.
Imports BMSUtils

Namespace MissionCommander
Public Class fclsChangeSquadAC
    ''' <summary>
    ''' Starts as the current aircraft name, which FillTypeList leaves out of the list; selecting an
    ''' entry or pressing Apply overwrites it with the combo text.
    ''' </summary>
    Public VehName As String
    ''' <summary>
    ''' Index into m_classTableEntries whose VU_STYPE decides which subtype is listed when
    ''' chbAllTypes is unchecked.
    ''' </summary>
    Public CT As Integer
    Public OwnerNr As Integer
    Public Category As Integer
    Private L As CampLib = New CampLib
    ''' <summary>
    ''' FillTypeList takes its loop bound from fclsMain.classTableEntries but indexes this array, so
    ''' this array must be at least as long.
    ''' </summary>
    Private m_classTableEntries As F4Structs.Falcon4EntityClassType()
    Private m_UnitDataEntries As F4Structs.UnitClassDataType()
    ''' <summary>
    ''' Year filter state: copied into the controls on load and updated again by their event
    ''' handlers.
    ''' </summary>
    Private m_YearOn As Boolean
    Private m_YearSelected As Integer

    Public Property classTableEntries As F4Structs.Falcon4EntityClassType()
        Get
            Return m_classTableEntries
        End Get
        Set(value As F4Structs.Falcon4EntityClassType())
            m_classTableEntries = value
        End Set
    End Property

    Public Property UnitDataEntries As F4Structs.UnitClassDataType()
        Get
            Return m_UnitDataEntries
        End Get
        Set(value As F4Structs.UnitClassDataType())
            m_UnitDataEntries = value
        End Set
    End Property

    Public Property YearOn As Boolean
        Get
            Return m_YearOn
        End Get
        Set(value As Boolean)
            m_YearOn = value
        End Set
    End Property

    Public Property YearSelected As Integer
        Get
            Return m_YearSelected
        End Get
        Set(value As Integer)
            m_YearSelected = value
        End Set
    End Property

    ''' <summary>
    ''' The year filter is offered only when MinorPart &gt;= 38 and Build &gt;= 43800125; otherwise
    ''' it is hidden and unchecked, so FillTypeList never calls InTimeSlot.
    ''' </summary>
    Private Sub fclsChangeSquadAC_Load(sender As Object, e As EventArgs) Handles Me.Load


        Me.Text = "Change Aircraft Type"
        btnApply.Enabled = False
        lblDescription.Text = ""
        lblInService.Text = ""

        If fclsMain.MinorPart >= 38 And fclsMain.Build >= 43800125 Then
            chbYearFilter.Checked = m_YearOn
            ' A saved year outside the control's range falls back to 2015, because assigning an
            ' out-of-range Value to a NumericUpDown throws. Changing Value fires ValueChanged,
            ' which can fill the list before the call below.
            If m_YearSelected < numYearSelected.Minimum Then
                numYearSelected.Value = 2015
            ElseIf m_YearSelected > numYearSelected.Maximum Then
                numYearSelected.Value = 2015
            Else
                numYearSelected.Value = m_YearSelected
            End If
        Else
            chbYearFilter.Checked = False
            chbYearFilter.Visible = False
            numYearSelected.Visible = False
        End If

        FillTypeList(CT)

        ' SelectedIndex = 0 throws when the list is empty, and the empty Catch swallows it. When
        ' it succeeds it fires SelectedIndexChanged, which replaces VehName with the first entry.
        Try
            cboAircraft.SelectedIndex = 0
        Catch ex As Exception
        End Try

        If cboAircraft.Items.Count > 0 Then
            btnApply.Enabled = True
        End If

    End Sub

    Private Sub fclsChangeSquadAC_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Fits the form to the Apply button plus margins, then centres it on fclsMain. For
        ' example, a main form at X=100 with width 800 gives a midpoint of 500, so a 300-wide
        ' dialog lands at X=350.
        Me.Width = btnApply.Location.X + btnApply.Width + 35
        Me.Height = btnApply.Location.Y + btnApply.Height + 50

        ' Calculate Mid of main form
        Dim fclsLocation As Point
        fclsLocation.X = fclsMain.Location.X + (fclsMain.Width / 2)
        fclsLocation.Y = fclsMain.Location.Y + (fclsMain.Height / 2)

        ' Move to position
        Dim Center As Point
        Center.X = fclsLocation.X - (Me.Width / 2)
        Center.Y = fclsLocation.Y - (Me.Height / 2)

        Me.Location = Center
    End Sub

    Private Sub btnViewModel_Click(sender As Object, e As EventArgs) Handles btnViewModel.Click
        ' The loop does not exit early, so the last unit whose name matches VehName wins.
        Dim Nr As Integer = -1
        For I = 0 To fclsMain.UnitDataEntries.Length - 1
            If VehName = fclsMain.GetVehName(I) Then
                Nr = I
            End If
        Next

        If Nr <> -1 Then
            ' Chain: the unit's first vehicle class entry, then its dataType, then that vehicle
            ' record's class entry, then its first visType, then that HDR parent's first LOD
            ' number.
            Dim ctNr As Integer = fclsMain.UnitDataEntries(Nr).VehicleType(0)
            Dim vehicleDtID As Integer = fclsMain.classTableEntries(ctNr).dataType
            Dim visTypeIndex As Integer = fclsMain.classTableEntries(fclsMain.VehicleDataEntries(vehicleDtID).Index).visType(0)
            Dim LOD As String = fclsMain.HDRTable.Parents(visTypeIndex).Lods(0).Nr


            ' Newer builds open the model by visType index; older builds pass the LOD number to
            ' the OpenGL viewer.
            If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20413 Then
                Dim ModelinBms As New BMSUtils.clsModelInBms With {.FalconDir = fclsMain.strFalconDir, .Theater = fclsMain.Theater}
                ModelinBms.ViewModel(visTypeIndex, 0)
            Else
                Dim OglLod As New BMSUtils.clsOglLod With {.Build = fclsMain.Build, .ProgramPath = fclsMain.ProgramPath, .FalconDir = fclsMain.strFalconDir, .objectdir = fclsMain.objectdir}
                OglLod.ViewModel(LOD)
            End If

        End If
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        VehName = cboAircraft.Text
        If Not CheckValidAC() Then
            MessageBox.Show("Aircraft is not valid.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub cboAircraft_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAircraft.SelectedIndexChanged
        VehName = cboAircraft.Text

        Dim Nr As Integer = GetSquadUnitNr(VehName)
        ' The range check drops the -1 that GetSquadUnitNr returns for unknown names.
        If Nr >= 0 And Nr < m_UnitDataEntries.Length Then
            lblDescription.Text = m_UnitDataEntries(Nr).Description
            lblInService.Text = fclsMain.GetUnitInServiceDate(m_UnitDataEntries(Nr).Index)
        End If
    End Sub

    Private Sub cboAircraft_KeyDown(sender As Object, e As KeyEventArgs) Handles cboAircraft.KeyDown
    End Sub

    Private Sub chbYearFilter_Click(sender As Object, e As EventArgs) Handles chbYearFilter.Click
        ' CheckState converts to True for both Checked and Indeterminate, and to False for
        ' Unchecked.
        m_YearOn = chbYearFilter.CheckState
        ' The handlers can fire while the load sets the controls, before the tables are assigned;
        ' the guard skips the refill in that case.
        If m_classTableEntries IsNot Nothing Then
            FillTypeList(CT)
        End If
    End Sub

    Private Sub numYearSelected_ValueChanged(sender As Object, e As EventArgs) Handles numYearSelected.ValueChanged
        m_YearSelected = numYearSelected.Value
        If m_classTableEntries IsNot Nothing Then
            FillTypeList(CT)
        End If
    End Sub

    Private Sub FillTypeList(CT As Integer)
        Dim Class_2 As Integer = m_classTableEntries(CT).vuClassData.classInfo_(VU_TYPE)
        Dim Class_3 As Integer = m_classTableEntries(CT).vuClassData.classInfo_(VU_STYPE)
        Dim AddEntry As Boolean

        cboAircraft.Items.Clear()

        Dim Nr As Integer
        Dim uName As String
        ' Only class entries with domain 2, class 6 and type 3 are kept. Their subtype must also
        ' match CT unless chbAllTypes is checked. dataType is then used as the unit index for the
        ' name, year and validity checks.
        For I = 0 To fclsMain.classTableEntries.Length - 1
            AddEntry = False
            Nr = m_classTableEntries(I).dataType
            uName = fclsMain.GetVehName(Nr)
            If m_classTableEntries(I).vuClassData.classInfo_(VU_DOMAIN) = 2 AndAlso m_classTableEntries(I).vuClassData.classInfo_(VU_CLASS) = 6 AndAlso m_classTableEntries(I).vuClassData.classInfo_(VU_TYPE) = 3 AndAlso (m_classTableEntries(I).vuClassData.classInfo_(VU_STYPE) = Class_3 Or chbAllTypes.Checked) AndAlso Nr <= Me.m_UnitDataEntries.Length Then
                If chbYearFilter.Checked Then
                    ' Candidates must differ from the current VehName, pass ValidAcCheck and not
                    ' be placeholder names; when the filter is on, they must also be in service in
                    ' the selected year.
                    If InTimeSlot(Nr) AndAlso uName <> VehName AndAlso ValidAcCheck(Nr) Then
                        If Not DoNotAdd(uName) Then AddEntry = True
                    End If
                Else
                    If uName <> VehName AndAlso ValidAcCheck(Nr) Then
                        If Not DoNotAdd(uName) Then AddEntry = True
                    End If
                End If
            End If
            If AddEntry Then cboAircraft.Items.Add(uName)
        Next I
        ' Sorting is applied after the items are added, so the combo shows them alphabetically
        ' whatever the class table order.
        cboAircraft.Sorted = True
    End Sub

    Private Function CheckValidAC() As Boolean
        ' Check if the Aircraft is valid
        For I = 0 To cboAircraft.Items.Count - 1
            If cboAircraft.Items(I) = VehName Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Uses the last other unit whose first vehicle has the same class entry. If none exists,
    ''' UnitNr stays SquadronUnit.
    ''' </summary>
    Private Function ValidAcCheck(SquadronUnit As Integer) As Boolean
        Dim UnitNr As Integer = SquadronUnit
        Dim ctNr As Integer = fclsMain.UnitDataEntries(SquadronUnit).VehicleType(0)

        For I = 0 To fclsMain.UnitDataEntries.Length - 1
            Dim vehCt As Integer = fclsMain.UnitDataEntries(I).VehicleType(0)
            If ctNr = vehCt Then
                If I <> SquadronUnit Then
                    UnitNr = I
                End If
            End If
        Next

        ' Example: units 4 and 9 share class entry 120. SquadronUnit 4 checks unit 9, and
        ' SquadronUnit 9 checks unit 4.
        Return fclsMain.ValidAcCheck(UnitNr)
    End Function

    Private Function InTimeSlot(UnitNr As Integer) As Boolean
        ' Stays False when UnitNr is out of range or the year falls outside the service window.
        InTimeSlot = False

        If UnitNr >= 0 And UnitNr <= m_UnitDataEntries.Length Then
            Dim Start As UInt16 = m_UnitDataEntries(UnitNr).InServiceStart
            Dim InEnd As Integer = m_UnitDataEntries(UnitNr).InServiceEnd

            ' An end year of zero means the aircraft is still in service, so 9999 leaves the
            ' window open. For example, start 1990 with end 0 passes for 2015.
            If InEnd = 0 Then
                InEnd = 9999
            End If

            If Start <= numYearSelected.Value AndAlso InEnd >= numYearSelected.Value Then
                Return True
            End If
        End If

    End Function

    ''' <summary>
    ''' Returns the first unit whose first vehicle maps to this name and whose own class entry has
    ''' classInfo_(VU_TYPE) = 3, or -1.
    ''' </summary>
    Private Function GetSquadUnitNr(Name As String) As Integer
        ' The name is first resolved to a vehicle record; units are then matched on their first
        ' vehicle's dataType.
        Dim VehNr As Integer = GetVehNr(Name)
        If VehNr = -1 Then
            Return -1
        Else
            For I = 0 To fclsMain.UnitDataEntries.Length - 1
                Dim vehCt As Integer = fclsMain.UnitDataEntries(I).VehicleType(0)
                Dim uIndex As Integer = fclsMain.UnitDataEntries(I).Index
                Dim dataType As Integer = fclsMain.classTableEntries(vehCt).dataType
                If VehNr = dataType Then
                    If fclsMain.classTableEntries(uIndex).vuClassData.classInfo_(VU_TYPE) = 3 Then
                        Return I
                    End If
                End If
            Next
            Return -1
        End If
    End Function
    Private Function GetVehNr(Name As String) As Integer
        For I = 0 To fclsMain.VehicleDataEntries.Length - 1
            ' Returns the first vehicle whose character-array name, turned into a string, equals
            ' Name.
            If Name = New String(fclsMain.VehicleDataEntries(I).Name) Then
                Return I
            End If
        Next
        Return -1
    End Function
    Private Function DoNotAdd(VehName As String) As Boolean
        ' Lowercasing makes every check below ignore case. The empty test runs first, so Mid below
        ' always reads a real last character.
        VehName = LCase(VehName)
        If VehName = "" Then Return True
        ' A trailing asterisk excludes the name.
        If Mid(VehName, VehName.Length, 1) = "*" Then Return True
        If VehName = "_empty slot" Then Return True
        If VehName = "_empty" Then Return True
        ' Any name containing "_empty" is rejected, which also covers the two exact matches above.
        If InStr(VehName, "_empty") > 0 Then Return True

        Return False
    End Function
End Class
End Namespace
