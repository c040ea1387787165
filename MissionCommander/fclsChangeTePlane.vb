' A Windows form for editing one entry of a TePlanes array, either an existing entry chosen by Nr
' or a new entry appended when AddNew is set. The caller fills the arrays through the properties
' before the form loads. Load then clears the labels, optionally seeds a new entry from the class
' table, and copies the entry into the controls. Each control's ValueChanged handler then redraws
' the lookup labels from the class, unit and vehicle tables. Only btnApply writes the control
' values back into the array.
Imports BMSUtils
Imports BMSUtils.F4Structs

Namespace MissionCommander
Public Class fclsChangeTePlane
    Private L As New BMSUtils.CampLib
    ''' <summary>
    ''' When True, Load appends a new entry and points m_Nr at it instead of editing the entry the
    ''' caller chose.
    ''' </summary>
    Private m_AddNew As Boolean
    Private m_Nr As Integer
    ''' <summary>
    ''' ID given to a newly appended entry; it is not used when editing an existing one.
    ''' </summary>
    Private m_FreeId As Integer
    ''' <summary>
    ''' Class table index of the vehicle that seeds a new entry; -1 or an index past the table end
    ''' leaves Type, SubType, Specific and Name unseeded.
    ''' </summary>
    Private m_Ct As Integer
    Private m_TePlanes() As TePlanes
    Private m_classTableEntries() As Falcon4EntityClassType
    Private m_UnitDataEntries() As UnitClassDataType
    Private m_VehicleDataEntries() As VehicleClassDataType
    Private m_UnitFltIcon As Integer
    Private m_UnitSquadIcon As Integer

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

    Public Property FreeId As Integer
        Get
            Return m_FreeId
        End Get
        Set(value As Integer)
            m_FreeId = value
        End Set
    End Property

    Public Property Ct As Integer
        Get
            Return m_Ct
        End Get
        Set(value As Integer)
            m_Ct = value
        End Set
    End Property

    ''' <summary>
    ''' NewPlane replaces the array through ReDim Preserve, so a caller that added a plane must read
    ''' this property back to see the new element.
    ''' </summary>
    Public Property TePlanes As TePlanes()
        Get
            Return m_TePlanes
        End Get
        Set(value As TePlanes())
            m_TePlanes = value
        End Set
    End Property

    Public Property classTableEntries As Falcon4EntityClassType()
        Get
            Return m_classTableEntries
        End Get
        Set(value As Falcon4EntityClassType())
            m_classTableEntries = value
        End Set
    End Property

    Public Property UnitDataEntries As UnitClassDataType()
        Get
            Return m_UnitDataEntries
        End Get
        Set(value As UnitClassDataType())
            m_UnitDataEntries = value
        End Set
    End Property

    Public Property VehicleDataEntries As VehicleClassDataType()
        Get
            Return m_VehicleDataEntries
        End Get
        Set(value As VehicleClassDataType())
            m_VehicleDataEntries = value
        End Set
    End Property

    ''' <summary>
    ''' ClearLabels must run before FillData. Setting the controls in FillData fires the
    ''' ValueChanged handlers, which fill the labels again. NewPlane must run in between so that
    ''' m_Nr points at the appended entry before FillData reads it.
    ''' </summary>
    Private Sub fclsChangeTePlane_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ClearLabels()
        If m_AddNew Then
            NewPlane()
        End If
        FillData()
    End Sub


