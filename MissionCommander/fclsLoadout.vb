' Windows Forms dialog for editing the weapon loadout of a flight of one to four aircraft, each
' held as a table of 16 hardpoint slots. The caller sets the data tables, AcNr, NrOfAc and Loadout
' before showing it. On Load the form copies Loadout into the per-aircraft tables, builds a cache
' of the stores this aircraft type can carry, fills the grid and drops the hardpoint columns the
' aircraft lacks. Clicking a hardpoint cell cycles that store's count on that hardpoint for the
' selected member and copies the slot to every other selected member. It then recomputes row
' tallies, weight, drag and fuel. Apply writes the tables back into Loadout and then forces the
' hardpoints that the vehicle data fixes.
Imports BMSUtils
Imports BMSUtils.F4Structs

Namespace MissionCommander
Public Class fclsLoadout
    Private L As New CampLib
    ''' <summary>
    ''' Stays true for the whole Load handler, so that cboType_SelectedIndexChanged ignores the
    ''' index changes made during setup; the grid is filled by SetSeat instead.
    ''' </summary>
    Private blnLoading As Boolean
    Private m_Close As Boolean
    Private m_Version As Boolean
    ''' <summary>
    ''' Incoming and outgoing loadouts. There is either one entry shared by the whole flight or one
    ''' entry per aircraft, each with WeaponID and WeaponCount arrays indexed by hardpoint slot.
    ''' FillLoadout needs these arrays to have at most 16 entries.
    ''' </summary>
    Private m_Loadout() As LoadoutStruct
    ''' <summary>
    ''' Seat numbers start at 1, as in the Seat enum. Load resets this to 1 when the incoming
    ''' loadouts differ.
    ''' </summary>
    Private m_PilotSeat As Integer
    Private m_classTableEntries() As Falcon4EntityClassType
    ''' <summary>
    ''' Indexed by weapon ID. The WeaponID, Pylon and Rack values in every loadout slot are indices
    ''' into this array, and StoresStr.ID is too.
    ''' </summary>
    Private m_WeaponDataEntries() As WeaponClassDataType
    Private m_WeaponListDataTable() As WeaponListDataType
    Private m_SimWeaponDataEntries() As SimWeaponDataType
    Private m_UnitDataEntries() As UnitClassDataType
    Private m_VehicleDataEntries() As VehicleClassDataType
    ''' <summary>
    ''' Index into m_VehicleDataEntries of the aircraft type being loaded. Every hardpoint, weight
    ''' and fuel lookup in the form goes through it, so it must be valid before Load.
    ''' </summary>
    Private m_AcNr As Integer
    ''' <summary>
    ''' Flight size. The handled values are 1 to 4: it sizes Aircraft on Load, decides which seat
    ''' labels are enabled and limits which selection flags may stay set.
    ''' </summary>
    Private m_NrOfAc As Integer

    ''' <summary>
    ''' One carriable store for the current aircraft type, built by FillStores. ID is the index into
    ''' m_WeaponDataEntries, Type and sType feed GetWpnCat, and HardPoint1 to HardPoint15 hold the
    ''' largest count loadable on that hardpoint, where 0 means it cannot go there.
    ''' </summary>
    Private Structure StoresStr
        Public ID As Long             'internal ID, based on order in classtable
        Public Name() As Char
        Public Type As Long           'Weaponclass Main
        Public sType As Long          'Weaponclass Sub
        Public Weight As Long
        Public Fuel As Long
        Public Stock As Short         'Max amound per Packages
        Public DragFactor As Double   'DragIndex
        Public HardPoint1 As Short    'Max amound to load on HPt1
        Public HardPoint2 As Short
        Public HardPoint3 As Short
        Public HardPoint4 As Short
        Public HardPoint5 As Short
        Public HardPoint6 As Short
        Public HardPoint7 As Short
        Public HardPoint8 As Short
        Public HardPoint9 As Short
        Public HardPoint10 As Short
        Public HardPoint11 As Short
        Public HardPoint12 As Short
        Public HardPoint13 As Short
        Public HardPoint14 As Short
        Public HardPoint15 As Short
    End Structure
    ''' <summary>
    ''' FillStores resizes this to zero and then grows it by one entry per carriable weapon, so its
    ''' length after Load is the number of stores found, not 65.
    ''' </summary>
    Private StoresList(64) As StoresStr

    ''' <summary>
    ''' One hardpoint slot of one aircraft. WeaponID and WeaponCount mirror LoadoutStruct. Pylon and
    ''' Rack are weapon IDs whose weight and drag WeightsDragsFuel adds, and Type holds the store's
    ''' VU type taken from StoresList.
    ''' </summary>
    Private Structure LoadoutExtended
        Public WeaponID As Integer
        Public WeaponCount As Integer
        Public Pylon As Integer
        Public Rack As Integer
        Public Type As Integer
    End Structure

    ''' <summary>
    ''' Wrapper that gives each flight member its own slot table, sized to 16 slots on Load.
    ''' </summary>
    Private Structure AC
        Public LoadoutTable() As LoadoutExtended
    End Structure

    ''' <summary>
    ''' Seat numbers sit one above the Aircraft index of the same member: Lead is Aircraft(0) and
    ''' Elm Wing is Aircraft(3).
    ''' </summary>
    Private Enum Seat As Integer
        Lead = 1
        Wing = 2
        ElemLead = 3
        ElemWing = 4
    End Enum

    Public Structure RackGroup
        Public nentries As Integer
        Public entries As Integer
    End Structure

    Public Structure RackObject
        Public CTid As Integer
        Public maxoccupancy As Integer
    End Structure

    ''' <summary>
    ''' Scratch copy of the selected member's slots, refilled by each WeightsDragsFuel call. Its
    ''' length also sets how many slots SaveLoadout copies back, so it must stay at 16.
    ''' </summary>
    Private LoadoutTable(15) As LoadoutExtended  ' Weapons
    ''' <summary>
    ''' One entry per flight member: index 0 Lead, 1 Wing, 2 Elm Lead, 3 Elm Wing. The copy branches
    ''' in FillLoadoutTable address these indices directly.
    ''' </summary>
    Private Aircraft() As AC        ' Array of LoadoutTable

    ''' <summary>
    ''' Bounds supplied by the caller through Loc, W and H. The Shown handler centres this form on
    ''' that rectangle.
    ''' </summary>
    Private m_Location As Point
    Private m_Width As Integer
    Private m_Height As Integer

    Private OldRow As Integer
    ''' <summary>
    ''' Grid row of the last clicked hardpoint cell. FillLoadoutTable writes the new count or X into
    ''' this row, and FillDataGridView resets it to 0.
    ''' </summary>
    Private ActiveRow As Integer
    ''' <summary>
    ''' Hardpoint number taken from the clicked column's header, and used as the slot index into
    ''' LoadoutTable and as the selector for the StoresList limit.
    ''' </summary>
    Private ActiveHpt As Integer
    Private ActiveCell As Point


    ''' <summary>
    ''' Base drag that is added to the stores' drag to give TotalDrag.
    ''' </summary>
    Private PlaneDrag As Integer = 1   ' Temp, later should be delivered from DataTable
    ''' <summary>
    ''' Totals computed by WeightsDragsFuel for the selected member and shown by FillLabels; all
    ''' weights share the units of the vehicle and weapon tables.
    ''' </summary>
    Private EmptyWeight As Integer
    Private LoadWeight As Integer
    Private GrossWeight As Integer
    Private MaxWeight As Integer
    Private LoadDrag As Integer
    Private TotalDrag As Integer
    Private IntFuel As Integer
    Private ExtFuel As Integer
    Private TotalFuel As Integer
    ''' <summary>
    ''' Running per-row sums written by TallyStores, indexed by hardpoint column minus one and grid
    ''' row.
    ''' </summary>
    Private Tally(16, 64) As Integer
    ''' <summary>
    ''' Selection flags for the four members. An edit to the member that SelectedAc picks is copied
    ''' to every other member whose flag is set, so the set flags mark the aircraft that share
    ''' edits.
    ''' </summary>
    Private blnLead As Boolean
    Private blnWing As Boolean
    Private blnElmLead As Boolean
    Private blnElmWing As Boolean
    ''' <summary>
    ''' Top visible grid row, saved on each cell click and restored at the end of ChangeLoadout so
    ''' that the list does not jump after the update.
    ''' </summary>
    Private DispRow As Integer

    ''' <summary>
    ''' When SaveLoadout grows the array, ReDim Preserve assigns a new array to m_Loadout. Callers
    ''' should read this property again after Apply rather than keep the array they passed in.
    ''' </summary>
    Public Property Loadout() As LoadoutStruct()
        Get
            Return m_Loadout
        End Get
        Set(ByVal value() As LoadoutStruct)
            m_Loadout = value
        End Set
    End Property

    Public Property ClassTableEntries() As Falcon4EntityClassType()
        Get
            Return m_classTableEntries
        End Get
        Set(ByVal value() As Falcon4EntityClassType)
            m_classTableEntries = value
        End Set
    End Property

    Public Property WeaponDataEntries() As WeaponClassDataType()
        Get
            Return m_WeaponDataEntries
        End Get
        Set(ByVal value() As WeaponClassDataType)
            m_WeaponDataEntries = value
        End Set
    End Property

    Public Property WeaponListDataTable() As WeaponListDataType()
        Get
            Return m_WeaponListDataTable
        End Get
        Set(ByVal value() As WeaponListDataType)
            m_WeaponListDataTable = value
        End Set
    End Property

    Public Property SimWeaponDataEntries() As SimWeaponDataType()
        Get
            Return m_SimWeaponDataEntries
        End Get
        Set(ByVal value() As SimWeaponDataType)
            m_SimWeaponDataEntries = value
        End Set
    End Property

    Public Property UnitDataEntries() As UnitClassDataType()
        Get
            Return m_UnitDataEntries
        End Get
        Set(ByVal value() As UnitClassDataType)
            m_UnitDataEntries = value
        End Set
    End Property

    Public Property VehicleDataEntries() As VehicleClassDataType()
        Get
            Return m_VehicleDataEntries
        End Get
        Set(ByVal value() As VehicleClassDataType)
            m_VehicleDataEntries = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set, together with the data tables, NrOfAc and Loadout, before the form loads,
    ''' because the Load handler reads all of them.
    ''' </summary>
    Public Property AcNr() As Integer
        Get
            Return m_AcNr
        End Get
        Set(ByVal value As Integer)
            m_AcNr = value
        End Set
    End Property

    Public Property NrOfAc() As Integer
        Get
            Return m_NrOfAc
        End Get
        Set(ByVal value As Integer)
            m_NrOfAc = value
        End Set
    End Property

    Public Property Loc() As Point
        Get
            Return m_Location
        End Get
        Set(ByVal value As Point)
            m_Location = value
        End Set
    End Property

    Public Property W() As Integer
        Get
            Return m_Width
        End Get
        Set(ByVal value As Integer)
            m_Width = value
        End Set
    End Property

    Public Property H() As Integer
        Get
            Return m_Height
        End Get
        Set(ByVal value As Integer)
            m_Height = value
        End Set
    End Property

    Public Property PilotSeat() As Integer
        Get
            Return m_PilotSeat
        End Get
        Set(ByVal value As Integer)
            m_PilotSeat = value
        End Set
    End Property

    Public Property DoClose() As Boolean
        Get
            Return m_Close
        End Get
        Set(ByVal value As Boolean)
            m_Close = value
        End Set
    End Property

    Public Property Version() As Boolean
        Get
            Return m_Version
        End Get
        Set(ByVal value As Boolean)
            m_Version = value
        End Set
    End Property

    ''' <summary>
    ''' Double buffering, with all painting done in WM_PAINT, cuts flicker during the frequent grid
    ''' repaints that SetColor and the refills cause.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.DoubleBuffer, True)
    End Sub

    ''' <summary>
    ''' Setup runs in this order: size the member tables, pick the filter, choose the selected
    ''' members, cache the stores, copy in the loadouts, fill the grid through SetSeat, colour the
    ''' seat labels and then drop hardpoint columns. FillStores has to come before FillLoadout and
    ''' SetSeat, because both look up StoresList.
    ''' </summary>
    Private Sub fclsLoadout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        blnLoading = True

        ' Lets initialise what i need
        ' Array resize

        ReDim Preserve Aircraft(m_NrOfAc - 1)
        ' Each member gets slots 0 to 15, so slot numbers equal hardpoint numbers; slot 0 has no
        ' grid column.
        For I = 0 To Aircraft.Length - 1
            ReDim Preserve Aircraft(I).LoadoutTable(15)
        Next I

        ' Set mode to Loadout
        If cboType.Items.Count >= 4 Then
            ' Filter indices as FillDataGridView reads them: 0 Loadout, 1 A-A, 2 A-G, 3 Other, 4
            ' All. Because blnLoading is set, this change does not fill the grid yet.
            cboType.SelectedIndex = 4   'All
        Else
            cboType.SelectedIndex = 1   'A-A
        End If

        ' Set start Seat for pilot
        If CheckSameLoadout() = True Then
            ' When every incoming loadout is identical, all existing members start selected, so
            ' the first edit applies to the whole flight.
            If m_NrOfAc = 1 Then
                blnLead = True : blnWing = False : blnElmLead = False : blnElmWing = False
            ElseIf m_NrOfAc = 2 Then
                blnLead = True : blnWing = True : blnElmLead = False : blnElmWing = False
            ElseIf m_NrOfAc = 3 Then
                blnLead = True : blnWing = True : blnElmLead = True : blnElmWing = False
            ElseIf m_NrOfAc = 4 Then
                blnLead = True : blnWing = True : blnElmLead = True : blnElmWing = True
            End If
        Else
            ' If the loadouts differ, only the Lead starts selected, so each member is edited on
            ' its own and no member's loadout is copied over another's.
            m_PilotSeat = 1
            If m_PilotSeat = 1 Then
                blnLead = True : blnWing = False : blnElmLead = False : blnElmWing = False
            ElseIf m_PilotSeat = 2 Then
                blnLead = False : blnWing = True : blnElmLead = False : blnElmWing = False
            ElseIf m_PilotSeat = 3 Then
                blnLead = False : blnWing = False : blnElmLead = True : blnElmWing = False
            ElseIf m_PilotSeat = 4 Then
                blnLead = False : blnWing = False : blnElmLead = False : blnElmWing = True
            End If
        End If

        ' Read maxWeaponsForLoadoutListTable
        FillStores()

        ' Read LoadoutTable
        FillLoadout()

        ' Passing False lets SetSeat switch the filter to Loadout when the selected member already
        ' carries something.
        SetSeat(False)

        ' Remove the Hardpoints from the display which cannot be loaded by this aircraft
        ' Otherwise i will have to calculate for every column of the grid 
        SetPilotColor()
        ' Runs after the first grid fill, which still had all 19 columns. Later fills build rows
        ' for the reduced column count, which FillDataGridView handles by reading the headers.
        RemoveHpts()

        ' to avoid destination out of index by the first Display in SetSeat
        Try
            ' Setting the scroll index on a grid with no rows throws; the exception is ignored.
            dgvLoadOut.FirstDisplayedScrollingRowIndex = 0
        Catch ex As Exception

        End Try

        blnLoading = False
    End Sub

    ''' <summary>
    ''' Centres the form on the caller's rectangle. Example: Loc (100,50), W 800 and H 600 give a
    ''' centre of (500,350), so a form 400 by 300 is placed at (300,200).
    ''' </summary>
    Private Sub fclsLoadout_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Dim ScreenCenter, FormUL As Point

        ' caclulate the position where the upper left corner of this form has to be
        ScreenCenter.X = m_Location.X + m_Width / 2
        ScreenCenter.Y = m_Location.Y + m_Height / 2
        ' Get Position of the UL Corner depending of fclsLoadout W/H
        FormUL.X = ScreenCenter.X - Me.Width / 2
        FormUL.Y = ScreenCenter.Y - Me.Height / 2
        Me.Location = New Point(FormUL)
    End Sub

    ''' <summary>
    ''' Refills the grid for the new filter and scrolls back to the top.
    ''' FirstDisplayedScrollingRowIndex is -1 when there are no rows, and then the reset is skipped.
    ''' </summary>
    Private Sub cboType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        If blnLoading Then Exit Sub
        FillDataGridView()
        If dgvLoadOut.FirstDisplayedScrollingRowIndex > -1 Then
            dgvLoadOut.FirstDisplayedScrollingRowIndex = 0
        End If

    End Sub

    Private Sub chbTgp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        WeightsDragsFuel()
        FillLabels()
    End Sub

    Private Sub chbHTS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        WeightsDragsFuel()
        FillLabels()
    End Sub

    ''' <summary>
    ''' Empties every slot of every flight member, whether selected or not, and then rebuilds the
    ''' grid, totals and labels in that order, because FillDataGridView reads the member tables and
    ''' the totals read the slots.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' clear loadout for all
        For i = 0 To m_NrOfAc - 1
            For j = 0 To Aircraft(i).LoadoutTable.Length - 1
                Aircraft(i).LoadoutTable(j).WeaponID = 0
                Aircraft(i).LoadoutTable(j).WeaponCount = 0
                Aircraft(i).LoadoutTable(j).Pylon = 0
                Aircraft(i).LoadoutTable(j).Rack = 0
            Next
        Next

        ' Clear DataGridView
        FillDataGridView()

        ' Recalculate Weight/Drag/Fuel
        WeightsDragsFuel()

        ' Recalculate Lables
        FillLabels()
    End Sub

    ''' <summary>
    ''' Writes the edited tables back into Loadout; the form stays open.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        SaveLoadout()
    End Sub

    ''' <summary>
    ''' Toggles the Lead's selection, but the only selected member cannot be deselected this way.
    ''' SetPilotColor then clears flags beyond the flight size, and SetSeat(True) refills the grid
    ''' for the new first selected member without touching the filter.
    ''' </summary>
    Private Sub lblLead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLead.Click
        If blnLead = True Then
            If blnWing = False And blnElmLead = False And blnElmWing = False Then
                blnLead = True
            Else
                blnLead = False
            End If
        Else
            blnLead = True
        End If
        SetPilotColor()
        SetSeat(True)
    End Sub

    ''' <summary>
    ''' Same toggle rule as lblLead_Click, applied to the Wing.
    ''' </summary>
    Private Sub lblWing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWing.Click
        If blnWing = True Then
            If blnLead = False And blnElmLead = False And blnElmWing = False Then
                blnWing = True
            Else
                blnWing = False
            End If
        Else
            blnWing = True
        End If
        SetPilotColor()
        SetSeat(True)
    End Sub

    ''' <summary>
    ''' Same toggle rule as lblLead_Click, applied to the Elm Lead.
    ''' </summary>
    Private Sub lblElmLead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblElmLead.Click
        If blnElmLead = True Then
            If blnLead = False And blnWing = False And blnElmWing = False Then
                blnElmLead = True
            Else
                blnElmLead = False
            End If
        Else
            blnElmLead = True
        End If
        SetPilotColor()
        SetSeat(True)
    End Sub

    ''' <summary>
    ''' Same toggle rule as lblLead_Click, applied to the Elm Wing.
    ''' </summary>
    Private Sub lblElmWing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblElmWing.Click
        If blnElmWing = True Then
            If blnLead = False And blnWing = False And blnElmLead = False Then
                blnElmWing = True
            Else
                blnElmWing = False
            End If
        Else
            blnElmWing = True
        End If
        SetPilotColor()
        SetSeat(True)
    End Sub

    ''' <summary>
    ''' Copies the incoming loadouts into the member tables and then replays each slot of the
    ''' selected member through FillLoadoutTable, which also fills Type from StoresList. Members are
    ''' all selected only when the loadouts match, so the copies made during this replay never
    ''' overwrite a loadout that differs.
    ''' </summary>
    Private Sub FillLoadout()
        Dim Ac As Integer
        Dim LT As Integer   'Loadout
        Dim i As Integer

        Ac = SelectedAc()

        ' Copy the loadouts to all aircraft
        For i = 0 To m_NrOfAc - 1
            ' A length of 1 means one loadout for the whole flight. Otherwise m_Loadout must have
            ' at least m_NrOfAc entries, and entry i goes to member i.
            If m_Loadout.Length = 1 Then    'All the same
                ' Loadout
                For LT = 0 To m_Loadout(0).WeaponID.Length - 1
                    Aircraft(i).LoadoutTable(LT).WeaponID = m_Loadout(0).WeaponID(LT)
                    Aircraft(i).LoadoutTable(LT).WeaponCount = m_Loadout(0).WeaponCount(LT)
                Next
            Else
                ' Loadout
                For LT = 0 To m_Loadout(i).WeaponID.Length - 1
                    Aircraft(i).LoadoutTable(LT).WeaponID = m_Loadout(i).WeaponID(LT)
                    Aircraft(i).LoadoutTable(LT).WeaponCount = m_Loadout(i).WeaponCount(LT)
                Next
            End If
        Next i

        ' Fill the Loadout for current Aircraft
        For LT = 0 To m_Loadout(Ac).WeaponID.Length - 1
            ' Each pass recomputes tallies, totals and labels, so the form ends up with the totals
            ' of the replayed member.
            FillLoadoutTable(Ac, Aircraft(Ac).LoadoutTable(LT).WeaponID, Aircraft(Ac).LoadoutTable(LT).WeaponCount, LT, LT) ' LT is Hardpoint ID
        Next

    End Sub

    ''' <summary>
    ''' Puts Amount of weapon WpnID on slot Hpt of member Ac, shows it in column ColumnIdex of
    ''' ActiveRow, copies the slot to each other selected member and recomputes tallies, totals and
    ''' labels. An Amount of zero or less clears the slot and marks the cell X instead. Ac must be 0
    ''' to 3, and members 1 to 3 must exist whenever their flag is set, which SetPilotColor keeps
    ''' true by clearing flags beyond the flight size.
    ''' </summary>
    Private Sub FillLoadoutTable(ByVal Ac As Integer, ByVal WpnID As Integer, ByVal Amount As Integer, ByVal Hpt As Integer, ByVal ColumnIdex As Integer)
        Dim PylonID As Integer
        Dim RackID As Integer
        Dim WpnType As Integer
        Dim StoreIndex As Integer
        Dim WpnmaxOcc As Integer    ' Max Anzahl wieviel auf Pylon passen
        Dim MaxOcc As Integer       ' Max Anzahl wieviel auf Pylon passen

        ' Clearing path: the slot is zeroed, the same empty slot is copied to each other selected
        ' member, and the method returns before any store lookup.
        If Amount <= 0 Then
            Aircraft(Ac).LoadoutTable(Hpt).WeaponID = 0
            Aircraft(Ac).LoadoutTable(Hpt).WeaponCount = Amount
            Aircraft(Ac).LoadoutTable(Hpt).Pylon = 0
            Aircraft(Ac).LoadoutTable(Hpt).Rack = 0
            Aircraft(Ac).LoadoutTable(Hpt).Type = 0

            ' Each branch copies to the three other members whose flags are set, skipping the
            ' source member itself.
            If Ac = 0 Then
                ' Copy cleaning to Wing                               
                If blnWing = True Then
                    Aircraft(1).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                    Aircraft(1).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                    Aircraft(1).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                    Aircraft(1).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                    Aircraft(1).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
                End If

                ' Copy cleaning to ELm Lead                                
                If blnElmLead = True Then
                    Aircraft(2).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                    Aircraft(2).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                    Aircraft(2).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                    Aircraft(2).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                    Aircraft(2).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
                End If

                ' Copy cleaning to Elm Wing                                
                If blnElmWing = True Then
                    Aircraft(3).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                    Aircraft(3).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                    Aircraft(3).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                    Aircraft(3).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                    Aircraft(3).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
                End If

            ElseIf Ac = 1 Then

                ' Copy cleaning to Lead 
                If blnLead = True Then
                    Aircraft(0).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                    Aircraft(0).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                    Aircraft(0).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                    Aircraft(0).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                    Aircraft(0).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
                End If

                ' Copy cleaning to ELm Lead                                
                If blnElmLead = True Then
                    Aircraft(2).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                    Aircraft(2).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                    Aircraft(2).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                    Aircraft(2).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                    Aircraft(2).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
                End If

                ' Copy cleaning to Elm Wing                                
                If blnElmWing = True Then
                    Aircraft(3).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                    Aircraft(3).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                    Aircraft(3).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                    Aircraft(3).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                    Aircraft(3).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
                End If

            ElseIf Ac = 2 Then

                ' Copy cleaning to Lead 
                If blnLead = True Then
                    Aircraft(0).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                    Aircraft(0).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                    Aircraft(0).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                    Aircraft(0).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                    Aircraft(0).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
                End If

                ' Copy cleaning to Wing 
                If blnWing = True Then
                    Aircraft(1).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                    Aircraft(1).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                    Aircraft(1).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                    Aircraft(1).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                    Aircraft(1).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
                End If

                ' Copy cleaning to Elm Wing                                
                If blnElmWing = True Then
                    Aircraft(3).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                    Aircraft(3).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                    Aircraft(3).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                    Aircraft(3).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                    Aircraft(3).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
                End If

            ElseIf Ac = 3 Then

                ' Copy cleaning to Lead 
                If blnLead = True Then
                    Aircraft(0).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                    Aircraft(0).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                    Aircraft(0).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                    Aircraft(0).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                    Aircraft(0).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
                End If

                ' Copy cleaning to Wing 
                If blnWing = True Then
                    Aircraft(1).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                    Aircraft(1).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                    Aircraft(1).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                    Aircraft(1).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                    Aircraft(1).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
                End If

                ' Copy cleaning to ELm Lead                                
                If blnElmLead = True Then
                    Aircraft(2).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                    Aircraft(2).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                    Aircraft(2).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                    Aircraft(2).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                    Aircraft(2).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
                End If

            End If

            ' Mark cleaning in current Row in Grid
            Try
                ' ActiveRow can lie past the last row after a refill, so the X is written only
                ' when that row exists. X marks a hardpoint that could take this store but holds
                ' none of it.
                If dgvLoadOut.RowCount > ActiveRow Then
                    dgvLoadOut.Item(ColumnIdex, ActiveRow).Value = "X"
                End If
            Catch ex As Exception

            End Try

            ' The order matters: TallyStores reads the grid cells just written, and FillLabels
            ' shows the totals that WeightsDragsFuel has just computed.
            TallyStores()
            WeightsDragsFuel()
            FillLabels()
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Exit Sub
        End If
        ' Find the right Pylon for this WpnID
        L.FixName(New String(m_WeaponDataEntries(WpnID).Name))
        Dim rg = m_WeaponDataEntries(WpnID).Rackgroup
        ' Linear search for the StoresList entry whose ID equals WpnID, which supplies the store's
        ' Type. If the weapon is not a carriable store, StoreIndex stays -1 and WpnType keeps its
        ' default of 0.
        StoreIndex = -1
        For i = 0 To StoresList.Length - 1
            If WpnID = StoresList(i).ID Then
                WpnType = StoresList(i).Type
                StoreIndex = i
                Exit For
            End If
        Next

        ' Get max Count of this Weapon for this Pylon

        If StoreIndex <> -1 Then

            Select Case Hpt
                Case 1
                    WpnmaxOcc = StoresList(StoreIndex).HardPoint1
                Case 2
                    WpnmaxOcc = StoresList(StoreIndex).HardPoint2
                Case 3
                    WpnmaxOcc = StoresList(StoreIndex).HardPoint3
                Case 4
                    WpnmaxOcc = StoresList(StoreIndex).HardPoint4
                Case 5
                    WpnmaxOcc = StoresList(StoreIndex).HardPoint5
                Case 6
                    WpnmaxOcc = StoresList(StoreIndex).HardPoint6
                Case 7
                    WpnmaxOcc = StoresList(StoreIndex).HardPoint7
                Case 8
                    WpnmaxOcc = StoresList(StoreIndex).HardPoint8
                Case 9
                    WpnmaxOcc = StoresList(StoreIndex).HardPoint9
                Case 10
                    WpnmaxOcc = StoresList(StoreIndex).HardPoint10
                Case 11
                    WpnmaxOcc = StoresList(StoreIndex).HardPoint11
                Case 12
                    WpnmaxOcc = StoresList(StoreIndex).HardPoint12
                Case 13
                    WpnmaxOcc = StoresList(StoreIndex).HardPoint13
                Case 14
                    WpnmaxOcc = StoresList(StoreIndex).HardPoint14
                Case 15
                    WpnmaxOcc = StoresList(StoreIndex).HardPoint15
            End Select

        End If

        If Amount = 0 Then
            dgvLoadOut.Item(ColumnIdex, ActiveRow).Value = "X"
        Else
            ' The guard lets a missing row or column in the grid skip the cell update without
            ' stopping the slot update that follows.
            Try

                If dgvLoadOut.RowCount <> 0 Then
                    dgvLoadOut.Item(ColumnIdex, ActiveRow).Value = Amount.ToString
                End If
            Catch ex As Exception

            End Try

        End If

        ' Fill the LoadoutTable
        If Amount = 0 Then
            Aircraft(Ac).LoadoutTable(Hpt).WeaponID = 0
            Aircraft(Ac).LoadoutTable(Hpt).WeaponCount = Amount
            Aircraft(Ac).LoadoutTable(Hpt).Pylon = 0
            Aircraft(Ac).LoadoutTable(Hpt).Rack = 0
            Aircraft(Ac).LoadoutTable(Hpt).Type = 0
        Else
            Aircraft(Ac).LoadoutTable(Hpt).WeaponID = WpnID
            Aircraft(Ac).LoadoutTable(Hpt).WeaponCount = Amount
            Aircraft(Ac).LoadoutTable(Hpt).Pylon = PylonID
            Aircraft(Ac).LoadoutTable(Hpt).Rack = RackID
            Aircraft(Ac).LoadoutTable(Hpt).Type = WpnType
        End If

        ' Copy to all seats from previous seat in hierarchie what is shared by dataGrid
        If Ac = 0 Then   'Lead
            ' Copy to Wing                 
            If blnWing = True Then
                ' Copying the whole slot keeps every selected member identical on this hardpoint,
                ' while members that are not selected keep their own slot.
                Aircraft(1).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                Aircraft(1).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                Aircraft(1).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                Aircraft(1).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                Aircraft(1).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
            End If

            ' Copy to Elm Lead              
            If blnElmLead = True Then
                Aircraft(2).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                Aircraft(2).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                Aircraft(2).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                Aircraft(2).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                Aircraft(2).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
            End If

            ' Copy to Elm Wing             
            If blnElmWing = True Then
                Aircraft(3).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                Aircraft(3).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                Aircraft(3).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                Aircraft(3).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                Aircraft(3).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
            End If

        ElseIf Ac = 1 Then   'Wing
            ' Copy to Lead                 
            If blnLead = True Then
                Aircraft(0).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                Aircraft(0).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                Aircraft(0).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                Aircraft(0).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                Aircraft(0).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
            End If

            ' Copy to Elm Lead              
            If blnElmLead = True Then
                Aircraft(2).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                Aircraft(2).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                Aircraft(2).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                Aircraft(2).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                Aircraft(2).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
            End If

            ' Copy to Elm Wing             
            If blnElmWing = True Then
                Aircraft(3).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                Aircraft(3).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                Aircraft(3).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                Aircraft(3).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                Aircraft(3).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
            End If

        ElseIf Ac = 2 Then   'Elm Lead
            ' Copy to Lead                 
            If blnLead = True Then
                Aircraft(0).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                Aircraft(0).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                Aircraft(0).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                Aircraft(0).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                Aircraft(0).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
            End If

            ' Copy to Wing 
            If blnWing = True Then
                Aircraft(1).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                Aircraft(1).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                Aircraft(1).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                Aircraft(1).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                Aircraft(1).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
            End If

            ' Copy to Elm Wing             
            If blnElmWing = True Then
                Aircraft(3).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                Aircraft(3).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                Aircraft(3).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                Aircraft(3).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                Aircraft(3).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
            End If

        ElseIf Ac = 3 Then   'Elm Wing
            ' Copy to Lead                 
            If blnLead = True Then
                Aircraft(0).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                Aircraft(0).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                Aircraft(0).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                Aircraft(0).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                Aircraft(0).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
            End If

            ' Copy to Wing 
            If blnWing = True Then
                Aircraft(1).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                Aircraft(1).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                Aircraft(1).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                Aircraft(1).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                Aircraft(1).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
            End If

            ' Copy to Elm Lead              
            If blnElmLead = True Then
                Aircraft(2).LoadoutTable(Hpt).WeaponID = Aircraft(Ac).LoadoutTable(Hpt).WeaponID
                Aircraft(2).LoadoutTable(Hpt).WeaponCount = Aircraft(Ac).LoadoutTable(Hpt).WeaponCount
                Aircraft(2).LoadoutTable(Hpt).Pylon = Aircraft(Ac).LoadoutTable(Hpt).Pylon
                Aircraft(2).LoadoutTable(Hpt).Rack = Aircraft(Ac).LoadoutTable(Hpt).Rack
                Aircraft(2).LoadoutTable(Hpt).Type = Aircraft(Ac).LoadoutTable(Hpt).Type
            End If

        End If

        ' Same recompute order as on the clearing path: grid tallies first, then the totals from
        ' the selected member's slots, then the labels.
        TallyStores()

        ' Recalculate Weight/Drag/Fuel
        WeightsDragsFuel()

        ' Recalculate Lables
        FillLabels()
    End Sub

    ''' <summary>
    ''' Rebuilds StoresList from scratch. A weapon qualifies when at least one hardpoint of the
    ''' current aircraft can carry it, and it is stored once with its name, VU type and subtype,
    ''' weight, drag and per-hardpoint limits from GetMaxOcc. Entries follow weapon ID order, but
    ''' weapons that no hardpoint takes are skipped, so a store's position and its ID usually
    ''' differ, and the grid keeps both.
    ''' </summary>
    Private Sub FillStores()
        Dim StoresListCount As Integer
        Dim Ct_id As Integer
        Dim WpnType As Integer

        ' cache Stores
        Array.Resize(StoresList, 0)

        ' Find Weapon with Carry capability only for all Hardpoints
        For I = 0 To m_WeaponDataEntries.Length - 1
            ' The scan starts at hardpoint 0, and Exit For stops it at the first hardpoint that
            ' takes the weapon, so each weapon is added at most once. Example: a weapon loadable
            ' on hardpoints 3 and 7 is added when j reaches 3.
            For j = 0 To L.HARDPOINT_MAX - 1
                If GetMaxOcc(j, I) > 0 Then
                    Array.Resize(StoresList, StoresList.Length + 1)
                    StoresListCount = StoresList.Length - 1
                    WpnType = m_WeaponDataEntries(I).Index
                    StoresList(StoresListCount).ID = I
                    StoresList(StoresListCount).Name = m_WeaponDataEntries(I).Name
                    ' With an Index of -1 the new entry keeps Type and sType at 0, and
                    ' GetWpnCat(0, 0) then places it under Other.
                    If WpnType <> -1 And WpnType <= m_classTableEntries.Length Then
                        StoresList(StoresListCount).Type = m_classTableEntries(WpnType).vuClassData.classInfo_(VU_TYPE)
                        StoresList(StoresListCount).sType = m_classTableEntries(WpnType).vuClassData.classInfo_(VU_STYPE)
                    End If
                    StoresList(StoresListCount).Weight = m_WeaponDataEntries(I).Weight
                    StoresList(StoresListCount).DragFactor = m_WeaponDataEntries(I).DragIndex
                    ' The fields take the limits for hardpoints 1 to 15. Hardpoint 0 can qualify a
                    ' weapon in the scan above but has no field of its own.
                    StoresList(StoresListCount).HardPoint1 = GetMaxOcc(1, I)
                    StoresList(StoresListCount).HardPoint2 = GetMaxOcc(2, I)
                    StoresList(StoresListCount).HardPoint3 = GetMaxOcc(3, I)
                    StoresList(StoresListCount).HardPoint4 = GetMaxOcc(4, I)
                    StoresList(StoresListCount).HardPoint5 = GetMaxOcc(5, I)
                    StoresList(StoresListCount).HardPoint6 = GetMaxOcc(6, I)
                    StoresList(StoresListCount).HardPoint7 = GetMaxOcc(7, I)
                    StoresList(StoresListCount).HardPoint8 = GetMaxOcc(8, I)
                    StoresList(StoresListCount).HardPoint9 = GetMaxOcc(9, I)
                    StoresList(StoresListCount).HardPoint10 = GetMaxOcc(10, I)
                    StoresList(StoresListCount).HardPoint11 = GetMaxOcc(11, I)
                    StoresList(StoresListCount).HardPoint12 = GetMaxOcc(12, I)
                    StoresList(StoresListCount).HardPoint13 = GetMaxOcc(13, I)
                    StoresList(StoresListCount).HardPoint14 = GetMaxOcc(14, I)
                    StoresList(StoresListCount).HardPoint15 = GetMaxOcc(15, I)
                    Exit For
                End If
            Next j
        Next I
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from StoresList for the selected member and the current filter. A kept row
    ''' holds the name, a tally cell, one cell per remaining hardpoint column, then the weapon ID
    ''' and the StoresList position, which ChangeLoadout reads back from the right. A hardpoint cell
    ''' is blank when the store cannot go there, shows the count when the member carries it there,
    ''' and shows X otherwise.
    ''' </summary>
    Private Sub FillDataGridView()
        Dim WpnName As String
        Dim NewWpnName As String
        Dim HPt1 As String
        Dim HPt2 As String
        Dim HPt3 As String
        Dim HPt4 As String
        Dim HPt5 As String
        Dim HPt6 As String
        Dim HPt7 As String
        Dim HPt8 As String
        Dim HPt9 As String
        Dim HPt10 As String
        Dim HPt11 As String
        Dim HPt12 As String
        Dim HPt13 As String
        Dim HPt14 As String
        Dim HPt15 As String
        Dim WpnID As Integer
        Dim WpnCount As Integer
        Dim Writable As Boolean
        Dim AC As Integer   ' Index auf Loadout


        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' All rows are removed first, so every call rebuilds the list from StoresList and the
        ' member tables, and grid edits not stored in a slot are lost.
        dgvLoadOut.Rows.Clear()
        AC = SelectedAc()
        Dim bfound As Boolean
        ' Scan all Stores
        For I = 0 To StoresList.Length - 1
            NewWpnName = L.FixName(New String(StoresList(I).Name))

            If NewWpnName <> "" Then    ' does this item exist in this Falcon BMS version
                ' Check whether the Weapon can be loaded on the respective Hardpoint
                If StoresList(I).HardPoint1 = 0 Then : HPt1 = ""
                ElseIf StoresList(I).ID = Aircraft(AC).LoadoutTable(1).WeaponID Then : HPt1 = CStr(Aircraft(AC).LoadoutTable(1).WeaponCount)
                Else : HPt1 = "X"
                End If
                ' Example for one hardpoint: if HardPoint2 is 0, the cell is blank; if slot 2 of
                ' the selected member holds this store's ID with count 2, it shows 2; otherwise it
                ' shows X.
                If StoresList(I).HardPoint2 = 0 Then : HPt2 = ""
                ElseIf StoresList(I).ID = Aircraft(AC).LoadoutTable(2).WeaponID Then : HPt2 = CStr(Aircraft(AC).LoadoutTable(2).WeaponCount)
                Else : HPt2 = "X"
                End If
                If StoresList(I).HardPoint3 = 0 Then : HPt3 = ""
                ElseIf StoresList(I).ID = Aircraft(AC).LoadoutTable(3).WeaponID Then : HPt3 = CStr(Aircraft(AC).LoadoutTable(3).WeaponCount)
                Else : HPt3 = "X"
                End If
                If StoresList(I).HardPoint4 = 0 Then : HPt4 = ""
                ElseIf StoresList(I).ID = Aircraft(AC).LoadoutTable(4).WeaponID Then : HPt4 = CStr(Aircraft(AC).LoadoutTable(4).WeaponCount)
                Else : HPt4 = "X"
                End If
                If StoresList(I).HardPoint5 = 0 Then : HPt5 = ""
                ElseIf StoresList(I).ID = Aircraft(AC).LoadoutTable(5).WeaponID Then : HPt5 = CStr(Aircraft(AC).LoadoutTable(5).WeaponCount)
                Else : HPt5 = "X"
                End If
                If StoresList(I).HardPoint6 = 0 Then : HPt6 = ""
                ElseIf StoresList(I).ID = Aircraft(AC).LoadoutTable(6).WeaponID Then : HPt6 = CStr(Aircraft(AC).LoadoutTable(6).WeaponCount)
                Else : HPt6 = "X"
                End If
                If StoresList(I).HardPoint7 = 0 Then : HPt7 = ""
                ElseIf StoresList(I).ID = Aircraft(AC).LoadoutTable(7).WeaponID Then : HPt7 = CStr(Aircraft(AC).LoadoutTable(7).WeaponCount)
                Else : HPt7 = "X"
                End If
                If StoresList(I).HardPoint8 = 0 Then : HPt8 = ""
                ElseIf StoresList(I).ID = Aircraft(AC).LoadoutTable(8).WeaponID Then : HPt8 = CStr(Aircraft(AC).LoadoutTable(8).WeaponCount)
                Else : HPt8 = "X"
                End If
                If StoresList(I).HardPoint9 = 0 Then : HPt9 = ""
                ElseIf StoresList(I).ID = Aircraft(AC).LoadoutTable(9).WeaponID Then : HPt9 = CStr(Aircraft(AC).LoadoutTable(9).WeaponCount)
                Else : HPt9 = "X"
                End If
                If StoresList(I).HardPoint10 = 0 Then : HPt10 = ""
                ElseIf StoresList(I).ID = Aircraft(AC).LoadoutTable(10).WeaponID Then : HPt10 = CStr(Aircraft(AC).LoadoutTable(10).WeaponCount)
                Else : HPt10 = "X"
                End If
                If StoresList(I).HardPoint11 = 0 Then : HPt11 = ""
                ElseIf StoresList(I).ID = Aircraft(AC).LoadoutTable(11).WeaponID Then : HPt11 = CStr(Aircraft(AC).LoadoutTable(11).WeaponCount)
                Else : HPt11 = "X"
                End If
                If StoresList(I).HardPoint12 = 0 Then : HPt12 = ""
                ElseIf StoresList(I).ID = Aircraft(AC).LoadoutTable(12).WeaponID Then : HPt12 = CStr(Aircraft(AC).LoadoutTable(12).WeaponCount)
                Else : HPt12 = "X"
                End If
                If StoresList(I).HardPoint13 = 0 Then : HPt13 = ""
                ElseIf StoresList(I).ID = Aircraft(AC).LoadoutTable(13).WeaponID Then : HPt13 = CStr(Aircraft(AC).LoadoutTable(13).WeaponCount)
                Else : HPt13 = "X"
                End If
                If StoresList(I).HardPoint14 = 0 Then : HPt14 = ""
                ElseIf StoresList(I).ID = Aircraft(AC).LoadoutTable(14).WeaponID Then : HPt14 = CStr(Aircraft(AC).LoadoutTable(14).WeaponCount)
                Else : HPt14 = "X"
                End If
                If StoresList(I).HardPoint15 = 0 Then : HPt15 = ""
                ElseIf StoresList(I).ID = Aircraft(AC).LoadoutTable(15).WeaponID Then : HPt15 = CStr(Aircraft(AC).LoadoutTable(15).WeaponCount)
                Else : HPt15 = "X"
                End If

                ' Writable decides whether this store gets a row under the current filter.
                Writable = False

                ' look if the current Item matches the chosen specific "Type"
                If cboType.SelectedIndex = 0 Then ' Loadout
                    ' Loadout filter: the store is kept only if some slot of the selected member,
                    ' slot 0 included, holds its ID. An empty slot holds ID 0, so a store with ID
                    ' 0 passes this test whenever any slot is empty.
                    bfound = False
                    For h As Integer = 0 To Aircraft(AC).LoadoutTable.Length - 1
                        WpnID = StoresList(I).ID
                        Select Case WpnID
                            Case Is = Aircraft(AC).LoadoutTable(h).WeaponID
                                bfound = True
                                Exit For
                        End Select
                    Next 'h
                    If bfound = False Then Continue For
                    Dim dFound As Boolean = False
                    Dim WpnCat2 As Integer
                    ' Columns.Count - 2 is the weapon ID column. It is counted from the right so
                    ' that it stays correct after RemoveHpts, and rows already added with the same
                    ' ID stop a second row for it.
                    WpnCat2 = Me.dgvLoadOut.Columns.Count - 2
                    If dgvLoadOut.Rows.Count > 0 Then
                        For T = 0 To dgvLoadOut.Rows.Count - 1
                            WpnCount = dgvLoadOut.Item(WpnCat2, T).Value
                            Select Case StoresList(I).ID
                                Case Is = WpnCount
                                    dFound = True
                                    Exit For
                            End Select
                        Next 'T
                        If dFound = False Then Writable = True

                    Else   ' If dgvLoadOut is empty
                        Writable = True
                    End If

                ElseIf cboType.SelectedIndex = 1 Then ' A-A
                    Dim WpnCat As Integer   'Waffenkategorie

                    ' Determine the category of weapons
                    Dim cat As Integer = StoresList(I).Type
                    Dim scat As Integer = StoresList(I).sType
                    ' GetWpnCat returns 1 for the A-A group, 2 for A-G, 3 for Other and -1 for
                    ' pairs it does not place; stores with -1 appear only under the All and
                    ' Loadout filters.
                    WpnCat = GetWpnCat(cat, scat)
                    If WpnCat = 1 Then
                        Writable = True
                    End If
                ElseIf cboType.SelectedIndex = 2 Then ' A-G
                    Dim WpnCat As Integer

                    ' Determine the category of weapons
                    Dim cat As Integer = StoresList(I).Type
                    Dim scat As Integer = StoresList(I).sType
                    WpnCat = GetWpnCat(cat, scat)
                    If WpnCat = 2 Then
                        Writable = True
                    End If
                ElseIf cboType.SelectedIndex = 3 Then ' Other
                    Dim WpnCat As Integer

                    ' Determine the category of weapons
                    Dim cat As Integer = StoresList(I).Type
                    Dim scat As Integer = StoresList(I).sType
                    WpnCat = GetWpnCat(cat, scat)
                    If WpnCat = 3 Then
                        Writable = True
                    End If
                ElseIf cboType.SelectedIndex = 4 Then
                    ' All filter: every store with a non-empty name gets a row.
                    Writable = True
                End If

                If Writable = True Then
                    Dim gatter() As String = {}
                    ' The array must hold exactly one value per grid column. Its length is chosen by
                    ' the column count, and each hardpoint cell is then set from its column header,
                    ' since RemoveHpts may take away any hardpoint column. The values run from the
                    ' highest hardpoint down to 1, as the columns do.
                    If dgvLoadOut.Columns.Count = 19 Then
                        ' 19 columns is the full layout: name, tally, hardpoints 15 down to 1, ID
                        ' and store index, 4 + 15. Example: with hardpoints 15 and 9 removed there
                        ' are 17 columns, the list holds HPt13 down to HPt1, and the header pass
                        ' below writes HPt14 into the column headed 14, where the list had put
                        ' HPt13.
                        gatter = New String() {NewWpnName, "", HPt15, HPt14, HPt13, HPt12, HPt11, HPt10, HPt9, HPt8, HPt7, HPt6, HPt5, HPt4, HPt3, HPt2, HPt1, StoresList(I).ID, I}
                    ElseIf dgvLoadOut.Columns.Count = 18 Then
                        gatter = New String() {NewWpnName, "", HPt14, HPt13, HPt12, HPt11, HPt10, HPt9, HPt8, HPt7, HPt6, HPt5, HPt4, HPt3, HPt2, HPt1, StoresList(I).ID, I}
                    ElseIf dgvLoadOut.Columns.Count = 17 Then
                        gatter = New String() {NewWpnName, "", HPt13, HPt12, HPt11, HPt10, HPt9, HPt8, HPt7, HPt6, HPt5, HPt4, HPt3, HPt2, HPt1, StoresList(I).ID, I}
                    ElseIf dgvLoadOut.Columns.Count = 16 Then
                        gatter = New String() {NewWpnName, "", HPt12, HPt11, HPt10, HPt9, HPt8, HPt7, HPt6, HPt5, HPt4, HPt3, HPt2, HPt1, StoresList(I).ID, I}
                    ElseIf dgvLoadOut.Columns.Count = 15 Then
                        gatter = New String() {NewWpnName, "", HPt11, HPt10, HPt9, HPt8, HPt7, HPt6, HPt5, HPt4, HPt3, HPt2, HPt1, StoresList(I).ID, I}
                    ElseIf dgvLoadOut.Columns.Count = 14 Then
                        gatter = New String() {NewWpnName, "", HPt10, HPt9, HPt8, HPt7, HPt6, HPt5, HPt4, HPt3, HPt2, HPt1, StoresList(I).ID, I}
                    ElseIf dgvLoadOut.Columns.Count = 13 Then
                        gatter = New String() {NewWpnName, "", HPt9, HPt8, HPt7, HPt6, HPt5, HPt4, HPt3, HPt2, HPt1, StoresList(I).ID, I}
                    ElseIf dgvLoadOut.Columns.Count = 12 Then
                        gatter = New String() {NewWpnName, "", HPt8, HPt7, HPt6, HPt5, HPt4, HPt3, HPt2, HPt1, StoresList(I).ID, I}
                    ElseIf dgvLoadOut.Columns.Count = 11 Then
                        gatter = New String() {NewWpnName, "", HPt7, HPt6, HPt5, HPt4, HPt3, HPt2, HPt1, StoresList(I).ID, I}
                    ElseIf dgvLoadOut.Columns.Count = 10 Then
                        gatter = New String() {NewWpnName, "", HPt6, HPt5, HPt4, HPt3, HPt2, HPt1, StoresList(I).ID, I}
                    ElseIf dgvLoadOut.Columns.Count = 9 Then
                        gatter = New String() {NewWpnName, "", HPt5, HPt4, HPt3, HPt2, HPt1, StoresList(I).ID, I}
                    ElseIf dgvLoadOut.Columns.Count = 8 Then
                        gatter = New String() {NewWpnName, "", HPt4, HPt3, HPt2, HPt1, StoresList(I).ID, I}
                    ElseIf dgvLoadOut.Columns.Count = 7 Then
                        gatter = New String() {NewWpnName, "", HPt3, HPt2, HPt1, StoresList(I).ID, I}
                    ElseIf dgvLoadOut.Columns.Count = 6 Then
                        gatter = New String() {NewWpnName, "", HPt2, HPt1, StoresList(I).ID, I}
                    ElseIf dgvLoadOut.Columns.Count = 5 Then
                        gatter = New String() {NewWpnName, "", HPt1, StoresList(I).ID, I}
                    ElseIf dgvLoadOut.Columns.Count = 4 Then
                        gatter = New String() {NewWpnName, "", StoresList(I).ID, I}
                    End If
                    ' Index 0 is a placeholder, so that hptVals(n) is the value for hardpoint n.
                    Dim hptVals() As String = {"", HPt1, HPt2, HPt3, HPt4, HPt5, HPt6, HPt7, HPt8, HPt9, HPt10, HPt11, HPt12, HPt13, HPt14, HPt15}
                    For c As Integer = 2 To dgvLoadOut.Columns.Count - 3
                        Dim hdr As String = dgvLoadOut.Columns(c).HeaderText
                        ' A header that is not a number from 1 to 15 leaves the value set by
                        ' position in place.
                        If IsNumeric(hdr) AndAlso CDbl(hdr) > 0 AndAlso CDbl(hdr) < 16 Then
                            gatter(c) = hptVals(CInt(hdr))
                        End If
                    Next c
                    dgvLoadOut.Rows.Add(gatter)
                End If

            End If
        Next

        ' sort to left
        dgvLoadOut.Columns("clmName").SortMode = DataGridViewColumnSortMode.Programmatic
        ' Rows are sorted by name, ascending. The ID and store index travel with each row, so
        ' later lookups do not depend on row order.
        Dim dc As DataGridViewColumn = dgvLoadOut.Columns("clmName")
        dgvLoadOut.Sort(dc, System.ComponentModel.ListSortDirection.Ascending)

        ' Activate First Row, but now I need to select hpt Index by Type / seat
        ActiveRow = 0
        ' Colours every hardpoint cell by its content before the tallies are written; the
        ' selection target given here is replaced just below.
        SetColor(1, 1)
        TallyStores()
        Try
            ' Leaves the first cell of the first row current. On an empty grid this throws, and
            ' the exception is ignored.
            dgvLoadOut.CurrentCell = dgvLoadOut(0, 0)
        Catch
        Finally
        End Try

        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Shows the totals from WeightsDragsFuel. The gross weight turns red only when it exceeds the
    ''' maximum: with a maximum of 1000, a gross of 1000 stays black and 1001 shows red.
    ''' </summary>
    Private Sub FillLabels()
        lblEmptyW.Text = CStr(EmptyWeight)
        lblMaxW.Text = CStr(MaxWeight)
        lblFuelW.Text = CStr(TotalFuel)
        lblLoadW.Text = CStr(LoadWeight)
        lblGrossW.Text = CStr(GrossWeight)
        lblDragVal.Text = CStr(TotalDrag)

        If GrossWeight > MaxWeight Then
            lblGrossW.ForeColor = Color.Red
        Else
            lblGrossW.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Maps a store's VU type and subtype to the filter groups used by FillDataGridView: 1 A-A, 2
    ''' A-G, 3 Other. Any type other than 2, 3, 5 and 6 goes to 3, while one of those types with a
    ''' subtype it does not list gives -1. Example: (6,1) gives 1, (6,4) gives -1, (0,0) gives 3.
    ''' </summary>
    Private Function GetWpnCat(ByVal Type As Integer, ByVal sType As Integer) As Integer
        Dim WeaponCategory As Integer
        WeaponCategory = -1
        ' Determine the category of weapons
        If Type = 2 Then
            If sType = 1 Or sType = 4 Or sType = 2 Or sType = 3 Or sType = 5 Then
                WeaponCategory = 2
            End If
        ElseIf Type = 6 Then
            If sType = 1 Then
                WeaponCategory = 1
            ElseIf sType = 2 Or sType = 3 Then
                WeaponCategory = 2
            End If
        ElseIf Type = 3 Then
            If sType = 9 Or sType = 2 Or sType = 4 Or sType = 3 Or sType = 10 Or sType = 1 _
                Or sType = 12 Or sType = 11 Or sType = 7 Or sType = 6 Or sType = 8 Or sType = 13 Or sType = 5 Then
                WeaponCategory = 3
            End If
        ElseIf Type = 5 Then
            If sType = 2 Then
                WeaponCategory = 2
            End If
        Else
            WeaponCategory = 3   'Other
        End If
        Return WeaponCategory
    End Function

    ''' <summary>
    ''' Returns the name for a weapon ID, or the ID itself as text when it lies outside
    ''' m_WeaponDataEntries; for example, -1 gives "-1".
    ''' </summary>
    Private Function GetWpnName(ByVal Id As Integer) As String
        Dim WpnName As String

        WpnName = ""
        If Id >= 0 And Id < m_WeaponDataEntries.Length Then
            WpnName = L.FixName(New String(m_WeaponDataEntries(Id).Name))
        Else
            WpnName = CStr(Id)
        End If
        Return WpnName
    End Function

    ''' <summary>
    ''' Returns the first weapon ID whose name matches. With no match the function ends without a
    ''' Return and yields 0, the Integer default.
    ''' </summary>
    Private Function GetWpnIdName(ByVal wName As String) As Integer
        For i = 0 To m_WeaponDataEntries.Length - 1
            If wName = L.FixName(New String(m_WeaponDataEntries(i).Name)) Then
                Return i
            End If
        Next
    End Function

    ''' <summary>
    ''' Follows three table links to a unit's first vehicle name: the class entry's dataType indexes
    ''' m_UnitDataEntries, that unit's first VehicleType is a class table index, and that entry's
    ''' dataType indexes VehicleDataEntries.
    ''' </summary>
    Public Function GetFlightVehName(ByVal CT As Integer) As String
        Dim UI As Integer
        Dim vIndex As Integer
        Dim VCDID As Integer

        UI = m_classTableEntries(CT).dataType

        ' Get Vehicle class data ID
        vIndex = m_UnitDataEntries(UI).VehicleType(0)

        ' get text From Vehicle ID
        VCDID = ClassTableEntries(vIndex).dataType

        Return L.FixName(New String(VehicleDataEntries(VCDID).Name))
    End Function

    ''' <summary>
    ''' Linear search over vehicle names that returns the first matching index, and 0 when no name
    ''' matches.
    ''' </summary>
    Public Function GetVCDIDfromName(ByVal vName As String) As Integer
        Dim VCDID As Integer

        For i = 0 To VehicleDataEntries.Length - 1
            If vName = L.FixName(New String(VehicleDataEntries(i).Name)) Then
                VCDID = i
                Exit For
            End If
        Next
        GetVCDIDfromName = VCDID
    End Function

    ''' <summary>
    ''' Name-based counterpart of GetMaxOcc. When Weapons(Hpt) is 255, Weapon(Hpt) is used as a row
    ''' of m_WeaponListDataTable, and the quantity beside the first entry whose name matches is
    ''' returned. Otherwise Weapons(Hpt) is the count for the single weapon Weapon(Hpt), and it is
    ''' returned only when the names match. If no list entry matches, the result stays 0.
    ''' </summary>
    Private Function GetHptMax(ByVal Hpt As Integer, ByVal WpnName As String) As Integer
        Dim Wpn As Integer
        Dim WpnP As Integer
        Dim WpnMax As Integer
        Dim o As String

        Wpn = m_VehicleDataEntries(m_AcNr).Weapon(Hpt)
        WpnMax = m_VehicleDataEntries(m_AcNr).Weapons(Hpt)
        If WpnMax = 255 Then
            ' Get weapon from WeaponListTable
            WpnP = Wpn
            If WpnP <= m_WeaponListDataTable.Length Then
                For j = 0 To m_WeaponListDataTable(WpnP).WeaponID.Length - 1
                    o = GetWpnName(m_WeaponListDataTable(WpnP).WeaponID(j))
                    If WpnName = o Then
                        GetHptMax = m_WeaponListDataTable(WpnP).Quantity(j)
                        Exit For
                    End If
                Next
            End If
        Else
            ' Weapon ist der Name des Waffensytem
            If WpnName = GetWpnName(Wpn) Then
                GetHptMax = WpnMax
            Else
                GetHptMax = 0
            End If
        End If
    End Function

    ''' <summary>
    ''' Largest count of weapon WpnID on hardpoint Hpt of the current aircraft, or 0 when it cannot
    ''' go there. Only hardpoints whose Weapons value is 255 read a list row and can return a count;
    ''' the others give 0, so their weapons never enter StoresList and are set by CheckWpn on save.
    ''' Example: a row listing weapons 12 and 40 with quantities 2 and 6 gives 6 for WpnID 40.
    ''' </summary>
    Private Function GetMaxOcc(ByVal Hpt As Integer, ByVal WpnID As Integer) As Integer
        Dim Wpn As Integer
        Dim WpnP As Integer

        Wpn = m_VehicleDataEntries(m_AcNr).Weapon(Hpt)
        If m_VehicleDataEntries(m_AcNr).Weapons(Hpt) = 255 Then
            ' Get weapon from WeaponListTable
            WpnP = Wpn
            If WpnP <= m_WeaponListDataTable.Length Then
                For j = 0 To m_WeaponListDataTable(WpnP).WeaponID.Length - 1
                    If WpnID = m_WeaponListDataTable(WpnP).WeaponID(j) Then
                        GetMaxOcc = m_WeaponListDataTable(WpnP).Quantity(j)
                        Exit For
                    End If
                Next
            End If
        Else
            ' Weapon ist der Name des Waffensytem
            GetMaxOcc = 0
        End If
    End Function

    ''' <summary>
    ''' Drops the grid column of every hardpoint whose Weapon entry is 0 for the current aircraft,
    ''' working from the top hardpoint down. Columns are found by name, clm1 to clm15, so the
    ''' positions that shift as others go do not matter. Values of i outside 1 to 15 match no Case
    ''' and remove nothing.
    ''' </summary>
    Private Sub RemoveHpts()
        For i = L.HARDPOINT_MAX - 1 To 0 Step -1
            If m_VehicleDataEntries(m_AcNr).Weapon(i) = 0 Then
                Select Case i
                Case 15
                    dgvLoadOut.Columns.Remove("clm15")
                Case 14
                    dgvLoadOut.Columns.Remove("clm14")
                Case 13
                    dgvLoadOut.Columns.Remove("clm13")
                Case 12
                    dgvLoadOut.Columns.Remove("clm12")
                Case 11
                    dgvLoadOut.Columns.Remove("clm11")
                Case 10
                    dgvLoadOut.Columns.Remove("clm10")
                Case 9
                    dgvLoadOut.Columns.Remove("clm9")
                Case 8
                    dgvLoadOut.Columns.Remove("clm8")
                Case 7
                    dgvLoadOut.Columns.Remove("clm7")
                Case 6
                    dgvLoadOut.Columns.Remove("clm6")
                Case 5
                    dgvLoadOut.Columns.Remove("clm5")
                Case 4
                    dgvLoadOut.Columns.Remove("clm4")
                Case 3
                    dgvLoadOut.Columns.Remove("clm3")
                Case 2
                    dgvLoadOut.Columns.Remove("clm2")
                Case 1
                    dgvLoadOut.Columns.Remove("clm1")
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Acts only on columns past the name and tally columns. ActiveHpt starts as the column index
    ''' and is replaced by the header's number when that is 1 to 15, so after RemoveHpts the slot
    ''' still follows the header and not the position.
    ''' </summary>
    Private Sub dgvLoadOut_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvLoadOut.CellClick
        Dim RowIndex As Integer    'Zeile
        Dim ColumnIndex As Integer 'Spalte
        Dim HPt As String
        ' Save the the top displayed cell row so i can restore it after the click
        DispRow = dgvLoadOut.FirstDisplayedScrollingRowIndex

        RowIndex = dgvLoadOut.CurrentCell.RowIndex
        ColumnIndex = dgvLoadOut.CurrentCell.ColumnIndex
        If ColumnIndex > 1 Then
            ActiveRow = RowIndex
            ActiveHpt = ColumnIndex
            HPt = dgvLoadOut.Columns(ColumnIndex).HeaderText
            If IsNumeric(HPt) Then
                If CDbl(HPt) > 0 And CDbl(HPt) < 16 Then
                    ActiveHpt = CInt(HPt)
                End If
            End If
            ' The empty string in a blank cell compares equal to Nothing here, so only X and count
            ' cells reach ChangeLoadout.
            If Not dgvLoadOut.CurrentCell.Value = Nothing Then
                ChangeLoadout(RowIndex, ColumnIndex)
            End If
            dgvLoadOut.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Cycles the count of the clicked row's store on ActiveHpt for the selected member. A slot
    ''' holding another store, or nothing, starts at 1; the same store goes up by one; at the
    ''' hardpoint limit it drops to 0, which clears the slot. Example with a limit of 3: X, 1, 2, 3,
    ''' then X again, then 1.
    ''' </summary>
    Private Sub ChangeLoadout(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer)
        Dim WpnName As String
        Dim WpnID As Integer
        Dim WpnCount As Integer
        Dim NewCount As Integer
        Dim LastPylon As Integer
        Dim Ac As Integer
        Dim Count As Integer      ' Anzahl Spalten
        Dim CurrentStoreIndex As Integer

        Ac = SelectedAc()

        WpnName = dgvLoadOut.Item(0, RowIndex).Value
        ' The weapon ID and the StoresList position are read from the last two columns, counted
        ' from the right, so they stay correct after hardpoint columns are removed.
        WpnID = CInt(dgvLoadOut.Item(Me.dgvLoadOut.Columns.Count - 2, RowIndex).Value)

        ' get maximum allowable occurences of these weapons for this specific Hardpoint
        Count = Me.dgvLoadOut.Columns.Count
        CurrentStoreIndex = CInt(dgvLoadOut.Item(Count - 1, RowIndex).Value)
        ' LastPylon becomes this store's limit for the active hardpoint, as FillStores recorded it
        ' from GetMaxOcc.
        Select Case ActiveHpt
            Case 1
                LastPylon = StoresList(CurrentStoreIndex).HardPoint1
            Case 2
                LastPylon = StoresList(CurrentStoreIndex).HardPoint2
            Case 3
                LastPylon = StoresList(CurrentStoreIndex).HardPoint3
            Case 4
                LastPylon = StoresList(CurrentStoreIndex).HardPoint4
            Case 5
                LastPylon = StoresList(CurrentStoreIndex).HardPoint5
            Case 6
                LastPylon = StoresList(CurrentStoreIndex).HardPoint6
            Case 7
                LastPylon = StoresList(CurrentStoreIndex).HardPoint7
            Case 8
                LastPylon = StoresList(CurrentStoreIndex).HardPoint8
            Case 9
                LastPylon = StoresList(CurrentStoreIndex).HardPoint9
            Case 10
                LastPylon = StoresList(CurrentStoreIndex).HardPoint10
            Case 11
                LastPylon = StoresList(CurrentStoreIndex).HardPoint11
            Case 12
                LastPylon = StoresList(CurrentStoreIndex).HardPoint12
            Case 13
                LastPylon = StoresList(CurrentStoreIndex).HardPoint13
            Case 14
                LastPylon = StoresList(CurrentStoreIndex).HardPoint14
            Case 15
                LastPylon = StoresList(CurrentStoreIndex).HardPoint15
        End Select
        ' Get current number
        WpnCount = Aircraft(Ac).LoadoutTable(ActiveHpt).WeaponCount
        If WpnID = Aircraft(Ac).LoadoutTable(ActiveHpt).WeaponID Then
            If LastPylon = WpnCount Then
                NewCount = 0
            Else
                NewCount = WpnCount + 1
            End If
        Else
            NewCount = 1
        End If
        ' Keeps a count above the limit from being stored; the count restarts at 1 instead.
        If NewCount > LastPylon Then
            NewCount = 1
        End If

        FillLoadoutTable(Ac, WpnID, NewCount, ActiveHpt, ColumnIndex)

        ' Clean all rows
        For i = 0 To dgvLoadOut.Rows.Count - 1
            ' A hardpoint holds one store at a time, so every other row's non-blank cell in this
            ' column becomes X, while blank cells stay blank because that store cannot go there.
            If i <> RowIndex Then
                If Not dgvLoadOut.Item(ColumnIndex, i).Value = "" Then
                    dgvLoadOut.Item(ColumnIndex, i).Value = "X"
                End If
            End If
        Next

        ' Recolours after the X marks are written, so the new count shows green and the cleared
        ' cells blue, and then recomputes tallies, totals and labels.
        SetColor(RowIndex, ColumnIndex)
        TallyStores()
        ' Recalculate Weight/Drag/Fuel
        WeightsDragsFuel()

        ' Recalculate Lables
        FillLabels()
        ' restore view position
        Try
            dgvLoadOut.FirstDisplayedScrollingRowIndex = DispRow
        Catch ex As Exception
            'ignore exception when reopening a form
        End Try

    End Sub

    ''' <summary>
    ''' Colours the hardpoint cells by content: X light blue, a number light green, anything else
    ''' white. It then makes the cell at (SelColumn, SelRow) current and sets the selection colour
    ''' to match it. The grid is hidden during styling, so it repaints once at the end.
    ''' </summary>
    Private Sub SetColor(ByVal SelRow As Integer, ByVal SelColumn As Integer)
        Dim MaxRow As Integer       ' Zeilen
        Dim MaxColumn As Integer    ' Spalten
        Dim TextContent As String

        dgvLoadOut.Visible = False

        ' Need to do this for the full Row
        Dim Olive As New System.Windows.Forms.DataGridViewCellStyle
        Dim LightBlue As New System.Windows.Forms.DataGridViewCellStyle
        Dim LightGreen As New System.Windows.Forms.DataGridViewCellStyle
        Olive.BackColor = Color.White
        LightBlue.BackColor = Color.LightBlue
        LightGreen.BackColor = Color.LightGreen
        MaxColumn = Me.dgvLoadOut.Columns.Count
        MaxRow = Me.dgvLoadOut.Rows.Count
        ' Columns 2 to Count - 3 are the hardpoint cells; the name, tally, ID and store index
        ' columns keep their styles.
        For i = 2 To MaxColumn - 3
            For j = 0 To MaxRow - 1
                TextContent = dgvLoadOut.Rows(j).Cells(i).Value
                If TextContent = "X" Then
                    dgvLoadOut.Rows(j).Cells(i).Style = LightBlue
                ElseIf IsNumeric(TextContent) Then
                    dgvLoadOut.Rows(j).Cells(i).Style = LightGreen
                Else
                    dgvLoadOut.Rows(j).Cells(i).Style = Olive
                End If

            Next j
        Next i

        If ActiveCell.X = 0 Then ActiveCell.X = 1
        If ActiveCell.Y = 0 Then ActiveCell.Y = 1

        ' Set Color to Selected Cell
        If dgvLoadOut.Rows.Count >= 1 Then
            Try
                ' A position outside the grid throws, and the exception leaves the selection
                ' colour as it was.
                dgvLoadOut.CurrentCell = dgvLoadOut(SelColumn, SelRow)
                TextContent = dgvLoadOut.CurrentCell.Value
                If TextContent = "X" Then
                    dgvLoadOut.DefaultCellStyle.SelectionBackColor = Color.LightBlue
                ElseIf IsNumeric(TextContent) Then
                    dgvLoadOut.DefaultCellStyle.SelectionBackColor = Color.LightGreen
                Else
                    dgvLoadOut.DefaultCellStyle.SelectionBackColor = Color.White
                End If
            Catch ex As Exception

            Finally
            End Try
        End If

        dgvLoadOut.Visible = True
    End Sub

    ''' <summary>
    ''' The seat whose loadout is shown and edited: the first selected of Lead (0), Wing (1), Elm
    ''' Lead (2) and Elm Wing (3), or 0 when none is selected.
    ''' </summary>
    Private Function SelectedAc() As Integer
        If blnLead = True Then
            Return 0
        ElseIf blnWing = True Then
            Return 1
        ElseIf blnElmLead = True Then
            Return 2
        ElseIf blnElmWing = True Then
            Return 3
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Shows the aircraft name, then refills the grid and the totals for the first selected member.
    ''' With fromClick False, a member with any non-zero slot, slot 0 included, switches the filter
    ''' to Loadout; clicks on the seat labels keep the filter the user chose.
    ''' </summary>
    Private Sub SetSeat(ByVal fromClick As Boolean)
        Dim Acnr As Integer
        Dim Loadoutempty As Boolean

        Acnr = SelectedAc()
        Try
            ' A vehicle index outside the table leaves the label blank instead of failing the seat
            ' change.
            lblAC.Text = L.FixName(New String(m_VehicleDataEntries(m_AcNr).Name))
        Catch
            lblAC.Text = ""
        End Try

        ' is the Loadout empty, then choose Loadouttype = All
        For i = 0 To Aircraft(Acnr).LoadoutTable.Length - 1
            If Aircraft(Acnr).LoadoutTable(i).WeaponCount = 0 Then
            Else
                If fromClick = True Then Exit For
                cboType.SelectedIndex = 0  ' Loadout
                Exit For
            End If
        Next

        FillDataGridView()

        ' Summ Weights
        WeightsDragsFuel()

        ' Fill Values
        FillLabels()

    End Sub

    ''' <summary>
    ''' Shades the labels of selected members light green and the rest grey, enables only the labels
    ''' of members that exist, and clears the flags of members beyond NrOfAc. That clearing keeps
    ''' the copy branches in FillLoadoutTable within the Aircraft array. It never disables the Lead
    ''' label.
    ''' </summary>
    Private Sub SetPilotColor()

        lblLead.BackColor = Color.Gainsboro
        lblWing.BackColor = Color.Gainsboro
        lblElmLead.BackColor = Color.Gainsboro
        lblElmWing.BackColor = Color.Gainsboro
        lblWing.Enabled = False
        lblElmLead.Enabled = False
        lblElmWing.Enabled = False
        If NrOfAc = 1 Then ' 1 Ac
            If blnLead = True Then
                lblLead.BackColor = Color.LightGreen
            Else
                lblLead.BackColor = Color.Gainsboro
            End If
            blnWing = False
            blnElmLead = False
            blnElmWing = False

        ElseIf NrOfAc = 2 Then ' 2 Ac
            If blnLead = True Then
                lblLead.BackColor = Color.LightGreen
            Else
                lblLead.BackColor = Color.Gainsboro
            End If

            If blnWing = True Then
                lblWing.BackColor = Color.LightGreen
            Else
                lblWing.BackColor = Color.Gainsboro
            End If

            blnElmLead = False
            blnElmWing = False

            lblWing.Enabled = True

        ElseIf NrOfAc = 3 Then ' 3 Ac

            If blnLead = True Then
                lblLead.BackColor = Color.LightGreen
            Else
                lblLead.BackColor = Color.Gainsboro
            End If

            If blnWing = True Then
                lblWing.BackColor = Color.LightGreen
            Else
                lblWing.BackColor = Color.Gainsboro
            End If

            If blnElmLead = True Then
                lblElmLead.BackColor = Color.LightGreen
            Else
                lblElmLead.BackColor = Color.Gainsboro
            End If

            blnElmWing = False

            lblWing.Enabled = True
            lblElmLead.Enabled = True

        ElseIf NrOfAc = 4 Then ' 4 Ac

            If blnLead = True Then
                lblLead.BackColor = Color.LightGreen
            Else
                lblLead.BackColor = Color.Gainsboro
            End If

            If blnWing = True Then
                lblWing.BackColor = Color.LightGreen
            Else
                lblWing.BackColor = Color.Gainsboro
            End If

            If blnElmLead = True Then
                lblElmLead.BackColor = Color.LightGreen
            Else
                lblElmLead.BackColor = Color.Gainsboro
            End If

            If blnElmWing = True Then
                lblElmWing.BackColor = Color.LightGreen
            Else
                lblElmWing.BackColor = Color.Gainsboro
            End If

            lblWing.Enabled = True
            lblElmLead.Enabled = True
            lblElmWing.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Totals come from the lowest selected seat, copied into the class-level LoadoutTable, slots 1
    ''' to 15. WeaponDataEntries needs an entry at index 0, because empty slots point to it.
    ''' </summary>
    Private Sub WeightsDragsFuel()
        EmptyWeight = CInt(Me.m_VehicleDataEntries(m_AcNr).EmptyWt)
        MaxWeight = CInt(Me.m_VehicleDataEntries(m_AcNr).MaxWt)
        IntFuel = CInt(Me.m_VehicleDataEntries(m_AcNr).FuelWt)
        ' Copies the selected member's 16 slots into the class-level table, and the loop below
        ' reads only that copy.
        Array.Copy(Aircraft(SelectedAc()).LoadoutTable, LoadoutTable, LoadoutTable.Length)
        LoadWeight = 0
        LoadDrag = 0
        ' start at 1, index 0 has ACRP in it
        For i = 1 To 15
            Dim WpnCount As Integer
            Dim WpnID As Integer
            Dim WpnWeight As Integer
            Dim WpnDrag As Integer

            WpnCount = LoadoutTable(i).WeaponCount
            WpnID = LoadoutTable(i).WeaponID
            WpnWeight = CInt(m_WeaponDataEntries(WpnID).Weight)
            ' CInt rounds each store's weight and drag to whole numbers before the multiplication,
            ' using banker's rounding, so 1.5 becomes 2 and 2.5 also becomes 2.
            WpnDrag = CInt(m_WeaponDataEntries(WpnID).DragIndex)

            ' Example: a count of 4 of a store weighing 500 adds 2000 to LoadWeight, and then the
            ' weights of the slot's Pylon and Rack entries are added.
            LoadWeight += WpnCount * WpnWeight
            LoadDrag += WpnCount * WpnDrag

            LoadWeight += m_WeaponDataEntries(LoadoutTable(i).Pylon).Weight
            LoadDrag += m_WeaponDataEntries(LoadoutTable(i).Pylon).DragIndex

            LoadWeight += m_WeaponDataEntries(LoadoutTable(i).Rack).Weight
            LoadDrag += m_WeaponDataEntries(LoadoutTable(i).Rack).DragIndex

            Dim newname As String
            newname = L.FixName(New String(m_WeaponDataEntries(WpnID).Name))

            Dim pname As String
            pname = L.FixName(New String(m_WeaponDataEntries(LoadoutTable(i).Pylon).Name))

            Dim rname As String
            rname = L.FixName(New String(m_WeaponDataEntries(LoadoutTable(i).Rack).Name))

        Next i

        ' External fuel is read only from slots 4, 5 and 6; a fuel store on any other hardpoint
        ' adds its weight but no fuel.
        ExtFuel = 0  ' external Fuel Weight

        ExtFuel += GetExtFuel(LoadoutTable(4).WeaponID)
        ExtFuel += GetExtFuel(LoadoutTable(5).WeaponID)
        ExtFuel += GetExtFuel(LoadoutTable(6).WeaponID)
        TotalFuel = IntFuel + ExtFuel


        ' Gross weight is empty weight plus stores plus all fuel, and total drag is PlaneDrag plus
        ' the stores' drag. Example: 20000 + 3000 + 7000 gives 30000.
        GrossWeight = EmptyWeight + LoadWeight + TotalFuel
        TotalDrag = PlaneDrag + LoadDrag
    End Sub

    ''' <summary>
    ''' Returns the Strength of a store whose class entry has VU_CLASS 7 and VU_TYPE 4, counted as
    ''' fuel weight. Any other store, or an Index of 0 or below, returns 0 through the Integer
    ''' default.
    ''' </summary>
    Private Function GetExtFuel(ByVal WpnID As Integer) As Integer
        Dim VCDID As Integer
        Dim fType As Byte
        Dim fsType As Integer

        VCDID = m_WeaponDataEntries(WpnID).Index
        If VCDID > 0 And VCDID <= m_classTableEntries.Length Then
            fType = m_classTableEntries(VCDID).vuClassData.classInfo_(VU_CLASS)
            fsType = m_classTableEntries(VCDID).vuClassData.classInfo_(VU_TYPE)
            If fType = 7 And fsType = 4 Then   ' Fuel Tanks that not fall of
                GetExtFuel = m_WeaponDataEntries(WpnID).Strength
            End If
        End If
    End Function

    ''' <summary>
    ''' Writes into each row's tally column the sum of that row's numeric hardpoint cells, or a
    ''' blank when the sum is 0. Example: cells 2, X and 3 give 5, while a row of only X and blank
    ''' cells gets a blank tally.
    ''' </summary>
    Private Sub TallyStores()
        Dim Zeile As Integer
        Dim Spalte As Integer
        Dim Count As Integer
        Dim Value As String
        Dim iCount As Integer

        Array.Clear(Tally, 0, 64)

        For Zeile = 0 To dgvLoadOut.Rows.Count - 1
            iCount = 0
            For Spalte = 2 To Me.dgvLoadOut.Columns.Count - 3
                ' ToString requires every hardpoint cell to hold a value. FillDataGridView writes
                ' a string into each cell, even blank ones.
                Value = dgvLoadOut.Item(Spalte, Zeile).Value.ToString
                If IsNumeric(Value) Then
                    iCount += CDbl(Value)
                    Tally(Spalte - 1, Zeile) = iCount
                    dgvLoadOut.Item(1, Zeile).Value = Tally(Spalte - 1, Zeile)
                End If
            Next Spalte
            If iCount = 0 Then
                dgvLoadOut.Item(1, Zeile).Value = ""
            End If
        Next Zeile
    End Sub

    ''' <summary>
    ''' For every hardpoint that the vehicle data fixes (Weapons not 255), sets that weapon and
    ''' count in every entry of m_Loadout. Such weapons never appear in the grid, and this must run
    ''' after SaveLoadout's copy, or the copy would overwrite them. When the stored ID already
    ''' matches, the stored count is kept.
    ''' </summary>
    Private Sub CheckWpn()
        Dim WpnID As Integer
        Dim WpnCount As Integer

        For i = 0 To m_VehicleDataEntries(m_AcNr).Weapon.Length - 1
            WpnID = m_VehicleDataEntries(m_AcNr).Weapon(i)  ' Type Weapon
            WpnCount = m_VehicleDataEntries(m_AcNr).Weapons(i)   ' Max Weapon
            If WpnCount <> 255 Then
                ' Fixed Value
                For k = 0 To m_Loadout.Length - 1
                    ' save it to struc
                    If WpnID <> m_Loadout(k).WeaponID(i) Then
                        m_Loadout(k).WeaponID(i) = WpnID
                        m_Loadout(k).WeaponCount(i) = WpnCount
                    End If
                Next k
            End If
        Next i
    End Sub

    ''' <summary>
    ''' True when m_Loadout has a single entry, or when every entry matches entry 0 in both WeaponID
    ''' and WeaponCount on each of entry 0's slots. The first difference returns False, and every
    ''' entry needs arrays at least as long as entry 0's.
    ''' </summary>
    Private Function CheckSameLoadout() As Boolean
        Dim AC As Integer
        Dim LT As Integer
        Dim TRUE_ As Boolean

        TRUE_ = True
        If m_Loadout.Length = 1 Then
            CheckSameLoadout = TRUE_
        Else
            For AC = 0 To m_Loadout.Length - 1
                ' Loadout
                For LT = 0 To m_Loadout(0).WeaponID.Length - 1
                    If m_Loadout(0).WeaponID(LT) <> m_Loadout(AC).WeaponID(LT) Then
                        CheckSameLoadout = False
                        Exit Function
                    End If
                    If m_Loadout(0).WeaponCount(LT) <> m_Loadout(AC).WeaponCount(LT) Then
                        CheckSameLoadout = False
                        Exit Function
                    End If
                Next
            Next AC
            CheckSameLoadout = TRUE_
        End If
    End Function

    ''' <summary>
    ''' Copies the 16 slots of each member back into m_Loadout, one entry per aircraft, growing a
    ''' shorter array such as a single shared entry first. Only WeaponID and WeaponCount are written
    ''' back; Pylon, Rack and Type stay in the form.
    ''' </summary>
    Private Sub SaveLoadout()
        Dim Ac As Integer
        Dim LT As Integer
        Dim I As Integer

        ' Ziel
        If m_Loadout.Length < Aircraft.Length Then
            ' ReDim Preserve keeps the existing entries. Every entry's arrays are then set to 16
            ' elements: new entries get fresh arrays, and existing ones are resized with their
            ' values kept.
            ReDim Preserve m_Loadout(Aircraft.Length - 1)
            For I = 0 To m_Loadout.Length - 1
                ReDim Preserve m_Loadout(I).WeaponID(15)
                ReDim Preserve m_Loadout(I).WeaponCount(15)
            Next
        End If


        ' Quelle
        For Ac = 0 To Aircraft.Length - 1
            ' Loadout
            For LT = 0 To LoadoutTable.Length - 1
                ' Every member is written, whether selected or not, so unselected members keep the
                ' loadout they had on Load.
                m_Loadout(Ac).WeaponID(LT) = Aircraft(Ac).LoadoutTable(LT).WeaponID
                m_Loadout(Ac).WeaponCount(LT) = Aircraft(Ac).LoadoutTable(LT).WeaponCount
            Next
        Next Ac

        ' Delete weapons if they are not loadable for the Aircraft Avionicly.
        'MUST AFTER EVERYTHING ELSE !
        CheckWpn()

    End Sub
End Class
End Namespace
