' Shows two bit-flag fields of a task force record as checkboxes and rebuilds their numeric values
' as the user edits them. On load, LoadData runs first, then FillBaseFlags and FillUnitFlags tick
' checkboxes from thisTaskF's baseFlags and unit_flags. Each checkbox click rebuilds the whole
' value from every checkbox in its group and writes it to text controls only, not back into
' thisTaskF. The Apply button hands off to Apply.
Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsAdvTFOptions

    Private L As New CampLib
    Private P As New clsPhyconst

    Public TfNr As Integer
    ''' <summary>
    ''' An upper bound of 1300 gives a 1301-byte buffer, which is passed to the TaskForce
    ''' constructor below with offset 0.
    ''' </summary>
    Dim bytes(1300) As Byte

    ''' <summary>
    ''' Built during field initialisation, before the Load event, so the fill methods called from
    ''' Load have an object to read.
    ''' </summary>
    Public thisTaskF As New TaskForce(bytes, 0, fclsMain.intFileVer)

    Private Sub fclsAdvTFOptions_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadData()
        FillBaseFlags(thisTaskF.baseFlags)
        FillUnitFlags()
    End Sub

    Private Sub numTactic_ValueChanged(sender As Object, e As EventArgs) Handles numTactic.ValueChanged
        ' The spinner's value is used directly as an index into L.Tactics to pick the label text.
        lblTactic_Val.Text = L.Tactics(numTactic.Value)
    End Sub

    ''' <summary>
    ''' One handler serves all 31 unit-flag checkboxes. With AutoCheck, WinForms toggles Checked
    ''' before raising Click, so SetUnitFlags sees the new state.
    ''' </summary>
    Private Sub chbDead_Click(sender As Object, e As EventArgs) Handles chbDead.Click, chbB3.Click, chbAssigned.Click, chbOrdered.Click, chbNoPlan.Click, chbParent.Click,
        chbEngaged.Click, chbHumanCont.Click, chbScripted.Click, chbCommando.Click, chbMoving.Click, chbRefused.Click, chbHasEcm.Click, chbCargo.Click, chbCombat.Click,
        chbBroken.Click, chbLosses.Click, chbInactive.Click, chbFragmented.Click, chbTargetted.Click, chbRetreating.Click, chbDetached.Click, chbSupported.Click, chbTempDest.Click,
        chbFinal.Click, chbHasPilots.Click, chbDiverted.Click, chbFired.Click, chbLocked.Click, chbIaKill.Click, chbNoAbort.Click
        SetUnitFlags()
    End Sub

    Private Sub chbBaseEmitting_Click(sender As Object, e As EventArgs) Handles chbBaseEmitting.Click, chbBaseJammed.Click
        SetBaseFlags()
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Apply()
    End Sub

    ''' <summary>
    ''' The text fields show the Flags argument, while the checkboxes test thisTaskF.baseFlags. From
    ''' Load both are the same value. For example, 5 gives "0x5", "5" and both boxes ticked.
    ''' </summary>
    Private Sub FillBaseFlags(ByVal Flags As Short)

        lblBaseFlagHex.Text = "0x" & Hex(Flags)
        txtBaseFlagVal.Text = CStr(Flags)

        ' Both boxes are cleared first so that a bit that is 0 leaves its box unticked.
        chbBaseEmitting.Checked = False : chbBaseJammed.Checked = False

        If (thisTaskF.baseFlags And 1) <> 0 Then chbBaseEmitting.Checked = True 'B0
        If (thisTaskF.baseFlags And 4) <> 0 Then chbBaseJammed.Checked = True 'B2

    End Sub

    ''' <summary>
    ''' Starts from 0 and ORs in bit 0 and bit 2 only, so bit 1 is never set here. With both boxes
    ''' ticked this gives 1 Or 4 = 5, shown as "0x5" and "5".
    ''' </summary>
    Private Sub SetBaseFlags()
        Dim Flags As Integer

        If chbBaseEmitting.Checked = True Then Flags = Flags Or 1 'B0
        If chbBaseJammed.Checked = True Then Flags = Flags Or 4 'B2

        lblBaseFlagHex.Text = "0x" & Hex(Flags)
        txtBaseFlagVal.Text = CStr(Flags)
    End Sub

    Private Sub FillUnitFlags()

        ' Every box is cleared first, so only bits that are set end up ticked.
        chbDead.Checked = False : chbB3.Checked = False : chbAssigned.Checked = False : chbOrdered.Checked = False
        chbNoPlan.Checked = False : chbParent.Checked = False : chbEngaged.Checked = False : chbHumanCont.Checked = False
        chbScripted.Checked = False : chbCommando.Checked = False : chbMoving.Checked = False : chbRefused.Checked = False
        chbHasEcm.Checked = False : chbCargo.Checked = False : chbCombat.Checked = False : chbBroken.Checked = False
        chbLosses.Checked = False : chbInactive.Checked = False : chbFragmented.Checked = False : chbTargetted.Checked = False
        chbRetreating.Checked = False : chbDetached.Checked = False : chbSupported.Checked = False : chbTempDest.Checked = False
        chbFinal.Checked = False : chbHasPilots.Checked = False : chbDiverted.Checked = False : chbFired.Checked = False
        chbLocked.Checked = False : chbIaKill.Checked = False : chbNoAbort.Checked = False

        ' Bit 19 has no checkbox. Bits 20 to 24 are each tested twice below, so one set bit ticks
        ' two boxes. For example, unit_flags = 1048577 (bits 0 and 20) ticks chbDead, chbTargetted
        ' and chbFinal.
        If (thisTaskF.unit_flags And 1) <> 0 Then chbDead.Checked = True 'B0
        If (thisTaskF.unit_flags And 2) <> 0 Then chbB3.Checked = True 'B1
        If (thisTaskF.unit_flags And 4) <> 0 Then chbAssigned.Checked = True 'B2
        If (thisTaskF.unit_flags And 8) <> 0 Then chbOrdered.Checked = True 'B3
        If (thisTaskF.unit_flags And 16) <> 0 Then chbNoPlan.Checked = True 'B4
        If (thisTaskF.unit_flags And 32) <> 0 Then chbParent.Checked = True 'B5
        If (thisTaskF.unit_flags And 64) <> 0 Then chbEngaged.Checked = True 'B6
        If (thisTaskF.unit_flags And 128) <> 0 Then chbHumanCont.Checked = True 'B7
        If (thisTaskF.unit_flags And 256) <> 0 Then chbScripted.Checked = True 'B8
        If (thisTaskF.unit_flags And 512) <> 0 Then chbCommando.Checked = True 'B9
        If (thisTaskF.unit_flags And 1024) <> 0 Then chbMoving.Checked = True 'B10
        If (thisTaskF.unit_flags And 2048) <> 0 Then chbRefused.Checked = True 'B11
        If (thisTaskF.unit_flags And 4096) <> 0 Then chbHasEcm.Checked = True 'B12
        If (thisTaskF.unit_flags And 8192) <> 0 Then chbCargo.Checked = True 'B13
        If (thisTaskF.unit_flags And 16384) <> 0 Then chbCombat.Checked = True 'B14
        If (thisTaskF.unit_flags And 32768) <> 0 Then chbBroken.Checked = True 'B15
        If (thisTaskF.unit_flags And 65536) <> 0 Then chbLosses.Checked = True 'B16
        If (thisTaskF.unit_flags And 131072) <> 0 Then chbInactive.Checked = True 'B17
        If (thisTaskF.unit_flags And 262144) <> 0 Then chbFragmented.Checked = True 'B18
        If (thisTaskF.unit_flags And 1048576) <> 0 Then chbTargetted.Checked = True 'B20
        If (thisTaskF.unit_flags And 2097152) <> 0 Then chbRetreating.Checked = True 'B21
        If (thisTaskF.unit_flags And 4194304) <> 0 Then chbDetached.Checked = True 'B22
        If (thisTaskF.unit_flags And 8388608) <> 0 Then chbSupported.Checked = True 'B23
        If (thisTaskF.unit_flags And 16777216) <> 0 Then chbTempDest.Checked = True 'B24
        If (thisTaskF.unit_flags And 1048576) <> 0 Then chbFinal.Checked = True 'B20
        If (thisTaskF.unit_flags And 2097152) <> 0 Then chbHasPilots.Checked = True 'B21
        If (thisTaskF.unit_flags And 4194304) <> 0 Then chbDiverted.Checked = True 'B22
        If (thisTaskF.unit_flags And 8388608) <> 0 Then chbFired.Checked = True 'B23
        If (thisTaskF.unit_flags And 16777216) <> 0 Then chbLocked.Checked = True 'B24
        If (thisTaskF.unit_flags And 33554432) <> 0 Then chbIaKill.Checked = True 'B25
        If (thisTaskF.unit_flags And 67108864) <> 0 Then chbNoAbort.Checked = True 'B26

    End Sub

    ''' <summary>
    ''' Rebuilds the value from 0 by ORing one mask per ticked box. Because OR is used, two boxes
    ''' sharing a bit give the same result as one. For example, chbDead plus chbTargetted and
    ''' chbFinal gives 1 Or 1048576 = 1048577. The highest mask is bit 26, so the result stays
    ''' within a positive Integer.
    ''' </summary>
    Private Sub SetUnitFlags()
        Dim Flags As Integer

        If chbDead.Checked = True Then Flags = Flags Or 1 'B0
        If chbB3.Checked = True Then Flags = Flags Or 2 'B1
        If chbAssigned.Checked = True Then Flags = Flags Or 4 'B2
        If chbOrdered.Checked = True Then Flags = Flags Or 8 'B3
        If chbNoPlan.Checked = True Then Flags = Flags Or 16 'B4
        If chbParent.Checked = True Then Flags = Flags Or 32 'B5
        If chbEngaged.Checked = True Then Flags = Flags Or 64 'B6
        If chbHumanCont.Checked = True Then Flags = Flags Or 128 'B7
        If chbScripted.Checked = True Then Flags = Flags Or 256 'B8
        If chbCommando.Checked = True Then Flags = Flags Or 512 'B9
        If chbMoving.Checked = True Then Flags = Flags Or 1024 'B10
        If chbRefused.Checked = True Then Flags = Flags Or 2048 'B11
        If chbHasEcm.Checked = True Then Flags = Flags Or 4096 'B12
        If chbCargo.Checked = True Then Flags = Flags Or 8192 'B13
        If chbCombat.Checked = True Then Flags = Flags Or 16384 'B14
        If chbBroken.Checked = True Then Flags = Flags Or 32768 'B15
        If chbLosses.Checked = True Then Flags = Flags Or 65536 'B16
        If chbInactive.Checked = True Then Flags = Flags Or 131072 'B17
        If chbFragmented.Checked = True Then Flags = Flags Or 262144 'B18
        If chbTargetted.Checked = True Then Flags = Flags Or 1048576 'B20
        If chbRetreating.Checked = True Then Flags = Flags Or 2097152 'B21
        If chbDetached.Checked = True Then Flags = Flags Or 4194304 'B22
        If chbSupported.Checked = True Then Flags = Flags Or 8388608 'B23
        If chbTempDest.Checked = True Then Flags = Flags Or 16777216 'B24
        If chbFinal.Checked = True Then Flags = Flags Or 1048576 'B20
        If chbHasPilots.Checked = True Then Flags = Flags Or 2097152 'B21
        If chbDiverted.Checked = True Then Flags = Flags Or 4194304 'B22
        If chbFired.Checked = True Then Flags = Flags Or 8388608 'B23
        If chbLocked.Checked = True Then Flags = Flags Or 16777216 'B24
        If chbIaKill.Checked = True Then Flags = Flags Or 33554432 'B25
        If chbNoAbort.Checked = True Then Flags = Flags Or 67108864 'B26

        ' The value is written as decimal text, and only to txtUnitFlags. Unlike the base flags,
        ' there is no hex label for it.
        txtUnitFlags.Text = CStr(Flags)

    End Sub

End Class
End Namespace
