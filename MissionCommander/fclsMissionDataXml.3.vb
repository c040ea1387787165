' Loads one mission record, picked by m_ThisTeam and m_ThisAmis from m_arrMissionData, into the
' form's controls, and converts between the stored numeric codes and the controls that edit them.
' FillData copies each field into a disabled text box showing the raw value and into a matching
' combo box, numeric box or set of checkboxes. For coded fields it calls RouteWp, TgtWp,
' SetMisProfile, SetSpecialCapabilities and SetFlags. CreateMisProfile, CreateSpecialC and
' CreateFlag go the other way, rebuilding the raw text from the controls. Every reader uses the
' same two indexes, so both must point at a valid record before FillData runs.
Namespace MissionCommander
Partial Public Class fclsMissionDataXml
    Inherits System.Windows.Forms.Form

    Private Sub FillData()


        If m_ThisTeam = 8 Then
            ' Team index 8 is labelled as the default entry, e.g. "Default (8)"; any other index
            ' shows as "Team 3" and so on.
            txtNr.Text = "Default (" & m_ThisTeam & ")"
        Else
            txtNr.Text = "Team " & m_ThisTeam
        End If
        ' Every field below is read through m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis),
        ' so both indexes must be in range for the whole method.
        txtNote.Text = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).Note
        txtType.Text = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).misType

        ' Target Type
        txtTgtType.Text = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).tgtType
        ' A code at or past the combo's item count falls back to item 0, while the text box still
        ' shows the stored code. With 10 items, a tgtType of 12 shows "12" in txtTgtType and the
        ' first entry in the combo.
        If m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).tgtType < cboTgtType.Items.Count Then
            cboTgtType.SelectedIndex = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).tgtType
        Else
            cboTgtType.SelectedIndex = 0
        End If

        ' Mission role
        If m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).misRole > 15 Then
            ' A role above 15 is shown as 0 in both controls, but the record keeps its old value,
            ' which is what the message tells the user. With misRole 20, txtRole shows 0 and the
            ' record still holds 20.
            txtRole.Text = 0
            cboRole.SelectedIndex = 0
            MessageBox.Show("Role has been set to zero, but has not been saved")
        Else
            txtRole.Text = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).misRole
            cboRole.SelectedIndex = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).misRole
        End If

        ' Mission flight profile
        txtMisProfile.Text = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).misProfile
        ' The profile combo is not indexed by the stored code directly; SetMisProfile maps it.
        SetMisProfile()

        txtTgtProfile.Text = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).tgtProfile
        ' Target Profile
        If m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).tgtProfile < cboTgtProfile.Items.Count Then
            ' Same guard as the target type: codes past the list fall back to item 0.
            cboTgtProfile.SelectedIndex = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).tgtProfile
        Else
            cboTgtProfile.SelectedIndex = 0
        End If

        txtTgtDesc.Text = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).tgtDescription
        ' Target Description
        If m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).tgtDescription < cboTgtDesc.Items.Count Then
            ' Same fallback to item 0 for an out-of-range target description.
            cboTgtDesc.SelectedIndex = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).tgtDescription
        Else
            cboTgtDesc.SelectedIndex = 0
        End If
        txtRouteWpType.Text = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).routeWpAction
        ' RouteWp rebuilds the waypoint action list before selecting the stored action, so the
        ' list exists before the selection is made.
        RouteWp()
        txtTgtWpType.Text = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).tgtWpAction
        TgtWp()

        ' Altitudes
        numTgtMinAlt.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).tgtMinAlt * 100
        ' Like the minimum target altitude above, these altitudes are stored in hundreds and
        ' multiplied by 100 for display. A stored 150 shows as 15000.
        numTgtMaxAlt.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).tgtMaxAlt * 100
        numMisAltHigh.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).misAltHighProfile * 100
        numMisAltLow.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).misAltLowProfile * 100

        ' Separation
        numSeparationTime.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).separation

        ' Loiter
        numLoiterTime.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).loiterTime
        numLoiterTimeMinimum.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).loiterTimeMinimum
        numLoiterDistance.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).loiterDistance
        cboLoiterDirection.SelectedIndex = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).loiterDirection
        numLoiterOffset.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).loiterOffset
        numLoiterTrackDist.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).loiterTrackDist
        numLoiterTimeEscortFlight.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).loiterTimeEscortFlight

        ' Strength
        numMisStrength.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).strength

        ' Plan time
        numMinPlanTime.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).minPlanTime
        numMaxPlanTime.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).maxPlanTime

        ' Time and distance similar
        numMinDistSimilar.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).minDistSimilar
        numMinTimeSimilar.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).minTimeSimilar

        ' Holding time and distance similar
        numHoldingTime.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).holdingTime
        numHoldingDist.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).holdingDist

        ' Formation
        txtEscortType.Text = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).escortType
        ' Unlike target type, the escort code is used as the index with no fallback to item 0.
        cboEscortType.SelectedIndex = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).escortType

        cboFormationTypePrePush.SelectedIndex = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).formationTypePrePush
        numFormationSpacingPrePush.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).formationSpacingPrePush

        cboFormationTypePreTgt.SelectedIndex = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).formationTypePreTgt
        numFormationSpacingPreTgt.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).formationSpacingPreTgt

        cboFormationTypePostTgt.SelectedIndex = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).formationTypePostTgt
        numFormationSpacingPostTgt.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).formationSpacingPostTgt

        cboFormationTypePostSplit.SelectedIndex = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).formationTypePostSplit
        numFormationSpacingPostSplit.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).formationSpacingPostSplit

        ' Special capabilities
        txtSpecialCapapilities.Text = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).specialCapabilities
        SetSpecialCapabilities()

        ' Flags
        txtFlags.Text = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).flags

        SetFlags()

        ' These raw-code boxes are display-only. Their text changes only from code, such as
        ' FillData and the Create methods that rebuild it from the paired controls.
        txtNr.Enabled = False
        txtType.Enabled = False
        txtRole.Enabled = False
        txtTgtType.Enabled = False
        txtMisProfile.Enabled = False
        txtTgtProfile.Enabled = False
        txtTgtDesc.Enabled = False
        txtRouteWpType.Enabled = False
        txtTgtWpType.Enabled = False
        txtEscortType.Enabled = False
        txtSpecialCapapilities.Enabled = False
        txtFlags.Enabled = False
        txtFlagDec.Enabled = False

        ' Threat values
        If m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).maxAirThreat >= 0 And _
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).maxAirThreat <= numMaxAirThreat.Maximum Then
            ' Setting a NumericUpDown Value outside its Minimum..Maximum range throws, so any
            ' stored value below 0 or above the control's Maximum is shown as 0 instead. Both
            ' bounds are tested because And evaluates both sides.
            numMaxAirThreat.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).maxAirThreat
        Else
            numMaxAirThreat.Value = 0
        End If

        If m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).maxGndThreat >= 0 And _
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).maxGndThreat <= numMaxGndThreat.Maximum Then
            ' Same 0..Maximum clamp as the air threat.
            numMaxGndThreat.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).maxGndThreat
        Else
            numMaxGndThreat.Value = 0
        End If

        ' Flight to flot threat values
        If m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).minDistToFlot >= 0 And _
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).minDistToFlot <= numMinDistToFlot.Maximum Then
            ' Same clamp for the minimum distance to the FLOT.
            numMinDistToFlot.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).minDistToFlot
        Else
            numMinDistToFlot.Value = 0
        End If

        If m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).maxDistToFlot >= 0 And _
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).maxDistToFlot <= numMaxDistToFlot.Maximum Then
            ' Same clamp for the maximum distance to the FLOT.
            numMaxDistToFlot.Value = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).maxDistToFlot
        Else
            numMaxDistToFlot.Value = 0
        End If

    End Sub

    ''' <summary>
    ''' Lists every non-empty action string for codes 0 to 50 and then selects the stored code's
    ''' string. Empty codes are skipped, so list positions do not match codes; that is why the
    ''' selection is made by text and not by index. If two codes share a string, the first match in
    ''' the list is the one selected.
    ''' </summary>
    Private Sub RouteWp()
        Dim WpAction As String = ""
        cboRouteWpType.Items.Clear()
        For Nr = 0 To 50
            WpAction = L.WpActionString(Nr)
            If WpAction <> "" Then
                cboRouteWpType.Items.Add(WpAction)
            End If
        Next
        cboRouteWpType.SelectedItem = L.WpActionString(m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).routeWpAction)
    End Sub

    ''' <summary>
    ''' Same build-and-select-by-text steps as RouteWp, for the target waypoint action.
    ''' </summary>
    Private Sub TgtWp()
        Dim WpAction As String = ""
        cboTgtWpType.Items.Clear()
        For Nr = 0 To 50
            WpAction = L.WpActionString(Nr)
            If WpAction <> "" Then
                cboTgtWpType.Items.Add(WpAction)
            End If
        Next
        cboTgtWpType.SelectedItem = L.WpActionString(m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).tgtWpAction)
    End Sub

    ''' <summary>
    ''' Maps stored profile codes to combo positions: 1 to 1, 2 to 2, and 3 or any other code to 0.
    ''' </summary>
    Private Sub SetMisProfile()

        If m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).misProfile = 1 Then
            cboMisProfile.SelectedIndex = 1
        ElseIf m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).misProfile = 2 Then
            cboMisProfile.SelectedIndex = 2
        ElseIf m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).misProfile = 3 Then
            cboMisProfile.SelectedIndex = 0
        Else
            cboMisProfile.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Inverse of SetMisProfile. Position 0, or any unexpected position, becomes code 3, so code 3
    ''' survives a round trip. An unknown stored code such as 7 shows at position 0 and comes back
    ''' as 3.
    ''' </summary>
    Private Sub CreateMisProfile()
        If cboMisProfile.SelectedIndex = 0 Then
            txtMisProfile.Text = 3
        ElseIf cboMisProfile.SelectedIndex = 1 Then
            txtMisProfile.Text = 1
        ElseIf cboMisProfile.SelectedIndex = 2 Then
            txtMisProfile.Text = 2
        Else
            txtMisProfile.Text = 3
        End If
    End Sub

    Private Sub SetFlags()
        ' A "0x" prefix marks hexadecimal digits. Text without it goes through IsNumeric and
        ' CUInt.
        Dim Flags As String = Replace(m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).flags, "0x", "")

        ' If decimal text is not numeric, intFlag keeps whatever value it already held, and the boxes
        ' below show that value.
        If Flags <> m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).flags Then
            ' Base-16 parse: "0x1A" becomes "1A", which is 26, so bits 1, 3 and 4 get checked.
            ' Replace strips every "0x" in the text, not only a leading one. Convert.ToUInt32
            ' throws on non-hex digits or more than 32 bits.
            intFlag = Convert.ToUInt32(Flags, 16)
        ElseIf IsNumeric(Flags) Then
            ' CUInt rounds fractional text and throws for negative or too-large numbers, so "12.5"
            ' becomes 12 and "-1" fails.
            intFlag = CUInt(Flags)
        End If

        ' Bits 0 to 30 each drive one checkbox. Bit 31 has no checkbox, and CreateFlag always
        ' writes it back as clear.
        If (intFlag And 1UL) = 1UL Then chbBit_0.Checked = True Else chbBit_0.Checked = False
        If (intFlag And 2UL) = 2UL Then chbBit_1.Checked = True Else chbBit_1.Checked = False
        If (intFlag And 4UL) = 4UL Then chbBit_2.Checked = True Else chbBit_2.Checked = False
        If (intFlag And 8UL) = 8UL Then chbBit_3.Checked = True Else chbBit_3.Checked = False
        If (intFlag And 16UL) = 16UL Then chbBit_4.Checked = True Else chbBit_4.Checked = False
        If (intFlag And 32UL) = 32UL Then chbBit_5.Checked = True Else chbBit_5.Checked = False
        If (intFlag And 64UL) = 64UL Then chbBit_6.Checked = True Else chbBit_6.Checked = False
        If (intFlag And 128UL) = 128UL Then chbBit_7.Checked = True Else chbBit_7.Checked = False
        If (intFlag And 256UL) = 256UL Then chbBit_8.Checked = True Else chbBit_8.Checked = False
        If (intFlag And 512UL) = 512UL Then chbBit_9.Checked = True Else chbBit_9.Checked = False
        If (intFlag And 1024UL) = 1024UL Then chbBit_10.Checked = True Else chbBit_10.Checked = False
        If (intFlag And 2048UL) = 2048UL Then chbBit_11.Checked = True Else chbBit_11.Checked = False
        If (intFlag And 4096UL) = 4096UL Then chbBit_12.Checked = True Else chbBit_12.Checked = False
        If (intFlag And 8192UL) = 8192UL Then chbBit_13.Checked = True Else chbBit_13.Checked = False
        If (intFlag And 16384UL) = 16384UL Then chbBit_14.Checked = True Else chbBit_14.Checked = False
        If (intFlag And 32768UL) = 32768UL Then chbBit_15.Checked = True Else chbBit_15.Checked = False
        If (intFlag And 65536UL) = 65536UL Then chbBit_16.Checked = True Else chbBit_16.Checked = False
        If (intFlag And 131072UL) = 131072UL Then chbBit_17.Checked = True Else chbBit_17.Checked = False
        If (intFlag And 262144UL) = 262144UL Then chbBit_18.Checked = True Else chbBit_18.Checked = False
        If (intFlag And 524288UL) = 524288UL Then chbBit_19.Checked = True Else chbBit_19.Checked = False
        If (intFlag And 1048576UL) = 1048576UL Then chbBit_20.Checked = True Else chbBit_20.Checked = False
        If (intFlag And 2097152UL) = 2097152UL Then chbBit_21.Checked = True Else chbBit_21.Checked = False
        If (intFlag And 4194304UL) = 4194304UL Then chbBit_22.Checked = True Else chbBit_22.Checked = False
        If (intFlag And 8388608UL) = 8388608UL Then chbBit_23.Checked = True Else chbBit_23.Checked = False
        If (intFlag And 16777216UL) = 16777216UL Then chbBit_24.Checked = True Else chbBit_24.Checked = False
        If (intFlag And 33554432UL) = 33554432UL Then chbBit_25.Checked = True Else chbBit_25.Checked = False
        If (intFlag And 67108864UL) = 67108864UL Then chbBit_26.Checked = True Else chbBit_26.Checked = False
        If (intFlag And 134217728UL) = 134217728UL Then chbBit_27.Checked = True Else chbBit_27.Checked = False
        If (intFlag And 268435456UL) = 268435456UL Then chbBit_28.Checked = True Else chbBit_28.Checked = False
        If (intFlag And 536870912UL) = 536870912UL Then chbBit_29.Checked = True Else chbBit_29.Checked = False
        If (intFlag And 1073741824UL) = 1073741824UL Then chbBit_30.Checked = True Else chbBit_30.Checked = False
    End Sub

    ''' <summary>
    ''' Rebuilds the flag word from the checkboxes. All 32 bits of the BitArray are overwritten,
    ''' bits 0 to 30 from the checkboxes and bit 31 cleared, so the starting decFlag value does not
    ''' reach the result. The result always lies in 0..2147483647.
    ''' </summary>
    Private Sub CreateFlag()
        Dim iArray(0) As Integer
        Dim B As System.Collections.BitArray
        iArray(0) = decFlag
        B = New System.Collections.BitArray(iArray)
        ' CheckState converts to Boolean: Unchecked gives False, while Checked and Indeterminate
        ' both give True.
        B.Set(0, chbBit_0.CheckState)
        B.Set(1, chbBit_1.CheckState)
        B.Set(2, chbBit_2.CheckState)
        B.Set(3, chbBit_3.CheckState)
        B.Set(4, chbBit_4.CheckState)
        B.Set(5, chbBit_5.CheckState)
        B.Set(6, chbBit_6.CheckState)
        B.Set(7, chbBit_7.CheckState)
        B.Set(8, chbBit_8.CheckState)
        B.Set(9, chbBit_9.CheckState)
        B.Set(10, chbBit_10.CheckState)
        B.Set(11, chbBit_11.CheckState)
        B.Set(12, chbBit_12.CheckState)
        B.Set(13, chbBit_13.CheckState)
        B.Set(14, chbBit_14.CheckState)
        B.Set(15, chbBit_15.CheckState)
        B.Set(16, chbBit_16.CheckState)
        B.Set(17, chbBit_17.CheckState)
        B.Set(18, chbBit_18.CheckState)
        B.Set(19, chbBit_19.CheckState)
        B.Set(20, chbBit_20.CheckState)
        B.Set(21, chbBit_21.CheckState)
        B.Set(22, chbBit_22.CheckState)
        B.Set(23, chbBit_23.CheckState)
        B.Set(24, chbBit_24.CheckState)
        B.Set(25, chbBit_25.CheckState)
        B.Set(26, chbBit_26.CheckState)
        B.Set(27, chbBit_27.CheckState)
        B.Set(28, chbBit_28.CheckState)
        B.Set(29, chbBit_29.CheckState)
        B.Set(30, chbBit_30.CheckState)
        B.Set(31, False)

        Dim FlagBin() As Byte
        Dim FlagInt32 As Int32
        ' ReDim with upper bound 4 makes five bytes. CopyTo packs bit 0 into the low bit of byte 0
        ' and fills bytes 0 to 3, and ToInt32 reads those first four. With bits 1, 3 and 4
        ' checked, byte 0 is 26 and the result is 26.
        ReDim FlagBin(4)
        B.CopyTo(FlagBin, 0)
        FlagInt32 = BitConverter.ToInt32(FlagBin, 0)
        decFlag = FlagInt32
        txtFlagDec.Text = decFlag

        ' The flag text is written in decimal with no "0x" prefix, so SetFlags would read it back
        ' through its IsNumeric and CUInt branch.
        txtFlags.Text = FlagInt32
    End Sub

    Private Sub SetSpecialCapabilities()
        ' The stored value is converted to Byte, so any value outside 0..255 fails here, before
        ' any checkbox is set.
        Dim Capa As Byte = m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).specialCapabilities

        If (Capa And 1) = 1 Then chbSC_Bit_0.Checked = True Else chbSC_Bit_0.Checked = False
        If (Capa And 2) = 2 Then chbSC_Bit_1.Checked = True Else chbSC_Bit_1.Checked = False
        If (Capa And 4) = 4 Then chbSC_Bit_2.Checked = True Else chbSC_Bit_2.Checked = False
        If (Capa And 8) = 8 Then chbSC_Bit_3.Checked = True Else chbSC_Bit_3.Checked = False
        If (Capa And 16) = 16 Then chbSC_Bit_4.Checked = True Else chbSC_Bit_4.Checked = False
        If (Capa And 32) = 32 Then chbSC_Bit_5.Checked = True Else chbSC_Bit_5.Checked = False
        If (Capa And 64) = 64 Then chbSC_Bit_6.Checked = True Else chbSC_Bit_6.Checked = False
        If (Capa And 128) = 128 Then chbSC_Bit_7.Checked = True Else chbSC_Bit_7.Checked = False
    End Sub

    ''' <summary>
    ''' Capa starts at 0, the Byte default, and gains one bit per checked box. With boxes 0 and 2
    ''' checked it becomes 1 Or 4 = 5. This is the inverse of SetSpecialCapabilities.
    ''' </summary>
    Private Sub CreateSpecialC()
        Dim Capa As Byte

        If chbSC_Bit_0.Checked Then Capa = Capa Or 1
        If chbSC_Bit_1.Checked Then Capa = Capa Or 2
        If chbSC_Bit_2.Checked Then Capa = Capa Or 4
        If chbSC_Bit_3.Checked Then Capa = Capa Or 8
        If chbSC_Bit_4.Checked Then Capa = Capa Or 16
        If chbSC_Bit_5.Checked Then Capa = Capa Or 32
        If chbSC_Bit_6.Checked Then Capa = Capa Or 64
        If chbSC_Bit_7.Checked Then Capa = Capa Or 128
        txtSpecialCapapilities.Text = Capa
    End Sub

    Private Function Spacing(ByVal Nr As Integer) As String
        ' Assigning the function name sets the default result. Any Nr outside -4..4 matches no
        ' Case and returns "Not correct"; for example, Spacing(5) gives that text.
        Spacing = "Not correct"
        Select Case Nr
            Case -4 : Return "AI Close up 4x"
            Case -3 : Return "AI Close up 3x"
            Case -2 : Return "AI Close up 2x"
            Case -1 : Return "AI Close up 1x"
            Case 0 : Return "AI default spacing"
            Case 1 : Return "AI Kickout 1x"
            Case 2 : Return "AI Kickout 2x"
            Case 3 : Return "AI Kickout 3x"
            Case 4 : Return "AI Kickout 4x"
        End Select
    End Function

    ''' <summary>
    ''' Acts only when the selected role is AWACS or TANKER. It paints both boxes red when the
    ''' minimum similar time is below the loiter time, for example loiter 30 against minimum 20. For
    ''' other roles the colours are left as they were.
    ''' </summary>
    Private Sub CheckTimeSimilar()
        If cboRole.SelectedItem = "AWACS" Or cboRole.SelectedItem = "TANKER" Then
            If numMinTimeSimilar.Value < numLoiterTime.Value Then
                numLoiterTime.ForeColor = Color.Red
                numMinTimeSimilar.ForeColor = Color.Red
            Else
                numLoiterTime.ForeColor = Color.Black
                numMinTimeSimilar.ForeColor = Color.Black
            End If
        End If
    End Sub

End Class
End Namespace
