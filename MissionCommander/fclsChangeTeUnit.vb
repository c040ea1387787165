' Runs a dialog that adds or edits one entry in the ground (domain 3) or naval (domain 4) unit
' arrays the caller hands in through the properties. The caller sets Domain, Type, Nr, AddNew and
' the class, unit and vehicle tables before the form loads. In add mode Load appends an empty slot
' and offers a combo of matching units not yet in the list; in edit mode it loads the slot at Nr.
' SetName and ChangeSelection resolve the sub type and specific pair to a unit-data row that
' drives the labels and the element grid. Apply writes side, sub type and specific back into the
' slot at Nr.
Imports BMSUtils

Namespace MissionCommander
Public Class fclsChangeTeUnit
    'Private Variables
    Private L As New CampLib
    ''' <summary>
    ''' Row in m_UnitDataEntries currently shown in the grid, or -1 when no class entry matched; the
    ''' tooltip handler and FillElements both read it.
    ''' </summary>
    Private UnitNr As Integer
    ''' <summary>
    ''' Last grid row the mouse hovered, so the tooltip is rebuilt only when the pointer moves to a
    ''' different row; -1 means none yet.
    ''' </summary>
    Private RosterRow As Integer = -1
    Private m_AddNew As Boolean
    ''' <summary>
    ''' Slot in m_TeUnits or m_TeNavalUnits that Apply writes; in add mode NewUnit replaces it with
    ''' the index of the appended slot.
    ''' </summary>
    Private m_Nr As Integer
    Private m_FreeId As Integer
    Private m_Domain As Integer
    Private m_Type As Integer
    Private m_TeUnits As F4Structs.TeUnits()
    Private m_TeNavalUnits As F4Structs.TeNavalUnits()
    Private m_classTableEntries As F4Structs.Falcon4EntityClassType()
    Private m_UnitDataEntries As F4Structs.UnitClassDataType()
    Private m_VehicleDataEntries As F4Structs.VehicleClassDataType()
    'Public Properties
    Public Property AddNew As Boolean
        Get
            Return m_AddNew
        End Get
        Set(value As Boolean)
            m_AddNew = value
        End Set
    End Property
    Public Property Nr As Integer
        Get
            Return m_Nr
        End Get
        Set(value As Integer)
            m_Nr = value
        End Set
    End Property
    Public Property Domain As Integer
        Get
            Return m_Domain
        End Get
        Set(value As Integer)
            m_Domain = value
        End Set
    End Property
    Public Property [Type] As Integer
        Get
            Return m_Type
        End Get
        Set(value As Integer)
            m_Type = value
        End Set
    End Property
    ''' <summary>
    ''' Array.Resize swaps in a new array, so after an add the caller must read this property (or
    ''' TeNavalUnits) back to see the extra slot.
    ''' </summary>
    Public Property TeUnits As F4Structs.TeUnits()
        Get
            Return m_TeUnits
        End Get
        Set(value As F4Structs.TeUnits())
            m_TeUnits = value
        End Set
    End Property
    Public Property TeNavalUnits As F4Structs.TeNavalUnits()
        Get
            Return m_TeNavalUnits
        End Get
        Set(value As F4Structs.TeNavalUnits())
            m_TeNavalUnits = value
        End Set
    End Property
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
    Public Property VehicleDataEntries As F4Structs.VehicleClassDataType()
        Get
            Return m_VehicleDataEntries
        End Get
        Set(value As F4Structs.VehicleClassDataType())
            m_VehicleDataEntries = value
        End Set
    End Property
    'Events
    Private Sub fclsChangeTeUnits_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblSubTypeVal.Text = ""
        lblFoundInDbVal.Text = ""
        lblDescription.Text = ""
        ' The side combo must be filled before FillData or the add branch set SelectedIndex, or
        ' those indexes would be out of range.
        FillSideCombo()
        If m_Domain = 3 Then
            If m_AddNew Then
                Text = "Add Ground Unit"
            Else
                Text = "Change Ground Unit"
            End If
        ElseIf m_Domain = 4 Then
            If m_AddNew Then
                Text = "Add Naval Unit"
            Else
                Text = "Change Naval Unit"
            End If
        Else
            Text = "Woeps..."
        End If
        If m_AddNew Then
            ' Selecting "Manual" here raises SelectedIndexChanged, which runs ChangeSelection once
            ' before the new slot exists.
            cboSide.SelectedIndex = 0
            FillUnitCombo()
            If cboUnits.Items.Count > 0 Then
                cboUnits.SelectedIndex = 0
                ' The empty slot is appended before any Apply, so Apply always has a valid index
                ' in add mode.
                NewUnit()
                numSubType.Enabled = False
                numSpecific.Enabled = False
            Else
                MessageBox.Show("No new Units to Add.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            End If
        Else
            ' Edit mode never fills cboUnits, so the combo stays empty and is hidden, and the
            ' selection at the end of Load does nothing.
            FillData()
            lblSubTypeVal.Text = GetSubType()
            SetName()
            cboUnits.Visible = False
        End If
        ChangeSelection()
        ' Index 0 is always "Manual"; this preselects the first real unit, which through
        ' SelectedIndexChanged fills the grid and sets the sub type and specific.
        If cboUnits.Items.Count > 1 Then
            cboUnits.SelectedIndex = 1
        End If
    End Sub
    ''' <summary>
    ''' Copies the three editable values into the slot at m_Nr and leaves the form open; domains
    ''' other than 3 and 4 write nothing.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        If m_Domain = 3 Then
            ' The side is stored as the combo index, which matches the team index 0 to 5 that
            ' FillSideCombo used.
            m_TeUnits(m_Nr).Side = cboSide.SelectedIndex
            m_TeUnits(m_Nr).Specific = Convert.ToInt32(numSpecific.Value)
            m_TeUnits(m_Nr).SubType = Convert.ToInt32(numSubType.Value)
        ElseIf m_Domain = 4 Then
            m_TeNavalUnits(m_Nr).Side = cboSide.SelectedIndex
            m_TeNavalUnits(m_Nr).Specific = Convert.ToInt32(numSpecific.Value)
            m_TeNavalUnits(m_Nr).SubType = Convert.ToInt32(numSubType.Value)
        End If
    End Sub
    ''' <summary>
    ''' Click, not ValueChanged, drives these refreshes, so values set in code elsewhere do not
    ''' re-run them and callers invoke SetName themselves.
    ''' </summary>
    Private Sub numSubType_Click(sender As Object, e As EventArgs) Handles numSubType.Click
        lblSubTypeVal.Text = GetSubType()
        SetName()
    End Sub
    Private Sub numSpecific_Click(sender As Object, e As EventArgs) Handles numSpecific.Click
        SetName()
    End Sub
    Private Sub cboUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUnits.SelectedIndexChanged
        ChangeSelection()
    End Sub
    Private Sub dgvElements_MouseMove(sender As Object, e As MouseEventArgs) Handles dgvElements.MouseMove
        Dim hti As DataGridView.HitTestInfo = dgvElements.HitTest(e.X, e.Y)
        ' Skips the tooltip while the left button is held, when no unit is resolved, or when the
        ' pointer is off the rows (RowIndex -1).
        If UnitNr <> -1 AndAlso e.Button <> Windows.Forms.MouseButtons.Left AndAlso (hti.RowIndex <> -1) Then
            'Get the row 
            Dim NewSelectedRow As Integer = hti.RowIndex
            If NewSelectedRow <> RosterRow Then 'Changed the row ...
                RosterRow = NewSelectedRow
                If NewSelectedRow >= 0 Then
                    dgvElements.CurrentCell = dgvElements(0, NewSelectedRow)
                    ' Column 0 holds the slot index 0 to 15 written by FillElements, which maps
                    ' back to VehicleType of the shown unit.
                    Dim VehicleNr As Integer = dgvElements.CurrentCell.Value
                    Dim VehicleId As Integer
                    If VehicleNr < m_UnitDataEntries(UnitNr).VehicleType.Length Then
                        VehicleId = m_UnitDataEntries(UnitNr).VehicleType(VehicleNr)
                    Else
                        VehicleId = -1
                    End If
                    Dim Description As Object = ""
                    Dim InService As Object = ""
                    Dim Info As Object = "No extra info"
                    ttpVehicle.Hide(dgvElements)
                    ' Only ids inside the class table get a description; a slot id of 0 still
                    ' passes this check and is looked up.
                    If VehicleId >= 0 And VehicleId < m_classTableEntries.Length Then
                        Description = fclsMain.GetVehDescription(VehicleId)
                        InService = fclsMain.GetVehInServiceDate(VehicleId)
                        If InService = "" And Description = "" Then
                            Info = "No extra info"
                        Else
                            ' For example an in-service text "1985" and description "Tank" give
                            ' "1985, Tank"; when both are empty the default text stays.
                            Info = InService & ", " & Description
                        End If
                    End If
                    ttpVehicle.SetToolTip(dgvElements, Info)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Lists unit rows whose class entry is class 6 with this form's domain and type, leaving out
    ''' any sub type and specific pair already in the target list. Each item reads "name - first
    ''' vehicle (CT n)", where n is the class table index that ChangeSelection later parses back.
    ''' </summary>
    Private Sub FillUnitCombo()
        Dim entity As Integer
        Dim subType As Integer
        Dim specific As Integer
        Dim extraUnit As String
        Dim VehName As String
        Dim listUnit(-1) As String
        cboUnits.Items.Clear()
        For index As Integer = 0 To m_UnitDataEntries.Length - 1
            entity = m_UnitDataEntries(index).Index
            ' Entity 0 is excluded along with out-of-range indexes, so no row pointing at class
            ' entry 0 is offered.
            If entity > 0 And entity < m_classTableEntries.Length Then
                If m_classTableEntries(entity).vuClassData.classInfo_(VU_DOMAIN) = m_Domain AndAlso _
                    m_classTableEntries(entity).vuClassData.classInfo_(VU_CLASS) = 6 AndAlso _
                    m_classTableEntries(entity).vuClassData.classInfo_(VU_TYPE) = m_Type Then
                    subType = m_classTableEntries(entity).vuClassData.classInfo_(VU_STYPE)
                    specific = m_classTableEntries(entity).vuClassData.classInfo_(VU_SPTYPE)
                    If Domain = 3 Then
                        If Not CheckInList(subType, specific) Then
                            VehName = GetTeUnitVehName(index)
                            extraUnit = L.FixName(New String(UnitDataEntries(index).Name)) & " - " & VehName & " (CT " & entity & ")"
                            Array.Resize(listUnit, listUnit.Length + 1)
                            listUnit(listUnit.Length - 1) = extraUnit
                        End If
                    ElseIf Domain = 4 Then
                        If Not CheckInNavalList(subType, specific) Then
                            VehName = GetTeUnitVehName(index)
                            extraUnit = L.FixName(New String(UnitDataEntries(index).Name)) & " - " & VehName & " (CT " & entity & ")"
                            Array.Resize(listUnit, listUnit.Length + 1)
                            listUnit(listUnit.Length - 1) = extraUnit
                        End If
                    End If
                End If
            End If
        Next
        ' Sorting happens before "Manual" is inserted so that "Manual" stays at index 0, which
        ' ChangeSelection treats as the editable choice.
        Array.Sort(listUnit)
        cboUnits.Items.Add("Manual")
        For index = 0 To listUnit.Length - 1
            cboUnits.Items.Add(listUnit(index))
        Next
    End Sub
    Private Sub FillSideCombo()
        cboSide.Items.Clear()
        For teamIndex As Integer = 0 To 5
            cboSide.Items.Add(fclsMain.GetTeamEquipment(teamIndex))
        Next
    End Sub
    ''' <summary>
    ''' Loads the slot at m_Nr into the controls; any other domain resets them to zero.
    ''' </summary>
    Private Sub FillData()
        If m_Domain = 3 Then
            cboSide.SelectedIndex = m_TeUnits(m_Nr).Side
            numSubType.Value = m_TeUnits(m_Nr).SubType
            numSpecific.Value = m_TeUnits(m_Nr).Specific
        ElseIf m_Domain = 4 Then
            cboSide.SelectedIndex = m_TeNavalUnits(m_Nr).Side
            numSubType.Value = m_TeNavalUnits(m_Nr).SubType
            numSpecific.Value = m_TeNavalUnits(m_Nr).Specific
        Else
            cboSide.SelectedIndex = 0
            numSubType.Value = 0
            numSpecific.Value = 0
        End If
    End Sub
    'Private Functions
    Private Sub FillElements()
        Const BIT_MAX As Integer = 31
        Dim bitmap As New BitArray(BIT_MAX + 1)
        Dim typeValue As Integer
        Dim Value As Integer = 0
        dgvElements.Rows.Clear()
        Dim Description As String
        If UnitNr >= 0 Then
            For index As Integer = 0 To 15
                typeValue = m_UnitDataEntries(UnitNr).VehicleType(index)
                ' A type value of 0 marks an empty slot; otherwise the class entry's dataType
                ' indexes the vehicle table for the name.
                If typeValue = 0 Then
                    Description = ""
                Else
                    Value = m_classTableEntries(typeValue).dataType
                    Description = New String(m_VehicleDataEntries(Value).Name)
                    ' Names are fixed-size char arrays padded with Chr(0); padding becomes spaces
                    ' and is trimmed.
                    Description = Description.Replace(Chr(0), " "c)
                    Description = Trim(Description)
                End If
                ' The "/" division is floating and then rounded to Integer, so for example 512
                ' gives 2 and 256 gives 1.
                Value = m_UnitDataEntries(UnitNr).NumElements(index) / 256
                Dim bit0 As Boolean
                Dim bit1 As Boolean
                If Value = 0 Then
                    bit0 = False
                    bit1 = False
                ElseIf Value = 1 Then
                    bit0 = True
                    bit1 = False
                ElseIf Value = 2 Then
                    bit0 = False
                    bit1 = True
                ElseIf Value = 3 Then
                    bit0 = True
                    bit1 = True
                End If
                ' Each slot's count 0 to 3 is split into two bits stored at positions 2*index and
                ' 2*index+1, so slot 3 with count 2 sets bit 7 only.
                If index = 0 Then
                    bitmap.Set(0, bit0)
                    bitmap.Set(1, bit1)
                ElseIf index = 1 Then
                    bitmap.Set(2, bit0)
                    bitmap.Set(3, bit1)
                ElseIf index = 2 Then
                    bitmap.Set(4, bit0)
                    bitmap.Set(5, bit1)
                ElseIf index = 3 Then
                    bitmap.Set(6, bit0)
                    bitmap.Set(7, bit1)
                ElseIf index = 4 Then
                    bitmap.Set(8, bit0)
                    bitmap.Set(9, bit1)
                ElseIf index = 5 Then
                    bitmap.Set(10, bit0)
                    bitmap.Set(11, bit1)
                ElseIf index = 6 Then
                    bitmap.Set(12, bit0)
                    bitmap.Set(13, bit1)
                ElseIf index = 7 Then
                    bitmap.Set(14, bit0)
                    bitmap.Set(15, bit1)
                ElseIf index = 8 Then
                    bitmap.Set(16, bit0)
                    bitmap.Set(17, bit1)
                ElseIf index = 9 Then
                    bitmap.Set(18, bit0)
                    bitmap.Set(19, bit1)
                ElseIf index = 10 Then
                    bitmap.Set(20, bit0)
                    bitmap.Set(21, bit1)
                ElseIf index = 11 Then
                    bitmap.Set(22, bit0)
                    bitmap.Set(23, bit1)
                ElseIf index = 12 Then
                    bitmap.Set(24, bit0)
                    bitmap.Set(25, bit1)
                ElseIf index = 13 Then
                    bitmap.Set(26, bit0)
                    bitmap.Set(27, bit1)
                ElseIf index = 14 Then
                    bitmap.Set(28, bit0)
                    bitmap.Set(29, bit1)
                ElseIf index = 15 Then
                    bitmap.Set(30, bit0)
                    bitmap.Set(31, bit1)
                End If
                Dim bytes(4) As Byte
                bitmap.CopyTo(bytes, 0)
                Dim ID As Integer = BitConverter.ToInt32(bytes, 0)
                dgvElements.Rows.Add({index, Description, Value})
            Next
            ' Selects column 2 of the first row; this needs the 16 rows just added.
            dgvElements.CurrentCell = dgvElements(2, 0)
        End If
    End Sub
    ''' <summary>
    ''' Sensor type is 1 for domains 3 and 1 and -1 otherwise; the string comes from
    ''' CampLib.SubTypeToString for class 6.
    ''' </summary>
    Private Function GetSubType() As String
        Dim sensorType As Integer
        If m_Domain = 3 Then
            sensorType = 1
        ElseIf m_Domain = 1 Then
            sensorType = 1
        Else
            sensorType = -1
        End If
        Return L.SubTypeToString(m_Domain, 6, sensorType, Convert.ToInt32(numSubType.Value))
    End Function
    ''' <summary>
    ''' Linear search for the first class entry matching all five class-info fields with class 6,
    ''' returning its dataType (a unit-data row). Returns -1 when the table is Nothing, nothing
    ''' matches, or the domain is neither 3 nor 4.
    ''' </summary>
    Private Function GetTeUnitNr(Domain As Integer, Type As Integer, SubType As Integer, SpType As Integer) As Integer
        Dim Nr As Integer = -1
        If IsNothing(m_classTableEntries) Then
            Return Nr
        End If
        For index As Integer = 0 To m_classTableEntries.Length - 1
            If m_classTableEntries(index).vuClassData.classInfo_(VU_DOMAIN) = Domain AndAlso _
                m_classTableEntries(index).vuClassData.classInfo_(VU_CLASS) = 6 AndAlso _
                m_classTableEntries(index).vuClassData.classInfo_(VU_TYPE) = Type AndAlso _
                m_classTableEntries(index).vuClassData.classInfo_(VU_STYPE) = SubType AndAlso _
                m_classTableEntries(index).vuClassData.classInfo_(VU_SPTYPE) = SpType Then
                If Domain = 3 Then
                    Nr = m_classTableEntries(index).dataType
                    Exit For
                ElseIf Domain = 4 Then
                    Nr = m_classTableEntries(index).dataType
                    Exit For
                End If
            End If
        Next
        Return Nr
    End Function
    ''' <summary>
    ''' True when any existing ground entry already has this sub type and specific; side is not
    ''' compared, and the whole list is scanned without stopping early.
    ''' </summary>
    Private Function CheckInList(SubType As Integer, Specific As Integer) As Boolean
        Dim Found As Boolean = False
        For index As Integer = 0 To m_TeUnits.Length - 1
            If m_TeUnits(index).SubType = SubType AndAlso m_TeUnits(index).Specific = Specific Then
                Found = True
            End If
        Next
        Return Found
    End Function
    Private Function CheckInNavalList(SubType As Integer, Specific As Integer) As Boolean
        Dim Found As Boolean = False
        For index As Integer = 0 To m_TeNavalUnits.Length - 1
            If m_TeNavalUnits(index).SubType = SubType AndAlso m_TeNavalUnits(index).Specific = Specific Then
                Found = True
            End If
        Next
        Return Found
    End Function
    ''' <summary>
    ''' Uses only slot 0 of the unit's vehicle list; an out-of-range UnitNr leaves vehId at 0, which
    ''' fails the next check and yields "".
    ''' </summary>
    Private Function GetTeUnitVehName(UnitNr As Integer) As String
        Dim Name As String = ""
        Dim vehId As Integer
        If UnitNr >= 0 And UnitNr < m_UnitDataEntries.Length Then
            vehId = m_UnitDataEntries(UnitNr).VehicleType(0)
        End If
        Dim vehType As Integer = -1
        If vehId > 0 And vehId < m_classTableEntries.Length Then
            vehType = m_classTableEntries(vehId).dataType
        End If
        If vehType >= 0 And vehType < m_VehicleDataEntries.Length Then
            Name = L.FixName(New String(m_VehicleDataEntries(vehType).Name))
        End If
        Return Name
    End Function
    Private Function GetName() As String
        Dim Name As String = ""
        ' Resolves the same row as SetName from the current numeric values, so the label reflects
        ' them even when no combo item was chosen.
        Dim TeUnitNr = GetTeUnitNr(m_Domain, m_Type, Convert.ToInt32(numSubType.Value), Convert.ToInt32(numSpecific.Value))
        If TeUnitNr >= 0 And TeUnitNr < m_UnitDataEntries.Length Then
            ' The unit name is used raw here, while the combo items pass it through FixName.
            Name = New String(m_UnitDataEntries(TeUnitNr).Name) & " - " & GetTeUnitVehName(TeUnitNr)
        Else
            Name = "Not found"
        End If
        Return Name
    End Function
    ''' <summary>
    ''' Order matters: UnitNr must be resolved before FillElements, which reads it; the description
    ''' is left unchanged when no row matched.
    ''' </summary>
    Private Sub SetName()
        UnitNr = GetTeUnitNr(m_Domain, m_Type, Convert.ToInt32(numSubType.Value), Convert.ToInt32(numSpecific.Value))
        lblFoundInDbVal.Text = GetName()
        lblUnit.Text = "Unit: " & UnitNr
        FillElements()
        If UnitNr >= 0 And UnitNr < m_UnitDataEntries.Length Then
            lblDescription.Text = m_UnitDataEntries(UnitNr).Description
        End If
    End Sub
    ''' <summary>
    ''' Appends one default slot to the list for this domain and points m_Nr at it, for example a
    ''' 12-slot list grows to 13 with m_Nr = 12.
    ''' </summary>
    Private Sub NewUnit()
        If m_Domain = 3 Then
            Array.Resize(m_TeUnits, m_TeUnits.Length + 1)
            m_Nr = m_TeUnits.Length - 1
        ElseIf m_Domain = 4 Then
            Array.Resize(m_TeNavalUnits, m_TeNavalUnits.Length + 1)
            m_Nr = m_TeNavalUnits.Length - 1
        End If
    End Sub
    Private Sub ChangeSelection()
        Dim selText As String = cboUnits.Text
        If cboUnits.SelectedIndex = 0 Then
            'Manual, so editable
            numSubType.Enabled = True
            numSpecific.Enabled = True
        Else
            numSubType.Enabled = False
            numSpecific.Enabled = False
        End If
        Dim entity As Integer
        If selText IsNot Nothing Then
            Dim pos As Integer
            ' For an item "X - Y (CT 1234)" the text from the last "(" is stripped to "1234";
            ' "Manual" has no "(", so entity stays 0.
            pos = selText.LastIndexOf("(")
            If pos > 0 Then
                selText = Mid(selText, pos, selText.Length)
                selText = selText.Replace("(", "")
                selText = selText.Replace("CT", "")
                selText = selText.Replace(")", "")
                selText = Trim(selText)
                If IsNumeric(selText) Then
                    entity = CInt(selText)
                End If
            End If
            ' The class entry's dataType gives the unit-data row; setting the numerics in code
            ' does not raise their Click handlers, so SetName is called explicitly and recomputes
            ' UnitNr from them.
            If entity > 0 And entity < m_classTableEntries.Length Then
                UnitNr = m_classTableEntries(entity).dataType
                If UnitNr >= 0 Then
                    FillElements()
                    numSubType.Value = m_classTableEntries(entity).vuClassData.classInfo_(VU_STYPE)
                    numSpecific.Value = m_classTableEntries(entity).vuClassData.classInfo_(VU_SPTYPE)
                    SetName()
                Else
                    dgvElements.Rows.Clear()
                End If
            ElseIf m_AddNew Then
                dgvElements.Rows.Clear()
            End If
        ElseIf m_AddNew Then
            dgvElements.Rows.Clear()
        End If
    End Sub
End Class
End Namespace
