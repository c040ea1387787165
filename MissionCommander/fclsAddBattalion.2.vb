' Lets the user pick a battalion's unit type, owner, objective, orders, name number and division,
' and previews the placement on a map. Callers fill the class, unit, vehicle and objective tables
' and the starting values through the properties before the form loads. Load reads those values,
' fills the filter, country, order, type and objective lists, and selects the objective that
' matches the passed VU_ID. Change handlers then refill lists, recount objective points and
' redraw. The blnLoading and blnHoldDraw flags hold back refilling and drawing while controls are
' set from code. Apply calls SetObjective(True).
Imports MissionCommander.L
Imports BMSUtils
Imports dbwdp

Namespace MissionCommander
Partial Public Class fclsAddBattalion
    Inherits System.Windows.Forms.Form

    '===== Varibles needed BMSUtils library
    Public Property classTableEntries As F4Structs.Falcon4EntityClassType()
        Get
            ' Falcon class table indexed by VTE number. FillTypeList, FillRoster, the roster
            ' tooltip and model viewing all index into it. While it is Nothing, every FillTypeList
            ' call is skipped.
            Return m_classTableEntries
        End Get
        Set(ByVal value As F4Structs.Falcon4EntityClassType())
            m_classTableEntries = value
        End Set
    End Property
    Public Property UnitDataEntries As F4Structs.UnitClassDataType()
        Get
            ' Unit records indexed by UnitNr. FillRoster reads the VehicleType, NumElements and
            ' ElementFlags arrays of the selected unit for slots 0 to 15.
            Return m_UnitDataEntries
        End Get
        Set(ByVal value As F4Structs.UnitClassDataType())
            m_UnitDataEntries = value
        End Set
    End Property
    Public Property VehicleDataEntries As F4Structs.VehicleClassDataType()
        Get
            ' Vehicle records indexed by a class entry's dataType. They supply the roster names
            ' and in-service years.
            Return m_VehicleDataEntries
        End Get
        Set(ByVal value As F4Structs.VehicleClassDataType())
            m_VehicleDataEntries = value
        End Set
    End Property
    Public Property ObjectiveTable As BMSUtils.Objective()
        Get
            ' Objective records indexed by objNr, as used when the selected objective changes.
            Return m_ObjectiveTable
        End Get
        Set(ByVal value As BMSUtils.Objective())
            m_ObjectiveTable = value
        End Set
    End Property
    Public Property Objective As F4Structs.VU_ID
        Get
            ' In Load, a GetObjNr result of -1 marks a new map placement. Otherwise num_ is
            ' matched against the id taken from each objective list entry.
            Return m_Objective
        End Get
        Set(ByVal value As F4Structs.VU_ID)
            m_Objective = value
        End Set
    End Property
    Public Property Type As Integer
        Get
            Return m_Type
        End Get
        Set(ByVal value As Integer)
            ' CUShort raises OverflowException for values below 0 or above 65535, so negative
            ' types are rejected here.
            m_Type = CUShort(value)
        End Set
    End Property
    Public Property Country As Integer
        Get
            Return m_Country
        End Get
        Set(ByVal value As Integer)
            ' In Load this index is tried on cboCountry, and the code falls back to 1 when that
            ' fails. When an existing objective is passed, the objective's current owner replaces
            ' it.
            m_Country = value
        End Set
    End Property
    Public Property ByMap As Integer
        Get
            ' Nonzero means the location came from the map, so Load uses X, Y and Objective. Zero
            ' resets the country to 1 and the main map to origin 0,0 at zoom 1.
            Return m_ByMap
        End Get
        Set(ByVal value As Integer)
            m_ByMap = value
        End Set
    End Property
    Public Property NameId As Integer
        Get
            Return m_NameId
        End Get
        Set(ByVal value As Integer)
            ' CShort raises OverflowException outside -32768..32767. Load treats 0 as unset and
            ' shows 1234 instead.
            m_NameId = CShort(value)
        End Set
    End Property
    Public Property NameIdRandome As Short
        Get
            ' Only used when Multi is set. numName_ValueChanged keeps it more than 100 above
            ' NameId.
            Return m_NameIdRandome
        End Get
        Set(ByVal value As Short)
            m_NameIdRandome = value
        End Set
    End Property
    Public Property X As Integer
        Get
            Return m_X
        End Get
        Set(ByVal value As Integer)
            m_X = value
        End Set
    End Property
    Public Property Y As Integer
        Get
            Return m_Y
        End Get
        Set(ByVal value As Integer)
            m_Y = value
        End Set
    End Property
    Public Property Division As Integer
        Get
            Return m_Division
        End Get
        Set(ByVal value As Integer)
            m_Division = value
        End Set
    End Property
    Public Property Orders As Integer
        Get
            Return m_Orders
        End Get
        Set(ByVal value As Integer)
            m_Orders = value
        End Set
    End Property
    Public Property Multi As Boolean
        Get
            ' Chooses whether numNameRandome or lblBatType is shown in Load.
            Return m_Multi
        End Get
        Set(ByVal value As Boolean)
            m_Multi = value
        End Set
    End Property
    Public Property YearOn As Boolean
        Get
            ' Applied to chbYearFilter only on builds that pass the version check in Load. On
            ' older builds the filter is forced off.
            Return m_YearOn
        End Get
        Set(ByVal value As Boolean)
            m_YearOn = value
        End Set
    End Property
    Public Property YearSelected As Integer
        Get
            ' Load replaces values outside the control's range with 2015. Each change refills the
            ' type list and the roster.
            Return m_YearSelected
        End Get
        Set(ByVal value As Integer)
            m_YearSelected = value
        End Set
    End Property


