Imports BMSUtils.F4Structs
Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsAddSquadron

    ''' <summary>
    ''' Fills the dialog from the tables the caller passed: the year filter, the aircraft types,
    ''' countries (which fills the airbases), off-map bases, a free name and the patch; then the
    ''' map preview and the position labels.
    ''' </summary>
    Private Sub fclsAddSquadron_Load(sender As Object, e As EventArgs) Handles Me.Load
        blnLoading = True
        objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = fclsMain.CampW
        objC.CampH = fclsMain.CampH
        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta

        ' The year filter exists only from this version on, as in the other add dialogs.
        If fclsMain.MinorPart >= 38 And fclsMain.Build >= 43800125 Then
            chbYearFilter.Checked = m_YearOn
            If m_YearSelected < numYearSelected.Minimum Or m_YearSelected > numYearSelected.Maximum Then
                numYearSelected.Value = 2015
            Else
                numYearSelected.Value = m_YearSelected
            End If
        Else
            chbYearFilter.Checked = False
            chbYearFilter.Visible = False
            numYearSelected.Visible = False
        End If

        FillTypeList()
        If cboAircraft.Items.Count > 0 Then cboAircraft.SelectedIndex = 0
        FillOffMapAb()
        FillCountry()
        ' FillCountry picks the second team only when there are more than two; else the first
        ' one is taken, so the airbase list is filled either way.
        If cboCountry.SelectedIndex = -1 AndAlso cboCountry.Items.Count > 0 Then cboCountry.SelectedIndex = 0
        SetName()
        SetPatch()
        blnLoading = False
        SetMapLocation()

        Timer1.Interval = 5
        AddHandler Timer1.Tick, AddressOf SetPosLabels
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Lists the bases the squadron can be put on, as "Name (id)": the airbases, highway strips
    ''' and army bases (by their check boxes) owned by Country or an ally (any team with All
    ''' Teams), a carrier by the name of its taskforce, and last " Off Map (0)". The first base is
    ''' selected.
    ''' </summary>
    Private Sub FillAirbase()
        cboAirbase.Items.Clear()
        For i As Integer = 0 To ObjectiveTable.Length - 1
            Dim classNr As Integer = ObjectiveTable(i).entityType - ENTITY_TYPE_OFFSET
            If classNr < 0 Or classNr >= classTableEntries.Length Then Continue For
            Dim ci() As Byte = classTableEntries(classNr).vuClassData.classInfo_
            If ci(0) <> 3 Or ci(1) <> 4 Then Continue For
            Dim Owner As Integer = fclsMain.GetObjCurrentOwner(ObjectiveTable(i).id)
            Dim Name As String = ""
            If ci(2) = 1 AndAlso fclsMain.IsCarrierObjective(i) Then
                If chbCarrier.Checked Then
                    Name = fclsMain.GetCarrierName(classNr)
                    ' The carrier sails with its taskforce, whose owner counts.
                    Dim TfNr As Integer = GetCarrierTf(ObjectiveTable(i).entityType)
                    If TfNr = -1 Then Continue For
                    Owner = TaskForceTable(TfNr).owner
                End If
            ElseIf (ci(2) = 1 And chbAirports.Checked) Or (ci(2) = 2 And chbHighwayStrips.Checked) Or (ci(2) = 3 And chbArmyBase.Checked) Then
                Name = fclsMain.GetObjName(ObjectiveTable(i).id)
            End If
            If Name = "" Then Continue For
            If chbAllTeams.Checked Or fclsMain.IsAllied(Country, Owner) Then
                cboAirbase.Items.Add(Name & " (" & ObjectiveTable(i).id.num_ & ")")
            End If
        Next
        If fclsMain.Build > 13261 Then cboAirbase.Items.Add(" Off Map (0)")
        If cboAirbase.Items.Count > 0 Then cboAirbase.SelectedIndex = 0
    End Sub

    ''' <summary>Taskforce whose first vehicle's HighAlt + 100 is this objective type, -1 if none.</summary>
    Private Function GetCarrierTf(ByVal ObjEntityType As Integer) As Integer
        For i As Integer = 0 To TaskForceTable.Length - 1
            Dim DataNr As Integer = classTableEntries(TaskForceTable(i).entityType - ENTITY_TYPE_OFFSET).dataType
            Dim VehCt As Integer = UnitDataEntries(DataNr).VehicleType(0)
            If VehCt >= 0 And VehCt < classTableEntries.Length Then
                Dim VehNr As Integer = classTableEntries(VehCt).dataType
                If VehNr >= 0 And VehNr < VehicleDataEntries.Length AndAlso VehicleDataEntries(VehNr).HighAlt + ENTITY_TYPE_OFFSET = ObjEntityType Then Return i
            End If
        Next
        Return -1
    End Function

End Class
End Namespace
