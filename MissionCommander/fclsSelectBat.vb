' Dialog that describes one battalion from the previous data tables and lets the user pick a
' replacement battalion type from the current tables, with the two 16-slot vehicle rosters shown
' side by side. The caller sets PrevBatNr, PrevBatName, PrevName and Proposed before showing it.
' Load copies the map projection settings from fclsMain, describes the old battalion, lists
' candidate types in cboBat and preselects the entry matching Proposed if there is one. Each
' change of the combo selection parses the entry text into UnitNr, NewName and VehId and rebuilds
' the new roster grid. Apply records the checkbox in Always, and Cancel sets fclsMain.StopConvert,
' so results are left in public fields and shared state.
Option Explicit On
Option Infer Off

Imports System
Imports BMSUtils

Namespace MissionCommander
Public Class fclsSelectBat
    ''' <summary>
    ''' Supplies FixName and GetNumExt for turning raw name data into display text.
    ''' </summary>
    Private L As New CampLib
    ''' <summary>
    ''' Source of KM_TO_FT, used to scale battalion coordinates into feet.
    ''' </summary>
    Private P As New clsPhyconst
    ''' <summary>
    ''' Converts feet to latitude and longitude; it needs the origin, campaign size and projection
    ''' settings that Load copies into it before FillInfo runs.
    ''' </summary>
    Private objC As New clsCoordinates
    ''' <summary>
    ''' Set by Apply: True unless chbAlways is unchecked, so the Indeterminate state also counts as
    ''' True.
    ''' </summary>
    Public Always As Boolean
    ''' <summary>
    ''' Inputs read during Load: PrevBatName and PrevName feed labels, PrevBatNr indexes
    ''' fclsMain.BattalionTable, and Proposed is the list text to preselect, compared without regard
    ''' to case.
    ''' </summary>
    Public PrevBatName As String
    Public PrevName As String
    Public PrevBatNr As Integer
    ''' <summary>
    ''' Refreshed on every combo selection change: NewName is the text before ' - ', VehId its
    ''' lookup through GetVCDIDfromName, and UnitNr the index in parentheses, or -1 when that is not
    ''' numeric.
    ''' </summary>
    Public NewName As String
    Public VehId As Integer
    Public Proposed As String
    ''' <summary>
    ''' FillInfo first stores the previous battalion's data index here; the combo selection handler
    ''' then overwrites it with the chosen entry's index.
    ''' </summary>
    Public UnitNr As Integer

    ''' <summary>
    ''' Order matters here: objC must be configured before FillInfo converts coordinates, and cboBat
    ''' must be filled before the Proposed search walks its items.
    ''' </summary>
    Private Sub fclsSelectBat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = fclsMain.CampW
        objC.CampH = fclsMain.CampH
        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta

        FillInfo()

        FillCombo()

        FillPrevRoster()
        lblPrevVeh.Text = PrevName
        ' The checkbox starts cleared and is ticked only when Proposed matches an entry.
        chbAlways.Checked = False

        Dim l_sText As String
        ' This local L shadows the CampLib field for the rest of the method.
        Dim L As Integer

        For L = 0 To cboBat.Items.Count - 1
            ' Each assignment raises cboBat_SelectedIndexChanged, so the output fields and the new
            ' roster grid are rebuilt for every entry visited until a match stops the loop.
            cboBat.SelectedIndex = L
            l_sText = CStr(cboBat.SelectedItem)
            ' Whole-text match ignoring case, e.g. 'ab - cd (42)' matches 'AB - CD (42)'.
            If LCase(l_sText) = LCase(Proposed) Then
                cboBat.SelectedItem = l_sText
                chbAlways.Checked = True
                ' The highlight is skipped when Proposed is empty. Either way Load returns here
                ' with the wait cursor still set, which Shown resets.
                If Proposed = "" Then
                    Exit Sub
                End If
                lblPrevVeh.BackColor = Color.LightGreen
                lblNewVeh.BackColor = Color.LightGreen
                Exit Sub
            End If
        Next

        ' Reached only when no entry matched; selecting the first sorted entry fills the new
        ' roster through the change handler.
        Me.Cursor = Cursors.Arrow
        cboBat.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Runs after Load: the form is sized to enclose dgvNewRoster with 35 pixels to its right and
    ''' 80 below, then centred over fclsMain.
    ''' </summary>
    Private Sub fclsSelectBat_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Width = dgvNewRoster.Location.X + dgvNewRoster.Width + 35
        Me.Height = dgvNewRoster.Location.Y + dgvNewRoster.Height + 80

        Dim l_pntCenter As Point
        ' Width / 2 is floating-point division, and the sum is rounded back into the Integer
        ' coordinate half to even, e.g. X 100 with width 801 gives 500.5, stored as 500.
        l_pntCenter.X = fclsMain.Location.X + (fclsMain.Width / 2)
        l_pntCenter.Y = fclsMain.Location.Y + (fclsMain.Height / 2)

        Dim l_pntStartP As Point
        l_pntStartP.X = l_pntCenter.X - (Me.Width / 2)
        ' l_intTitleHeight is never assigned, so it stays 0 and does not shift the form.
        Dim l_intTitleHeight As Integer
        l_pntStartP.Y = l_pntCenter.Y - (Me.Height / 2) - l_intTitleHeight

        Me.Location = l_pntStartP
        ' Clears the wait cursor that Load leaves set when it returns early on a match.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnApply.Click
        ' Within this form only this handler writes Always, so closing by any other route keeps
        ' its previous value.
        If chbAlways.CheckState = CheckState.Unchecked Then
            Always = False
        Else
            Always = True
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnCancel.Click
        ' Cancel leaves the selection fields as they are and only sets the shared
        ' fclsMain.StopConvert flag.
        fclsMain.StopConvert = True
    End Sub

    Private Sub cboBat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cboBat.SelectedIndexChanged

        ' Entries have the form '<vehicle> - <unit> (<index>)' as built by FillCombo, and the text
        ' is split back into those parts here.
        Dim l_sText As String = CStr(cboBat.SelectedItem)
        Dim intPos As Integer
        ' LastIndexOf is zero-based while Mid is one-based, so Mid from intPos + 2 starts just
        ' after '('. For 'AB - CD (42)', '(' is at 8, Mid starts at 10 and yields '42)', and
        ' removing ')' leaves 42.
        intPos = l_sText.LastIndexOf("(")
        Dim l_sUnitNr As String = Mid(l_sText, (intPos + 2), l_sText.Length)
        l_sUnitNr = l_sUnitNr.Replace(")", "")
        If IsNumeric(l_sUnitNr) Then
            UnitNr = CInt(l_sUnitNr)
        Else
            UnitNr = -1
        End If
        ' NewName is everything before the first ' - ', which is 'AB' in the example above.
        intPos = l_sText.IndexOf(" - ")
        NewName = Mid(l_sText, 1, intPos)
        NewName = Trim(NewName)
        VehId = fclsMain.GetVCDIDfromName(NewName)
        intPos = l_sText.LastIndexOf("(")
        ' The label shows the text before the last '(', trimmed, so 'AB - CD (42)' becomes 'AB -
        ' CD'.
        l_sText = Mid(l_sText, 1, intPos)
        l_sText = Trim(l_sText)
        lblNewBat.Text = l_sText


        ' FillNewRoster parses the selected item again itself and does not read UnitNr.
        FillNewRoster()
        lblNewVeh.Text = lblNewBat.Text

    End Sub

    ''' <summary>
    ''' Describes the previous battalion from fclsMain.BattalionTable(PrevBatNr) through the prev*
    ''' tables, which are separate from the current tables used by FillCombo and FillNewRoster.
    ''' </summary>
    Private Sub FillInfo()

        Dim lngX As Single
        Dim lngY As Single

        Dim l_sUnitName As String = ""

        lblInfo.Text = PrevBatName & " battalion"
        lblPrevBat.Text = PrevBatName
        Dim l_iUnitNr As Integer
        Dim l_sUnit As String
        Dim l_sName As String

        ' entityType minus ENTITY_TYPE_OFFSET indexes prevClassTableEntries. Index 0 or one past
        ' the end gives 'Unknown' and leaves l_sUnitName empty, so the name becomes ' Unknown
        ' Battalion'.
        l_iUnitNr = fclsMain.BattalionTable(PrevBatNr).entityType - ENTITY_TYPE_OFFSET
        If l_iUnitNr > 0 And l_iUnitNr < fclsMain.prevClassTableEntries.Length Then
            ' The class entry's dataType indexes prevUnitDataEntries; an index past the end also
            ' gives 'Unknown'.
            UnitNr = fclsMain.prevClassTableEntries(l_iUnitNr).dataType
            ' The displayed name is name_id followed by the suffix GetNumExt returns for it, then
            ' the unit type name and 'Battalion'.
            l_sUnitName = CStr(fclsMain.BattalionTable(PrevBatNr).name_id) & L.GetNumExt(fclsMain.BattalionTable(PrevBatNr).name_id)
            If UnitNr < fclsMain.prevUnitDataEntries.Length Then
                l_sUnit = L.FixName(New String(fclsMain.prevUnitDataEntries(UnitNr).Name))
            Else
                l_sUnit = "Unknown"
            End If
        Else
            l_sUnit = "Unknown"
        End If


        l_sUnitName = l_sUnitName & " " & l_sUnit

        l_sName = l_sUnitName & " Battalion"


        lblName.Text = l_sName
        lblCountry.Text = "Country: " & fclsMain.GetOwner(fclsMain.BattalionTable(PrevBatNr).owner)
        txtX.Text = CStr(fclsMain.BattalionTable(PrevBatNr).x)
        txtY.Text = CStr(fclsMain.BattalionTable(PrevBatNr).y)

        ' Each coordinate is offset by half a unit and then scaled by KM_TO_FT into feet for objC.
        lngX = (fclsMain.BattalionTable(PrevBatNr).x + 0.5F) * P.KM_TO_FT
        lngY = (fclsMain.BattalionTable(PrevBatNr).y + 0.5F) * P.KM_TO_FT

        Dim coord As String
        ' FeetToCoordsBoth takes y before x. Its single result string is then split by GetNorthDeg
        ' and GetEastDeg for the label.
        coord = objC.FeetToCoordsBoth(lngY, lngX)
        lblCoordinates.Text = "N" & objC.GetNorthDeg(coord) & " / E" & objC.GetEastDeg(coord)

    End Sub

    ''' <summary>
    ''' Lists each current unit data entry whose class table entry holds 3, 6 and 1 at VU_DOMAIN,
    ''' VU_CLASS and VU_TYPE. Entries whose Index falls outside classTableEntries are skipped.
    ''' </summary>
    Private Sub FillCombo()

        cboBat.Items.Clear()

        Dim l_sText As String
        Dim l_sVehicleName As String
        Dim l_iTypeNr As Integer

        For l_iCounter As Integer = 0 To fclsMain.UnitDataEntries.Length - 1
            l_iTypeNr = fclsMain.UnitDataEntries(l_iCounter).Index
            If l_iTypeNr >= 0 And l_iTypeNr < fclsMain.classTableEntries.Length Then
                If fclsMain.classTableEntries(l_iTypeNr).vuClassData.classInfo_(VU_DOMAIN) = 3 Then
                    If fclsMain.classTableEntries(l_iTypeNr).vuClassData.classInfo_(VU_CLASS) = 6 Then
                        If fclsMain.classTableEntries(l_iTypeNr).vuClassData.classInfo_(VU_TYPE) = 1 Then
                            l_sVehicleName = fclsMain.GetBatVehName(l_iTypeNr)
                            ' The array index in parentheses lets the change handler find the
                            ' entry again after sorting reorders the list.
                            l_sText = l_sVehicleName & " - " & L.FixName(New String(fclsMain.UnitDataEntries(l_iCounter).Name)) & " (" & CStr(l_iCounter) & ")"
                            cboBat.Items.Add(l_sText)
                        End If
                    End If
                End If
            End If
        Next
        ' Setting Sorted after adding sorts the existing items alphabetically, so list position no
        ' longer matches l_iCounter.
        cboBat.Sorted = True

    End Sub

    ''' <summary>
    ''' Adds one row per roster slot, 16 in all, for the previous battalion. Max comes from the
    ''' battalion's stored roster word and Act from the unit type's NumElements.
    ''' </summary>
    Private Sub FillPrevRoster()
        dgvPrevRoster.Rows.Clear()

        Dim l_iRosterInt As Integer = fclsMain.BattalionTable(PrevBatNr).roster

        ' A BitArray built from one Integer holds 32 bits with bit 0 the least significant, so
        ' slot i occupies bit 2i (low) and bit 2i+1 (high).
        Dim l_iArray() As Integer = {l_iRosterInt}
        Dim l_bitAvailRoster As New System.Collections.BitArray(l_iArray)

        Dim l_bitNewRoster As New System.Collections.BitArray(32)

        Dim l_iBatTypeNr As Integer
        l_iBatTypeNr = fclsMain.BattalionTable(PrevBatNr).entityType - ENTITY_TYPE_OFFSET
        Dim l_iVehicleType As Integer
        l_iVehicleType = fclsMain.prevClassTableEntries(l_iBatTypeNr).dataType
        ' The form's Name property is replaced by the raw characters of the unit type name.
        Me.Name = New String(fclsMain.prevUnitDataEntries(l_iVehicleType).Name)

        Dim l_iCounter As Integer
        Dim l_iVehTypeNr As Integer
        Dim l_iArrayNr As Integer
        Dim l_sName As String
        Dim l_sPosition As String
        Dim l_bBit1 As Boolean
        Dim l_bBit2 As Boolean

        For l_iCounter = 0 To 15
            ' VehicleType(i) is a class table index, and its dataType then indexes
            ' prevVehicleDataEntries. An index outside that table leaves the slot unnamed.
            l_iVehTypeNr = fclsMain.prevUnitDataEntries(l_iVehicleType).VehicleType(l_iCounter)
            l_iArrayNr = fclsMain.prevClassTableEntries(l_iVehTypeNr).dataType
            l_sName = ""
            If l_iArrayNr >= 0 And l_iArrayNr < fclsMain.prevVehicleDataEntries.Length Then
                l_sName = New String(fclsMain.prevVehicleDataEntries(l_iArrayNr).Name)
                ' Names are fixed-length character data, so NUL padding becomes spaces and is
                ' trimmed away.
                l_sName = l_sName.Replace(Chr(0), " ")
                l_sName = Trim(l_sName)
            Else
                l_sName = ""
            End If
            ' Slot 0 is labelled Battalion Cmdr and slot 4 Company Cmdr. Every other slot,
            ' including 8 and 12 whose cases are empty, is labelled Platoon Cmdr, and slots
            ' without a vehicle name get no label.
            l_sPosition = "Platoon Cmdr"
            Select Case l_iCounter
                Case 0
                    l_sPosition = "Battalion Cmdr"
                Case 4
                    l_sPosition = "Company Cmdr"
                Case 8
                Case 12
            End Select
            If l_sName = "" Then
                l_sPosition = ""
            End If
            l_bBit1 = False
            l_bBit2 = False
            Dim l_iAct As Int32
            ' The / operator yields a Double and CInt rounds half to even, so NumElements 300
            ' gives 1.17 -> 1, 384 gives 1.5 -> 2, and 640 gives 2.5 -> 2.
            l_iAct = CInt(fclsMain.prevUnitDataEntries(l_iVehicleType).NumElements(l_iCounter) / 256)
            ' Only counts 0 to 3 are encoded into the two bits. A larger count leaves both bits
            ' False but still appears in the Act column.
            If l_iAct = 0 Then
                l_bBit1 = False
                l_bBit2 = False
            ElseIf l_iAct = 1 Then
                l_bBit1 = True
                l_bBit2 = False
            ElseIf l_iAct = 2 Then
                l_bBit1 = False
                l_bBit2 = True
            ElseIf l_iAct = 3 Then
                l_bBit1 = True
                l_bBit2 = True
            End If

            ' Packs this slot's count into bits 2i and 2i+1 of l_bitNewRoster, the same layout the
            ' roster word is read with below.
            If l_iCounter = 0 Then
                l_bitNewRoster.Set(0, l_bBit1)
                l_bitNewRoster.Set(1, l_bBit2)
            ElseIf l_iCounter = 1 Then
                l_bitNewRoster.Set(2, l_bBit1)
                l_bitNewRoster.Set(3, l_bBit2)
            ElseIf l_iCounter = 2 Then
                l_bitNewRoster.Set(4, l_bBit1)
                l_bitNewRoster.Set(5, l_bBit2)
            ElseIf l_iCounter = 3 Then
                l_bitNewRoster.Set(6, l_bBit1)
                l_bitNewRoster.Set(7, l_bBit2)
            ElseIf l_iCounter = 4 Then
                l_bitNewRoster.Set(8, l_bBit1)
                l_bitNewRoster.Set(9, l_bBit2)
            ElseIf l_iCounter = 5 Then
                l_bitNewRoster.Set(10, l_bBit1)
                l_bitNewRoster.Set(11, l_bBit2)
            ElseIf l_iCounter = 6 Then
                l_bitNewRoster.Set(12, l_bBit1)
                l_bitNewRoster.Set(13, l_bBit2)
            ElseIf l_iCounter = 7 Then
                l_bitNewRoster.Set(14, l_bBit1)
                l_bitNewRoster.Set(15, l_bBit2)
            ElseIf l_iCounter = 8 Then
                l_bitNewRoster.Set(16, l_bBit1)
                l_bitNewRoster.Set(17, l_bBit2)
            ElseIf l_iCounter = 9 Then
                l_bitNewRoster.Set(18, l_bBit1)
                l_bitNewRoster.Set(19, l_bBit2)
            ElseIf l_iCounter = 10 Then
                l_bitNewRoster.Set(20, l_bBit1)
                l_bitNewRoster.Set(21, l_bBit2)
            ElseIf l_iCounter = 11 Then
                l_bitNewRoster.Set(22, l_bBit1)
                l_bitNewRoster.Set(23, l_bBit2)
            ElseIf l_iCounter = 12 Then
                l_bitNewRoster.Set(24, l_bBit1)
                l_bitNewRoster.Set(25, l_bBit2)
            ElseIf l_iCounter = 13 Then
                l_bitNewRoster.Set(26, l_bBit1)
                l_bitNewRoster.Set(27, l_bBit2)
            ElseIf l_iCounter = 14 Then
                l_bitNewRoster.Set(28, l_bBit1)
                l_bitNewRoster.Set(29, l_bBit2)
            ElseIf l_iCounter = 15 Then
                l_bitNewRoster.Set(30, l_bBit1)
                l_bitNewRoster.Set(31, l_bBit2)
            End If

            ' l_intTemp receives the counts packed so far, read back through BitConverter from the
            ' bytes the BitArray copies out.
            Dim l_bytTemp(4) As Byte
            l_bitNewRoster.CopyTo(l_bytTemp, 0)
            Dim l_intTemp As Int32
            l_intTemp = BitConverter.ToInt32(l_bytTemp, 0)

            Dim l_iMax As Int32
            l_iMax = 0
            Dim l_bBitM1 As Boolean = False
            Dim l_bBitM2 As Boolean = False
            ' Max for slot i is the two roster bits read as low + 2 * high. For example, a roster
            ' of 11 (binary 1011) gives 3 for slot 0 and 2 for slot 1.
            If l_iCounter = 0 Then
                l_bBitM1 = l_bitAvailRoster(0)
                l_bBitM2 = l_bitAvailRoster(1)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 1 Then
                l_bBitM1 = l_bitAvailRoster(2)
                l_bBitM2 = l_bitAvailRoster(3)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 2 Then
                l_bBitM1 = l_bitAvailRoster(4)
                l_bBitM2 = l_bitAvailRoster(5)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 3 Then
                l_bBitM1 = l_bitAvailRoster(6)
                l_bBitM2 = l_bitAvailRoster(7)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 4 Then
                l_bBitM1 = l_bitAvailRoster(8)
                l_bBitM2 = l_bitAvailRoster(9)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 5 Then
                l_bBitM1 = l_bitAvailRoster(10)
                l_bBitM2 = l_bitAvailRoster(11)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 6 Then
                l_bBitM1 = l_bitAvailRoster(12)
                l_bBitM2 = l_bitAvailRoster(13)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 7 Then
                l_bBitM1 = l_bitAvailRoster(14)
                l_bBitM2 = l_bitAvailRoster(15)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 8 Then
                l_bBitM1 = l_bitAvailRoster(16)
                l_bBitM2 = l_bitAvailRoster(17)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 9 Then
                l_bBitM1 = l_bitAvailRoster(18)
                l_bBitM2 = l_bitAvailRoster(19)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 10 Then
                l_bBitM1 = l_bitAvailRoster(20)
                l_bBitM2 = l_bitAvailRoster(21)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 11 Then
                l_bBitM1 = l_bitAvailRoster(22)
                l_bBitM2 = l_bitAvailRoster(23)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 12 Then
                l_bBitM1 = l_bitAvailRoster(24)
                l_bBitM2 = l_bitAvailRoster(25)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 13 Then
                l_bBitM1 = l_bitAvailRoster(26)
                l_bBitM2 = l_bitAvailRoster(27)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 14 Then
                l_bBitM1 = l_bitAvailRoster(28)
                l_bBitM2 = l_bitAvailRoster(29)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 15 Then
                l_bBitM1 = l_bitAvailRoster(30)
                l_bBitM2 = l_bitAvailRoster(31)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            End If

            dgvPrevRoster.Rows.Add(l_iCounter, l_sPosition, l_sName, l_iMax, l_iAct)

        Next

        ' Rows are added as slot, position, name, Max, Act, so column 3 puts focus on slot 0's Max
        ' value.
        dgvPrevRoster.CurrentCell = dgvPrevRoster(3, 0)

    End Sub

    ''' <summary>
    ''' Uses the same slot layout as FillPrevRoster, but for the selected list entry and the current
    ''' tables. Max comes from fclsMain.MaxRoster for the entry's class index rather than from a
    ''' stored battalion roster.
    ''' </summary>
    Private Sub FillNewRoster()

        dgvNewRoster.Rows.Clear()

        ' The index is parsed from the selected text the same way cboBat_SelectedIndexChanged does
        ' it, with -1 for a non-numeric value.
        Dim l_sText As String = CStr(cboBat.SelectedItem)
        Dim intPos As Integer
        intPos = l_sText.LastIndexOf("(")
        Dim l_sUnitNr As String = Mid(l_sText, (intPos + 2), l_sText.Length)
        l_sUnitNr = l_sUnitNr.Replace(")", "")
        Dim l_iUnitNr As Integer
        If IsNumeric(l_sUnitNr) Then
            l_iUnitNr = CInt(l_sUnitNr)
        Else
            l_iUnitNr = -1
        End If

        Dim l_iBatTypeNr As Integer
        ' The unit data entry's Index is its class table index, which MaxRoster maps to the 32-bit
        ' maximum roster word.
        l_iBatTypeNr = fclsMain.UnitDataEntries(l_iUnitNr).Index
        Dim l_iMaxRoster As Integer
        l_iMaxRoster = fclsMain.MaxRoster(l_iBatTypeNr)
        Dim l_iArray() As Integer = {l_iMaxRoster}
        Dim l_bitAvailRoster As New System.Collections.BitArray(l_iArray)

        Dim l_bitNewRoster As New System.Collections.BitArray(32)

        Dim l_iVehicleType As Integer
        Dim l_iVehTypeNr As Integer
        Dim l_sName As String
        Dim l_sPosition As String
        Dim l_bBit1 As Boolean
        Dim l_bBit2 As Boolean

        For l_iCounter As Integer = 0 To 15
            ' Here VehicleType(i) indexes classTableEntries and dataType indexes
            ' VehicleDataEntries, the current counterparts of the prev* tables.
            l_iVehicleType = fclsMain.UnitDataEntries(l_iUnitNr).VehicleType(l_iCounter)
            l_iVehTypeNr = fclsMain.classTableEntries(l_iVehicleType).dataType
            l_sName = ""
            If l_iVehTypeNr >= 0 And l_iVehTypeNr < fclsMain.VehicleDataEntries.Length Then
                l_sName = New String(fclsMain.VehicleDataEntries(l_iVehTypeNr).Name)
                l_sName = l_sName.Replace(Chr(0), " ")
                l_sName = Trim(l_sName)
            End If
            l_sPosition = "Platoon Cmdr"
            Select Case l_iCounter
                Case 0
                    l_sPosition = "Battalion Cmdr"
                Case 4
                    l_sPosition = "Company Cmdr"
                Case 8
                Case 12
            End Select
            If l_sName = "" Then
                l_sPosition = ""
            End If
            l_bBit1 = False
            l_bBit2 = False
            Dim l_iAct As Int32
            ' Uses the same Double division and half-to-even rounding as FillPrevRoster, e.g. 384
            ' gives 2.
            l_iAct = CInt(fclsMain.UnitDataEntries(l_iUnitNr).NumElements(l_iCounter) / 256)
            If l_iAct = 0 Then
                l_bBit1 = False
                l_bBit2 = False
            ElseIf l_iAct = 1 Then
                l_bBit1 = True
                l_bBit2 = False
            ElseIf l_iAct = 2 Then
                l_bBit1 = False
                l_bBit2 = True
            ElseIf l_iAct = 3 Then
                l_bBit1 = True
                l_bBit2 = True
            End If

            If l_iCounter = 0 Then
                l_bitNewRoster.Set(0, l_bBit1)
                l_bitNewRoster.Set(1, l_bBit2)
            ElseIf l_iCounter = 1 Then
                l_bitNewRoster.Set(2, l_bBit1)
                l_bitNewRoster.Set(3, l_bBit2)
            ElseIf l_iCounter = 2 Then
                l_bitNewRoster.Set(4, l_bBit1)
                l_bitNewRoster.Set(5, l_bBit2)
            ElseIf l_iCounter = 3 Then
                l_bitNewRoster.Set(6, l_bBit1)
                l_bitNewRoster.Set(7, l_bBit2)
            ElseIf l_iCounter = 4 Then
                l_bitNewRoster.Set(8, l_bBit1)
                l_bitNewRoster.Set(9, l_bBit2)
            ElseIf l_iCounter = 5 Then
                l_bitNewRoster.Set(10, l_bBit1)
                l_bitNewRoster.Set(11, l_bBit2)
            ElseIf l_iCounter = 6 Then
                l_bitNewRoster.Set(12, l_bBit1)
                l_bitNewRoster.Set(13, l_bBit2)
            ElseIf l_iCounter = 7 Then
                l_bitNewRoster.Set(14, l_bBit1)
                l_bitNewRoster.Set(15, l_bBit2)
            ElseIf l_iCounter = 8 Then
                l_bitNewRoster.Set(16, l_bBit1)
                l_bitNewRoster.Set(17, l_bBit2)
            ElseIf l_iCounter = 9 Then
                l_bitNewRoster.Set(18, l_bBit1)
                l_bitNewRoster.Set(19, l_bBit2)
            ElseIf l_iCounter = 10 Then
                l_bitNewRoster.Set(20, l_bBit1)
                l_bitNewRoster.Set(21, l_bBit2)
            ElseIf l_iCounter = 11 Then
                l_bitNewRoster.Set(22, l_bBit1)
                l_bitNewRoster.Set(23, l_bBit2)
            ElseIf l_iCounter = 12 Then
                l_bitNewRoster.Set(24, l_bBit1)
                l_bitNewRoster.Set(25, l_bBit2)
            ElseIf l_iCounter = 13 Then
                l_bitNewRoster.Set(26, l_bBit1)
                l_bitNewRoster.Set(27, l_bBit2)
            ElseIf l_iCounter = 14 Then
                l_bitNewRoster.Set(28, l_bBit1)
                l_bitNewRoster.Set(29, l_bBit2)
            ElseIf l_iCounter = 15 Then
                l_bitNewRoster.Set(30, l_bBit1)
                l_bitNewRoster.Set(31, l_bBit2)
            End If

            Dim l_bytTemp(4) As Byte
            l_bitNewRoster.CopyTo(l_bytTemp, 0)
            Dim l_intTemp As Int32
            l_intTemp = BitConverter.ToInt32(l_bytTemp, 0)

            Dim l_iMax As Int32
            l_iMax = 0
            Dim l_bBitM1 As Boolean = False
            Dim l_bBitM2 As Boolean = False
            ' Max reads slot i's bits from the MaxRoster word, with bit 2i as the low bit and bit
            ' 2i+1 as the high bit.
            If l_iCounter = 0 Then
                l_bBitM1 = l_bitAvailRoster(0)
                l_bBitM2 = l_bitAvailRoster(1)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 1 Then
                l_bBitM1 = l_bitAvailRoster(2)
                l_bBitM2 = l_bitAvailRoster(3)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 2 Then
                l_bBitM1 = l_bitAvailRoster(4)
                l_bBitM2 = l_bitAvailRoster(5)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 3 Then
                l_bBitM1 = l_bitAvailRoster(6)
                l_bBitM2 = l_bitAvailRoster(7)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 4 Then
                l_bBitM1 = l_bitAvailRoster(8)
                l_bBitM2 = l_bitAvailRoster(9)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 5 Then
                l_bBitM1 = l_bitAvailRoster(10)
                l_bBitM2 = l_bitAvailRoster(11)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 6 Then
                l_bBitM1 = l_bitAvailRoster(12)
                l_bBitM2 = l_bitAvailRoster(13)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 7 Then
                l_bBitM1 = l_bitAvailRoster(14)
                l_bBitM2 = l_bitAvailRoster(15)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 8 Then
                l_bBitM1 = l_bitAvailRoster(16)
                l_bBitM2 = l_bitAvailRoster(17)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 9 Then
                l_bBitM1 = l_bitAvailRoster(18)
                l_bBitM2 = l_bitAvailRoster(19)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 10 Then
                l_bBitM1 = l_bitAvailRoster(20)
                l_bBitM2 = l_bitAvailRoster(21)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 11 Then
                l_bBitM1 = l_bitAvailRoster(22)
                l_bBitM2 = l_bitAvailRoster(23)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 12 Then
                l_bBitM1 = l_bitAvailRoster(24)
                l_bBitM2 = l_bitAvailRoster(25)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 13 Then
                l_bBitM1 = l_bitAvailRoster(26)
                l_bBitM2 = l_bitAvailRoster(27)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 14 Then
                l_bBitM1 = l_bitAvailRoster(28)
                l_bBitM2 = l_bitAvailRoster(29)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            ElseIf l_iCounter = 15 Then
                l_bBitM1 = l_bitAvailRoster(30)
                l_bBitM2 = l_bitAvailRoster(31)
                l_iMax = CInt(BitToInt(l_bBitM1, l_bBitM2))
            End If

            dgvNewRoster.Rows.Add(l_iCounter, l_sPosition, l_sName, l_iMax, l_iAct)

        Next

        ' Focus lands on the Max cell of slot 0.
        dgvNewRoster.CurrentCell = dgvNewRoster(3, 0)

    End Sub

    ''' <summary>
    ''' Reads a two-bit field with Bit1 as the low bit and Bit2 as the high bit, returning 0 to 3
    ''' boxed as Object; callers convert it with CInt. All four combinations are covered, so a value
    ''' is always returned.
    ''' </summary>
    Private Function BitToInt(ByVal Bit1 As Boolean, ByVal Bit2 As Boolean) As Object
        If Bit1 = False And Bit2 = False Then
            BitToInt = 0
        ElseIf Bit1 = True And Bit2 = False Then
            BitToInt = 1
        ElseIf Bit1 = False And Bit2 = True Then
            BitToInt = 2
        ElseIf Bit1 = True And Bit2 = True Then
            BitToInt = 3
        End If
    End Function


End Class
End Namespace
