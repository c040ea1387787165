' Dialog that lets the user replace a flight's aircraft type or move the flight to another
' package, with the mode chosen by ChangeWhat before the form is shown. The caller fills the
' public fields and the class-table, unit-data and year properties first. Load then sets the
' layout and fills one combo box, either with alternative aircraft names filtered by class info,
' year, validity and name, or with allied package ids that are not full. Selecting an entry or
' pressing Apply writes the choice back into VehName or PackageName, and the year controls write
' back into YearOn and YearSelected, so the caller reads results from the same members it set.
' Lookups mix these local tables with fclsMain's tables by index, so both must describe the same
' data.
Imports BMSUtils.F4Structs
Imports BMSUtils
Imports BMSLocation

Namespace MissionCommander
Public Class fclsChangeFlight

    ''' <summary>
    ''' Only ThisAcType uses this, to turn class-info values into the type label text.
    ''' </summary>
    Private L As New CampLib

    ''' <summary>
    ''' Selects the mode, "Aircraft" or "Package"; Load cancels the dialog for any other value, and
    ''' every handler branches on it.
    ''' </summary>
    Public ChangeWhat As String
    ''' <summary>
    ''' Holds the flight's current vehicle name on entry and the chosen one afterwards; FillTypeList
    ''' leaves this name out of the list, and selecting a combo item overwrites it.
    ''' </summary>
    Public VehName As String
    ''' <summary>
    ''' Index into the class table of the flight's current type; its class info supplies the subtype
    ''' filter and the type label.
    ''' </summary>
    Public CT As Integer
    Public PackNr As Integer
    ''' <summary>
    ''' Compared by fclsMain.IsAllied against each package's owner in FillPackage.
    ''' </summary>
    Public OwnerNr As Integer
    ''' <summary>
    ''' A package campId: the current one is left out of the list on entry, and the chosen one is
    ''' written back from the combo text.
    ''' </summary>
    Public PackageName As Integer

    ''' <summary>
    ''' Assigned by the caller before Load; the refill handlers do nothing while it is still
    ''' Nothing.
    ''' </summary>
    Dim m_classTableEntries() As Falcon4EntityClassType
    Dim m_UnitDataEntries() As UnitClassDataType
    ''' <summary>
    ''' Year filter state, read in Load and updated by the checkbox and numeric handlers so the
    ''' caller can read back the user's choice.
    ''' </summary>
    Private m_YearOn As Boolean
    Private m_YearSelected As Integer

    Public Property classTableEntries() As Falcon4EntityClassType()
        Get
            Return m_classTableEntries
        End Get
        Set(ByVal value As Falcon4EntityClassType())
            m_classTableEntries = value
        End Set
    End Property
    Public Property UnitDataEntries() As UnitClassDataType()
        Get
            Return m_UnitDataEntries
        End Get
        Set(ByVal value As UnitClassDataType())
            m_UnitDataEntries = value
        End Set
    End Property

    Public Property YearOn() As Boolean
        Get
            Return m_YearOn
        End Get
        Set(ByVal value As Boolean)
            m_YearOn = value
        End Set
    End Property

    Public Property YearSelected() As Integer
        Get
            Return m_YearSelected
        End Get
        Set(ByVal value As Integer)
            m_YearSelected = value
        End Set
    End Property

    Private Sub fclsChangeAc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblDescription.Text = ""
        lblInService.Text = ""

        If ChangeWhat = "Aircraft" Then
            Me.Text = "Change Aircraft Type"
            Me.Width = 220
            Me.Height = 160

            ' Setting the year refills the list and selects its first type, which VehName follows.
            Dim strVehName As String = VehName
            ' The year controls are offered only when fclsMain reports MinorPart of at least 38
            ' and Build of at least 43800125; otherwise the filter is forced off and hidden.
            If (fclsMain.MinorPart >= 38) And (fclsMain.Build >= 43800125) Then
                chbYearFilter.Checked = m_YearOn
                ' A stored year outside the control's range falls back to 2015 instead of being
                ' assigned; setting Value raises ValueChanged only when the value actually
                ' changes.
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
            ' Restored so the following refill leaves the flight's own type out of the list.
            VehName = strVehName

            FillTypeList(CT)

            ' Selecting index 0 raises SelectedIndexChanged, which copies the first listed name
            ' into VehName and fills the description labels.
            If cboAircraft.Items.Count > 0 Then cboAircraft.SelectedIndex = 0

            ThisAcType(CT)

        ElseIf ChangeWhat = "Package" Then

            Me.Text = "Change Package"
            ' Package mode uses a shorter layout: the combo and buttons move up into the space
            ' left by the hidden aircraft controls.
            cboAircraft.Location = New Point(12, 12)
            btnCancel.Location = New Point(12, 55)
            btnApply.Location = New Point(279, 55)

            chbYearFilter.Checked = False
            chbYearFilter.Visible = False
            numYearSelected.Visible = False
            chbAllTypes.Visible = False
            lblAcType.Visible = False

            FillPackage()
            If cboAircraft.Items.Count > 0 Then cboAircraft.SelectedIndex = 0
            btnViewModel.Visible = False
        Else
            ' Any other mode marks the dialog cancelled without filling the list.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If

    End Sub

    Private Sub fclsChangeAc_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Sizes the form around the Apply button, whose position depends on the mode chosen in
        ' Load.
        Me.Width = btnApply.Location.X + btnApply.Width + 35
        Me.Height = btnApply.Location.Y + btnApply.Height + 60


        ' Centres the dialog over fclsMain; for example, a main form at X 100 with width 800 gives
        ' a centre of 500, and a 300-wide dialog is placed at X 350.
        Dim parentCenter As Point
        parentCenter.X = fclsMain.Location.X + fclsMain.Width / 2
        parentCenter.Y = fclsMain.Location.Y + fclsMain.Height / 2
        Dim formLocation As Point
        formLocation.X = parentCenter.X - Me.Width / 2
        formLocation.Y = parentCenter.Y - Me.Height / 2
        Me.Location = formLocation


    End Sub

    Private Sub btnViewModel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewModel.Click

        Dim unitCounter As Integer
        Dim VehNr As Integer = -1
        Dim VehNrTemp As Integer
        Dim EntNr As Integer
        Dim VisType As Integer
        Dim lodNr As String

        ' The loop does not stop at the first match, so the last unit whose name equals VehName is
        ' used; -1 means no unit matched and nothing is shown.
        For unitCounter = 0 To fclsMain.UnitDataEntries.Length - 1

            If VehName = fclsMain.GetVehName(unitCounter) Then
                VehNr = unitCounter
            End If

        Next

        If VehNr <> -1 Then

            ' The unit's first vehicle type indexes the class table, whose dataType indexes
            ' vehicle data, whose Index is another class entry giving the visual type; that visual
            ' type picks the HDR parent whose first LOD number the older viewer needs.
            VehNrTemp = fclsMain.UnitDataEntries(VehNr).VehicleType(0)
            EntNr = fclsMain.classTableEntries(VehNrTemp).dataType
            VisType = fclsMain.classTableEntries(fclsMain.VehicleDataEntries(EntNr).Index).visType(0)
            lodNr = fclsMain.HDRTable.Parents(VisType).Lods(0).Nr

            ' Builds with MinorPart of at least 35 and Build of at least 20413 view the model by
            ' visual type; older ones load the LOD number through clsOglLod.
            If (fclsMain.MinorPart >= 35) And (fclsMain.Build >= 20413) Then
                Dim model As New clsModelInBms With {
                .FalconDir = fclsMain.strFalconDir,
                .Theater = fclsMain.Theater
                }
                model.ViewModel(VisType, 0)
            Else
                Dim ModelPlayer As New clsOglLod With {
                .Build = fclsMain.Build,
                .ProgramPath = fclsMain.ProgramPath,
                .FalconDir = fclsMain.strFalconDir,
                .objectdir = fclsMain.objectdir
                }

                ModelPlayer.ViewModel(lodNr)
            End If
        End If

    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        If ChangeWhat = "Aircraft" Then
            ' Apply copies the combo text again, so the result matches what is shown; for packages
            ' the text is converted implicitly to the Integer campId.
            VehName = cboAircraft.Text
        ElseIf ChangeWhat = "Package" Then
            PackageName = cboAircraft.Text
        End If
    End Sub

    Private Sub cboAircraft_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAircraft.SelectedIndexChanged

        If ChangeWhat = "Aircraft" Then
            VehName = cboAircraft.Text
            ' GetSquadUnitNr searches fclsMain's unit table, but the result indexes the local
            ' copy, so it is range-checked against that copy; on -1 or out of range the labels
            ' keep their previous text.
            Dim unitNr As Integer = GetSquadUnitNr(VehName)

            If (unitNr >= 0) And (unitNr < m_UnitDataEntries.Length) Then

                lblDescription.Text = m_UnitDataEntries(unitNr).Description
                lblInService.Text = fclsMain.GetUnitInServiceDate(m_UnitDataEntries(unitNr).Index)

            End If

        ElseIf ChangeWhat = "Package" Then
            PackageName = cboAircraft.Text
        End If
    End Sub

    Private Sub chbYearFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbYearFilter.Click

        ' The checkbox has already toggled when Click runs, so CheckState is the new state;
        ' Unchecked converts to False and Checked to True.
        m_YearOn = chbYearFilter.CheckState

        ' Guards FillTypeList, which indexes m_classTableEntries; each refill reselects the first
        ' item, which also updates VehName.
        If Not m_classTableEntries Is Nothing Then
            FillTypeList(CT)

            If cboAircraft.Items.Count > 0 Then cboAircraft.SelectedIndex = 0
        End If
    End Sub
    Private Sub chbAllTypes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbAllTypes.CheckedChanged
        If Not m_classTableEntries Is Nothing Then
            FillTypeList(CT)

            If cboAircraft.Items.Count > 0 Then cboAircraft.SelectedIndex = 0
        End If
    End Sub

    Private Sub numYearSelected_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numYearSelected.ValueChanged

        ' Stored for the caller to read back; InTimeSlot compares against the control's value
        ' directly.
        m_YearSelected = Convert.ToInt32(numYearSelected.Value)

        If Not m_classTableEntries Is Nothing Then
            FillTypeList(CT)

            If cboAircraft.Items.Count > 0 Then cboAircraft.SelectedIndex = 0
        End If
    End Sub

    Private Sub FillPackage()

        Dim counter As Integer

        cboAircraft.Items.Clear()

        ' A package is listed when its owner is allied with OwnerNr, it is not full, and it is not
        ' the flight's current package.
        For counter = 0 To fclsMain.PackageTable.Length - 1

            If (fclsMain.IsAllied(OwnerNr, fclsMain.PackageTable(counter).owner) = True) _
                AndAlso (fclsMain.IsPackageFull(counter) = False) _
                AndAlso (PackageName <> fclsMain.PackageTable(counter).campId) Then

                cboAircraft.Items.Add(fclsMain.PackageTable(counter).campId)

            End If

        Next

        ' Sorting compares item text, so campIds 9, 10 and 100 are listed as 10, 100, 9.
        cboAircraft.Sorted = True

    End Sub

    ''' <summary>
    ''' Rebuilds the combo from scratch for the type at CT; the parameter hides the field of the
    ''' same name, and every caller passes that field.
    ''' </summary>
    Private Sub FillTypeList(ByVal CT As Integer)
        Dim VehNr As Integer
        Dim searchStr As String

        Dim Domain As Integer = m_classTableEntries(CT).vuClassData.classInfo_(VU_TYPE)
        ' The current type's subtype must be shared by every candidate unless chbAllTypes is
        ' checked.
        Dim subtype As Integer = m_classTableEntries(CT).vuClassData.classInfo_(VU_STYPE)

        cboAircraft.Items.Clear()
        cboAircraft.Text = ""
        ThisAcType(CT)

        ' The loop bound comes from fclsMain's class table while entries are read from
        ' m_classTableEntries, so the local table must be at least as long.
        For Cnt As Integer = 0 To fclsMain.classTableEntries.Length - 1

            Dim Add As Boolean = False

            ' A class entry's dataType serves as a unit-data index: it gives the candidate's name,
            ' and InTimeSlot and ValidAcCheck index unit data with it.
            VehNr = m_classTableEntries(Cnt).dataType
            searchStr = fclsMain.GetVehName(VehNr)

            ' Only entries passing these class-info tests reach the year, name, validity and
            ' DoNotAdd checks; the two branches below differ only in the InTimeSlot test.
            If (m_classTableEntries(Cnt).vuClassData.classInfo_(VU_DOMAIN) = 2) AndAlso
                        (m_classTableEntries(Cnt).vuClassData.classInfo_(VU_CLASS) = 6) AndAlso
                        (m_classTableEntries(Cnt).vuClassData.classInfo_(VU_TYPE) = 3) AndAlso
                        ((m_classTableEntries(Cnt).vuClassData.classInfo_(VU_STYPE) = subtype) Or chbAllTypes.Checked) AndAlso
                        (VehNr <= m_UnitDataEntries.Length) Then

                If chbYearFilter.Checked Then
                    If InTimeSlot(VehNr) Then
                        ' Leaving out the current name means the list offers only replacements.
                        If Not VehName = searchStr Then
                            If ((ValidAcCheck(VehNr) = True)) Then
                                If DoNotAdd(searchStr) = False Then
                                    Add = True
                                End If
                            End If
                        End If
                    End If
                Else ' no  year
                    If Not VehName = searchStr Then
                        If ((ValidAcCheck(VehNr) = True)) Then
                            If DoNotAdd(searchStr) = False Then
                                Add = True
                            End If
                        End If
                    End If
                End If

            End If

            ' Nothing checks for duplicates, so two class entries giving the same name both
            ' appear.
            If Add Then ' add only valid aircraft types
                cboAircraft.Items.Add(searchStr)
            End If

        Next

        cboAircraft.Sorted = True

    End Sub
    ''' <summary>
    ''' Checks the last other unit whose first vehicle type equals FlightUnit's. If no other unit
    ''' shares it, FlightUnit itself is checked.
    ''' </summary>
    Private Function ValidAcCheck(ByVal FlightUnit As Integer) As Boolean

        Dim FittingUnit As Integer = FlightUnit
        Dim VehTypeNr As Integer

        VehTypeNr = fclsMain.UnitDataEntries(FlightUnit).VehicleType(0)

        ' With no early exit the last match wins: if units 4, 7 and 9 share a first vehicle type,
        ' FlightUnit 7 resolves to 9 and FlightUnit 9 resolves to 7.
        For UnitCounter = 0 To fclsMain.UnitDataEntries.Length - 1

            If (VehTypeNr = fclsMain.UnitDataEntries(UnitCounter).VehicleType(0)) AndAlso (UnitCounter <> FlightUnit) Then
                FittingUnit = UnitCounter
            End If

        Next

        Return (fclsMain.ValidAcCheck(FittingUnit))
    End Function

    Private Function InTimeSlot(ByVal UnitNr As Integer) As Boolean

        ' False unless the unit index passes the range test and the selected year lies within the
        ' in-service span, both ends inclusive.
        InTimeSlot = False

        If (UnitNr >= 0) And (UnitNr <= m_UnitDataEntries.Length) Then

            Dim inServStart As UShort = m_UnitDataEntries(UnitNr).InServiceStart
            Dim inServEnd As Integer = m_UnitDataEntries(UnitNr).InServiceEnd

            ' An end year of 0 means no end: with start 1978 and end 0, year 1990 passes because
            ' 1978 <= 1990 <= 9999, while year 1970 fails.
            If inServEnd = 0 Then inServEnd = 9999

            If (inServStart <= numYearSelected.Value) _
                AndAlso (inServEnd >= numYearSelected.Value) Then
                InTimeSlot = True
            End If

        End If

    End Function
    ''' <summary>
    ''' Returns the first unit whose first vehicle type resolves to the named vehicle and whose own
    ''' class entry has classInfo_(VU_TYPE) = 3, or -1.
    ''' </summary>
    Private Function GetSquadUnitNr(ByVal Name As String) As Integer
        Dim counter As Integer
        Dim VehEntNr As Integer
        Dim VehTypeNr As Integer
        Dim UnitIndex As Integer
        Dim VehNr As Integer

        ' Unknown names return -1 at once, and the caller then leaves the labels unchanged.
        VehNr = GetVehNr(Name)

        If VehNr = -1 Then
            Return (-1)
        End If

        For counter = 0 To fclsMain.UnitDataEntries.Length - 1
            VehTypeNr = fclsMain.UnitDataEntries(counter).VehicleType(0)
            UnitIndex = fclsMain.UnitDataEntries(counter).Index
            ' A unit's first vehicle type is a class-table index; that entry's dataType is the
            ' vehicle-data index that GetVehNr returned for the name.
            VehEntNr = fclsMain.classTableEntries(VehTypeNr).dataType
            If (VehNr = VehEntNr) AndAlso (fclsMain.classTableEntries(UnitIndex).vuClassData.classInfo_(VU_TYPE) = 3) Then
                Return (counter)
            End If
        Next

        Return (-1)

    End Function

    Private Function GetVehNr(ByVal Name As String) As Integer
        Dim counter As Integer

        ' Linear search of fclsMain's vehicle data; the first entry whose Name equals the argument
        ' is returned, otherwise -1.
        For counter = 0 To fclsMain.VehicleDataEntries.Length - 1

            If Name = fclsMain.VehicleDataEntries(counter).Name Then

                Return (counter)
            End If
        Next

        Return (-1)

    End Function
    Private Function DoNotAdd(ByVal VehName As String) As Boolean

        ' Lower-casing first lets the "_empty" tests match any capitalisation.
        VehName = LCase(VehName)

        If VehName = "" Then
            Return True
        ElseIf Mid(VehName, VehName.Length, 1) = "*" Then
            Return True
        ElseIf VehName = "_empty slot" Then
            Return True
        ElseIf VehName = "_empty" Then
            Return True
        ElseIf InStr(VehName, "_empty") > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub ThisAcType(ByVal CT As Integer)

        ' With all types shown no single subtype applies, so the label is cleared.
        If chbAllTypes.Checked Then
            lblAcType.Text = ""
        Else
            Dim Domain As Integer = m_classTableEntries(CT).vuClassData.classInfo_(VU_DOMAIN)
            Dim ftrClass As Integer = m_classTableEntries(CT).vuClassData.classInfo_(VU_CLASS)
            Dim subtype As Integer = m_classTableEntries(CT).vuClassData.classInfo_(VU_TYPE)
            Dim spectype As Integer = m_classTableEntries(CT).vuClassData.classInfo_(VU_STYPE)
            Dim SpTypeTxt As String

            ' The four class-info values of CT are turned into text, "UNIT" is removed wherever it
            ' occurs and the ends are trimmed, so "UNIT ABC" becomes "ABC".
            SpTypeTxt = L.SubTypeToString(Domain, ftrClass, subtype, spectype)
            SpTypeTxt = SpTypeTxt.Replace("UNIT", "")
            SpTypeTxt = Trim(SpTypeTxt)

            lblAcType.Text = SpTypeTxt
        End If

    End Sub


End Class
End Namespace
