' Implements a dialog for editing the advanced fields of one flight package, held in thisPackage.
' On Load, LoadData runs first, and then the check boxes are set from the package's baseFlags and
' unit_flags bit masks. Clicking any flag check box rebuilds the whole mask as text, so the text
' boxes follow the boxes but the package does not change yet. Apply parses the text boxes and
' combo boxes back into the package. It keeps bad or out-of-range coordinates out by writing 0
' instead. The name box is checked separately, when it loses focus or on Enter, before name_id and
' campId are changed.
Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsAdvPackOptions
    ''' <summary>
    ''' L supplies the Tactics lookup that turns the numeric tactic value into the text shown next
    ''' to it.
    ''' </summary>
    Private L As New CampLib
    Private P As New clsPhyconst

    Public FltNr As Integer
    ' I copy the old package uin a new object whick gets returned with dialog result OK
    Private bytes(1300) As Byte ' maximum Camp_UNITE_SIZE + 4
    ''' <summary>
    ''' Built from the byte buffer at offset 0 and the main form's file version. Load reads its flag
    ''' fields to set the check boxes, and Apply and CheckCampId write edited values back into it.
    ''' </summary>
    Public thisPackage As New Package(bytes, 0, fclsMain.intFileVer)

    ''' <summary>
    ''' LoadData runs before the flag boxes are filled. FillBaseFlags gets the package's own
    ''' baseFlags, so its text and its check boxes come from the same value.
    ''' </summary>
    Private Sub fclsAdvPackOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadData()
        FillBaseFlags(thisPackage.baseFlags)
        FillUnitFlags()
    End Sub

    ' number handling

    Private Sub numTactic_ValueChanged(sender As Object, e As EventArgs)
        ' Convert.ToInt32 rounds the Decimal value to the nearest whole number, which then indexes
        ' L.Tactics.
        lblTactic_Val.Text = L.Tactics(Convert.ToInt32(numTactic.Value))
    End Sub

    ''' <summary>
    ''' One handler serves every unit-flag box. It uses Click rather than CheckedChanged, so the
    ''' Checked assignments in FillUnitFlags do not start a rebuild while the form loads. Each user
    ''' click rebuilds the whole mask from all boxes.
    ''' </summary>
    Private Sub chbDead_Click(sender As Object, e As EventArgs) Handles chbDead.Click, chbAssigned.Click,
        chbB3.Click, chbOrdered.Click, chbNoPlan.Click, chbParent.Click, chbMoving.Click, chbEngaged.Click,
        chbHumanCont.Click, chbScripted.Click, chbCommando.Click, chbHasEcm.Click, chbCargo.Click, chbCombat.Click,
        chbBroken.Click, chbLosses.Click, chbInactive.Click, chbFragmented.Click, chbTargeted.Click, chbRetreating.Click,
        chbDetached.Click, chbSupported.Click, chbTempDest.Click, chbRefused.Click, chbFinal.Click, chbHasPilots.Click,
        chbDiverted.Click, chbFired.Click, chbLocked.Click, chbIaKill.Click, chbNoAbort.Click
        SetUnitFlags()
    End Sub

    ''' <summary>
    ''' Same pattern for the two base-flag boxes: a user click rebuilds the base mask text, and
    ''' Apply later writes that text into the package.
    ''' </summary>
    Private Sub chbBaseEmitting_Click(sender As Object, e As EventArgs) Handles chbBaseEmitting.Click, chbBaseJammed.Click
        SetBaseFlags()
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Apply()
    End Sub

    ''' <summary>
    ''' The name is checked when the box loses focus or when Enter is pressed, not as each key is
    ''' typed.
    ''' </summary>
    Private Sub txtUnitName_Leave(sender As Object, e As EventArgs) Handles txtUnitName.Leave
        CheckCampId()
    End Sub

    Private Sub txtUnitName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtUnitName.KeyDown
        If e.KeyCode = Keys.Enter Then
            CheckCampId()
        End If
    End Sub


    Private Sub FillBaseFlags(Flags As Short)
        ' Hex gives the mask in upper-case hexadecimal and the text box gets it in decimal. For
        ' example, a value of 5 shows as 0x5 and 5.
        lblBaseFlagHex.Text = "0x" & Hex(Flags)
        txtBaseFlagVal.Text = Flags
        ' Both boxes are cleared first, so a bit that is 0 leaves its box unchecked instead of
        ' keeping an earlier state.
        chbBaseEmitting.Checked = False
        chbBaseJammed.Checked = False

        ' Bit 1 maps to emitting and bit 4 to jammed. A nonzero And result counts as True.
        If (thisPackage.baseFlags And 1) Then chbBaseEmitting.Checked = True
        If (thisPackage.baseFlags And 4) Then chbBaseJammed.Checked = True
    End Sub

    Private Sub SetBaseFlags()
        ' The mask is rebuilt only from the two boxes. After any click, bits other than 1 and 4
        ' that the package held, such as 2, drop out of the text that Apply will write. Both boxes
        ' checked gives 1 Or 4 = 5, shown as 0x5.
        Dim flags As Integer = 0

        If chbBaseEmitting.Checked Then
            flags = flags Or 1
        End If

        If chbBaseJammed.Checked Then
            flags = flags Or 4
        End If

        lblBaseFlagHex.Text = "0x" & Hex(flags)
        txtBaseFlagVal.Text = flags
    End Sub

    Private Sub FillUnitFlags()
        ' Every box is reset before the bits are tested, because the tests below only ever set
        ' boxes to True.
        chbDead.Checked = False
        chbB3.Checked = False
        chbAssigned.Checked = False
        chbOrdered.Checked = False
        chbNoPlan.Checked = False
        chbParent.Checked = False
        chbEngaged.Checked = False
        chbHumanCont.Checked = False
        chbScripted.Checked = False
        chbCommando.Checked = False
        chbMoving.Checked = False
        chbRefused.Checked = False
        chbHasEcm.Checked = False
        chbCargo.Checked = False
        chbCombat.Checked = False
        chbBroken.Checked = False
        chbLosses.Checked = False
        chbInactive.Checked = False
        chbFragmented.Checked = False
        chbTargeted.Checked = False
        chbRetreating.Checked = False
        chbDetached.Checked = False
        chbSupported.Checked = False
        chbTempDest.Checked = False
        chbFinal.Checked = False
        chbHasPilots.Checked = False
        chbDiverted.Checked = False
        chbFired.Checked = False
        chbLocked.Checked = False
        chbIaKill.Checked = False
        chbNoAbort.Checked = False

        ' Each box maps to one power of two. For example, unit_flags = 36 (32 + 4) checks only
        ' Assigned and Parent. The value 524288 is not tested here, and Targeted, Retreating,
        ' Detached, Supported and TempDest are never checked by this method.
        If (thisPackage.unit_flags And 1) Then chbDead.Checked = True
        If (thisPackage.unit_flags And 2) Then chbB3.Checked = True
        If (thisPackage.unit_flags And 4) Then chbAssigned.Checked = True
        If (thisPackage.unit_flags And 8) Then chbOrdered.Checked = True
        If (thisPackage.unit_flags And 16) Then chbNoPlan.Checked = True
        If (thisPackage.unit_flags And 32) Then chbParent.Checked = True
        If (thisPackage.unit_flags And 64) Then chbEngaged.Checked = True
        If (thisPackage.unit_flags And 128) Then chbHumanCont.Checked = True
        If (thisPackage.unit_flags And 256) Then chbScripted.Checked = True
        If (thisPackage.unit_flags And 512) Then chbCommando.Checked = True
        If (thisPackage.unit_flags And 1024) Then chbMoving.Checked = True
        If (thisPackage.unit_flags And 2048) Then chbRefused.Checked = True
        If (thisPackage.unit_flags And 4096) Then chbHasEcm.Checked = True
        If (thisPackage.unit_flags And 8192) Then chbCargo.Checked = True
        If (thisPackage.unit_flags And 16384) Then chbCombat.Checked = True
        If (thisPackage.unit_flags And 32768) Then chbBroken.Checked = True
        If (thisPackage.unit_flags And 65536) Then chbLosses.Checked = True
        If (thisPackage.unit_flags And 131072) Then chbInactive.Checked = True
        If (thisPackage.unit_flags And 262144) Then chbFragmented.Checked = True
        If (thisPackage.unit_flags And 1048576) Then chbFinal.Checked = True
        If (thisPackage.unit_flags And 2097152) Then chbHasPilots.Checked = True
        If (thisPackage.unit_flags And 4194304) Then chbDiverted.Checked = True
        If (thisPackage.unit_flags And 8388608) Then chbFired.Checked = True
        If (thisPackage.unit_flags And 16777216) Then chbLocked.Checked = True
        If (thisPackage.unit_flags And 33554432) Then chbIaKill.Checked = True
        If (thisPackage.unit_flags And 67108864) Then chbNoAbort.Checked = True
    End Sub

    Private Sub SetUnitFlags() ' no retreating fuer brokenDiversion
        Dim UnitFlags As Integer = 0 ' need 25 flags,long is 32 bit

        ' The mask starts at 0 and each checked box ORs in its bit, so the result depends only on
        ' the current check states. 67108864 (2^26) is the highest value used, which fits in a
        ' signed Integer.
        If chbDead.Checked Then
            UnitFlags = UnitFlags Or 1
        End If
        If chbB3.Checked Then
            UnitFlags = UnitFlags Or 2
        End If
        If chbAssigned.Checked Then
            UnitFlags = UnitFlags Or 4
        End If
        If chbOrdered.Checked Then
            UnitFlags = UnitFlags Or 8
        End If
        If chbNoPlan.Checked Then
            UnitFlags = UnitFlags Or 16
        End If
        If chbParent.Checked Then
            UnitFlags = UnitFlags Or 32
        End If
        If chbEngaged.Checked Then
            UnitFlags = UnitFlags Or 64
        End If
        If chbHumanCont.Checked Then
            UnitFlags = UnitFlags Or 128
        End If
        If chbScripted.Checked Then
            UnitFlags = UnitFlags Or 256
        End If
        If chbCommando.Checked Then
            UnitFlags = UnitFlags Or 512
        End If
        If chbMoving.Checked Then
            UnitFlags = UnitFlags Or 1024
        End If
        If chbRefused.Checked Then
            UnitFlags = UnitFlags Or 2048
        End If
        If chbHasEcm.Checked Then
            UnitFlags = UnitFlags Or 4096
        End If
        If chbCargo.Checked Then
            UnitFlags = UnitFlags Or 8192
        End If
        If chbCombat.Checked Then
            UnitFlags = UnitFlags Or 16384
        End If
        If chbBroken.Checked Then
            UnitFlags = UnitFlags Or 32768
        End If
        If chbLosses.Checked Then
            UnitFlags = UnitFlags Or 65536
        End If
        If chbInactive.Checked Then
            UnitFlags = UnitFlags Or 131072
        End If
        If chbFragmented.Checked Then
            UnitFlags = UnitFlags Or 262144
        End If
        ' Targeted, Retreating, Detached, Supported and TempDest use the same values as Final,
        ' HasPilots, Diverted, Fired and Locked further down. Either box of a pair therefore sets
        ' the same bit, and FillUnitFlags reads that bit back only into the second box of each
        ' pair.
        If chbTargeted.Checked Then
            UnitFlags = UnitFlags Or 1048576
        End If
        If chbRetreating.Checked Then
            UnitFlags = UnitFlags Or 2097152
        End If
        If chbDetached.Checked Then
            UnitFlags = UnitFlags Or 4194304
        End If
        If chbSupported.Checked Then
            UnitFlags = UnitFlags Or 8388608
        End If
        If chbTempDest.Checked Then
            UnitFlags = UnitFlags Or 16777216
        End If
        If chbFinal.Checked Then
            UnitFlags = UnitFlags Or 1048576
        End If
        If chbHasPilots.Checked Then
            UnitFlags = UnitFlags Or 2097152
        End If
        If chbDiverted.Checked Then
            UnitFlags = UnitFlags Or 4194304
        End If
        If chbFired.Checked Then
            UnitFlags = UnitFlags Or 8388608
        End If
        If chbLocked.Checked Then
            UnitFlags = UnitFlags Or 16777216
        End If
        If chbIaKill.Checked Then
            UnitFlags = UnitFlags Or 33554432
        End If
        If chbNoAbort.Checked Then
            UnitFlags = UnitFlags Or 67108864
        End If

        ' The Integer is turned into decimal text here. Apply later parses that text back with
        ' CInt.
        txtUnitFlags.Text = UnitFlags
    End Sub

    Private Sub Apply()
        ' Base flags are written only if the text passes the main form's IsShortText test.
        ' Otherwise the package keeps its old baseFlags.
        If fclsMain.IsShortText(txtBaseFlagVal.Text) Then thisPackage.baseFlags = CShort(txtBaseFlagVal.Text)

        If IsNumeric(txtUnitFlags.Text) Then thisPackage.unit_flags = CInt(txtUnitFlags.Text)
        ' Here name_id is taken straight from the box, without the range and in-use checks that
        ' CheckCampId makes on leave or Enter.
        If IsNumeric(txtUnitName.Text) Then thisPackage.name_id = CShort(txtUnitName.Text)

        ' Only a selected item that IsNumeric accepts is converted into a VU_ID. With no selection
        ' or a non-numeric item, the package field keeps its earlier value.
        If IsNumeric(cboInterceptor.SelectedItem) Then thisPackage.interceptor = CType(cboInterceptor.SelectedItem, F4Structs.VU_ID)
        If IsNumeric(cboAwacs.SelectedItem) Then thisPackage.awacs = CType(cboAwacs.SelectedItem, F4Structs.VU_ID)
        If IsNumeric(cboJstar.SelectedItem) Then thisPackage.jstar = CType(cboJstar.SelectedItem, F4Structs.VU_ID)
        If IsNumeric(cboEcm.SelectedItem) Then thisPackage.ecm = CType(cboEcm.SelectedItem, F4Structs.VU_ID)
        If IsNumeric(cboTanker.SelectedItem) Then thisPackage.tanker = CType(cboTanker.SelectedItem, F4Structs.VU_ID)

        ' Each coordinate is kept only if it is numeric and lies strictly between 0 and the
        ' theater size of the first campaign table entry. Anything else becomes 0. With
        ' TheaterSizeX = 1024, "500" is stored as 500, while "1024", "0", "-3" and "abc" all store
        ' 0. CShort rounds fractions, so "12.6" is stored as 13.
        If IsNumeric(txtIAX.Text) Then
            If CDbl(txtIAX.Text) > 0 And CDbl(txtIAX.Text) < fclsMain.CampaignTable(0).TheaterSizeX Then
                thisPackage.iax = CShort(txtIAX.Text)
            Else
                thisPackage.iax = 0
            End If
        Else
            thisPackage.iax = 0
        End If
        ' Y coordinates are tested against TheaterSizeY rather than TheaterSizeX. This holds for
        ' every coordinate pair here.
        If IsNumeric(txtIAY.Text) Then
            If CDbl(txtIAY.Text) > 0 And CDbl(txtIAY.Text) < fclsMain.CampaignTable(0).TheaterSizeY Then
                thisPackage.iay = CShort(txtIAY.Text)
            Else
                thisPackage.iay = 0
            End If
        Else
            thisPackage.iay = 0
        End If
        ' The EA, BP and TP pairs follow the same rules as the IA pair above.
        If IsNumeric(txtEAX.Text) Then
            If CDbl(txtEAX.Text) > 0 And CDbl(txtEAX.Text) < fclsMain.CampaignTable(0).TheaterSizeX Then
                thisPackage.eax = CShort(txtEAX.Text)
            Else
                thisPackage.eax = 0
            End If
        Else
            thisPackage.eax = 0
        End If
        If IsNumeric(txtEAY.Text) Then
            If CDbl(txtEAY.Text) > 0 And CDbl(txtEAY.Text) < fclsMain.CampaignTable(0).TheaterSizeY Then
                thisPackage.eay = CShort(txtEAY.Text)
            Else
                thisPackage.eay = 0
            End If
        Else
            thisPackage.eay = 0
        End If
        If IsNumeric(txtBPX.Text) Then
            If CDbl(txtBPX.Text) > 0 And CDbl(txtBPX.Text) < fclsMain.CampaignTable(0).TheaterSizeX Then
                thisPackage.bpx = CShort(txtBPX.Text)
            Else
                thisPackage.bpx = 0
            End If
        Else
            thisPackage.bpx = 0
        End If
        If IsNumeric(txtBPY.Text) Then
            If CDbl(txtBPY.Text) > 0 And CDbl(txtBPY.Text) < fclsMain.CampaignTable(0).TheaterSizeY Then
                thisPackage.bpy = CShort(txtBPY.Text)
            Else
                thisPackage.bpy = 0
            End If
        Else
            thisPackage.bpy = 0
        End If
        If IsNumeric(txtTPX.Text) Then
            If CDbl(txtTPX.Text) > 0 And CDbl(txtTPX.Text) < fclsMain.CampaignTable(0).TheaterSizeX Then
                thisPackage.tpx = CShort(txtTPX.Text)
            Else
                thisPackage.tpx = 0
            End If
        Else
            thisPackage.tpx = 0
        End If
        If IsNumeric(txtTPY.Text) Then
            If CDbl(txtTPY.Text) > 0 And CDbl(txtTPY.Text) < fclsMain.CampaignTable(0).TheaterSizeY Then
                thisPackage.tpy = CShort(txtTPY.Text)
            Else
                thisPackage.tpy = 0
            End If
        Else
            thisPackage.tpy = 0
        End If
    End Sub

    Private Sub CheckCampId()
        Dim value As Integer

        ' A non-numeric entry puts the package's current name_id back into the box and changes
        ' nothing in the package.
        If IsNumeric(txtUnitName.Text) Then
            value = CInt(txtUnitName.Text)
        Else
            MessageBox.Show("Name is not numeric." & vbNewLine & "old value is set.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtUnitName.Text = thisPackage.name_id
            Return
        End If

        ' The range and in-use checks and the campId update run only when MinorPart is below 33.
        ' Otherwise any integer within the Short range is taken as the name.
        If (fclsMain.MinorPart < 33) Then
            ' Taken into a local copy from the main form. Numbers at or above it are refused, so a
            ' new name stays below that boundary.
            Dim FIRST_LOW_VOLITILE_VU_ID_NUMBER As Integer = fclsMain.FIRST_LOW_VOLITILE_VU_ID_NUMBER

            ' Check if ID is in usable space
            If (value >= FIRST_LOW_VOLITILE_VU_ID_NUMBER) Then
                MessageBox.Show("Nr is too high, try a lower number." & vbNewLine & "old value is set.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtUnitName.Text = thisPackage.name_id
                Return
            End If

            ' Check if ID is already in use
            If (fclsMain.CampIdInUse(CType(value, Short))) Then
                MessageBox.Show("Name is already in use, try a different name." & vbNewLine & "old value is set.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtUnitName.Text = thisPackage.name_id
                Return
            End If

            ' campId is set before the Short range test below, while name_id is set only after
            ' that test passes.
            thisPackage.campId = CType(value, Short)
        End If

        ' The conversion to Short throws for values outside -32768..32767, so such values
        ' are rejected here and the old value is restored.
        If (value < Short.MinValue OrElse value > Short.MaxValue) Then
            MessageBox.Show("Nr is out of range." & vbNewLine & "old value is set.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtUnitName.Text = thisPackage.name_id
            Return
        End If
        ' Once name_id holds the new value, LoadData runs again, just as it does on Load.
        thisPackage.name_id = CType(value, Short)

        LoadData()
    End Sub

End Class
End Namespace
