' Edits one team's mission data entry in a form whose controls are filled from and checked against
' the shared mission data. On load it hides newer option groups based on the version fields in
' fclsMain, adjusts the bit 16 caption, fills the four formation lists, resets every helper label,
' and then calls FillData. After that the handlers react to user input: some copy combo selections
' into text boxes, some rebuild flag values from checkboxes, and others show raw values as minutes
' and seconds, hours and minutes, or nautical miles. Save hands off to CheckData.
Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsMissionDataXml
    Inherits System.Windows.Forms.Form

#Region "declarations"

#End Region


#Region "properties"
    ''' <summary>
    ''' Plain pass-through to m_ThisTeam with no range check, so any integer the caller sets is kept
    ''' as given.
    ''' </summary>
    Public Property ThisTeam As Integer
        Get
            Return m_ThisTeam
        End Get
        Set(ByVal value As Integer)
            m_ThisTeam = value
        End Set
    End Property

    ''' <summary>
    ''' Plain pass-through to m_ThisAmis; the setter does no validation.
    ''' </summary>
    Public Property ThisAmis As Integer
        Get
            Return m_ThisAmis
        End Get
        Set(ByVal value As Integer)
            m_ThisAmis = value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the array reference it is given, so the form and the caller work on the
    ''' same array object.
    ''' </summary>
    Public Property arrMissionData() As fclsMain.MissionDataTeams()
        Get
            Return m_arrMissionData
        End Get
        Set(ByVal value() As fclsMain.MissionDataTeams)
            m_arrMissionData = value
        End Set
    End Property
#End Region

#Region "methods"
    ''' <summary>
    ''' The helper labels are reset before FillData runs, and the order matters. A NumericUpDown
    ''' raises ValueChanged only when its value actually changes, so a field that FillData leaves at
    ''' its current value never updates its label. The preset text is what that label keeps.
    ''' </summary>
    Private Sub fclsMissionDataXml_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'hide version 36+ stuff
        If fclsMain.MinorPart < 36 Or fclsMain.Build < 21278 Then
            grpHolding.Visible = False
            grpThreat.Visible = False
            grpFlot.Visible = False
        End If

        ' This uses a higher build threshold (21588) than the groups above. A version can
        ' therefore show the holding, threat and FLOT groups but still get the older bit 16
        ' caption.
        If fclsMain.MinorPart < 36 Or fclsMain.Build < 21588 Then
            chbBit_16.Text = "16. Set if I'm looking for aircraft in flight"
        Else
            chbBit_16.Text = "16. For heavy loadout reduce planned altitude by given numbers in the FM"
        End If

        'Fill ComboBox
        FillComboBox()

        lblSeparationTimeExtra.Text = "(Min: 0 Sec: 0)"
        lblHoldingTimeExtra.Text = "(Min: 0 Sec: 0)"
        lblHoldingDistExtra.Text = "(0 nm)"
        lblLoiterTimeExtra.Text = "(Min: 0 Sec: 0)"
        lblLoiterTimeMinimumExtra.Text = "(Min: 0 Sec: 0)"
        lblLoiterDistanceExtra.Text = "(0 nm)"
        lblLoiterOffsetExtra.Text = "(0 nm)"
        lblLoiterTrackDistExtra.Text = "(0 nm)"
        lblLoiterTimeEscortFlightExtra.Text = "(Min: 0 Sec: 0)"
        lblMinPlanTimeExtra.Text = "(Min: 0 Sec: 0)"
        lblMaxPlanTimeExtra.Text = "(Min: 0 Sec: 0)"
        lblMinTimeSimilarExtra.Text = "(Min: 0 Sec: 0)"
        lblMinDistSimilarExtra.Text = "(0 nm)"
        lblFormationSpacingPrePushExtra.Text = "AI default spacing)"
        lblFormationSpacingPreTgtExtra.Text = "AI default spacing"
        lblFormationSpacingPostTgtExtra.Text = "AI default spacing"
        lblFormationSpacingPostSplitExtra.Text = "AI default spacing"
        lblMinDistToFlotExtra.Text = "(0 nm)"
        lblMaxDistToFlotExtra.Text = "(0 nm)"


        'Fill MainControls
        FillData()


    End Sub

    ''' <summary>
    ''' All four lists get the same 16 strings for indexes 0 to 15, so each list's SelectedIndex
    ''' equals the number passed to L.FormationString. Clearing first keeps the lists from growing
    ''' if this runs again.
    ''' </summary>
    Private Sub FillComboBox()
        Dim t As String

        'Fill ComboBoxes FormationType
        cboFormationTypePrePush.Items.Clear()
        cboFormationTypePreTgt.Items.Clear()
        cboFormationTypePostTgt.Items.Clear()
        cboFormationTypePostSplit.Items.Clear()

        For i As Integer = 0 To 15
            t = L.FormationString(i)
            cboFormationTypePrePush.Items.Add(t)
            cboFormationTypePreTgt.Items.Add(t)
            cboFormationTypePostTgt.Items.Add(t)
            cboFormationTypePostSplit.Items.Add(t)
        Next
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' Save does nothing beyond CheckData; any saving or closing depends on that method.
        CheckData()

    End Sub

    Private Sub cboTgtType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTgtType.SelectedIndexChanged
        ' The Integer index is implicitly converted to text. When nothing is selected, the index
        ' is -1 and the text box shows "-1".
        txtTgtType.Text = cboTgtType.SelectedIndex
    End Sub

    Private Sub cboRole_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRole.SelectedIndexChanged
        txtRole.Text = cboRole.SelectedIndex
    End Sub

    Private Sub cboMisProfile_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMisProfile.SelectedIndexChanged
        ' Unlike the other combos, the mission profile selection is not copied as a raw index;
        ' CreateMisProfile handles it instead.
        CreateMisProfile()
    End Sub

    Private Sub cboTgtProfile_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTgtProfile.SelectedIndexChanged
        txtTgtProfile.Text = cboTgtProfile.SelectedIndex
    End Sub

    Private Sub cboTgtDesc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTgtDesc.SelectedIndexChanged
        txtTgtDesc.Text = cboTgtDesc.SelectedIndex
    End Sub

    Private Sub cboEscortType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEscortType.SelectedIndexChanged
        txtEscortType.Text = cboEscortType.SelectedIndex
    End Sub

    Private Sub cboRouteWpType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRouteWpType.SelectedIndexChanged
        ' The text box gets the number L.WpActionInteger returns for the selected item, not the
        ' list position. The list order therefore does not have to match the action codes.
        txtRouteWpType.Text = L.WpActionInteger(cboRouteWpType.SelectedItem)
    End Sub

    Private Sub cboTgtWpType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTgtWpType.SelectedIndexChanged
        txtTgtWpType.Text = L.WpActionInteger(cboTgtWpType.SelectedItem)
    End Sub

    ''' <summary>
    ''' One handler serves all 30 flag checkboxes, bits 0 to 29, and any click rebuilds the whole
    ''' value through CreateFlag. It listens to Click, not CheckedChanged, so setting Checked from
    ''' code does not trigger a rebuild.
    ''' </summary>
    Private Sub chbBit_24_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbBit_24.Click, chbBit_29.Click, chbBit_28.Click, chbBit_27.Click, chbBit_26.Click, chbBit_25.Click, chbBit_23.Click, chbBit_22.Click, chbBit_21.Click, chbBit_20.Click, chbBit_19.Click, chbBit_18.Click, chbBit_17.Click, chbBit_16.Click, chbBit_15.Click, chbBit_14.Click, chbBit_13.Click, chbBit_12.Click, chbBit_11.Click, chbBit_10.Click, chbBit_9.Click, chbBit_8.Click, chbBit_7.Click, chbBit_6.Click, chbBit_5.Click, chbBit_4.Click, chbBit_3.Click, chbBit_2.Click, chbBit_1.Click, chbBit_0.Click
        CreateFlag()
    End Sub


    ''' <summary>
    ''' Same pattern as the main flags but for the eight special bits 0 to 7. The value is rebuilt
    ''' by CreateSpecialC on each user click.
    ''' </summary>
    Private Sub chbSC_Bit_7_Click(sender As Object, e As EventArgs) Handles chbSC_Bit_7.Click, chbSC_Bit_6.Click, chbSC_Bit_5.Click, chbSC_Bit_4.Click, chbSC_Bit_3.Click, chbSC_Bit_2.Click, chbSC_Bit_1.Click, chbSC_Bit_0.Click
        CreateSpecialC()
    End Sub

    Private Sub numSeparationTime_ValueChanged(sender As Object, e As EventArgs) Handles numSeparationTime.ValueChanged
        ' The value is read as seconds. For example, 135 gives 2.25, so Minutes is 2 and the
        ' remainder 0.25 times 60 gives Sec: 15.
        Dim TimeComplete As Double = Convert.ToDouble(numSeparationTime.Value / 60)
        Dim Minutes As Integer
        Dim Seconds As Double
        Minutes = CInt(Math.Truncate(TimeComplete))
        Seconds = TimeComplete - Minutes
        Seconds = Seconds * 60
        Seconds = Math.Round(Seconds, 0)
        lblSeparationTimeExtra.Text = "(Min: " & Minutes & " Sec: " & Seconds & ")"
    End Sub

    Private Sub numLoiterTime_ValueChanged(sender As Object, e As EventArgs) Handles numLoiterTime.ValueChanged
        ' Same split as the separation time, but the value is read as minutes and shown as hours.
        ' For example, 135 gives H: 2 Min: 15.
        Dim TimeComplete As Double = Convert.ToDouble(numLoiterTime.Value / 60)
        Dim Hours As Integer
        Dim Minutes As Double
        Hours = CInt(Math.Truncate(TimeComplete))
        Minutes = TimeComplete - Hours
        Minutes = Minutes * 60
        Minutes = Math.Round(Minutes, 0)
        lblLoiterTimeExtra.Text = "(H: " & Hours & " Min: " & Minutes & ")"
        ' Loiter time is one of the two inputs CheckTimeSimilar looks at, so it is rerun here as
        ' well as from numMinTimeSimilar.
        CheckTimeSimilar()
    End Sub

    Private Sub numLoiterTimeMinimum_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numLoiterTimeMinimum.ValueChanged
        ' Minutes shown as hours plus minutes; 90 gives H: 1 Min: 30.
        Dim TimeComplete As Double = Convert.ToDouble(numLoiterTimeMinimum.Value / 60)
        Dim Hours As Integer
        Dim Minutes As Double
        Hours = CInt(Math.Truncate(TimeComplete))
        Minutes = TimeComplete - Hours
        Minutes = Minutes * 60
        Minutes = Math.Round(Minutes, 0)
        lblLoiterTimeMinimumExtra.Text = "(H: " & Hours & " Min: " & Minutes & ")"
    End Sub

    Private Sub numLoiterTimeEscortFlight_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numLoiterTimeEscortFlight.ValueChanged
        ' Same minutes-to-hours display as the other loiter times, for the escort flight field.
        Dim TimeComplete As Double = Convert.ToDouble(numLoiterTimeEscortFlight.Value / 60)
        Dim Hours As Integer
        Dim Minutes As Double
        Hours = CInt(Math.Truncate(TimeComplete))
        Minutes = TimeComplete - Hours
        Minutes = Minutes * 60
        Minutes = Math.Round(Minutes, 0)
        lblLoiterTimeEscortFlightExtra.Text = "(H: " & Hours & " Min: " & Minutes & ")"
    End Sub

    Private Sub numLoiterDistance_ValueChanged(sender As Object, e As EventArgs) Handles numLoiterDistance.ValueChanged
        ' The value is taken as kilometres, converted to Single, multiplied by L.KM_TO_NM and
        ' rounded to one decimal place for the label.
        lblLoiterDistanceExtra.Text = "(" & Math.Round(Convert.ToSingle(numLoiterDistance.Value) * L.KM_TO_NM, 1) & " nm)"
    End Sub

    Private Sub numLoiterOffset_ValueChanged(sender As Object, e As EventArgs) Handles numLoiterOffset.ValueChanged
        ' Same km to nm display for the loiter offset.
        lblLoiterOffsetExtra.Text = "(" & Math.Round(Convert.ToSingle(numLoiterOffset.Value) * L.KM_TO_NM, 1) & " nm)"
    End Sub

    Private Sub numLoiterTrackDist_ValueChanged(sender As Object, e As EventArgs) Handles numLoiterTrackDist.ValueChanged
        ' Same km to nm display for the loiter track distance.
        lblLoiterTrackDistExtra.Text = "(" & Math.Round(Convert.ToSingle(numLoiterTrackDist.Value) * L.KM_TO_NM, 1) & " nm)"
    End Sub

    Private Sub numMinPlanTime_ValueChanged(sender As Object, e As EventArgs) Handles numMinPlanTime.ValueChanged
        ' Minutes shown as hours and minutes; 600 gives H: 10 Min: 0.
        Dim TimeComplete As Double = Convert.ToDouble(numMinPlanTime.Value / 60)
        Dim Hours As Integer
        Dim Minutes As Double
        Hours = CInt(Math.Truncate(TimeComplete))
        Minutes = TimeComplete - Hours
        Minutes = Minutes * 60
        Minutes = Math.Round(Minutes, 0)
        lblMinPlanTimeExtra.Text = "(H: " & Hours & " Min: " & Minutes & ")"
    End Sub

    Private Sub numMaxPlanTime_ValueChanged(sender As Object, e As EventArgs) Handles numMaxPlanTime.ValueChanged
        ' Same display for the maximum plan time. Nothing here enforces that it stays above the
        ' minimum plan time.
        Dim TimeComplete As Double = Convert.ToDouble(numMaxPlanTime.Value / 60)
        Dim Hours As Integer
        Dim Minutes As Double
        Hours = CInt(Math.Truncate(TimeComplete))
        Minutes = TimeComplete - Hours
        Minutes = Minutes * 60
        Minutes = Math.Round(Minutes, 0)
        lblMaxPlanTimeExtra.Text = "(H: " & Hours & " Min: " & Minutes & ")"
    End Sub

    Private Sub numMinTimeSimilar_ValueChanged(sender As Object, e As EventArgs) Handles numMinTimeSimilar.ValueChanged
        ' Minutes shown as hours and minutes, followed by a CheckTimeSimilar pass because this
        ' value and the loiter time are checked together.
        Dim TimeComplete As Double = Convert.ToDouble(numMinTimeSimilar.Value / 60)
        Dim Hours As Integer
        Dim Minutes As Double
        Hours = CInt(Math.Truncate(TimeComplete))
        Minutes = TimeComplete - Hours
        Minutes = Minutes * 60
        Minutes = Math.Round(Minutes, 0)
        lblMinTimeSimilarExtra.Text = "(H: " & Hours & " Min: " & Minutes & ")"
        CheckTimeSimilar()
    End Sub

    Private Sub numMinDistSimilar_ValueChanged(sender As Object, e As EventArgs) Handles numMinDistSimilar.ValueChanged
        ' Kilometres shown as nautical miles to one decimal place.
        lblMinDistSimilarExtra.Text = "(" & Math.Round(Convert.ToSingle(numMinDistSimilar.Value) * L.KM_TO_NM, 1) & " nm)"
    End Sub

    Private Sub numHoldingTime_ValueChanged(sender As Object, e As EventArgs) Handles numHoldingTime.ValueChanged
        ' The holding time is read as seconds, like the separation time; 75 gives Min: 1 Sec: 15.
        Dim TimeComplete As Double = Convert.ToDouble(numHoldingTime.Value / 60)
        Dim Minutes As Integer
        Dim Seconds As Double
        Minutes = CInt(Math.Truncate(TimeComplete))
        Seconds = TimeComplete - Minutes
        Seconds = Seconds * 60
        Seconds = Math.Round(Seconds, 0)
        lblHoldingTimeExtra.Text = "(Min: " & Minutes & " Sec: " & Seconds & ")"
    End Sub

    Private Sub numHoldingDist_ValueChanged(sender As Object, e As EventArgs) Handles numHoldingDist.ValueChanged
        ' Holding distance in km is shown as nm rounded to one decimal place.
        lblHoldingDistExtra.Text = "(" & Math.Round(Convert.ToSingle(numHoldingDist.Value) * L.KM_TO_NM, 1) & " nm)"
    End Sub

    Private Sub numFormationSpacingPrePush_ValueChanged(sender As Object, e As EventArgs) Handles numFormationSpacingPrePush.ValueChanged
        ' Convert.ToInt32 rounds a Decimal to the nearest integer, with halves going to the even
        ' number, before Spacing builds the label text.
        lblFormationSpacingPrePushExtra.Text = Spacing(Convert.ToInt32(numFormationSpacingPrePush.Value))
    End Sub

    Private Sub numFormationSpacingPreTgt_ValueChanged(sender As Object, e As EventArgs) Handles numFormationSpacingPreTgt.ValueChanged
        ' Same conversion and Spacing lookup for the pre-target formation spacing.
        lblFormationSpacingPreTgtExtra.Text = Spacing(Convert.ToInt32(numFormationSpacingPreTgt.Value))
    End Sub

    Private Sub numFormationSpacingPostTgt_ValueChanged(sender As Object, e As EventArgs) Handles numFormationSpacingPostTgt.ValueChanged
        ' Same conversion and Spacing lookup for the post-target formation spacing.
        lblFormationSpacingPostTgtExtra.Text = Spacing(Convert.ToInt32(numFormationSpacingPostTgt.Value))
    End Sub

    Private Sub numFormationSpacingPostSplit_ValueChanged(sender As Object, e As EventArgs) Handles numFormationSpacingPostSplit.ValueChanged
        ' Same conversion and Spacing lookup for the post-split formation spacing.
        lblFormationSpacingPostSplitExtra.Text = Spacing(Convert.ToInt32(numFormationSpacingPostSplit.Value))
    End Sub

    Private Sub numMinDistToFlot_ValueChanged(sender As Object, e As EventArgs) Handles numMinDistToFlot.ValueChanged
        ' Minimum FLOT distance in km, shown as nm to one decimal place.
        lblMinDistToFlotExtra.Text = "(" & Math.Round(Convert.ToSingle(numMinDistToFlot.Value) * L.KM_TO_NM, 1) & " nm)"
    End Sub

    Private Sub numMaxDistToFlot_ValueChanged(sender As Object, e As EventArgs) Handles numMaxDistToFlot.ValueChanged
        ' Maximum FLOT distance in km, shown as nm. It is not compared with the minimum here.
        lblMaxDistToFlotExtra.Text = "(" & Math.Round(Convert.ToSingle(numMaxDistToFlot.Value) * L.KM_TO_NM, 1) & " nm)"
    End Sub

#End Region '--- methods ---
End Class
End Namespace
