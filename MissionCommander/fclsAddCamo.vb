' Dialog that edits one squadron entry: country, squadron number, skin set, and an aircraft class
' triple held in Type, SType and Sp. The caller sets the properties before showing the form. Load
' fills the country and aircraft lists from fclsMain's tables and selects the current values, with
' blnLoad set so the aircraft change handler leaves the incoming triple alone during that setup.
' After that, each control's event writes its value back into the matching field, so the
' properties hold the edited values.
Namespace MissionCommander
Public Class fclsAddCamo
    Private m_Country As Integer
    Private m_Sq As Integer
    Private m_Tex As Integer
    Private m_Type As Integer
    Private m_SType As Integer
    Private m_Sp As Integer
    ''' <summary>
    ''' True gives the "Add Squadron" title, False gives "Edit Squadron".
    ''' </summary>
    Private m_blnMode As Boolean
    ''' <summary>
    ''' True only while Load runs, so that filling and preselecting cboAircraft does not call
    ''' GetSelVehicle and overwrite m_Type, m_SType and m_Sp.
    ''' </summary>
    Private blnLoad As Boolean

    Public Property Country() As Integer
        Get
            Return m_Country
        End Get
        Set(ByVal value As Integer)
            m_Country = value
        End Set
    End Property
    Public Property Sq() As Integer
        Get
            Return m_Sq
        End Get
        Set(ByVal value As Integer)
            m_Sq = value
        End Set
    End Property
    Public Property Tex() As Integer
        Get
            Return m_Tex
        End Get
        Set(ByVal value As Integer)
            m_Tex = value
        End Set
    End Property
    Public Property Type() As Integer
        Get
            Return m_Type
        End Get
        Set(ByVal value As Integer)
            m_Type = value
        End Set
    End Property
    Public Property SType() As Integer
        Get
            Return m_SType
        End Get
        Set(ByVal value As Integer)
            m_SType = value
        End Set
    End Property
    Public Property Sp() As Integer
        Get
            Return m_Sp
        End Get
        Set(ByVal value As Integer)
            m_Sp = value
        End Set
    End Property
    ''' <summary>
    ''' Exposed as Integer over a Boolean field, so any nonzero value stores True, and reading it
    ''' back gives -1 for True and 0 for False.
    ''' </summary>
    Public Property blnMode() As Integer
        Get
            Return m_blnMode
        End Get
        Set(ByVal value As Integer)
            m_blnMode = value
        End Set
    End Property

    Private Sub fclsAddCamo_Load(sender As Object, e As EventArgs) Handles Me.Load
        blnLoad = True
        If blnMode Then
            Text = "Add Squadron"
        Else
            Text = "Edit Squadron"
        End If
        FillCountry()
        ' Country is used directly as a list position, and index 1 is used when it is past the
        ' end. Setting SelectedIndex raises cboCountry_SelectedIndexChanged, which rewrites
        ' Country from the chosen item.
        If cboCountry.Items.Count > Country Then
            cboCountry.SelectedIndex = Country
        Else
            cboCountry.SelectedIndex = 1
        End If
        txtSquadron.Text = m_Sq
        numSkinSet.Value = m_Tex
        ' The aircraft list is shown only for minor part 34 or above together with build 17716 or
        ' above. Otherwise Type, SType and Sp keep the values the caller passed.
        If fclsMain.MinorPart >= 34 And fclsMain.Build >= 17716 Then
            'fill the combobox and set the values
            FillAircraft()
            SetSelVehicle()
        Else
            ' hide controls
            cboAircraft.Visible = False
            lblAcValues.Visible = False
        End If
        blnLoad = False
    End Sub

    ''' <summary>
    ''' With a mission loaded, team names come first and numbers pad the list up to position 7.
    ''' Index ends as 7 minus the last team position. For example, 5 teams (I = 0..4) leave Index =
    ''' 3, so 5, 6 and 7 are appended, giving 8 items. Without a mission, the items are 0 to 7.
    ''' </summary>
    Private Sub FillCountry()
        Dim N, I As Integer
        Dim Index As Integer
        cboCountry.Items.Clear()
        If fclsMain.blnMissionLoaded Then
            N = fclsMain.TeamTable.Length - 1
            For I = 0 To N
                cboCountry.Items.Add(fclsMain.TeamTable(I).name)
                Index = 7 - I
            Next I
            For I = 8 - Index To 7
                cboCountry.Items.Add(I)
            Next I
        Else
            For I = 0 To 7
                cboCountry.Items.Add(I)
            Next I
        End If
    End Sub
    ''' <summary>
    ''' Collects the names of vehicles whose class entry has domain 2, class 7 and type 1 or 5. It
    ''' sorts them and lists them after "No Specific", so the first real aircraft is at index 1.
    ''' </summary>
    Private Sub FillAircraft()
        'we assume here that we have an FM2 version
        ' first vehicles
        Dim N, I, j As Integer
        Dim vehName As String
        Dim AcNames() As String = {}
        Dim DataEntry As Integer
        Dim Type As Byte
        Dim subType As Integer
        Dim special As Integer
        ' here we have aircraft
        cboAircraft.Items.Clear()
        ' we fill the table to sort it then
        N = fclsMain.VehicleDataEntries.Length - 1
        For I = 0 To N
            DataEntry = fclsMain.VehicleDataEntries(I).Index
            ' Vehicles whose class table position is negative or past the table are skipped.
            If DataEntry >= 0 And DataEntry < fclsMain.classTableEntries.Length Then
                Type = fclsMain.classTableEntries(DataEntry).vuClassData.classInfo_(VU_DOMAIN)
                subType = fclsMain.classTableEntries(DataEntry).vuClassData.classInfo_(VU_CLASS)
                special = fclsMain.classTableEntries(DataEntry).vuClassData.classInfo_(VU_TYPE)
                ' save only AC with type = 2 and stype = 7 and sp = 1 or sp = 5
                If Type = 2 And subType = 7 Then
                    If special = 1 Or special = 5 Then
                        ' Name is turned into a String the same way in SetSelVehicle and
                        ' GetSelVehicle, so the combo text matches those lookups exactly.
                        vehName = New String(fclsMain.VehicleDataEntries(I).Name)
                        ' Grows the array by one slot per match and keeps the earlier names.
                        ReDim Preserve AcNames(AcNames.Length)
                        AcNames(AcNames.Length - 1) = vehName
                    End If
                End If
            End If
        Next I
        Array.Sort(AcNames)
        ' put an entry "no specific at index 0"
        cboAircraft.Items.Add("No Specific")
        N = AcNames.Length - 1
        For j = 0 To N
            cboAircraft.Items.Add(AcNames(j))
        Next j

    End Sub
    ''' <summary>
    ''' An SType or Sp of -1 means no specific aircraft and selects index 0. Otherwise it finds the
    ''' first class entry with domain 2, class 7 and matching type, subtype and special type. That
    ''' entry's dataType then indexes VehicleDataEntries to get the name to select. If no entry
    ''' matches, the selection is left as it was.
    ''' </summary>
    Private Sub SetSelVehicle()
        ' sets the selected vehicle in the combobox
        ' here we have the Type, SType, Sp values which we can either change or not from within the form
        If SType = -1 Or Sp = -1 Then
            cboAircraft.SelectedIndex = 0
        Else
            ' here we need to convert the index and put it into the combobox
            Dim classIndex As Integer = -1
            For i As Integer = 0 To fclsMain.classTableEntries.Length - 1
                Dim unit As Byte = fclsMain.classTableEntries(i).vuClassData.classInfo_(VU_DOMAIN)
                Dim dom As Integer = fclsMain.classTableEntries(i).vuClassData.classInfo_(VU_CLASS)
                Dim Type As Integer = fclsMain.classTableEntries(i).vuClassData.classInfo_(VU_TYPE)
                Dim subType As Integer = fclsMain.classTableEntries(i).vuClassData.classInfo_(VU_STYPE)
                Dim special As Integer = fclsMain.classTableEntries(i).vuClassData.classInfo_(VU_SPTYPE)
                If unit = 2 And dom = 7 Then
                    If Type = m_Type And subType = m_SType And special = m_Sp Then
                        classIndex = i
                        Exit For
                    End If
                End If
            Next i
            ' dataType points into VehicleDataEntries, the reverse of the Index link that
            ' FillAircraft and GetSelVehicle follow.
            If classIndex >= 0 And classIndex <= fclsMain.classTableEntries.Length Then
                Dim DataType As Integer = fclsMain.classTableEntries(classIndex).dataType
                Dim vehName As String = New String(fclsMain.VehicleDataEntries(DataType).Name)
                Try
                    cboAircraft.SelectedItem = vehName
                Catch ex As Exception
                    ' If the assignment throws, the selection falls back to "No Specific".
                    cboAircraft.SelectedIndex = 0
                End Try
            End If
        End If
        ' Type here is the form's property, because the loop's local Type is out of scope. The
        ' label therefore shows the triple as passed in.
        lblAcValues.Text = "Type: " & Type & ", subType: " & SType & ", Special: " & Sp
    End Sub
    ''' <summary>
    ''' Maps the shown name back to a vehicle entry, then through its Index to the class table. "No
    ''' Specific" matches no vehicle, so Type, SType and Sp are set to -1.
    ''' </summary>
    Private Sub GetSelVehicle()
        Dim AcIndex As Integer = -1
        Dim classIndex As Integer
        Dim vehicle As String = cboAircraft.Text
        For i As Integer = 0 To fclsMain.VehicleDataEntries.Length - 1
            Dim vehName As String = New String(fclsMain.VehicleDataEntries(i).Name)
            If vehicle = vehName Then
                AcIndex = i
                Exit For
            End If
        Next i
        If AcIndex >= 0 And AcIndex <= fclsMain.VehicleDataEntries.Length Then
            ' Index points from the vehicle entry into the class table, where the three class
            ' bytes are read.
            classIndex = fclsMain.VehicleDataEntries(AcIndex).Index
            If classIndex >= 0 And classIndex <= fclsMain.classTableEntries.Length Then
                m_Type = fclsMain.classTableEntries(classIndex).vuClassData.classInfo_(VU_TYPE)
                m_SType = fclsMain.classTableEntries(classIndex).vuClassData.classInfo_(VU_STYPE)
                m_Sp = fclsMain.classTableEntries(classIndex).vuClassData.classInfo_(VU_SPTYPE)
                lblAcValues.Text = "Type: " & m_Type & ", subType: " & m_SType & ", Special: " & m_Sp
            End If
        Else
            m_Type = -1
            m_SType = -1
            m_Sp = -1
            lblAcValues.Text = "Type: " & m_Type & ", subType: " & m_SType & ", Special: " & m_Sp
        End If
    End Sub

    ''' <summary>
    ''' Numeric items are padding numbers and become Country directly. Team names are resolved
    ''' through GetTeamNrByName, and an unknown name (-1) falls back to 1.
    ''' </summary>
    Private Sub cboCountry_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCountry.SelectedIndexChanged
        Dim txt As String
        Dim Nr As Integer
        ' Padding items are Integers and are converted to their text here.
        txt = cboCountry.SelectedItem
        If IsNumeric(txt) Then
            ' The country value is stored as chosen.
            Country = CInt(txt)
        Else
            Nr = fclsMain.GetTeamNrByName(txt)
            If Nr = -1 Or Country > 7 Then
                Country = 1
            Else
                Country = Nr
            End If
        End If
    End Sub

    Private Sub cboAircraft_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAircraft.SelectedIndexChanged
        ' Ignored during Load, so only a user's choice changes the class triple.
        If Not blnLoad Then GetSelVehicle()
    End Sub

    ''' <summary>
    ''' Checked when focus leaves the box. Non-numeric text shows a message and resets the number to
    ''' 1. CInt rounds numeric text to a whole number, for example "2.6" becomes 3.
    ''' </summary>
    Private Sub txtSquadron_Leave(sender As Object, e As EventArgs) Handles txtSquadron.Leave
        If IsNumeric(txtSquadron.Text) Then
            Sq = CInt(txtSquadron.Text)
        Else
            MessageBox.Show("Squadron is not a valid number", "Message", MessageBoxButtons.OK, _
                MessageBoxIcon.Information)
            Sq = 1
            txtSquadron.Text = Sq
        End If
    End Sub

    Private Sub numSkinSet_ValueChanged(sender As Object, e As EventArgs) Handles numSkinSet.ValueChanged
        ' Value is a Decimal, and Convert.ToInt32 rounds it to the nearest whole number.
        Tex = Convert.ToInt32(numSkinSet.Value)
    End Sub
End Class
End Namespace
