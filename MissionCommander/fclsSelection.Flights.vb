Namespace MissionCommander
Partial Public Class fclsSelection

    ''' <summary>
    ''' Builds the tree: one node per country (Tag: owner), under it one node per package (Tag: the
    ''' package number Find looks for: campId before minor part 33, name_id from then on), under it
    ''' one node per flight, whose Name is its index in FlightTable. Country and package nodes keep
    ''' an empty Name, so only a flight node opens the flight dialog.
    ''' </summary>
    Private Sub FillNodes()
        tvwSelection.Nodes.Clear()
        For i As Integer = 0 To fclsMain.FlightNR - 1
            Dim Flt As BMSUtils.Flight = fclsMain.FlightTable(i)
            Dim PakNr As Integer = fclsMain.GetPackageNr(Flt.package)
            If PakNr = -1 Then Continue For

            Dim CountryNode As TreeNode = Nothing
            For Each n As TreeNode In tvwSelection.Nodes
                If CInt(n.Tag) = Flt.owner Then CountryNode = n
            Next
            If CountryNode Is Nothing Then
                CountryNode = tvwSelection.Nodes.Add(fclsMain.GetTeamName(Flt.owner))
                CountryNode.Tag = CInt(Flt.owner)
            End If

            Dim strPak As String
            If fclsMain.MinorPart < 33 Then
                strPak = CStr(fclsMain.PackageTable(PakNr).campId)
            Else
                strPak = CStr(fclsMain.PackageTable(PakNr).name_id)
            End If
            Dim PackNode As TreeNode = Nothing
            For Each n As TreeNode In CountryNode.Nodes
                If CStr(n.Tag) = strPak Then PackNode = n
            Next
            If PackNode Is Nothing Then
                PackNode = CountryNode.Nodes.Add("Package " & strPak)
                PackNode.Tag = strPak
            End If

            Dim strFlight As String = fclsMain.CallsignTable(Flt.callsign_id).Name & CStr(Flt.callsign_num) & " - " & _
                fclsMain.GetFlightVehName(i) & " - " & fclsMain.GetMissionName(Flt.mission)
            PackNode.Nodes.Add(CStr(i), strFlight)
        Next
    End Sub

    ''' <summary>Find works on the packages of a country: it is open while a country node is selected.</summary>
    Private Sub tvwSelection_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvwSelection.AfterSelect
        btnFind.Enabled = e.Node.Parent Is Nothing
        txtPackage.Enabled = btnFind.Enabled
    End Sub

End Class
End Namespace
