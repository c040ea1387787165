' Lets the user edit a battalion's base flags and unit flags as checkboxes. On load the form runs
' LoadData, then ticks each checkbox whose bit is set in thisBattalion's flag fields. Every user
' click on a checkbox rebuilds the whole flag value from all boxes in its group and writes it to a
' text field, with a hex label for the base group. The click handlers touch only those form
' controls and never thisBattalion; the Apply button hands off to Apply.
Namespace MissionCommander
Public Class fclsAdvBatOptions
    Dim L As New BMSUtils.CampLib
    Dim P As New clsPhyconst
    Public BatNr As Integer
    ''' <summary>
    ''' The upper bound of 1300 gives 1301 zero-filled bytes. Field initializers run in declaration
    ''' order, so this buffer exists before the battalion on the next line is built from it at
    ''' offset 0.
    ''' </summary>
    Dim bytes(1300) As Byte
    Public thisBattalion As New BMSUtils.Battalion(bytes, 0, fclsMain.intFileVer)
    ''' <summary>
    ''' LoadData runs first, and only after it do the fill routines read thisBattalion's baseFlags
    ''' and unit_flags. Reversing the order would show flags from whatever state the battalion was
    ''' in before loading.
    ''' </summary>
    Private Sub fclsAdvBatOptions_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call LoadData()
        Call FillBaseFlags(thisBattalion.baseFlags) 'fill the first Options
        Call FillUnitFlags()
    End Sub

    Private Sub numTactic_ValueChanged(sender As Object, e As EventArgs) Handles numTactic.ValueChanged
        lblTactic_Val.Text = L.Tactics(numTactic.Value)
    End Sub

    ''' <summary>
    ''' All 31 unit checkboxes share this handler and recompute the full value on each click. Click
    ''' is raised by user action, not by assigning Checked in code, so FillUnitFlags can set the
    ''' boxes without triggering a recompute.
    ''' </summary>
    Private Sub chbDead_Click(sender As Object, e As EventArgs) Handles chbDead.Click, chbAssigned.Click, chbB3.Click, _
            chbOrdered.Click, chbNoPlan.Click, chbParent.Click, chbEngaged.Click, chbHumanCont.Click, chbScripted.Click, chbCommando.Click, _
            chbMoving.Click, chbRefused.Click, chbHasEcm.Click, chbCargo.Click, chbCombat.Click, chbBroken.Click, chbLosses.Click, chbInactive.Click, chbFragmented.Click, _
            chbTargetted.Click, chbRetreating.Click, chbDetached.Click, chbSupported.Click, chbTempDest.Click, chbFinal.Click, chbHasPilots.Click, chbDiverted.Click, chbFired.Click, _
            chbLocked.Click, chbIaKill.Click, chbNoAbort.Click

        Call SetUnitFlags()
    End Sub

    ''' <summary>
    ''' Only two boxes belong to this group, so the rebuilt base value can only be 0, 1, 4 or 5.
    ''' </summary>
    Private Sub chbBaseEmitting_Click(sender As Object, e As EventArgs) Handles chbBaseEmitting.Click, chbBaseJammed.Click 'set bool value for the base flags checkboxes

        Call SetBaseFlags()
    End Sub
    ''' <summary>
    ''' The checkbox handlers only update form text. Pressing this button is what runs Apply.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Call Apply()
    End Sub

