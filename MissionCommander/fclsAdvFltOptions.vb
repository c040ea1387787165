' Windows form for inspecting and editing one flight's base flags and unit flags as check boxes.
' On load it fills the check boxes from the bit masks on the flight set through thisFlight, so
' that property must be assigned before the form is shown. After that, each check box click
' rebuilds a mask from every box's state and writes it into a text box. Nothing here writes the
' flight itself; the Apply button hands off to Apply, and the tactic spinner only updates a label.
Namespace MissionCommander
Partial Public Class fclsAdvFltOptions
    ''' <summary>
    ''' Used here only as the lookup table that turns the tactic spinner's number into display text.
    ''' </summary>
    Dim L As New BMSUtils.CampLib
    Dim P As New clsPhyconst
    Public FltNr As Integer
    Dim bytes(1300) As Byte
    ''' <summary>
    ''' The flight being edited; FillBaseFlags and FillUnitFlags read its baseFlags and unit_flags
    ''' directly, so it must not be Nothing when the form loads.
    ''' </summary>
    Public Property thisFlight() As BMSUtils.Flight
        Get
            Return m_thisFlight
        End Get
        Set(ByVal value As BMSUtils.Flight)
            m_thisFlight = value
        End Set
    End Property
    Private m_thisFlight As BMSUtils.Flight
    ''' <summary>
    ''' Runs LoadData first, then builds both check box groups from the current flight masks.
    ''' </summary>
    Private Sub fclsAdvFltOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadData()
        FillBaseFlags(m_thisFlight.baseFlags)
        FillUnitFlags()
    End Sub
    Private Sub numTactic_ValueChanged(ByVal sender As Object,
                                       ByVal e As System.EventArgs) _
            Handles numTactic.ValueChanged
        ' The spinner's decimal value is converted to Int32 and used as an index into L.Tactics,
        ' so it must fall within that collection's range.
        lblTactic_Val.Text = L.Tactics(Convert.ToInt32(numTactic.Value))
    End Sub
    ''' <summary>
    ''' One handler serves all unit flag boxes; any click rebuilds the whole mask rather than
    ''' toggling a single bit.
    ''' </summary>
    Private Sub chbDead_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
            Handles chbDead.Click, chbB3.Click, chbAssigned.Click, chbOrdered.Click, chbNoPlan.Click, chbParent.Click, chbEngaged.Click, _
            chbHumanCont.Click, chbScripted.Click, chbCommando.Click, chbMoving.Click, chbRefused.Click, chbHasEcm.Click, chbCargo.Click, _
            chbCombat.Click, chbBroken.Click, chbLosses.Click, chbInactive.Click, chbFragmented.Click, chbTargeted.Click, chbRetreating.Click, _
            chbDetached.Click, chbSupported.Click, chbTempDest.Click, chbFinal.Click, chbHasPilots.Click, chbDiverted.Click, chbFired.Click, _
            chbLocked.Click, chbIaKill.Click, chbNoAbort.Click
        SetUnitFlags()
    End Sub
    ''' <summary>
    ''' Shares the rebuild approach with the unit flags, but covers only the two base flag boxes.
    ''' </summary>
    Private Sub chbBaseEmitting_Click(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) _
            Handles chbBaseEmitting.Click, chbBaseJammed.Click
        SetBaseFlags()
    End Sub
    Private Sub btnApply_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
            Handles btnApply.Click
        Apply()
    End Sub
    ''' <summary>
    ''' Shows the mask as hex and decimal, then mirrors bits 1 and 4 onto the two boxes; a Short of
    ''' -1 would show as 0xFFFF.
    ''' </summary>
    Private Sub FillBaseFlags(Flags As Short)
        lblBaseFlagHex.Text = "0x" & Hex(Flags)
        txtBaseFlagVal.Text = Flags
        ' Boxes are cleared first so a bit that is not set leaves its box unchecked instead of
        ' keeping an earlier state.
        chbBaseEmitting.Checked = False
        chbBaseJammed.Checked = False
        If (m_thisFlight.baseFlags And 1) <> 0 Then chbBaseEmitting.Checked = True
        If (m_thisFlight.baseFlags And 4) <> 0 Then chbBaseJammed.Checked = True
    End Sub
    ''' <summary>
    ''' Starts from 0, so only checked boxes contribute; with both boxes checked, 1 Or 4 = 5 and the
    ''' label reads 0x5.
    ''' </summary>
    Private Sub SetBaseFlags()
        Dim flags As Integer
        If chbBaseEmitting.Checked Then flags = flags Or 1
        If chbBaseJammed.Checked Then flags = flags Or 4
        lblBaseFlagHex.Text = "0x" & Hex(flags)
        ' The Integer is implicitly converted to its decimal text, for example "5".
        txtBaseFlagVal.Text = flags
    End Sub
    ''' <summary>
    ''' Setting Checked from code does not raise the check boxes' Click events, so filling the form
    ''' does not trigger SetUnitFlags.
    ''' </summary>
    Private Sub FillUnitFlags()
        ' Every box is reset before the bit tests below, because those tests only ever set boxes
        ' to True.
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
        ' Each test masks one bit of unit_flags; for example, a value of 1025 (1 + 1024) checks
        ' only chbDead and chbMoving among the low bits.
        If (m_thisFlight.unit_flags And 1) <> 0 Then chbDead.Checked = True
        If (m_thisFlight.unit_flags And 2) <> 0 Then chbB3.Checked = True
        If (m_thisFlight.unit_flags And 4) <> 0 Then chbAssigned.Checked = True
        If (m_thisFlight.unit_flags And 8) <> 0 Then chbOrdered.Checked = True
        If (m_thisFlight.unit_flags And 16) <> 0 Then chbNoPlan.Checked = True
        If (m_thisFlight.unit_flags And 32) <> 0 Then chbParent.Checked = True
        If (m_thisFlight.unit_flags And 64) <> 0 Then chbEngaged.Checked = True
        If (m_thisFlight.unit_flags And 128) <> 0 Then chbHumanCont.Checked = True
        If (m_thisFlight.unit_flags And 256) <> 0 Then chbScripted.Checked = True
        If (m_thisFlight.unit_flags And 512) <> 0 Then chbCommando.Checked = True
        If (m_thisFlight.unit_flags And 1024) <> 0 Then chbMoving.Checked = True
        If (m_thisFlight.unit_flags And 2048) <> 0 Then chbRefused.Checked = True
        If (m_thisFlight.unit_flags And 4096) <> 0 Then chbHasEcm.Checked = True
        If (m_thisFlight.unit_flags And 8192) <> 0 Then chbCargo.Checked = True
        If (m_thisFlight.unit_flags And 16384) <> 0 Then chbCombat.Checked = True
        If (m_thisFlight.unit_flags And 32768) <> 0 Then chbBroken.Checked = True
        If (m_thisFlight.unit_flags And 65536) <> 0 Then chbLosses.Checked = True
        If (m_thisFlight.unit_flags And 131072) <> 0 Then chbInactive.Checked = True
        If (m_thisFlight.unit_flags And 262144) <> 0 Then chbFragmented.Checked = True
        If (m_thisFlight.unit_flags And 1048576) <> 0 Then chbTargeted.Checked = True
        If (m_thisFlight.unit_flags And 2097152) <> 0 Then chbRetreating.Checked = True
        If (m_thisFlight.unit_flags And 4194304) <> 0 Then chbDetached.Checked = True
        If (m_thisFlight.unit_flags And 8388608) <> 0 Then chbSupported.Checked = True
        If (m_thisFlight.unit_flags And 16777216) <> 0 Then chbTempDest.Checked = True
        If (m_thisFlight.unit_flags And 1048576) <> 0 Then chbFinal.Checked = True
        If (m_thisFlight.unit_flags And 2097152) <> 0 Then chbHasPilots.Checked = True
        If (m_thisFlight.unit_flags And 4194304) <> 0 Then chbDiverted.Checked = True
        If (m_thisFlight.unit_flags And 8388608) <> 0 Then chbFired.Checked = True
        If (m_thisFlight.unit_flags And 16777216) <> 0 Then chbLocked.Checked = True
        If (m_thisFlight.unit_flags And 33554432) <> 0 Then chbIaKill.Checked = True
        If (m_thisFlight.unit_flags And 67108864) <> 0 Then chbNoAbort.Checked = True
    End Sub
    ''' <summary>
    ''' Rebuilds the unit mask from scratch by ORing in the bit for each checked box, so unchecking
    ''' a box removes its bit.
    ''' </summary>
    Private Sub SetUnitFlags()
        Dim flags As Integer
        ' With chbDead and chbMoving checked, flags becomes 1 Or 1024 = 1025.
        If chbDead.Checked Then flags = flags Or 1
        If chbB3.Checked Then flags = flags Or 2
        If chbAssigned.Checked Then flags = flags Or 4
        If chbOrdered.Checked Then flags = flags Or 8
        If chbNoPlan.Checked Then flags = flags Or 16
        If chbParent.Checked Then flags = flags Or 32
        If chbEngaged.Checked Then flags = flags Or 64
        If chbHumanCont.Checked Then flags = flags Or 128
        If chbScripted.Checked Then flags = flags Or 256
        If chbCommando.Checked Then flags = flags Or 512
        If chbMoving.Checked Then flags = flags Or 1024
        If chbRefused.Checked Then flags = flags Or 2048
        If chbHasEcm.Checked Then flags = flags Or 4096
        If chbCargo.Checked Then flags = flags Or 8192
        If chbCombat.Checked Then flags = flags Or 16384
        If chbBroken.Checked Then flags = flags Or 32768
        If chbLosses.Checked Then flags = flags Or 65536
        If chbInactive.Checked Then flags = flags Or 131072
        If chbFragmented.Checked Then flags = flags Or 262144
        If chbTargeted.Checked Then flags = flags Or 1048576
        If chbRetreating.Checked Then flags = flags Or 2097152
        If chbDetached.Checked Then flags = flags Or 4194304
        If chbSupported.Checked Then flags = flags Or 8388608
        If chbTempDest.Checked Then flags = flags Or 16777216
        If chbFinal.Checked Then flags = flags Or 1048576
        If chbHasPilots.Checked Then flags = flags Or 2097152
        If chbDiverted.Checked Then flags = flags Or 4194304
        If chbFired.Checked Then flags = flags Or 8388608
        If chbLocked.Checked Then flags = flags Or 16777216
        If chbIaKill.Checked Then flags = flags Or 33554432
        If chbNoAbort.Checked Then flags = flags Or 67108864
        ' The result is shown only as decimal text in txtUnitFlags; the flight object is left
        ' unchanged here.
        txtUnitFlags.Text = flags
    End Sub
End Class
End Namespace
