Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsAdvFltOptions

    ''' <summary>Shows thisFlight's owner, ids, class, squadron, package, destination, target, cargo, losses and flags.</summary>
    Private Sub LoadData()
        cboOwner.Items.Clear()
        For t As Integer = 0 To fclsMain.TeamTable.Length - 1
            cboOwner.Items.Add(L.FixName(fclsMain.TeamTable(t).name))
        Next
        If m_thisFlight.owner < cboOwner.Items.Count Then cboOwner.SelectedIndex = m_thisFlight.owner
        txtFlightId.Text = m_thisFlight.id.num_ & "/" & m_thisFlight.id.creator_
        txtCampId.Text = CStr(m_thisFlight.campId)
        txtClassId.Text = CStr(m_thisFlight.entityType)
        Dim ClassNr As Integer = m_thisFlight.entityType - 100
        If ClassNr >= 0 And ClassNr < fclsMain.classTableEntries.Length Then
            txtDomain.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(0))
            txtClass.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(1))
            txtType.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(2))
            txtSubType.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(3))
        End If
        txtSquadron.Text = m_thisFlight.squadron.num_ & "/" & m_thisFlight.squadron.creator_
        txtPackage.Text = m_thisFlight.package.num_ & "/" & m_thisFlight.package.creator_
        txtMission.Text = CStr(m_thisFlight.mission)
        txtTOT.Text = CStr(m_thisFlight.time_on_target)
        txtRoster.Text = CStr(m_thisFlight.roster)
        txtUnitFlags.Text = CStr(m_thisFlight.unit_flags)
        txtDestX.Text = CStr(m_thisFlight.dest_x)
        txtDestY.Text = CStr(m_thisFlight.dest_y)
        txtTargetId.Text = m_thisFlight.target_id.num_ & "/" & m_thisFlight.target_id.creator_
        txtCargoId.Text = m_thisFlight.cargo_id.num_ & "/" & m_thisFlight.cargo_id.creator_
        txtLosses.Text = CStr(m_thisFlight.losses)
    End Sub

    ''' <summary>
    ''' Writes the flags, owner, ids ("num/creator"), destination, target, cargo and losses back to
    ''' thisFlight.
    ''' </summary>
    Private Sub Apply()
        If IsNumeric(txtBaseFlagVal.Text) Then m_thisFlight.baseFlags = CShort(txtBaseFlagVal.Text)
        If IsNumeric(txtUnitFlags.Text) Then m_thisFlight.unit_flags = CInt(txtUnitFlags.Text)
        If cboOwner.SelectedIndex <> -1 Then m_thisFlight.owner = CByte(cboOwner.SelectedIndex)
        m_thisFlight.id.num_ = fclsMain.GetIdFromString(txtFlightId.Text, True)
        m_thisFlight.id.creator_ = fclsMain.GetIdFromString(txtFlightId.Text, False)
        If IsNumeric(txtCampId.Text) Then m_thisFlight.campId = CShort(txtCampId.Text)
        If IsNumeric(txtDestX.Text) Then m_thisFlight.dest_x = CShort(txtDestX.Text)
        If IsNumeric(txtDestY.Text) Then m_thisFlight.dest_y = CShort(txtDestY.Text)
        m_thisFlight.target_id.num_ = fclsMain.GetIdFromString(txtTargetId.Text, True)
        m_thisFlight.target_id.creator_ = fclsMain.GetIdFromString(txtTargetId.Text, False)
        m_thisFlight.cargo_id.num_ = fclsMain.GetIdFromString(txtCargoId.Text, True)
        m_thisFlight.cargo_id.creator_ = fclsMain.GetIdFromString(txtCargoId.Text, False)
        If IsNumeric(txtLosses.Text) Then m_thisFlight.losses = CByte(txtLosses.Text)
    End Sub

End Class
End Namespace
