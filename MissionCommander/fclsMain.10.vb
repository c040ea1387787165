' Lets the user edit six day/hour/minute/second times (ground, defensive air and offensive air,
' each with a start and an end) and picks a flag picture from a number. Each time has four labels
' and one shared NumericUpDown. Clicking a label paints it with TimeColor, paints the other three
' black, sets the spinner's range and loads the label's value. The spinner's ValueChanged handler
' finds the label to write back by looking for the one painted TimeColor. It wraps hours and
' minutes/seconds, then passes all four label texts to L.TimesToInteger and shows the result in
' the matching text box.
Imports BMS.FileExtensions
Imports NGeoCalc

Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The highlight colours are set before the spinner's range and value. The ValueChanged handler
    ''' picks its target label by colour, so the assignment below must land on this label and not on
    ''' the one selected before.
    ''' </summary>
    Private Sub lblGndStartTimeMin_Click(sender As Object, e As EventArgs) Handles lblGndStartTimeMin.Click
        lblGndStartTimeDay.ForeColor = Color.Black
        lblGndStartTimeHour.ForeColor = Color.Black
        lblGndStartTimeMin.ForeColor = TimeColor
        lblGndStartTimeSec.ForeColor = Color.Black
        ' The range goes one step past each end (-1 and 60) so the spinner can step out of 0..59.
        ' ValueChanged catches that step and wraps it to the other end.
        numGndStartTime.Minimum = -1
        numGndStartTime.Maximum = 60
        ' The label text is converted to Decimal implicitly, so text that is not a number throws
        ' here. Assigning a different value raises ValueChanged, which rewrites this label as two
        ' digits and recomputes the ground start total.
        numGndStartTime.Value = lblGndStartTimeMin.Text
        numGndStartTime.Focus()
    End Sub

    Private Sub lblGndStartTimeSec_Click(sender As Object, e As EventArgs) Handles lblGndStartTimeSec.Click
        ' Selection is split into GndStartTimeSec so the label can be selected without moving
        ' focus. This click handler then focuses the spinner itself.
        GndStartTimeSec()
        numGndStartTime.Focus()
    End Sub

    ''' <summary>
    ''' Selects the seconds label of the ground start time: paints it TimeColor, paints the others
    ''' black, sets the -1..60 range and loads the current seconds. It does not touch focus.
    ''' </summary>
    Private Sub GndStartTimeSec()
        lblGndStartTimeDay.ForeColor = Color.Black
        lblGndStartTimeHour.ForeColor = Color.Black
        lblGndStartTimeMin.ForeColor = Color.Black
        lblGndStartTimeSec.ForeColor = TimeColor
        numGndStartTime.Minimum = -1
        numGndStartTime.Maximum = 60
        numGndStartTime.Value = lblGndStartTimeSec.Text
    End Sub

    ''' <summary>
    ''' The label painted TimeColor decides which field the spinner value belongs to. If no label
    ''' carries that colour, no label changes, but the ground start total is still recomputed from
    ''' the current texts.
    ''' </summary>
    Private Sub numGndStartTime_ValueChanged(sender As Object, e As EventArgs) Handles numGndStartTime.ValueChanged
        If lblGndStartTimeDay.ForeColor = TimeColor Then
            ' Days are written without padding. Their 1..15 limits come from the spinner range set
            ' by the day click handler, so no wrapping is done here.
            lblGndStartTimeDay.Text = numGndStartTime.Value

        ElseIf lblGndStartTimeHour.ForeColor = TimeColor Then
            ' An example of the wrap: with the hour at 23, one step up gives 24, which is turned
            ' into 0 and shown as "00". One step down from 0 gives -1, which becomes 23.
            If numGndStartTime.Value = 24 Then
                ' Setting Value inside its own ValueChanged raises the event again. The nested run
                ' sees 0, writes "00" and recomputes. This outer run then continues with the same
                ' value and writes the same text again.
                numGndStartTime.Value = 0
            ElseIf numGndStartTime.Value = -1 Then
                numGndStartTime.Value = 23
            End If
            lblGndStartTimeHour.Text = Format(numGndStartTime.Value, "00")

        ElseIf lblGndStartTimeMin.ForeColor = TimeColor Then
            ' Minutes wrap like hours but with 60 steps: 59 up gives 60, which becomes 0; 0 down
            ' gives -1, which becomes 59.
            If numGndStartTime.Value = 60 Then
                numGndStartTime.Value = 0
            ElseIf numGndStartTime.Value = -1 Then
                numGndStartTime.Value = 59
            End If
            lblGndStartTimeMin.Text = Format(numGndStartTime.Value, "00")

        ElseIf lblGndStartTimeSec.ForeColor = TimeColor Then
            If numGndStartTime.Value = 60 Then
                numGndStartTime.Value = 0
            ElseIf numGndStartTime.Value = -1 Then
                numGndStartTime.Value = 59
            End If
            lblGndStartTimeSec.Text = Format(numGndStartTime.Value, "00")

        End If
        ' Runs after every branch, so the total text box tracks each step of the spinner.
        SetGndStartTime()
    End Sub

    ''' <summary>
    ''' Passes all four label texts, in day-hour-minute-second order, to L.TimesToInteger and stores
    ''' the result as UInteger before showing it.
    ''' </summary>
    Private Sub SetGndStartTime()
        Dim tme As UInteger = L.TimesToInteger(lblGndStartTimeDay.Text, lblGndStartTimeHour.Text, lblGndStartTimeMin.Text, lblGndStartTimeSec.Text)

        ' The UInteger is converted implicitly to its decimal text for the text box.
        txtTeamGroundActionStart.Text = tme
    End Sub

    Private Sub lblGndEndTimeDay_Click(sender As Object, e As EventArgs) Handles lblGndEndTimeDay.Click
        ' The day text is read before the range changes. If the spinner's current value lies
        ' outside 1..15 (for example 59 left from minutes), the control pulls it into range and
        ' raises ValueChanged. Because the day label is already highlighted, that would overwrite
        ' the label; the saved text restores it below.
        Dim dayText As String = lblGndEndTimeDay.Text
        lblGndEndTimeDay.ForeColor = TimeColor
        lblGndEndTimeHour.ForeColor = Color.Black
        lblGndEndTimeMin.ForeColor = Color.Black
        lblGndEndTimeSec.ForeColor = Color.Black
        ' Days run 1 to 15 with no wrapping. The control's own limits stop the spinner at either
        ' end.
        numGndEndTime.Minimum = 1
        numGndEndTime.Maximum = 15
        numGndEndTime.Value = dayText
        numGndEndTime.Focus()
    End Sub

    Private Sub lblGndEndTimeHour_Click(sender As Object, e As EventArgs) Handles lblGndEndTimeHour.Click
        ' Read before the range change for the same reason as the day text. Coming from minutes at
        ' 59, the maximum of 24 pulls the value to 24. The handler then wraps it to 0 and writes
        ' "00" over the hour label before the saved text is loaded back.
        Dim hourText As String = lblGndEndTimeHour.Text
        lblGndEndTimeDay.ForeColor = Color.Black
        lblGndEndTimeHour.ForeColor = TimeColor
        lblGndEndTimeMin.ForeColor = Color.Black
        lblGndEndTimeSec.ForeColor = Color.Black
        ' An hour range of -1..24 lets ValueChanged see a step past either end and wrap it to 23
        ' or 0.
        numGndEndTime.Minimum = -1
        numGndEndTime.Maximum = 24
        numGndEndTime.Value = hourText
        numGndEndTime.Focus()
    End Sub

    Private Sub lblGndEndTimeMin_Click(sender As Object, e As EventArgs) Handles lblGndEndTimeMin.Click
        lblGndEndTimeDay.ForeColor = Color.Black
        lblGndEndTimeHour.ForeColor = Color.Black
        lblGndEndTimeMin.ForeColor = TimeColor
        lblGndEndTimeSec.ForeColor = Color.Black
        numGndEndTime.Minimum = -1
        numGndEndTime.Maximum = 60
        ' The minutes text can be read after the range change: every day or hour value already
        ' lies inside -1..60, so nothing is clamped and the label is not touched first.
        numGndEndTime.Value = lblGndEndTimeMin.Text
        numGndEndTime.Focus()
    End Sub

    Private Sub lblGndEndTimeSec_Click(sender As Object, e As EventArgs) Handles lblGndEndTimeSec.Click
        ' Same split as the ground start seconds: GndEndTimeSec selects the label and this handler
        ' adds the focus change.
        GndEndTimeSec()
        numGndEndTime.Focus()
    End Sub

    Private Sub GndEndTimeSec()
        lblGndEndTimeDay.ForeColor = Color.Black
        lblGndEndTimeHour.ForeColor = Color.Black
        lblGndEndTimeMin.ForeColor = Color.Black
        lblGndEndTimeSec.ForeColor = TimeColor
        numGndEndTime.Minimum = -1
        numGndEndTime.Maximum = 60
        numGndEndTime.Value = lblGndEndTimeSec.Text
    End Sub

    ''' <summary>
    ''' Works like the ground start handler but on the end labels and numGndEndTime, finishing with
    ''' SetGndEndTime. A value of 60 on seconds, for instance, becomes 0 and shows "00".
    ''' </summary>
    Private Sub numGndEndTime_ValueChanged(sender As Object, e As EventArgs) Handles numGndEndTime.ValueChanged
        If lblGndEndTimeDay.ForeColor = TimeColor Then
            lblGndEndTimeDay.Text = numGndEndTime.Value

        ElseIf lblGndEndTimeHour.ForeColor = TimeColor Then
            If numGndEndTime.Value = 24 Then
                numGndEndTime.Value = 0
            ElseIf numGndEndTime.Value = -1 Then
                numGndEndTime.Value = 23
            End If
            lblGndEndTimeHour.Text = Format(numGndEndTime.Value, "00")

        ElseIf lblGndEndTimeMin.ForeColor = TimeColor Then
            If numGndEndTime.Value = 60 Then
                numGndEndTime.Value = 0
            ElseIf numGndEndTime.Value = -1 Then
                numGndEndTime.Value = 59
            End If
            lblGndEndTimeMin.Text = Format(numGndEndTime.Value, "00")

        ElseIf lblGndEndTimeSec.ForeColor = TimeColor Then
            If numGndEndTime.Value = 60 Then
                numGndEndTime.Value = 0
            ElseIf numGndEndTime.Value = -1 Then
                numGndEndTime.Value = 59
            End If
            lblGndEndTimeSec.Text = Format(numGndEndTime.Value, "00")

        End If
        SetGndEndTime()
    End Sub

    Private Sub SetGndEndTime()
        ' The four end label texts are combined in the same order as for the start time, so start
        ' and end totals can be compared as numbers.
        Dim tme As UInteger = L.TimesToInteger(lblGndEndTimeDay.Text, lblGndEndTimeHour.Text, lblGndEndTimeMin.Text, lblGndEndTimeSec.Text)

        txtTeamGroundActionEnd.Text = tme
    End Sub

    Private Sub lblDefStartTimeDay_Click(sender As Object, e As EventArgs) Handles lblDefStartTimeDay.Click
        ' Saved before the colour and range changes so a clamp of the spinner value cannot
        ' overwrite the defensive start day label before it is loaded.
        Dim dayText As String = lblDefStartTimeDay.Text
        lblDefStartTimeDay.ForeColor = TimeColor
        lblDefStartTimeHour.ForeColor = Color.Black
        lblDefStartTimeMin.ForeColor = Color.Black
        lblDefStartTimeSec.ForeColor = Color.Black
        numDefStartTime.Minimum = 1
        numDefStartTime.Maximum = 15
        numDefStartTime.Value = dayText
        numDefStartTime.Focus()
    End Sub

    Private Sub lblDefStartTimeHour_Click(sender As Object, e As EventArgs) Handles lblDefStartTimeHour.Click
        Dim hourText As String = lblDefStartTimeHour.Text
        lblDefStartTimeDay.ForeColor = Color.Black
        lblDefStartTimeHour.ForeColor = TimeColor
        lblDefStartTimeMin.ForeColor = Color.Black
        lblDefStartTimeSec.ForeColor = Color.Black
        numDefStartTime.Minimum = -1
        numDefStartTime.Maximum = 24
        ' Loading the saved hour text raises ValueChanged only if it differs from the spinner's
        ' current value. Either way the label ends up matching the spinner.
        numDefStartTime.Value = hourText
        numDefStartTime.Focus()
    End Sub

    Private Sub lblDefStartTimeMin_Click(sender As Object, e As EventArgs) Handles lblDefStartTimeMin.Click
        lblDefStartTimeDay.ForeColor = Color.Black
        lblDefStartTimeHour.ForeColor = Color.Black
        lblDefStartTimeMin.ForeColor = TimeColor
        lblDefStartTimeSec.ForeColor = Color.Black
        numDefStartTime.Minimum = -1
        numDefStartTime.Maximum = 60
        numDefStartTime.Value = lblDefStartTimeMin.Text
        numDefStartTime.Focus()
    End Sub

    Private Sub lblDefStartTimeSec_Click(sender As Object, e As EventArgs) Handles lblDefStartTimeSec.Click
        ' Calls DefStartTimeSec only. Unlike the ground handlers, this one leaves focus where it
        ' is.
        DefStartTimeSec()
    End Sub

    Private Sub DefStartTimeSec()
        lblDefStartTimeDay.ForeColor = Color.Black
        lblDefStartTimeHour.ForeColor = Color.Black
        lblDefStartTimeMin.ForeColor = Color.Black
        lblDefStartTimeSec.ForeColor = TimeColor
        numDefStartTime.Minimum = -1
        numDefStartTime.Maximum = 60
        numDefStartTime.Value = lblDefStartTimeSec.Text
    End Sub

    ''' <summary>
    ''' Same selection-by-colour logic as the ground handlers, applied to the defensive air start
    ''' labels. It finishes by recomputing txtTeamDefAirActionStart.
    ''' </summary>
    Private Sub numDefStartTime_ValueChanged(sender As Object, e As EventArgs) Handles numDefStartTime.ValueChanged
        If lblDefStartTimeDay.ForeColor = TimeColor Then
            lblDefStartTimeDay.Text = numDefStartTime.Value

        ElseIf lblDefStartTimeHour.ForeColor = TimeColor Then
            If numDefStartTime.Value = 24 Then
                numDefStartTime.Value = 0
            ElseIf numDefStartTime.Value = -1 Then
                ' Stepping down from 00 hours reaches -1, which becomes 23. The nested
                ' ValueChanged then writes "23" to the hour label.
                numDefStartTime.Value = 23
            End If
            lblDefStartTimeHour.Text = Format(numDefStartTime.Value, "00")

        ElseIf lblDefStartTimeMin.ForeColor = TimeColor Then
            If numDefStartTime.Value = 60 Then
                numDefStartTime.Value = 0
            ElseIf numDefStartTime.Value = -1 Then
                ' Minute -1 becomes 59, so stepping down from 00 minutes shows "59". The hour does
                ' not change: each field wraps on its own.
                numDefStartTime.Value = 59
            End If
            lblDefStartTimeMin.Text = Format(numDefStartTime.Value, "00")

        ElseIf lblDefStartTimeSec.ForeColor = TimeColor Then
            If numDefStartTime.Value = 60 Then
                numDefStartTime.Value = 0
            ElseIf numDefStartTime.Value = -1 Then
                numDefStartTime.Value = 59
            End If
            lblDefStartTimeSec.Text = Format(numDefStartTime.Value, "00")

        End If
        SetDefStartTime()
    End Sub

    Private Sub SetDefStartTime()
        ' Recomputed after every spinner change, including the nested run raised by a wrap.
        Dim tme As UInteger = L.TimesToInteger(lblDefStartTimeDay.Text, lblDefStartTimeHour.Text, lblDefStartTimeMin.Text, lblDefStartTimeSec.Text)

        txtTeamDefAirActionStart.Text = tme
    End Sub

    Private Sub lblDefEndTimeDay_Click(sender As Object, e As EventArgs) Handles lblDefEndTimeDay.Click
        ' Captured first so the defensive end day survives any clamp made when Minimum and Maximum
        ' change below.
        Dim dayText As String = lblDefEndTimeDay.Text
        lblDefEndTimeDay.ForeColor = TimeColor
        lblDefEndTimeHour.ForeColor = Color.Black
        lblDefEndTimeMin.ForeColor = Color.Black
        lblDefEndTimeSec.ForeColor = Color.Black
        numDefEndTime.Minimum = 1
        numDefEndTime.Maximum = 15
        numDefEndTime.Value = dayText
        numDefEndTime.Focus()
    End Sub

    Private Sub lblDefEndTimeHour_Click(sender As Object, e As EventArgs) Handles lblDefEndTimeHour.Click
        Dim hourText As String = lblDefEndTimeHour.Text
        lblDefEndTimeDay.ForeColor = Color.Black
        lblDefEndTimeHour.ForeColor = TimeColor
        lblDefEndTimeMin.ForeColor = Color.Black
        lblDefEndTimeSec.ForeColor = Color.Black
        numDefEndTime.Minimum = -1
        numDefEndTime.Maximum = 24
        ' Assigned only after Minimum and Maximum. A value outside the current limits would throw,
        ' for example 20 hours while the spinner still has the day maximum of 15.
        numDefEndTime.Value = hourText
        numDefEndTime.Focus()
    End Sub

    Private Sub lblDefEndTimeMin_Click(sender As Object, e As EventArgs) Handles lblDefEndTimeMin.Click
        lblDefEndTimeDay.ForeColor = Color.Black
        lblDefEndTimeHour.ForeColor = Color.Black
        lblDefEndTimeMin.ForeColor = TimeColor
        lblDefEndTimeSec.ForeColor = Color.Black
        numDefEndTime.Minimum = -1
        numDefEndTime.Maximum = 60
        numDefEndTime.Value = lblDefEndTimeMin.Text
        numDefEndTime.Focus()
    End Sub

    Private Sub lblDefEndTimeSec_Click(sender As Object, e As EventArgs) Handles lblDefEndTimeSec.Click
        DefEndTimeSec()
    End Sub

    ''' <summary>
    ''' Selects the defensive end seconds without focusing the spinner. The click handler above
    ''' calls only this.
    ''' </summary>
    Private Sub DefEndTimeSec()
        lblDefEndTimeDay.ForeColor = Color.Black
        lblDefEndTimeHour.ForeColor = Color.Black
        lblDefEndTimeMin.ForeColor = Color.Black
        lblDefEndTimeSec.ForeColor = TimeColor
        numDefEndTime.Minimum = -1
        numDefEndTime.Maximum = 60
        numDefEndTime.Value = lblDefEndTimeSec.Text
    End Sub

    ''' <summary>
    ''' Mirrors the defensive start handler for the end labels and numDefEndTime.
    ''' </summary>
    Private Sub numDefEndTime_ValueChanged(sender As Object, e As EventArgs) Handles numDefEndTime.ValueChanged
        If lblDefEndTimeDay.ForeColor = TimeColor Then
            lblDefEndTimeDay.Text = numDefEndTime.Value

        ElseIf lblDefEndTimeHour.ForeColor = TimeColor Then
            If numDefEndTime.Value = 24 Then
                numDefEndTime.Value = 0
            ElseIf numDefEndTime.Value = -1 Then
                numDefEndTime.Value = 23
            End If
            lblDefEndTimeHour.Text = Format(numDefEndTime.Value, "00")

        ElseIf lblDefEndTimeMin.ForeColor = TimeColor Then
            If numDefEndTime.Value = 60 Then
                numDefEndTime.Value = 0
            ElseIf numDefEndTime.Value = -1 Then
                numDefEndTime.Value = 59
            End If
            lblDefEndTimeMin.Text = Format(numDefEndTime.Value, "00")

        ElseIf lblDefEndTimeSec.ForeColor = TimeColor Then
            If numDefEndTime.Value = 60 Then
                numDefEndTime.Value = 0
            ElseIf numDefEndTime.Value = -1 Then
                ' Seconds wrap from -1 to 59 and from 60 to 0, the same rule as minutes.
                numDefEndTime.Value = 59
            End If
            lblDefEndTimeSec.Text = Format(numDefEndTime.Value, "00")

        End If
        SetDefEndTime()
    End Sub

    Private Sub SetDefEndTime()
        ' The result goes into txtTeamDefAirActionEnd as text.
        Dim tme As UInteger = L.TimesToInteger(lblDefEndTimeDay.Text, lblDefEndTimeHour.Text, lblDefEndTimeMin.Text, lblDefEndTimeSec.Text)

        txtTeamDefAirActionEnd.Text = tme
    End Sub

    Private Sub lblOffStartTimeDay_Click(sender As Object, e As EventArgs) Handles lblOffStartTimeDay.Click
        ' Read first because the range change below can clamp the spinner value and, through
        ' ValueChanged, rewrite the offensive start day label.
        Dim dayText As String = lblOffStartTimeDay.Text
        lblOffStartTimeDay.ForeColor = TimeColor
        lblOffStartTimeHour.ForeColor = Color.Black
        lblOffStartTimeMin.ForeColor = Color.Black
        lblOffStartTimeSec.ForeColor = Color.Black
        numOffStartTime.Minimum = 1
        numOffStartTime.Maximum = 15
        numOffStartTime.Value = dayText
        numOffStartTime.Focus()
    End Sub

    Private Sub lblOffStartTimeHour_Click(sender As Object, e As EventArgs) Handles lblOffStartTimeHour.Click
        Dim hourText As String = lblOffStartTimeHour.Text
        lblOffStartTimeDay.ForeColor = Color.Black
        lblOffStartTimeHour.ForeColor = TimeColor
        lblOffStartTimeMin.ForeColor = Color.Black
        lblOffStartTimeSec.ForeColor = Color.Black
        numOffStartTime.Minimum = -1
        numOffStartTime.Maximum = 24
        ' The implicit string-to-Decimal conversion here fails on hour text that is not numeric.
        numOffStartTime.Value = hourText
        numOffStartTime.Focus()
    End Sub

    Private Sub lblOffStartTimeMin_Click(sender As Object, e As EventArgs) Handles lblOffStartTimeMin.Click
        lblOffStartTimeDay.ForeColor = Color.Black
        lblOffStartTimeHour.ForeColor = Color.Black
        lblOffStartTimeMin.ForeColor = TimeColor
        lblOffStartTimeSec.ForeColor = Color.Black
        numOffStartTime.Minimum = -1
        numOffStartTime.Maximum = 60
        numOffStartTime.Value = lblOffStartTimeMin.Text
        numOffStartTime.Focus()
    End Sub

    Private Sub lblOffStartTimeSec_Click(sender As Object, e As EventArgs) Handles lblOffStartTimeSec.Click
        ' Selection only; focus stays where it was.
        OffStartTimeSec()
    End Sub

    Private Sub OffStartTimeSec()
        lblOffStartTimeDay.ForeColor = Color.Black
        lblOffStartTimeHour.ForeColor = Color.Black
        lblOffStartTimeMin.ForeColor = Color.Black
        lblOffStartTimeSec.ForeColor = TimeColor
        numOffStartTime.Minimum = -1
        numOffStartTime.Maximum = 60
        numOffStartTime.Value = lblOffStartTimeSec.Text
    End Sub

    ''' <summary>
    ''' Same branch structure as the other ValueChanged handlers, on the offensive air start labels.
    ''' It finishes with SetOffStartTime.
    ''' </summary>
    Private Sub numOffStartTime_ValueChanged(sender As Object, e As EventArgs) Handles numOffStartTime.ValueChanged
        If lblOffStartTimeDay.ForeColor = TimeColor Then
            lblOffStartTimeDay.Text = numOffStartTime.Value

        ElseIf lblOffStartTimeHour.ForeColor = TimeColor Then
            ' A step up from 23 to 24 resets the hour to 0. The day label is not incremented.
            If numOffStartTime.Value = 24 Then
                numOffStartTime.Value = 0
            ElseIf numOffStartTime.Value = -1 Then
                numOffStartTime.Value = 23
            End If
            lblOffStartTimeHour.Text = Format(numOffStartTime.Value, "00")

        ElseIf lblOffStartTimeMin.ForeColor = TimeColor Then
            If numOffStartTime.Value = 60 Then
                numOffStartTime.Value = 0
            ElseIf numOffStartTime.Value = -1 Then
                numOffStartTime.Value = 59
            End If
            lblOffStartTimeMin.Text = Format(numOffStartTime.Value, "00")

        ElseIf lblOffStartTimeSec.ForeColor = TimeColor Then
            If numOffStartTime.Value = 60 Then
                numOffStartTime.Value = 0
            ElseIf numOffStartTime.Value = -1 Then
                numOffStartTime.Value = 59
            End If
            lblOffStartTimeSec.Text = Format(numOffStartTime.Value, "00")

        End If
        SetOffStartTime()
    End Sub

    Private Sub SetOffStartTime()
        ' Uses the same day-hour-minute-second argument order as the other five totals.
        Dim tme As UInteger = L.TimesToInteger(lblOffStartTimeDay.Text, lblOffStartTimeHour.Text, lblOffStartTimeMin.Text, lblOffStartTimeSec.Text)

        txtTeamOffAirActionStart.Text = tme
    End Sub

    Private Sub lblOffEndTimeDay_Click(sender As Object, e As EventArgs) Handles lblOffEndTimeDay.Click
        ' The offensive end day is saved before the colours and limits change, as in the other day
        ' handlers.
        Dim dayText As String = lblOffEndTimeDay.Text
        lblOffEndTimeDay.ForeColor = TimeColor
        lblOffEndTimeHour.ForeColor = Color.Black
        lblOffEndTimeMin.ForeColor = Color.Black
        lblOffEndTimeSec.ForeColor = Color.Black
        numOffEndTime.Minimum = 1
        numOffEndTime.Maximum = 15
        numOffEndTime.Value = dayText
        numOffEndTime.Focus()
    End Sub

    Private Sub lblOffEndTimeHour_Click(sender As Object, e As EventArgs) Handles lblOffEndTimeHour.Click
        Dim hourText As String = lblOffEndTimeHour.Text
        lblOffEndTimeDay.ForeColor = Color.Black
        lblOffEndTimeHour.ForeColor = TimeColor
        lblOffEndTimeMin.ForeColor = Color.Black
        lblOffEndTimeSec.ForeColor = Color.Black
        ' The hour limits are set before the value so the saved hour text is inside range when it
        ' is assigned.
        numOffEndTime.Minimum = -1
        numOffEndTime.Maximum = 24
        numOffEndTime.Value = hourText
        numOffEndTime.Focus()
    End Sub

    Private Sub lblOffEndTimeMin_Click(sender As Object, e As EventArgs) Handles lblOffEndTimeMin.Click
        lblOffEndTimeDay.ForeColor = Color.Black
        lblOffEndTimeHour.ForeColor = Color.Black
        lblOffEndTimeMin.ForeColor = TimeColor
        lblOffEndTimeSec.ForeColor = Color.Black
        numOffEndTime.Minimum = -1
        numOffEndTime.Maximum = 60
        numOffEndTime.Value = lblOffEndTimeMin.Text
        numOffEndTime.Focus()
    End Sub

    Private Sub lblOffEndTimeSec_Click(sender As Object, e As EventArgs) Handles lblOffEndTimeSec.Click
        ' Selection only; focus stays where it was.
        OffEndTimeSec()
    End Sub

    Private Sub OffEndTimeSec()
        lblOffEndTimeDay.ForeColor = Color.Black
        lblOffEndTimeHour.ForeColor = Color.Black
        lblOffEndTimeMin.ForeColor = Color.Black
        lblOffEndTimeSec.ForeColor = TimeColor
        numOffEndTime.Minimum = -1
        numOffEndTime.Maximum = 60
        numOffEndTime.Value = lblOffEndTimeSec.Text
    End Sub

    ''' <summary>
    ''' Last of the six copies of the wrap-and-recompute handler. Any change to the wrap rules has
    ''' to be made in all six.
    ''' </summary>
    Private Sub numOffEndTime_ValueChanged(sender As Object, e As EventArgs) Handles numOffEndTime.ValueChanged
        If lblOffEndTimeDay.ForeColor = TimeColor Then
            lblOffEndTimeDay.Text = numOffEndTime.Value

        ElseIf lblOffEndTimeHour.ForeColor = TimeColor Then
            If numOffEndTime.Value = 24 Then
                numOffEndTime.Value = 0
            ElseIf numOffEndTime.Value = -1 Then
                numOffEndTime.Value = 23
            End If
            lblOffEndTimeHour.Text = Format(numOffEndTime.Value, "00")

        ElseIf lblOffEndTimeMin.ForeColor = TimeColor Then
            If numOffEndTime.Value = 60 Then
                numOffEndTime.Value = 0
            ElseIf numOffEndTime.Value = -1 Then
                numOffEndTime.Value = 59
            End If
            lblOffEndTimeMin.Text = Format(numOffEndTime.Value, "00")

        ElseIf lblOffEndTimeSec.ForeColor = TimeColor Then
            ' For example, seconds at 59 stepped up give 60, which becomes 0 and is shown as "00".
            ' The minute field is left unchanged.
            If numOffEndTime.Value = 60 Then
                numOffEndTime.Value = 0
            ElseIf numOffEndTime.Value = -1 Then
                numOffEndTime.Value = 59
            End If
            lblOffEndTimeSec.Text = Format(numOffEndTime.Value, "00")

        End If
        SetOffEndTime()
    End Sub

    Private Sub SetOffEndTime()
        ' Writes the combined offensive end time into txtTeamOffAirActionEnd.
        Dim tme As UInteger = L.TimesToInteger(lblOffEndTimeDay.Text, lblOffEndTimeHour.Text, lblOffEndTimeMin.Text, lblOffEndTimeSec.Text)

        txtTeamOffAirActionEnd.Text = tme
    End Sub

    ''' <summary>
    ''' Maps the numFlag value to one of the images FlagImage0 through FlagImage16. Any other value,
    ''' such as 17, -1 or a fraction like 2.5, falls to Case Else and shows FlagBlank.
    ''' </summary>
    Private Sub SetFlagPic()
        Dim xFlagImage As Bitmap = Nothing
        Select Case numFlag.Value
            Case 0
                xFlagImage = FlagImage0
            Case 1
                xFlagImage = FlagImage1
            Case 2
                xFlagImage = FlagImage2
            Case 3
                xFlagImage = FlagImage3
            Case 4
                xFlagImage = FlagImage4
            Case 5
                xFlagImage = FlagImage5
            Case 6
                xFlagImage = FlagImage6
            Case 7
                xFlagImage = FlagImage7
            Case 8
                xFlagImage = FlagImage8
            Case 9
                xFlagImage = FlagImage9
            Case 10
                xFlagImage = FlagImage10
            Case 11
                xFlagImage = FlagImage11
            Case 12
                xFlagImage = FlagImage12
            Case 13
                xFlagImage = FlagImage13
            Case 14
                xFlagImage = FlagImage14
            Case 15
                xFlagImage = FlagImage15
            Case 16
                xFlagImage = FlagImage16
            Case Else
                xFlagImage = FlagBlank
        End Select

        ' The image is assigned directly to the picture box and is not copied.
        picTeamFlag.Image = xFlagImage

    End Sub


End Class
End Namespace