#Region "===== Form events ====="
    ''' <summary>
    ''' Runs in a fixed order: first the gates and lists, then one of three placement paths, then
    ''' default selections, drawing and the timer. Later steps depend on the lists filled earlier.
    ''' </summary>
    Private Sub fclsAddBattalion_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' Keeps the filter and country change handlers from refilling lists while Load sets
        ' selections itself. It is cleared again after the placement paths.
        blnLoading = True
        fclsMain.SetBatLoc = False
        fclsMain.SelMapMode = 0
        ' Both the minor version and the build must pass. If they do not, the year controls are
        ' hidden and unchecked, so FillTypeList and FillRoster never filter by year.
        If fclsMain.MinorPart >= 38 And fclsMain.Build >= 43800125 Then
            chbYearFilter.Checked = m_YearOn
            ' Assigning a NumericUpDown Value outside Minimum..Maximum throws
            ' ArgumentOutOfRangeException, so out-of-range years are replaced with 2015 first.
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

        ' FillFilter must run before FillTypeList, which reads cboFilter.SelectedItem. Countries
        ' must be listed before m_Country is selected. Orders must be listed before index 10 is
        ' chosen below.
        FillFilter()
        FillCountry()
        FillOrders()

        '=== Pass variables from Main Form
        objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = fclsMain.CampW
        objC.CampH = fclsMain.CampH
        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta

        ' Three paths follow: a map point with no known objective, a map point on a known
        ' objective, or no map placement at all.
        If m_ByMap <> 0 Then
            If fclsMain.GetObjNr(m_Objective) = -1 Then
                'This is an addition so we need to look for an objective within the selected 
                'map location rather then set by objective.
                OwnerNr = m_Country
                '=== TEST for Type Filterings
                Try
                    ' An index outside the country list throws ArgumentOutOfRangeException, and
                    ' the catch falls back to country 1. The country change handler does nothing
                    ' here because blnLoading is set.
                    cboCountry.SelectedIndex = m_Country
                Catch ex As Exception
                    m_Country = 1
                    OwnerNr = m_Country
                End Try
                If Not m_classTableEntries Is Nothing Then FillTypeList()
                FillObjective()
                ' cboObjectives_SelectedIndexChanged has no blnLoading check, so selecting an
                ' entry here already runs SetObjective(False), the point counts and Draw.
                cboObjectives.SelectedItem = "No Objective (0)"
            Else
                ' The objective's current owner replaces whatever country the caller passed in.
                m_Country = fclsMain.GetObjCurrentOwner(m_Objective)

                OwnerNr = m_Country
                '=== TEST for Type Filterings
                Try
                    cboCountry.SelectedIndex = m_Country
                Catch ex As Exception
                    m_Country = 1
                    OwnerNr = m_Country
                End Try
                ' Reselects the country only when the index is inside the list, so this assignment
                ' cannot throw.
                If m_Country < cboCountry.Items.Count Then
                    cboCountry.SelectedIndex = m_Country
                End If
                If Not m_classTableEntries Is Nothing Then FillTypeList()
                FillObjective()
                Dim index As Integer = -1
                ' The first entry whose id text is numeric and equals num_ wins. For example, if
                ' GetIDFromObj returns "57" for entry 4 and num_ is 57, the index becomes 4.
                For t = 0 To cboObjectives.Items.Count - 1
                    Dim str As String = cboObjectives.Items(t)
                    str = GetIDFromObj(str)
                    If IsNumeric(str) Then
                        If m_Objective.num_ = CDbl(str) Then
                            index = t
                            Exit For
                        End If
                    End If
                Next t
                ' If the objective is not found in the list for this owner, the selection falls
                ' back to "No Objective (0)".
                If index <> -1 Then
                    '=== If the new batallion is on top of an existing objective without belonging to the objective
                    Try
                        cboObjectives.SelectedIndex = index
                    Catch ex As Exception
                        cboObjectives.SelectedItem = "No Objective (0)"
                    End Try
                Else
                    '=== no objective
                    cboObjectives.SelectedItem = "No Objective (0)"
                End If
            End If
            ' The coordinate labels are filled only on the two map paths.
            lblLocX.Text = CStr(m_X)
            lblLocY.Text = CStr(m_Y)
        Else
            m_Country = 1
            If Not m_classTableEntries Is Nothing Then FillTypeList()
            FillObjective()
            cboObjectives.SelectedItem = "No Objective (0)"
            ' Resets the main form's view, which the drawing board origin copies from
            ' fclsMain.MapPoint just below.
            fclsMain.MapPoint = New Point(0, 0)
            fclsMain.MapZoom = 1
        End If
        blnLoading = False

        '=== Update CanvasManipulation
        cntAddBatMap.DrawingBoard1.Origin = fclsMain.MapPoint

        '=== Fill all empty boxes
        If cboType.Items.Count > 0 Then
            ' Selecting a type runs SetType and CheckPtPoints through the type change handler.
            cboType.SelectedIndex = 0
        End If
        ' FillOrders sorts the list, so index 10 is the tenth entry in alphabetical order, not
        ' order number 10. The order handler turns that text into m_Orders.
        cboOrders.SelectedIndex = 10
        ' Setting numName raises numName_ValueChanged whenever the value changes, which writes
        ' m_NameId back and updates the name suffix label.
        If m_NameId = 0 Then
            numName.Value = 1234
        Else
            numName.Value = CInt(m_NameId)
        End If
        ' In multi mode, the random id is taken from the control's current value, because Load
        ' does not push m_NameIdRandome into the control.
        If m_Multi Then
            numNameRandome.Visible = True
            lblBatType.Visible = False
            m_NameIdRandome = CType(numNameRandome.Value, Short)
        Else
            numNameRandome.Visible = False
            lblBatType.Visible = True
        End If
        '=== Draw forms ===
        Draw()
        '=== Activate Timer
        Timer1.Interval = 5
        ' All three handlers run on every 5 ms tick of one timer, in the order they are added.
        AddHandler Timer1.Tick, AddressOf SetPosLabels
        AddHandler Timer1.Tick, AddressOf MouseContact
        AddHandler Timer1.Tick, AddressOf SetLocation
        Timer1.Start()
        '=== Set form width to the width of all controls including borders
        Me.Width = btnApply.Location.X + btnApply.Width + 35
        Me.Height = btnApply.Location.Y + btnApply.Height + 50
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region


