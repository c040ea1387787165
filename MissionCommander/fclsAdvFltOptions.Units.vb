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
        Dim ClassNr As Integer = m_thisFlight.entityType - ENTITY_TYPE_OFFSET
        If ClassNr >= 0 And ClassNr < fclsMain.classTableEntries.Length Then
            txtDomain.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(VU_DOMAIN))
            txtClass.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(VU_CLASS))
            txtType.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(VU_TYPE))
            txtSubType.Text = CStr(fclsMain.classTableEntries(ClassNr).vuClassData.classInfo_(VU_STYPE))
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
    ''' thisFlight. A number beyond what its field holds is cut to the field's limit; a text that is
    ''' no number (or no "num/creator" id) leaves its field as it was.
    ''' </summary>
    Private Sub Apply()
        If IsNumeric(txtBaseFlagVal.Text) Then m_thisFlight.baseFlags = CShort(Math.Max(Short.MinValue, Math.Min(Short.MaxValue, CDbl(txtBaseFlagVal.Text))))
        If IsNumeric(txtUnitFlags.Text) Then m_thisFlight.unit_flags = CInt(Math.Max(Integer.MinValue, Math.Min(Integer.MaxValue, CDbl(txtUnitFlags.Text))))
        If cboOwner.SelectedIndex <> -1 Then m_thisFlight.owner = CByte(cboOwner.SelectedIndex)
        SetId(m_thisFlight.id, txtFlightId.Text)
        If IsNumeric(txtCampId.Text) Then m_thisFlight.campId = CShort(Math.Max(Short.MinValue, Math.Min(Short.MaxValue, CDbl(txtCampId.Text))))
        If IsNumeric(txtDestX.Text) Then m_thisFlight.dest_x = CShort(Math.Max(Short.MinValue, Math.Min(Short.MaxValue, CDbl(txtDestX.Text))))
        If IsNumeric(txtDestY.Text) Then m_thisFlight.dest_y = CShort(Math.Max(Short.MinValue, Math.Min(Short.MaxValue, CDbl(txtDestY.Text))))
        SetId(m_thisFlight.target_id, txtTargetId.Text)
        SetId(m_thisFlight.cargo_id, txtCargoId.Text)
        If IsNumeric(txtLosses.Text) Then m_thisFlight.losses = CByte(Math.Max(0, Math.Min(255, CDbl(txtLosses.Text))))
    End Sub

    ''' <summary>
    ''' Sets Id from strId ("num/creator"); a text whose two parts are not both numbers is no id and
    ''' leaves Id as it was.
    ''' </summary>
    Private Sub SetId(ByRef Id As F4Structs.VU_ID, ByVal strId As String)
        Dim Parts() As String = strId.Split("/"c)
        If Parts.Length <> 2 OrElse Not IsNumeric(Parts(0)) OrElse Not IsNumeric(Parts(1)) Then Exit Sub
        Id.num_ = fclsMain.GetIdFromString(strId, True)
        Id.creator_ = fclsMain.GetIdFromString(strId, False)
    End Sub

End Class
End Namespace