#Region "F4 Stuff"
    ''' <summary>
    ''' The hex label and text box show the Flags argument, while the checkboxes test
    ''' thisBattalion.baseFlags. Load passes that same field, so both agree there. Example: 5 shows
    ''' "0x5" and ticks both boxes.
    ''' </summary>
    Private Sub FillBaseFlags(Flags As Short) 'fill base group values

        lblBaseFlagHex.Text = "0x" & Hex(Flags)
        txtBaseFlagVal.Text = Flags

        chbBaseEmitting.Checked = False
        chbBaseJammed.Checked = False

        ' Each box is cleared just above and only set here, so a box stays unticked unless its bit
        ' is present. A non-zero And result counts as True.
        If thisBattalion.baseFlags And 1 Then chbBaseEmitting.Checked = True
        If thisBattalion.baseFlags And 4 Then chbBaseJammed.Checked = True

    End Sub
    ''' <summary>
    ''' Result starts at 0 and gains only bits 1 and 4. Any other bit in the loaded value is
    ''' therefore dropped from the shown value. Example: only Jammed ticked gives 4, shown as "0x4"
    ''' and "4".
    ''' </summary>
    Private Sub SetBaseFlags() 'Convert base flags GUI  to single short value
        Dim Result As Integer
        If chbBaseEmitting.Checked = True Then Result = Result Or 1
        If chbBaseJammed.Checked = True Then Result = Result Or 4
        lblBaseFlagHex.Text = "0x" & Hex(Result)
        txtBaseFlagVal.Text = Result
    End Sub
    ''' <summary>
    ''' Every box is unticked first so a repeated fill cannot leave stale ticks. Each box is then
    ''' ticked when its mask And unit_flags is non-zero.
    ''' </summary>
    Private Sub FillUnitFlags()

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
        chbTargetted.Checked = False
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


        ' The masks are grouped by the blank lines: bits of the first byte, then bits 7 to 15,
        ' then higher bits.
        If thisBattalion.unit_flags And 1 Then chbDead.Checked = True
        If thisBattalion.unit_flags And 2 Then chbB3.Checked = True
        If thisBattalion.unit_flags And 4 Then chbAssigned.Checked = True
        If thisBattalion.unit_flags And 8 Then chbOrdered.Checked = True
        If thisBattalion.unit_flags And 16 Then chbNoPlan.Checked = True
        If thisBattalion.unit_flags And 32 Then chbParent.Checked = True
        If thisBattalion.unit_flags And 64 Then chbEngaged.Checked = True

        If thisBattalion.unit_flags And 128 Then chbHumanCont.Checked = True
        If thisBattalion.unit_flags And 256 Then chbScripted.Checked = True
        If thisBattalion.unit_flags And 512 Then chbCommando.Checked = True
        If thisBattalion.unit_flags And 1024 Then chbMoving.Checked = True
        If thisBattalion.unit_flags And 2048 Then chbRefused.Checked = True
        If thisBattalion.unit_flags And 4096 Then chbHasEcm.Checked = True
        If thisBattalion.unit_flags And 8192 Then chbCargo.Checked = True
        If thisBattalion.unit_flags And 16384 Then chbCombat.Checked = True
        If thisBattalion.unit_flags And 32768 Then chbBroken.Checked = True


        If thisBattalion.unit_flags And 65536 Then chbLosses.Checked = True
        If thisBattalion.unit_flags And 131072 Then chbInactive.Checked = True
        If thisBattalion.unit_flags And 262144 Then chbFragmented.Checked = True
        If thisBattalion.unit_flags And 1048576 Then chbTargetted.Checked = True
        If thisBattalion.unit_flags And 2097152 Then chbRetreating.Checked = True
        If thisBattalion.unit_flags And 4194304 Then chbDetached.Checked = True
        If thisBattalion.unit_flags And 8388608 Then chbSupported.Checked = True

        If thisBattalion.unit_flags And 16777216 Then chbTempDest.Checked = True
        If thisBattalion.unit_flags And 1048576 Then chbFinal.Checked = True
        If thisBattalion.unit_flags And 2097152 Then chbHasPilots.Checked = True
        If thisBattalion.unit_flags And 4194304 Then chbDiverted.Checked = True
        If thisBattalion.unit_flags And 8388608 Then chbFired.Checked = True
        If thisBattalion.unit_flags And 16777216 Then chbLocked.Checked = True


        If thisBattalion.unit_flags And 33554432 Then chbIaKill.Checked = True

        If thisBattalion.unit_flags And 67108864 Then chbNoAbort.Checked = True


    End Sub
    ''' <summary>
    ''' The value is rebuilt from zero out of the checkbox states alone, so any unit_flags bit with
    ''' no box here is absent from the result. Example: Dead and Moving ticked give 1 Or 1024 =
    ''' 1025. The largest mask, 67108864, fits in an Integer, so the Or chain cannot overflow.
    ''' </summary>
    Private Sub SetUnitFlags()
        Dim Result As Integer
        If chbDead.Checked = True Then Result = Result Or 1
        If chbB3.Checked = True Then Result = Result Or 2
        If chbAssigned.Checked = True Then Result = Result Or 4
        If chbOrdered.Checked = True Then Result = Result Or 8
        If chbNoPlan.Checked = True Then Result = Result Or 16
        If chbParent.Checked = True Then Result = Result Or 32
        If chbEngaged.Checked = True Then Result = Result Or 64

        If chbHumanCont.Checked = True Then Result = Result Or 128
        If chbScripted.Checked = True Then Result = Result Or 256
        If chbCommando.Checked = True Then Result = Result Or 512
        If chbMoving.Checked = True Then Result = Result Or 1024
        If chbRefused.Checked = True Then Result = Result Or 2048
        If chbHasEcm.Checked = True Then Result = Result Or 4096
        If chbCargo.Checked = True Then Result = Result Or 8192
        If chbCombat.Checked = True Then Result = Result Or 16384
        If chbBroken.Checked = True Then Result = Result Or 32768


        If chbLosses.Checked = True Then Result = Result Or 65536
        If chbInactive.Checked = True Then Result = Result Or 131072
        If chbFragmented.Checked = True Then Result = Result Or 262144
        If chbTargetted.Checked = True Then Result = Result Or 1048576
        If chbRetreating.Checked = True Then Result = Result Or 2097152
        If chbDetached.Checked = True Then Result = Result Or 4194304
        If chbSupported.Checked = True Then Result = Result Or 8388608

        If chbTempDest.Checked = True Then Result = Result Or 16777216
        If chbFinal.Checked = True Then Result = Result Or 1048576
        If chbHasPilots.Checked = True Then Result = Result Or 2097152
        If chbDiverted.Checked = True Then Result = Result Or 4194304
        If chbFired.Checked = True Then Result = Result Or 8388608
        If chbLocked.Checked = True Then Result = Result Or 16777216


        If chbIaKill.Checked = True Then Result = Result Or 33554432

        If chbNoAbort.Checked = True Then Result = Result Or 67108864


        ' The Integer is written as a decimal string. Unlike the base group, no hex label is
        ' updated.
        txtUnitFlags.Text = Result
    End Sub
#End Region

End Class
End Namespace