#Region "===== Form Controls ====="

#Region "===== Buttons ====="
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ' Passes True, while the objective change handler passes False to the same routine.
        SetObjective(True)
    End Sub
    Private Sub btnViewModel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewModel.Click
        ' Resolves the model in steps: roster row as slot, unit VehicleType, class entry,
        ' dataType, vehicle record Index, class entry visType(0), HDR parent, first LOD number.
        ' Rows are added in slot order, so the row index equals the slot.
        Dim row As Integer = dgvRoster.CurrentRow.Index
        Dim VTE As Integer = m_UnitDataEntries(UnitNr).VehicleType(row)
        Dim DID As Integer = m_classTableEntries(VTE).dataType
        Dim VDE As Integer = m_VehicleDataEntries(DID).Index
        Dim VisId As Integer = m_classTableEntries(VDE).visType(0)
        Dim LodId As String = fclsMain.HDRTable.Parents(VisId).Lods(0).Nr
        ' Newer builds show the model through clsModelInBms with the vis id. Older builds use
        ' clsOglLod with the LOD number.
        If (fclsMain.MinorPart >= 35 And fclsMain.Build >= 20413) Then
            Dim objClsF4 As New BMSUtils.clsModelInBms With {.FalconDir = fclsMain.strFalconDir, .Theater = fclsMain.Theater}
            objClsF4.ViewModel(VisId, 0)
        Else
            Dim objClsOGL As New BMSUtils.clsOglLod With {
                .Build = fclsMain.Build, .ProgramPath = fclsMain.ProgramPath, .FalconDir = fclsMain.strFalconDir,
                .objectdir = fclsMain.objectdir}
            objClsOGL.ViewModel(LodId)
        End If
    End Sub
