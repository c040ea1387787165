' Copies what the user entered on the mission data form back into one mission record, the entry
' m_ThisAmis of team m_ThisTeam in m_arrMissionData. Both indexes must already point at an
' existing record before CheckData runs, or the array access fails. Each control value is
' converted to the field's numeric width, so a bad entry raises an exception partway through and
' leaves earlier fields already changed.
Namespace MissionCommander
Partial Public Class fclsMissionDataXml
    Inherits System.Windows.Forms.Form

#Region "Parameters"

#End Region

#Region "Methods"

    ''' <summary>
    ''' Assigns fields one by one with no validation or rollback, so if one conversion throws, the
    ''' fields assigned before it keep their new values and the rest keep their old ones.
    ''' </summary>
    Private Sub CheckData()
        ' CByte on text box contents throws InvalidCastException for empty or non-numeric text and
        ' OverflowException for values outside 0 to 255. The same applies to every text box read
        ' below.
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).tgtType = CByte(txtTgtType.Text)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).misRole = CByte(txtRole.Text)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).misProfile = CByte(txtMisProfile.Text)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).tgtProfile = CByte(txtTgtProfile.Text)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).tgtDescription = CByte(txtTgtDesc.Text)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).routeWpAction = CByte(txtRouteWpType.Text)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).tgtWpAction = CByte(txtTgtWpType.Text)
        ' Altitudes are stored in hundreds of feet as shown on the form: 25000 becomes 250. CShort
        ' rounds the Decimal quotient to even, so 250 gives 2 (from 2.5) and 350 gives 4 (from
        ' 3.5).
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).tgtMinAlt = CShort(numTgtMinAlt.Value / 100)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).tgtMaxAlt = CShort(numTgtMaxAlt.Value / 100)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).misAltHighProfile = CShort(numMisAltHigh.Value / 100)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).misAltLowProfile = CShort(numMisAltLow.Value / 100)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).separation = CShort(numSeparationTime.Value)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).holdingTime = CShort(numHoldingTime.Value)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).holdingDist = CShort(numHoldingDist.Value)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).loiterTime = CShort(numLoiterTime.Value)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).loiterTimeMinimum = CShort(numLoiterTimeMinimum.Value)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).loiterDistance = CShort(numLoiterDistance.Value)
        ' Stores the list position rather than the text, so the order of the combo items defines
        ' the stored codes, and no selection is stored as -1.
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).loiterDirection = CShort(cboLoiterDirection.SelectedIndex)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).loiterOffset = CShort(numLoiterOffset.Value)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).loiterTrackDist = CShort(numLoiterTrackDist.Value)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).loiterTimeEscortFlight = CShort(numLoiterTimeEscortFlight.Value)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).strength = CByte(numMisStrength.Value)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).minPlanTime = CByte(numMinPlanTime.Value)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).maxPlanTime = CByte(numMaxPlanTime.Value)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).escortType = CByte(txtEscortType.Text)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).minDistSimilar = CShort(numMinDistSimilar.Value)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).minTimeSimilar = CShort(numMinTimeSimilar.Value)
        ' The combo text goes through L.FormationInteger and the result is narrowed by CByte,
        ' which overflows if it exceeds 255.
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).formationTypePrePush = CByte(L.FormationInteger(cboFormationTypePrePush.Text))
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).formationSpacingPrePush = CShort(numFormationSpacingPrePush.Value)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).formationTypePreTgt = CByte(L.FormationInteger(cboFormationTypePreTgt.Text))
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).formationSpacingPreTgt = CShort(numFormationSpacingPreTgt.Value)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).formationTypePostTgt = CByte(L.FormationInteger(cboFormationTypePostTgt.Text))
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).formationSpacingPostTgt = CShort(numFormationSpacingPostTgt.Value)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).formationTypePostSplit = CByte(L.FormationInteger(cboFormationTypePostSplit.Text))
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).formationSpacingPostSplit = CShort(numFormationSpacingPostSplit.Value)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).specialCapabilities = CByte(txtSpecialCapapilities.Text)
        ' Unlike the other fields, flags is kept as the raw text with no conversion.
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).flags = txtFlags.Text
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).maxAirThreat = CShort(numMaxAirThreat.Value)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).maxGndThreat = CShort(numMaxGndThreat.Value)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).minDistToFlot = CShort(numMinDistToFlot.Value)
        m_arrMissionData(m_ThisTeam).MissionData(m_ThisAmis).maxDistToFlot = CShort(numMaxDistToFlot.Value)
    End Sub

#End Region

End Class
End Namespace
