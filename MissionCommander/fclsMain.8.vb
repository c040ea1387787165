' Lets the user edit four day/hour/minute/second times (current, start, end and a shift amount) by
' clicking a label to pick a field and then stepping that group's shared NumericUpDown. The
' selected field is marked only by its ForeColor being TimeColor. Each label click recolours the
' group's four labels, sets the spinner's range for that field and loads the label's value. The
' group's ValueChanged handler then finds the highlighted label and writes the spinner value back
' into it. Hour, minute and second ranges reach one step past each end so stepping off a limit
' wraps around; the current, start and end groups then call CheckTime, while the shift group
' records the wrap direction in lblAddDeduct.
Imports System.Math
Imports System.Windows.Forms

Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Time Shift"

    ''' <summary>
    ''' Selects the day field of the current time. The colours must change before Value is assigned,
    ''' because ValueChanged writes into whichever label is highlighted at that moment; otherwise
    ''' the day value would land in the previously selected field.
    ''' </summary>
    Private Sub lblCurrTimeDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCurrTimeDay.Click
        lblCurrTimeDay.ForeColor = TimeColor
        lblCurrTimeHour.ForeColor = Color.Black
        lblCurrTimeMin.ForeColor = Color.Black
        lblCurrTimeSec.ForeColor = Color.Black
        ' The day is read before the range changes. Raising Minimum to 1 can clamp the spinner's
        ' old Value, for example a minute value of 0 becomes 1, and that fires ValueChanged, which
        ' overwrites the day label before it could be read.
        Dim day As Decimal = CDec(lblCurrTimeDay.Text)
        ' Days run 1 to 48 with no wrap, so the spinner simply stops at either end.
        numCurrTime.Minimum = 1
        numCurrTime.Maximum = 48
        numCurrTime.Value = day
        numCurrTime.Focus()
    End Sub

    ''' <summary>
    ''' Selects the hour field. The range is -1 to 24, one beyond 0..23, so that ValueChanged can
    ''' catch the out-of-range step and wrap it.
    ''' </summary>
    Private Sub lblCurrTimeHour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCurrTimeHour.Click
        lblCurrTimeDay.ForeColor = Color.Black
        lblCurrTimeHour.ForeColor = TimeColor
        lblCurrTimeMin.ForeColor = Color.Black
        lblCurrTimeSec.ForeColor = Color.Black
        ' Read first for the same reason as the day: moving from a minute value of 45, lowering
        ' Maximum to 24 clamps Value to 24, and ValueChanged wraps that to 0 and writes "00" into
        ' the hour label.
        Dim hour As Decimal = CDec(lblCurrTimeHour.Text)
        numCurrTime.Minimum = -1
        numCurrTime.Maximum = 24
        numCurrTime.Value = hour
        numCurrTime.Focus()
    End Sub

    ''' <summary>
    ''' Minutes and seconds share the range -1 to 60, which never narrows an existing value coming
    ''' from another field, so the label can safely be read after the range is set.
    ''' </summary>
    Private Sub lblCurrTimeMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCurrTimeMin.Click
        lblCurrTimeDay.ForeColor = Color.Black
        lblCurrTimeHour.ForeColor = Color.Black
        lblCurrTimeMin.ForeColor = TimeColor
        lblCurrTimeSec.ForeColor = Color.Black
        numCurrTime.Minimum = -1
        numCurrTime.Maximum = 60
        numCurrTime.Value = CDec(lblCurrTimeMin.Text)
        numCurrTime.Focus()
    End Sub

    Private Sub lblCurrTimeSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCurrTimeSec.Click
        CurrTimeSec()
    End Sub

    ''' <summary>
    ''' Selects the seconds field the same way as the other fields, but does not move focus to the
    ''' spinner.
    ''' </summary>
    Private Sub CurrTimeSec()
        lblCurrTimeDay.ForeColor = Color.Black
        lblCurrTimeHour.ForeColor = Color.Black
        lblCurrTimeMin.ForeColor = Color.Black
        lblCurrTimeSec.ForeColor = TimeColor
        numCurrTime.Minimum = -1
        numCurrTime.Maximum = 60
        numCurrTime.Value = CDec(lblCurrTimeSec.Text)
    End Sub

    ''' <summary>
    ''' Writes the spinner value into the highlighted current-time label. Setting Value inside this
    ''' handler raises the event again: stepping the hour from 23 up to 24 sets 0, the nested call
    ''' writes "00", and then the outer call writes "00" again, so CheckTime runs twice on a wrap.
    ''' </summary>
    Private Sub numCurrTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numCurrTime.ValueChanged
        ' The day is written unpadded through an implicit conversion, while hour, minute and
        ' second are formatted to two digits, for example 7 becomes "07".
        If lblCurrTimeDay.ForeColor = TimeColor Then
            lblCurrTimeDay.Text = numCurrTime.Value
        ElseIf lblCurrTimeHour.ForeColor = TimeColor Then
            ' 24 wraps to 0 and -1 wraps to 23, so the label only ever shows 00 to 23.
            If numCurrTime.Value = 24 Then
                numCurrTime.Value = 0
            ElseIf numCurrTime.Value = -1 Then
                numCurrTime.Value = 23
            End If
            lblCurrTimeHour.Text = Format(numCurrTime.Value, "00")
        ElseIf lblCurrTimeMin.ForeColor = TimeColor Then
            If numCurrTime.Value = 60 Then
                numCurrTime.Value = 0
            ElseIf numCurrTime.Value = -1 Then
                numCurrTime.Value = 59
            End If
            lblCurrTimeMin.Text = Format(numCurrTime.Value, "00")
        ElseIf lblCurrTimeSec.ForeColor = TimeColor Then
            If numCurrTime.Value = 60 Then
                numCurrTime.Value = 0
            ElseIf numCurrTime.Value = -1 Then
                numCurrTime.Value = 59
            End If
            lblCurrTimeSec.Text = Format(numCurrTime.Value, "00")
        End If

        ' Runs after every change to the current time, including the nested call raised by a wrap.
        CheckTime()
    End Sub

    ''' <summary>
    ''' The start-time group works the same way as the current-time group, but uses numStartTime and
    ''' its own four labels.
    ''' </summary>
    Private Sub lblStartTimeDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStartTimeDay.Click
        lblStartTimeDay.ForeColor = TimeColor
        lblStartTimeHour.ForeColor = Color.Black
        lblStartTimeMin.ForeColor = Color.Black
        lblStartTimeSec.ForeColor = Color.Black
        Dim day As Decimal = CDec(lblStartTimeDay.Text)
        numStartTime.Minimum = 1
        numStartTime.Maximum = 48
        numStartTime.Value = day
        numStartTime.Focus()
    End Sub

    Private Sub lblStartTimeHour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStartTimeHour.Click
        lblStartTimeDay.ForeColor = Color.Black
        lblStartTimeHour.ForeColor = TimeColor
        lblStartTimeMin.ForeColor = Color.Black
        lblStartTimeSec.ForeColor = Color.Black
        Dim hour As Decimal = CDec(lblStartTimeHour.Text)
        numStartTime.Minimum = -1
        numStartTime.Maximum = 24
        numStartTime.Value = hour
        numStartTime.Focus()
    End Sub

    Private Sub lblStartTimeMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStartTimeMin.Click
        lblStartTimeDay.ForeColor = Color.Black
        lblStartTimeHour.ForeColor = Color.Black
        lblStartTimeMin.ForeColor = TimeColor
        lblStartTimeSec.ForeColor = Color.Black
        numStartTime.Minimum = -1
        numStartTime.Maximum = 60
        numStartTime.Value = CDec(lblStartTimeMin.Text)
        numStartTime.Focus()
    End Sub

    Private Sub lblStartTimeSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStartTimeSec.Click
        StartTimeSec()
    End Sub

    Private Sub StartTimeSec()
        lblStartTimeDay.ForeColor = Color.Black
        lblStartTimeHour.ForeColor = Color.Black
        lblStartTimeMin.ForeColor = Color.Black
        lblStartTimeSec.ForeColor = TimeColor
        numStartTime.Minimum = -1
        numStartTime.Maximum = 60
        numStartTime.Value = CDec(lblStartTimeSec.Text)
    End Sub

    ''' <summary>
    ''' Start-time counterpart of numCurrTime_ValueChanged, with the same wrap rules and the same
    ''' CheckTime call.
    ''' </summary>
    Private Sub numStartTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numStartTime.ValueChanged
        If lblStartTimeDay.ForeColor = TimeColor Then
            lblStartTimeDay.Text = numStartTime.Value
        ElseIf lblStartTimeHour.ForeColor = TimeColor Then
            If numStartTime.Value = 24 Then
                numStartTime.Value = 0
            ElseIf numStartTime.Value = -1 Then
                numStartTime.Value = 23
            End If
            lblStartTimeHour.Text = Format(numStartTime.Value, "00")
        ElseIf lblStartTimeMin.ForeColor = TimeColor Then
            If numStartTime.Value = 60 Then
                numStartTime.Value = 0
            ElseIf numStartTime.Value = -1 Then
                numStartTime.Value = 59
            End If
            lblStartTimeMin.Text = Format(numStartTime.Value, "00")
        ElseIf lblStartTimeSec.ForeColor = TimeColor Then
            If numStartTime.Value = 60 Then
                numStartTime.Value = 0
            ElseIf numStartTime.Value = -1 Then
                numStartTime.Value = 59
            End If
            lblStartTimeSec.Text = Format(numStartTime.Value, "00")
        End If

        CheckTime()
    End Sub

    ''' <summary>
    ''' The end-time group works the same way as the current-time group, using numEndTime.
    ''' </summary>
    Private Sub lblEndTimeDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEndTimeDay.Click
        lblEndTimeDay.ForeColor = TimeColor
        lblEndTimeHour.ForeColor = Color.Black
        lblEndTimeMin.ForeColor = Color.Black
        lblEndTimeSec.ForeColor = Color.Black
        Dim day As Decimal = CDec(lblEndTimeDay.Text)
        numEndTime.Minimum = 1
        numEndTime.Maximum = 48
        numEndTime.Value = day
        numEndTime.Focus()
    End Sub

    Private Sub lblEndTimeHour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEndTimeHour.Click
        lblEndTimeDay.ForeColor = Color.Black
        lblEndTimeHour.ForeColor = TimeColor
        lblEndTimeMin.ForeColor = Color.Black
        lblEndTimeSec.ForeColor = Color.Black
        Dim hour As Decimal = CDec(lblEndTimeHour.Text)
        numEndTime.Minimum = -1
        numEndTime.Maximum = 24
        numEndTime.Value = hour
        numEndTime.Focus()
    End Sub

    Private Sub lblEndTimeMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEndTimeMin.Click
        lblEndTimeDay.ForeColor = Color.Black
        lblEndTimeHour.ForeColor = Color.Black
        lblEndTimeMin.ForeColor = TimeColor
        lblEndTimeSec.ForeColor = Color.Black
        numEndTime.Minimum = -1
        numEndTime.Maximum = 60
        numEndTime.Value = CDec(lblEndTimeMin.Text)
        numEndTime.Focus()
    End Sub

    Private Sub lblEndTimeSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEndTimeSec.Click
        EndTimeSec()
    End Sub

    Private Sub EndTimeSec()
        lblEndTimeDay.ForeColor = Color.Black
        lblEndTimeHour.ForeColor = Color.Black
        lblEndTimeMin.ForeColor = Color.Black
        lblEndTimeSec.ForeColor = TimeColor
        numEndTime.Minimum = -1
        numEndTime.Maximum = 60
        numEndTime.Value = CDec(lblEndTimeSec.Text)
    End Sub

    ''' <summary>
    ''' End-time counterpart of numCurrTime_ValueChanged.
    ''' </summary>
    Private Sub numEndTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numEndTime.ValueChanged
        If lblEndTimeDay.ForeColor = TimeColor Then
            lblEndTimeDay.Text = numEndTime.Value
        ElseIf lblEndTimeHour.ForeColor = TimeColor Then
            If numEndTime.Value = 24 Then
                numEndTime.Value = 0
            ElseIf numEndTime.Value = -1 Then
                numEndTime.Value = 23
            End If
            lblEndTimeHour.Text = Format(numEndTime.Value, "00")
        ElseIf lblEndTimeMin.ForeColor = TimeColor Then
            If numEndTime.Value = 60 Then
                numEndTime.Value = 0
            ElseIf numEndTime.Value = -1 Then
                numEndTime.Value = 59
            End If
            lblEndTimeMin.Text = Format(numEndTime.Value, "00")
        ElseIf lblEndTimeSec.ForeColor = TimeColor Then
            If numEndTime.Value = 60 Then
                numEndTime.Value = 0
            ElseIf numEndTime.Value = -1 Then
                numEndTime.Value = 59
            End If
            lblEndTimeSec.Text = Format(numEndTime.Value, "00")
        End If

        CheckTime()
    End Sub

    ''' <summary>
    ''' Day field of the shift amount. Unlike the other day fields its minimum is -1, and
    ''' ValueChanged does not wrap days, so -1 is shown as is.
    ''' </summary>
    Private Sub lblDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDay.Click
        lblDay.ForeColor = TimeColor
        lblHour.ForeColor = Color.Black
        lblMin.ForeColor = Color.Black
        lblSec.ForeColor = Color.Black
        Dim day As Decimal = CDec(lblDay.Text)
        numTime.Minimum = -1
        numTime.Maximum = 48
        numTime.Value = day
        numTime.Focus()
    End Sub

    Private Sub lblHour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHour.Click
        lblDay.ForeColor = Color.Black
        lblHour.ForeColor = TimeColor
        lblMin.ForeColor = Color.Black
        lblSec.ForeColor = Color.Black
        Dim hour As Decimal = CDec(lblHour.Text)
        ' The sign is saved because narrowing the range to -1..24 can clamp Value to 24.
        ' ValueChanged would then wrap it and set lblAddDeduct to "+", and restoring it keeps the
        ' sign the user had.
        Dim sign As String = lblAddDeduct.Text
        numTime.Minimum = -1
        numTime.Maximum = 24
        numTime.Value = hour
        lblAddDeduct.Text = sign
        numTime.Focus()
    End Sub

    Private Sub lblMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMin.Click
        lblDay.ForeColor = Color.Black
        lblHour.ForeColor = Color.Black
        lblMin.ForeColor = TimeColor
        lblSec.ForeColor = Color.Black
        numTime.Minimum = -1
        numTime.Maximum = 60
        numTime.Value = CDec(lblMin.Text)
        numTime.Focus()
    End Sub

    Private Sub lblSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSec.Click
        TimeShiftSec()
    End Sub

    Private Sub TimeShiftSec()
        lblDay.ForeColor = Color.Black
        lblHour.ForeColor = Color.Black
        lblMin.ForeColor = Color.Black
        lblSec.ForeColor = TimeColor
        numTime.Minimum = -1
        numTime.Maximum = 60
        numTime.Value = CDec(lblSec.Text)
    End Sub

    ''' <summary>
    ''' Like the other ValueChanged handlers, but it does not call CheckTime. Each wrap also sets
    ''' lblAddDeduct: stepping up past the top gives "+", stepping down past zero gives "-". For
    ''' example, a minute at 00 stepped down becomes 59 with the sign "-".
    ''' </summary>
    Private Sub numTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numTime.ValueChanged
        If lblDay.ForeColor = TimeColor Then
            lblDay.Text = numTime.Value
        ElseIf lblHour.ForeColor = TimeColor Then
            If numTime.Value = 24 Then
                numTime.Value = 0
                lblAddDeduct.Text = "+"
            ElseIf numTime.Value = -1 Then
                numTime.Value = 23
                lblAddDeduct.Text = "-"
            End If
            lblHour.Text = Format(numTime.Value, "00")
        ElseIf lblMin.ForeColor = TimeColor Then
            If numTime.Value = 60 Then
                numTime.Value = 0
                lblAddDeduct.Text = "+"
            ElseIf numTime.Value = -1 Then
                numTime.Value = 59
                lblAddDeduct.Text = "-"
            End If
            lblMin.Text = Format(numTime.Value, "00")
        ElseIf lblSec.ForeColor = TimeColor Then
            If numTime.Value = 60 Then
                numTime.Value = 0
                lblAddDeduct.Text = "+"
            ElseIf numTime.Value = -1 Then
                numTime.Value = 59
                lblAddDeduct.Text = "-"
            End If
            lblSec.Text = Format(numTime.Value, "00")
        End If
    End Sub

    ''' <summary>
    ''' Applies the shift amount entered in the labels above.
    ''' </summary>
    Private Sub btnShiftTimeGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShiftTimeGo.Click
        ShiftTime()
    End Sub

#End Region

End Class
End Namespace