#End Region


#Region "===== Checkboxes ====="
    Private Sub chbAllObjectives_Click(sender As Object, e As System.EventArgs) Handles chbAllObjectives.Click
        ' Setting Checked from code does not raise Click, so the shared checkbox handler does not
        ' fire for each box. Draw runs once at the end.
        blnHoldDraw = True
        If chbAllObjectives.Checked Then
            ' All are checked
            chbAirDefence.Checked = True
            chbAirports.Checked = True
            chbArmyBase.Checked = True
            chbBridge.Checked = True
            chbCCC.Checked = True
            chbChemical.Checked = True
            chbCity.Checked = True
            chbDepot.Checked = True
            chbFactory.Checked = True
            chbFortification.Checked = True
            chbHarts.Checked = True
            chbHighwayStrips.Checked = True
            chbMaritimePatrol.Checked = True
            chbNuclearPlant.Checked = True
            chbPort.Checked = True
            chbPowerPlant.Checked = True
            chbRadar.Checked = True
            chbRadioTower.Checked = True
            chbRefinery.Checked = True
            chbTown.Checked = True
            chbVillage.Checked = True
        Else
            chbAirDefence.Checked = False
            chbAirports.Checked = False
            chbArmyBase.Checked = False
            chbBridge.Checked = False
            chbCCC.Checked = False
            chbChemical.Checked = False
            chbCity.Checked = False
            chbDepot.Checked = False
            chbFactory.Checked = False
            chbFortification.Checked = False
            chbHarts.Checked = False
            chbHighwayStrips.Checked = False
            chbMaritimePatrol.Checked = False
            chbNuclearPlant.Checked = False
            chbPort.Checked = False
            chbPowerPlant.Checked = False
            chbRadar.Checked = False
            chbRadioTower.Checked = False
            chbRefinery.Checked = False
            chbTown.Checked = False
            chbVillage.Checked = False
        End If
        blnHoldDraw = False
        Draw()
    End Sub

    Private Sub chbNames_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chbHighwayStrips.Click, chbAirports.Click, chbNames.Click, chbPort.Click,
        chbBridge.Click, chbRadioTower.Click, chbCCC.Click, chbDepot.Click, chbVillage.Click, chbTown.Click,
        chbCity.Click, chbNuclearPlant.Click, chbPowerPlant.Click, chbAirDefence.Click, chbRadar.Click,
        chbFortification.Click, chbHarts.Click, chbArmyBase.Click, chbRefinery.Click, chbFactory.Click,
        chbChemical.Click, chbMaritimePatrol.Click
        ' Shared by the names box and every objective-type box. Each click calls
        ' CheckAllObjectives and then redraws.
        CheckAllObjectives()
        Draw()
    End Sub

    Private Sub chbYearFilter_Click(sender As Object, e As EventArgs) Handles chbYearFilter.Click
        ' An indeterminate state counts as on. Only the type list is refilled here, while a year
        ' value change also refills the roster.
        If chbYearFilter.CheckState = CheckState.Unchecked Then m_YearOn = False Else m_YearOn = True
        If Not m_classTableEntries Is Nothing Then FillTypeList()
    End Sub
#End Region