#Region "form handling"
    Private Sub numType_ValueChanged(sender As Object, e As EventArgs) Handles numType.ValueChanged
        Dim s As String

        s = L.TypeToString(2, 7, numType.Value)
        lblTypeVal.Text = s
    End Sub

    Private Sub numSubType_ValueChanged(sender As Object, e As EventArgs) Handles numSubType.ValueChanged
        Dim s As String

        ' The type comes from the stored entry, not from numType, so changing numType on screen
        ' does not affect this label until Apply stores it.
        s = L.SubTypeToString(2, 7, m_TePlanes(m_Nr).Type, numSubType.Value)
        ' Strips the "AIR" text from the returned name so the label shows only the distinguishing
        ' part.
        s = s.Replace("AIR", "")
        s = Trim(s)
        lblSubTypeVal.Text = s
        ' Type, subtype and specific together select the vehicle, so the database name is looked
        ' up again whenever subtype or specific changes.
        lblFoundInDbVal.Text = GetVehName()
    End Sub

    Private Sub numSpecific_ValueChanged(sender As Object, e As EventArgs) Handles numSpecific.ValueChanged
        lblFoundInDbVal.Text = GetVehName()
    End Sub

    Private Sub numUnitSubType_ValueChanged(sender As Object, e As EventArgs) Handles numUnitSubType.ValueChanged
        Dim s As String
        Dim squadCt As Integer
        Dim squadUnit As Integer
        Dim fltunitCt As Integer
        Dim fltunit As Integer
        Dim f As Integer
        Dim VDT As Integer


        ' Unit subtypes are read from class 6, type 1 and the "UNIT" text is stripped in the same
        ' way as "AIR" in the subtype handler.
        s = L.SubTypeToString(2, 6, 1, numUnitSubType.Value)
        s = s.Replace("UNIT", "")
        s = Trim(s)
        lblUnitSubTypeVal.Text = s

        ' Each chain runs in the same steps: class table index of the unit, then the unit data
        ' entry whose Index points back at it, then its first VehicleType, then that class entry's
        ' dataType, then the vehicle name. A label is written only while each step's index is in
        ' range, so a failed step leaves the earlier text in place.
        squadCt = GetSquadronCT()
        fltunitCt = GetFlightCT()

        lblSqCt.Text = CStr(squadCt)
        If squadCt <> -1 Then
            ' find SQUAD unit
            squadUnit = GetUnit(squadCt)
            lblSqUnit.Text = CStr(squadUnit)
            ' Plain And evaluates both bounds, which is harmless here because only the comparisons
            ' run before the indexing inside the If.
            If squadUnit >= 0 And squadUnit < m_UnitDataEntries.Length Then
                f = m_UnitDataEntries(squadUnit).VehicleType(0)
                If f > 0 And f < m_classTableEntries.Length Then 'check if this entry actually has vehicle data
                    VDT = m_classTableEntries(f).dataType
                    If VDT >= 0 And VDT < m_VehicleDataEntries.Length Then
                        lblSqVeh.Text = L.FixName(New String(m_VehicleDataEntries(VDT).Name))
                    End If
                End If
            End If
        End If

        lblFltCt.Text = CStr(fltunitCt)
        If fltunitCt <> -1 Then
            ' find FLT unit
            fltunit = GetUnit(fltunitCt)
            lblFltUnit.Text = CStr(fltunit)
            If fltunit >= 0 And fltunit < m_UnitDataEntries.Length Then
                f = m_UnitDataEntries(fltunit).VehicleType(0)
                If f > 0 And f < m_classTableEntries.Length Then 'check if this entry actually has vehicle data
                    VDT = m_classTableEntries(f).dataType
                    If VDT >= 0 And VDT < m_VehicleDataEntries.Length Then
                        lblFltVeh.Text = L.FixName(New String(m_VehicleDataEntries(VDT).Name))
                    End If
                End If
            End If
        End If


    End Sub

    Private Sub numId_ValueChanged(sender As Object, e As EventArgs) Handles numId.ValueChanged
        ' get the matching TXT_ name
        lblDfTextName.Text = fclsMain.GetDfTextName(numId.Value)
        ' ProposedDfID runs first because CheckTextvsDF hides the proposal labels when the names
        ' match, overriding what ProposedDfID just made visible.
        ProposedDfID()
        CheckTextvsDF()
    End Sub

    Private Sub numText_ValueChanged(sender As Object, e As EventArgs) Handles numText.ValueChanged
        ' get the matching TXT_ name
        lblTextName.Text = fclsMain.GetTextName(numText.Value)
        lblPlaneText.Text = fclsMain.GetPlaneText(numText.Value)
        ProposedDfID()
        CheckTextvsDF()
    End Sub

    Private Sub numIcon_ValueChanged(sender As Object, e As EventArgs) Handles numIcon.ValueChanged
        ' display icon
        Dim bmp As Bitmap
        ' The returned bitmap becomes the picture box background each time the icon number
        ' changes.
        bmp = fclsMain.GetPlaneIcon(numIcon.Value, 2, 0)
        picIcon.BackgroundImage = bmp
    End Sub

    Private Sub lblProposedDfIDVal_Click(sender As Object, e As EventArgs) Handles lblProposedDfIDVal.Click
        ' The label may be empty or hold text, so only a numeric value is copied into numId, which
        ' converts the string implicitly.
        If IsNumeric(lblProposedDfIDVal.Text) Then
            numId.Value = lblProposedDfIDVal.Text
        End If
    End Sub

    ''' <summary>
    ''' Until this runs, edits live only in the controls; closing the form without Apply leaves the
    ''' array entry unchanged, including the defaults NewPlane wrote.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        m_TePlanes(m_Nr).ID = numId.Value
        m_TePlanes(m_Nr).Name = txtName.Text
        m_TePlanes(m_Nr).Specific = numSpecific.Value
        m_TePlanes(m_Nr).SubType = numSubType.Value
        m_TePlanes(m_Nr).textId = numText.Value
        m_TePlanes(m_Nr).Type = numType.Value
        m_TePlanes(m_Nr).UnitIcon = numIcon.Value
        m_TePlanes(m_Nr).UnitSubType = numUnitSubType.Value
    End Sub
#End Region 'form handling

#Region "plane handling"
    Private Sub NewPlane()
        ' this is a new plane, so reset the TePlanes entry
        Dim vehName As String
        Dim VehIdx As Integer = -1
        Dim FltIdx As Integer = -1
        Dim SqdIdx As Integer = -1

        ' resize the TePlanes array
        ReDim Preserve m_TePlanes(m_TePlanes.Length)
        m_Nr = m_TePlanes.Length - 1

        m_TePlanes(m_Nr).ID = m_FreeId

        Dim unitCt As Integer

        ' Seeding happens only for a class entry of domain 2, class 7 whose type is 1 or 5.
        ' Otherwise Type, SubType, Specific and Name keep the new element's defaults.
        If m_Ct <> -1 And m_Ct < m_classTableEntries.Length Then
            If m_classTableEntries(m_Ct).vuClassData.classInfo_(VU_DOMAIN) = 2 And m_classTableEntries(m_Ct).vuClassData.classInfo_(VU_CLASS) = 7 Then
                ' aircraft type
                If m_classTableEntries(m_Ct).vuClassData.classInfo_(VU_TYPE) = 1 Or m_classTableEntries(m_Ct).vuClassData.classInfo_(VU_TYPE) = 5 Then
                    ' this is an aircraft or missile?
                    m_TePlanes(m_Nr).Type = m_classTableEntries(m_Ct).vuClassData.classInfo_(VU_TYPE)
                    m_TePlanes(m_Nr).SubType = m_classTableEntries(m_Ct).vuClassData.classInfo_(VU_STYPE)
                    m_TePlanes(m_Nr).Specific = m_classTableEntries(m_Ct).vuClassData.classInfo_(VU_SPTYPE)
                    ' dataType indexes the vehicle data table. A value of 0 is treated as having
                    ' no vehicle data, hence the test for greater than 0.
                    VehIdx = m_classTableEntries(m_Ct).dataType

                    ' try to find a name for the vehicle
                    If VehIdx > 0 And VehIdx < m_VehicleDataEntries.Length Then 'check if this entry actually has vehicle data
                        vehName = L.FixName(New String(m_VehicleDataEntries(VehIdx).Name))
                        m_TePlanes(m_Nr).Name = vehName

                        ' try to find a matching unit entry
                        GetFltSqdUnits(m_Ct, m_classTableEntries, m_UnitDataEntries, FltIdx, SqdIdx)
                    Else
                        m_TePlanes(m_Nr).Name = "New Airplane"
                    End If
                End If
            End If
        End If
        ' Text ID 1 is a starting value the user is expected to change in numText.
        m_TePlanes(m_Nr).textId = 1

        ' With a squadron found, the icon comes from its IconIndex and the unit subtype from the
        ' squadron's own class entry. Otherwise the fixed values 10065 and 8 are used.
        If SqdIdx > 0 And SqdIdx < m_UnitDataEntries.Length Then
            m_TePlanes(m_Nr).UnitIcon = m_UnitDataEntries(SqdIdx).IconIndex
            unitCt = m_UnitDataEntries(SqdIdx).Index
            If unitCt > 0 And unitCt < m_classTableEntries.Length Then
                m_TePlanes(m_Nr).UnitSubType = m_classTableEntries(unitCt).vuClassData.classInfo_(VU_STYPE)
            End If
        Else
            m_TePlanes(m_Nr).UnitIcon = 10065
            m_TePlanes(m_Nr).UnitSubType = 8
        End If


    End Sub

    ''' <summary>
    ''' Finds the flight (FltIdx) and squadron (SqdIdx) unit data entries whose first vehicle is
    ''' class table entry Ct; an index stays as passed (-1) when there is none.
    ''' </summary>
    Public Shared Sub GetFltSqdUnits(ByVal Ct As Integer, ByVal Classes() As Falcon4EntityClassType, ByVal Units() As UnitClassDataType, ByRef FltIdx As Integer, ByRef SqdIdx As Integer)
        ' Scans all unit entries in order. A later match of the same kind replaces an earlier one
        ' until both kinds are found. The caller must pass -1 in both, since the early exit tests
        ' for -1.
        For j = 0 To Units.Length - 1
            Dim unitCt As Integer = Units(j).Index
            If Units(j).VehicleType(0) = Ct And unitCt > 0 And unitCt < Classes.Length Then
                ' CLASS_TYPE (class byte 2): 1 is a flight, 3 a squadron
                Select Case Classes(unitCt).vuClassData.classInfo_(VU_TYPE)
                    Case 1
                        FltIdx = j
                    Case 3
                        SqdIdx = j
                End Select
            End If
            ' Stops once a flight and a squadron have both been seen. For example, a squadron at
            ' j=4 and a flight at j=9 end the loop at j=9.
            If SqdIdx <> -1 And FltIdx <> -1 Then Exit For
        Next
    End Sub

    ''' <summary>
    ''' Setting Type first matters because later handlers read the stored entry. Each assignment
    ''' fires its ValueChanged handler only when the value actually differs from the control's
    ''' current value.
    ''' </summary>
    Private Sub FillData()
        numType.Value = m_TePlanes(m_Nr).Type
        txtName.Text = m_TePlanes(m_Nr).Name
        numSubType.Value = m_TePlanes(m_Nr).SubType
        numSpecific.Text = CStr(m_TePlanes(m_Nr).Specific)
        numUnitSubType.Value = m_TePlanes(m_Nr).UnitSubType
        numId.Value = m_TePlanes(m_Nr).ID
        numText.Value = m_TePlanes(m_Nr).textId

        ' The icon control is kept at 10065 or above; a stored icon of 0 is shown as 10065, and
        ' Apply would then save 10065.
        If m_TePlanes(m_Nr).UnitIcon < 10065 Then
            numIcon.Value = 10065
        Else
            numIcon.Value = m_TePlanes(m_Nr).UnitIcon
        End If
    End Sub

    ''' <summary>
    ''' Returns the name of the first domain 2, class 7 class entry whose type, subtype and specific
    ''' all equal the current control values, or an empty string when no entry matches or its
    ''' dataType is out of range.
    ''' </summary>
    Private Function GetVehName() As String
        Dim VehIdx As Integer = -1
        Dim vehName As String = ""

        If IsNothing(m_classTableEntries) Then Return vehName

        For i = 0 To m_classTableEntries.Length - 1
            ' this is an aircraft or missile?
            If m_classTableEntries(i).vuClassData.classInfo_(VU_DOMAIN) = 2 AndAlso _
                m_classTableEntries(i).vuClassData.classInfo_(VU_CLASS) = 7 Then
                If m_classTableEntries(i).vuClassData.classInfo_(VU_TYPE) = numType.Value AndAlso _
                m_classTableEntries(i).vuClassData.classInfo_(VU_STYPE) = numSubType.Value AndAlso _
                m_classTableEntries(i).vuClassData.classInfo_(VU_SPTYPE) = numSpecific.Value Then

                    'get the name of the vehicle
                    VehIdx = m_classTableEntries(i).dataType
                    Exit For
                End If
            End If
        Next
        If VehIdx >= 0 And VehIdx < m_VehicleDataEntries.Length Then
            vehName = L.FixName(New String(m_VehicleDataEntries(VehIdx).Name))
        End If
        Return vehName
    End Function

    ''' <summary>
    ''' Returns the class table index of the first domain 2, class 6, type 3 entry matching the unit
    ''' subtype and specific controls, or -1 when there is none.
    ''' </summary>
    Private Function GetSquadronCT() As Integer
        Dim SqID As Integer = -1

        If IsNothing(m_classTableEntries) Then Return SqID

        For i = 0 To m_classTableEntries.Length - 1
            ' this is a squadron
            If m_classTableEntries(i).vuClassData.classInfo_(VU_DOMAIN) = 2 AndAlso _
                m_classTableEntries(i).vuClassData.classInfo_(VU_CLASS) = 6 Then
                If m_classTableEntries(i).vuClassData.classInfo_(VU_TYPE) = 3 AndAlso _
                m_classTableEntries(i).vuClassData.classInfo_(VU_STYPE) = numUnitSubType.Value AndAlso _
                m_classTableEntries(i).vuClassData.classInfo_(VU_SPTYPE) = numSpecific.Value Then

                    'get the class table index of the squadron
                    SqID = i
                    Exit For
                End If
            End If
        Next

        Return SqID
    End Function

    ''' <summary>
    ''' Same search as GetSquadronCT but for type 1 entries; both match on numSpecific, so the
    ''' plane's specific value must also fit the unit entries.
    ''' </summary>
    Private Function GetFlightCT() As Integer
        Dim FltID As Integer = -1

        If IsNothing(m_classTableEntries) Then Return FltID
        For i = 0 To m_classTableEntries.Length - 1
            ' this is a FLT
            If m_classTableEntries(i).vuClassData.classInfo_(VU_DOMAIN) = 2 AndAlso _
                m_classTableEntries(i).vuClassData.classInfo_(VU_CLASS) = 6 Then
                If m_classTableEntries(i).vuClassData.classInfo_(VU_TYPE) = 1 AndAlso _
                m_classTableEntries(i).vuClassData.classInfo_(VU_STYPE) = numUnitSubType.Value AndAlso _
                m_classTableEntries(i).vuClassData.classInfo_(VU_SPTYPE) = numSpecific.Value Then

                    'get the class table index of the flight
                    FltID = i
                    Exit For
                End If
            End If
        Next

        Return FltID
    End Function

    ''' <summary>
    ''' Maps a class table index back to the first unit data entry whose Index equals it, returning
    ''' -1 when none does.
    ''' </summary>
    Private Function GetUnit(ByVal classCt As Integer) As Integer
        Dim unit As Integer = -1
        If IsNothing(m_UnitDataEntries) Then Return unit
        For i = 0 To m_UnitDataEntries.Length - 1
            If m_UnitDataEntries(i).Index = classCt Then
                'get the id of the unit
                unit = i
                Exit For
            End If
        Next

        Return unit
    End Function
#End Region 'plane handling

#Region "Label handling"
    ''' <summary>
    ''' Colours both name labels orange when the text name and the DF name differ after their
    ''' prefixes are removed. The comparison ignores case, so TXT_Abc and DF_AC_ABC count as
    ''' matching.
    ''' </summary>
    Private Sub CheckTextvsDF()
        Dim s As String
        Dim t As String

        ' get the matching TXT_ name
        s = fclsMain.GetTextName(numText.Value)
        t = fclsMain.GetDfTextName(numId.Value)
        ' An ID without a DF name cannot be compared, so both labels return to the form colour and
        ' the proposal labels keep whatever ProposedDfID set.
        If t = "" Then
            lblTextName.BackColor = Me.BackColor
            lblDfTextName.BackColor = Me.BackColor
            Exit Sub
        End If


        ' remove preceeding TXT_ and DF_AC_
        s = Replace(s, "TXT_", "")
        t = Replace(t, "DF_AC_", "")


        If LCase(s) <> LCase(t) Then
            lblTextName.BackColor = Color.Orange
            lblDfTextName.BackColor = Color.Orange
        Else
            lblTextName.BackColor = Me.BackColor
            lblDfTextName.BackColor = Me.BackColor
            lblProposedDfID.Visible = False
            lblProposedDfIDVal.Visible = False
            lblClickMe.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Empties every lookup label so values from an earlier use never show before the handlers
    ''' refill them.
    ''' </summary>
    Private Sub ClearLabels()
        lblFoundInDbVal.Text = ""
        lblProposedDfIDVal.Text = ""
        lblSubTypeVal.Text = ""
        lblTypeVal.Text = ""
        lblUnitSubTypeVal.Text = ""
        lblDfTextName.Text = ""
        lblTextName.Text = ""
        lblPlaneText.Text = ""

        lblSqCt.Text = ""
        lblSqUnit.Text = ""
        lblSqVeh.Text = ""
        lblFltCt.Text = ""
        lblFltUnit.Text = ""
        lblFltVeh.Text = ""
    End Sub

    ''' <summary>
    ''' Builds the DF name expected for the current text (TXT_ABC gives DF_AC_ABC) and looks it up
    ''' in the DF text list. It proposes that entry's ID if found, and otherwise the free ID from
    ''' GetTePlanesFreeId.
    ''' </summary>
    Private Sub ProposedDfID()
        Dim s As String
        Dim t As String
        Dim idx As Integer = -1

        ' get the matching TXT_ name
        s = fclsMain.GetTextName(numText.Value)
        ' remove preceeding TXT_ and create DF_AC_ name
        s = Replace(s, "TXT_", "")
        t = "DF_AC_" + s

        ' find ID of this DF_AC_ text
        For i = 0 To fclsMain.DfTextIds.Length - 1
            If fclsMain.DfTextIds(i).Name = t Then
                idx = i
            End If
        Next
        If idx = -1 Then
            ' get free ID nr
            If lblDfTextName.Text = "" Then
                ' newly created plane, simply display the free id
                lblProposedDfID.Text = "Free DF ID"
                lblProposedDfIDVal.Text = fclsMain.GetTePlanesFreeId
                lblProposedDfID.Visible = False
                lblProposedDfIDVal.Visible = False
                lblClickMe.Visible = False
            Else
                ' if this is just a new text, suggest instead adding a new text with the free id
                lblProposedDfID.Text = "Free DF ID"
                lblProposedDfIDVal.Text = fclsMain.GetTePlanesFreeId
                lblProposedDfID.Visible = True
                lblProposedDfIDVal.Visible = True
                lblClickMe.Visible = True
            End If
        Else
            ' display the Id of the expected text
            lblProposedDfID.Text = "Proposed DF ID"
            lblProposedDfIDVal.Text = fclsMain.DfTextIds(idx).Id
            lblProposedDfID.Visible = True
            lblProposedDfIDVal.Visible = True
            lblClickMe.Visible = True
        End If

    End Sub
#End Region 'Label handling

End Class
End Namespace