#Region "==== combo boxes ===="
    Private Sub cboFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cboFilter.SelectedIndexChanged
        ' Load fills the type list itself after FillFilter selects "All", so changes raised during
        ' loading are ignored.
        If Not blnLoading Then
            If Not m_classTableEntries Is Nothing Then FillTypeList()
        End If
    End Sub
    Private Sub cboType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cboType.SelectedIndexChanged
        ' Not gated by blnLoading, so it also runs when FillTypeList selects index 0 during Load.
        SetType()
        CheckPtPoints()
    End Sub
    Private Sub cboObjectives_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cboObjectives.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        ' objNr as left by SetObjective(False) decides the branch below, where -1 means no
        ' objective.
        SetObjective(False)
        lblSamCapable.Text = "Obj is SAM capable: NO"
        If objNr <> -1 Then
            If fclsMain.ObjSamCap(m_ObjectiveTable(objNr).obj_flags) Then _
                lblSamCapable.Text = "Obj is SAM capable: Yes"


            ' The entity type minus ENTITY_TYPE_OFFSET is the objective type passed to
            ' GetObjPtCount. The SAM and AAA count fields are set before CheckPtPoints runs.
            Dim objtype As Integer = CType(m_ObjectiveTable(objNr), CampaignBase).entityType - ENTITY_TYPE_OFFSET

            SamRadPt = fclsMain.GetObjPtCount(objtype, 4, 7)
            lblSamRadPtVal.Text = SamRadPt
            SamPt = fclsMain.GetObjPtCount(objtype, 4, 4)
            lblSamPtVal.Text = SamPt
            SamSupPt = fclsMain.GetObjPtCount(objtype, 4, 9)
            lblSamSupPtVal.Text = SamSupPt

            AaaRadPt = fclsMain.GetObjPtCount(objtype, 6, 7)
            lblAaaRadPtVal.Text = AaaRadPt
            AaaPt = fclsMain.GetObjPtCount(objtype, 6, 6)
            lblAaaPtVal.Text = AaaPt
            AaaSupPt = fclsMain.GetObjPtCount(objtype, 6, 9)
            lblAaaSupPtVal.Text = AaaSupPt
        Else
            ' With no objective, every count is zero and the value labels are blank.
            SamRadPt = 0
            SamPt = 0
            SamSupPt = 0
            lblSamRadPtVal.Text = ""
            lblSamPtVal.Text = ""
            lblSamSupPtVal.Text = ""
            AaaRadPt = 0
            AaaPt = 0
            AaaSupPt = 0
            lblAaaRadPtVal.Text = ""
            lblAaaPtVal.Text = ""
            lblAaaSupPtVal.Text = ""
        End If
        ' Points are checked first, then the map location is set, then the map is redrawn.
        CheckPtPoints()
        SetMapLocation()
        Draw()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub cboCountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cboCountry.SelectedIndexChanged
        If Not blnLoading Then
            Me.Cursor = Cursors.WaitCursor
            ' FillCountry adds teams in TeamTable order, so the list index is the team number. The
            ' objective list is refilled for the new owner, but the type list is not.
            m_Country = cboCountry.SelectedIndex
            OwnerNr = m_Country

            SetFlagPicture()

            FillObjective()
            Draw()
            Me.Cursor = Cursors.Arrow
        End If
    End Sub
    Private Sub cboOrders_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cboOrders.SelectedIndexChanged
        ' The order is read from the text, not the index, because the orders list is sorted.
        m_Orders = L.OrdersInteger(cboOrders.Text)
    End Sub

#End Region


#Region "===== Numeric Up/Down mask ====="
    Private Sub numName_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles numName.ValueChanged
        ' The name id is stored as a Short after the suffix label is updated.
        lblNameInfo.Text = L.GetNumExt(CInt(numName.Value))
        m_NameId = CType(numName.Value, Short)
        If m_Multi Then
            ' Keeps the random id more than 100 above the name id. For example, with name 1234 and
            ' random 1300, the random id becomes 1334.
            If numNameRandome.Value <= (numName.Value + 100) Then _
                numNameRandome.Value = numName.Value + 100
        End If
    End Sub
    Private Sub numNameRandome_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles numNameRandome.ValueChanged
        m_NameIdRandome = CType(numNameRandome.Value, Short)
    End Sub
    Private Sub numDivision_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles numDivision.ValueChanged
        m_Division = CInt(numDivision.Value)
        lblDivInfo.Text = L.GetNumExt(CInt(numDivision.Value))
    End Sub
    Private Sub numYearSelected_ValueChanged(sender As Object, e As EventArgs) Handles numYearSelected.ValueChanged
        ' A year change refills both the type list and the roster, which uses the current UnitNr.
        m_YearSelected = CInt(numYearSelected.Value)
        If Not m_classTableEntries Is Nothing Then
            FillTypeList()
            FillRoster()
        End If
    End Sub
#End Region


#Region "===== data gridview mask ====="
    Private Sub dgvRoster_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles dgvRoster.MouseMove
        ' Skips the tooltip work while the left button is held, outside any row, or when the row
        ' is the same as last time. RosterRow caches the last hovered row.
        Dim hti = dgvRoster.HitTest(e.X, e.Y)
        If e.Button = MouseButtons.Left Then Exit Sub
        If hti.RowIndex = -1 Then Exit Sub
        Dim rownr As Integer = hti.RowIndex
        If rownr = RosterRow Then Exit Sub
        RosterRow = rownr
        If rownr < 0 Then Exit Sub
        ' Moves to column 0 so that CurrentCell.Value is the slot number that FillRoster wrote
        ' there.
        dgvRoster.CurrentCell = dgvRoster(0, rownr)
        '====< Get Vehicle from VehicleType >====
        Dim row As Integer = CInt(dgvRoster.CurrentCell.Value)
        Dim VTE As Integer
        ' A slot past the end of VehicleType gives -1, which skips the lookup and leaves "No extra
        ' info".
        If row < m_UnitDataEntries(UnitNr).VehicleType.Length Then
            VTE = m_UnitDataEntries(UnitNr).VehicleType(row)
        Else
            VTE = -1
        End If
        '====< Start Tooltip >====
        Dim VehDescription As Object = ""
        Dim VehInServiceDate As Object = ""
        Dim VehToolTipText As Object = "No extra info"
        ttpVehicle.Hide(dgvRoster)
        ' When either field is present, the tooltip reads "<in-service date>, <description>". When
        ' both are empty it reads "No extra info".
        If VTE >= 0 And VTE < m_classTableEntries.Length Then
            VehDescription = fclsMain.GetVehDescription(VTE)
            VehInServiceDate = fclsMain.GetVehInServiceDate(VTE)
            If VehInServiceDate = "" And VehDescription = "" Then
                VehToolTipText = "No extra info"
            Else
                VehToolTipText = VehInServiceDate & ", " & VehDescription
            End If
        End If
        ttpVehicle.SetToolTip(dgvRoster, VehToolTipText)
    End Sub
#End Region

#End Region


#Region "===== Methods ====="
    '===== Filter Campaign Ojectives to be added
    Private Sub FillFilter()
        ' Collects subtype names 1 to 15, removes "UNIT", trims and sorts them alphabetically,
        ' then puts "All" first. The array grows by one element per name.
        Dim ary() As String = {}
        cboFilter.Items.Clear()
        For i = 1 To 15
            Dim str As String = SubTypeToString(3, 6, 3, i)
            str = str.Replace("UNIT", "")
            str = Trim(str)
            Array.Resize(ary, ary.Length + 1)
            ary(ary.Length - 1) = str
        Next i
        Array.Sort(ary)
        cboFilter.Items.Add("All")
        For i = 0 To ary.Length - 1
            cboFilter.Items.Add(ary(i))
        Next i
        ' An empty list would make index 0 throw, so the error is swallowed.
        Try
            cboFilter.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub
    '===== Add countries to dropdownbox depending on the super setting
    Private Sub FillCountry()
        cboCountry.Items.Clear()
        ' One entry per team, in TeamTable order. Index 1 is preselected only when there are more
        ' than two entries.
        For t = 0 To fclsMain.TeamTable.Length - 1
            cboCountry.Items.Add(FixName(fclsMain.TeamTable(t).name))
        Next t
        If cboCountry.Items.Count > 2 Then
            cboCountry.SelectedIndex = 1
        End If
    End Sub
    '===== Fill filtered lists
    Private Sub FillTypeList()
        Dim vteNr As Integer
        Dim vehname As String
        Dim batname As String
        Dim UnitCAT As Integer
        ' Adds back the "UNIT " prefix that FillFilter removed, so the chosen name converts to a
        ' subtype number. A result of -1 means no subtype filter.
        Dim UnitFilter As String = "UNIT " & cboFilter.SelectedItem
        Dim UnitSubFilter As Integer

        UnitSubFilter = SubTypeToInteger(3, 6, 3, UnitFilter)

        cboType.Items.Clear()
        '=== Fill cboType with all Unit defined in Falcon4.ucd file
        For i = 0 To m_UnitDataEntries.Length - 1
            vteNr = m_UnitDataEntries(i).Index 'VTE Nr of unit

            ' Keeps only units whose class entry is in range and has domain 3 and type 1. Entries
            ' read "<vehicle> <battalion> (CT:<vte>)", for example "... (CT:812)". GetVehName
            ' receives the unit index i.
            If vteNr >= 0 And vteNr < m_classTableEntries.Length Then 'If vehicle is y.y.3.6
                If (m_classTableEntries(vteNr).vuClassData.classInfo_(VU_DOMAIN) = 3) AndAlso
                   (m_classTableEntries(vteNr).vuClassData.classInfo_(VU_TYPE) = 1) Then
                    If UnitSubFilter = -1 Then
                        '===== Test for YearSelect
                        If chbYearFilter.Checked Then
                            '=== Only take into considration cases with years
                            If InTimeSlot(i) Then
                                vehname = fclsMain.GetVehName(i)
                                batname = FixName(m_UnitDataEntries(i).Name)
                                If Not DoNotAdd(vehname) Then cboType.Items.Add(vehname & " " & batname & " (CT:" & vteNr & ")")
                            End If
                        Else
                            vehname = fclsMain.GetVehName(i)
                            batname = FixName(m_UnitDataEntries(i).Name)
                            If Not DoNotAdd(vehname) Then cboType.Items.Add(vehname & " " & batname & " (CT:" & vteNr & ")")
                        End If
                    Else
                        ' With a filter chosen, the class entry's VU_STYPE must equal the subtype
                        ' number.
                        UnitCAT = m_classTableEntries(vteNr).vuClassData.classInfo_(VU_STYPE)
                        If UnitSubFilter = UnitCAT Then
                            '===== Test for YearSelect
                            If chbYearFilter.Checked Then
                                '=== Only take into considration cases with years
                                If InTimeSlot(i) Then
                                    vehname = fclsMain.GetVehName(i)
                                    batname = FixName(m_UnitDataEntries(i).Name)
                                    If Not DoNotAdd(vehname) Then cboType.Items.Add(vehname & " " & batname & " (CT:" & vteNr & ")")
                                End If
                            Else
                                vehname = fclsMain.GetVehName(i)
                                batname = FixName(m_UnitDataEntries(i).Name)
                                If Not DoNotAdd(vehname) Then cboType.Items.Add(vehname & " " & batname & " (CT:" & vteNr & ")")
                            End If
                        End If
                    End If
                End If
            End If
        Next
        ' Sorting is applied once all items are added. Selecting index 0 fires the type change
        ' handler, and the catch covers an empty list.
        cboType.Sorted = True
        Try
            cboType.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub
    '===== Add orders to dropbox
    Private Sub FillOrders()
        cboOrders.Items.Clear()
        ' Adds order strings 0 to 12 and then sorts them, so positions in the list no longer match
        ' order numbers.
        For t = 0 To 12
            cboOrders.Items.Add(OrdersString(t))
        Next t
        cboOrders.Sorted = True
    End Sub
    '===== Fill roster box
    Private Sub FillRoster()
        ' Builds 16 rows, one per slot. VTE 0 marks an empty slot. Names have NUL characters
        ' replaced with spaces and are trimmed. In-service years default to 0..9999, and an end
        ' year of 0 is treated as 9999.
        Dim bt As New BitArray(32)
        Dim num As String = 0
        Dim InServiceStart As Integer
        Dim InServiceEnd As Integer
        Dim VTE As Integer                      'Vehicle (type)
        Dim DID As Integer
        Dim VehName As String
        Dim ColShifter As String = 0
        Dim VehTypeAir As String
        Dim ReplaceChar As Char = Chr(0)
        Dim UseChar As Char = " "c
        dgvRoster.Rows.Clear()
        Dim slot As Integer
        For slot = 0 To 15
            InServiceStart = 0
            InServiceEnd = 9999
            VTE = m_UnitDataEntries(UnitNr).VehicleType(slot)
            If VTE = 0 Then
                VehName = ""
            Else
                DID = m_classTableEntries(VTE).dataType
                VehName = m_VehicleDataEntries(DID).Name
                VehName = VehName.Replace(ReplaceChar, UseChar)
                VehName = Trim(VehName)
                InServiceStart = m_VehicleDataEntries(DID).InServiceStart
                InServiceEnd = m_VehicleDataEntries(DID).InServiceEnd
                If InServiceEnd = 0 Then InServiceEnd = 9999
            End If
            ' NumElements is divided by 256 and the result is kept as text. For example, 768 gives
            ' "3" and 512 gives "2". Only 0 to 3 map to the two bits below.
            num = m_UnitDataEntries(UnitNr).NumElements(slot) / 256

            '=== V = trQualityFactor
            '1 = set value of true to line 1 of roster
            '2 = set value of true to line 2 of roster
            '=== converts value to boolian
            Dim V1 As Boolean
            Dim V2 As Boolean

            If num = 0 Then
                V1 = False
                V2 = False
            ElseIf num = 1 Then
                V1 = True
                V2 = False
            ElseIf num = 2 Then
                V1 = False
                V2 = True
            ElseIf num = 3 Then
                V1 = True
                V2 = True
            End If

            ' Slot s writes bits 2s and 2s+1. For example, slot 3 with count 2 clears bit 6 and
            ' sets bit 7.
            If slot = 0 Then
                bt.Set(0, V1)
                bt.Set(1, V2)
            ElseIf slot = 1 Then
                bt.Set(2, V1)
                bt.Set(3, V2)
            ElseIf slot = 2 Then
                bt.Set(4, V1)
                bt.Set(5, V2)
            ElseIf slot = 3 Then
                bt.Set(6, V1)
                bt.Set(7, V2)
            ElseIf slot = 4 Then
                bt.Set(8, V1)
                bt.Set(9, V2)
            ElseIf slot = 5 Then
                bt.Set(10, V1)
                bt.Set(11, V2)
            ElseIf slot = 6 Then
                bt.Set(12, V1)
                bt.Set(13, V2)
            ElseIf slot = 7 Then
                bt.Set(14, V1)
                bt.Set(15, V2)
            ElseIf slot = 8 Then
                bt.Set(16, V1)
                bt.Set(17, V2)
            ElseIf slot = 9 Then
                bt.Set(18, V1)
                bt.Set(19, V2)
            ElseIf slot = 10 Then
                bt.Set(20, V1)
                bt.Set(21, V2)
            ElseIf slot = 11 Then
                bt.Set(22, V1)
                bt.Set(23, V2)
            ElseIf slot = 12 Then
                bt.Set(24, V1)
                bt.Set(25, V2)
            ElseIf slot = 13 Then
                bt.Set(26, V1)
                bt.Set(27, V2)
            ElseIf slot = 14 Then
                bt.Set(28, V1)
                bt.Set(29, V2)
            ElseIf slot = 15 Then
                bt.Set(30, V1)
                bt.Set(31, V2)
            End If

            ' The 32 bits fill the first four bytes, which BitConverter reads as one integer.
            ' MaxRoster is recomputed on each pass, so after slot 15 it holds every slot. For
            ' example, slot 0 at 3 and slot 1 at 1 give 7.
            Dim bytes(4) As Byte
            bt.CopyTo(bytes, 0)
            MaxRoster = BitConverter.ToInt32(bytes, 0)

            '=== Add the number of elements selected to the name
            If VehName = "" Then
                If Not IsNumeric(num) Then
                    num = ""
                ElseIf num = 0 Then
                    num = ""
                End If
                If Not IsNumeric(ColShifter) Then
                    ColShifter = ""
                ElseIf ColShifter = 0 Then
                    ColShifter = ""
                End If
            End If
            '=== Set type of vehicle
            VehTypeAir = ""
            ' Element flags decide the R, L or A letter, and the first matching test wins.
            If fclsMain.VehIsRad(VTE, m_UnitDataEntries(UnitNr).ElementFlags(slot)) Then
                VehTypeAir = "R"
            ElseIf fclsMain.VehIsLauncher(VTE, m_UnitDataEntries(UnitNr).ElementFlags(slot)) Then
                VehTypeAir = "L"
            ElseIf fclsMain.VehIsAAA(VTE, m_UnitDataEntries(UnitNr).ElementFlags(slot)) Then
                VehTypeAir = "A"
            End If
            dgvRoster.Rows.Add(slot, VehName, num, VehTypeAir)
            'v0.5.20.726 make it so that all but vehicles within timeslot are marked yellow
            If chbYearFilter.Checked Then
                If (InServiceStart > numYearSelected.Value) Or (InServiceEnd < numYearSelected.Value) Then
                    dgvRoster.Rows(slot).DefaultCellStyle.BackColor = Color.Yellow
                End If
            End If
        Next

        dgvRoster.Height = 375
        If dgvRoster.Rows.Count > 16 Then
            dgvRoster.Width = 258 '240
        Else
            dgvRoster.Width = 258 '240
        End If

        ' Leaves the first row's count column as the current cell.
        dgvRoster.CurrentCell = dgvRoster(2, 0)
    End Sub
#End Region

End Class
End Namespace
