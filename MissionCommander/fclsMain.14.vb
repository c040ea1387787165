' Loads per-team mission settings from an XML file into arrMissionData and decides whether the
' form's mission-data controls can be used. ReadMissionData sizes the team array and each team's
' mission array from MinorPart and Build. It then calls ClearMissionDataTeams to reset every
' entry, walks each Team element, and copies its child values into the slot that the mission's
' element name maps to. SetMissionDataEnable reads blnMissionLoaded and IsScenario to switch the
' team combo box, grid and copy button together. MinorPart and Build must be set before
' ReadMissionData runs, because they fix both the array sizes and the name-to-slot mapping.
Imports BMSUtils.F4Structs
Imports System.Xml
Imports System.IO

Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Together with blnMissionLoaded, decides in SetMissionDataEnable whether the mission-data
    ''' controls can be used; when False they stay disabled even with a mission loaded.
    ''' </summary>
    Public IsScenario As Boolean
    ''' <summary>
    ''' Read with Build in ReadMissionData: a value of 35 or more, with Build at 20088 or more,
    ''' gives each team 51 mission slots instead of 42, and both values are passed along when
    ''' mapping element names to slots.
    ''' </summary>
    Public MinorPart As Integer

#Region "MissionData"
    ''' <summary>
    ''' Ten teams, indexes 0 to 9, each with a TeamIncluded flag and a MissionData array; rebuilt by
    ''' every ReadMissionData call that finds its file, so data from an earlier file does not
    ''' survive.
    ''' </summary>
    Private arrMissionData() As MissionDataTeams
#End Region

#Region "MissionData"
    ''' <summary>
    ''' Returns False without touching arrMissionData when the file does not exist; otherwise
    ''' returns True once every Team element has been copied. A malformed file makes Load throw, and
    ''' a bad value makes the CInt, CByte or CShort conversions throw, leaving the array partly
    ''' filled.
    ''' </summary>
    Private Function ReadMissionData(ByVal fName As String) As Boolean
        If Not File.Exists(fName) Then Return False
        Dim xmlM As New XmlDocument
        ' With no resolver, Load does not fetch external DTDs or entities referenced by the file.
        xmlM.XmlResolver = Nothing
        xmlM.Load(fName)

        ' Only Team elements directly under the MissionData root are read; if there are none,
        ' every team stays cleared and not included.
        Dim xMissionDataAll As XmlNodeList = xmlM.SelectNodes("/MissionData/Team")


        ' ReDim with upper bound 9 makes 10 team entries, discarding whatever the previous load
        ' held.
        ReDim arrMissionData(9)
        ' Both conditions must hold. For example, MinorPart 35 with Build 20088 gives upper bound
        ' 50 (51 slots), while MinorPart 36 with Build 20000 falls to the Else branch and gets 42
        ' slots.
        If MinorPart >= 35 And Build >= 20088 Then
            For i As Integer = 0 To arrMissionData.Length - 1
                ReDim arrMissionData(i).MissionData(50)
            Next
        Else
            For i As Integer = 0 To arrMissionData.Length - 1
                ReDim arrMissionData(i).MissionData(41)
            Next
        End If
        ' Must run after the ReDim, because it walks each team's MissionData length. It gives
        ' every slot Note "" and flags "0", so slots the file never mentions hold those values
        ' instead of Nothing.
        ClearMissionDataTeams()

        For Each xMissionDataAllChild As XmlNode In xMissionDataAll
            Dim intIndex As Integer
            ' The Num attribute must be present and numeric: a missing attribute leaves
            ' GetNamedItem returning Nothing so reading Value fails, and text such as "x" makes
            ' CInt throw.
            Dim intTeam As Integer = CInt(xMissionDataAllChild.Attributes.GetNamedItem("Num").Value)

            ' Team number -1 is stored in slot 8; any other value is used directly, so Num must be
            ' 0 to 9 or the indexing below throws IndexOutOfRangeException. If two Team elements
            ' share a number, the later one overwrites only the fields it contains.
            If intTeam = -1 Then
                intTeam = 8
            End If
            arrMissionData(intTeam).TeamIncluded = True
            ' Each child element of a Team is one mission; its element name, not its position,
            ' picks the slot.
            For i As Integer = 0 To xMissionDataAllChild.ChildNodes.Count - 1
                ' The slot comes from the element name together with MinorPart and Build; the
                ' result must lie within the bounds set above (0 to 50 or 0 to 41), and two
                ' children giving the same slot leave the later one's values.
                intIndex = L.AmisInteger(xMissionDataAllChild.ChildNodes(i).Name, MinorPart, Build)

                ' misIndex records the child's position within the Team element, which can differ
                ' from the slot: the third child, i = 2, gets misIndex 2 wherever it lands. CByte
                ' limits this to 255 children.
                arrMissionData(intTeam).MissionData(intIndex).misIndex = CByte(i)
                ' Note keeps the element name so the slot can be identified later; slots the file
                ' omits keep an empty Note.
                arrMissionData(intTeam).MissionData(intIndex).Note = xMissionDataAllChild.ChildNodes(i).Name
                ' Each grandchild is matched by name against every field below. Names that match
                ' none are ignored, fields with no matching element keep their cleared zero, and a
                ' repeated name overwrites the earlier value.
                For j As Integer = 0 To xMissionDataAllChild.ChildNodes(i).ChildNodes.Count - 1


                    ' Byte fields go through CByte, so text outside 0 to 255, such as "300",
                    ' raises OverflowException; Short fields go through CShort and accept -32768
                    ' to 32767.
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "MisType" Then arrMissionData(intTeam).MissionData(intIndex).misType = CByte(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "TgtType" Then arrMissionData(intTeam).MissionData(intIndex).tgtType = CByte(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "MisRole" Then arrMissionData(intTeam).MissionData(intIndex).misRole = CByte(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "MisProfile" Then arrMissionData(intTeam).MissionData(intIndex).misProfile = CByte(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "TgtProfile" Then arrMissionData(intTeam).MissionData(intIndex).tgtProfile = CByte(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "TgtDescription" Then arrMissionData(intTeam).MissionData(intIndex).tgtDescription = CByte(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "RouteWpAction" Then arrMissionData(intTeam).MissionData(intIndex).routeWpAction = CByte(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "TgtWpAction" Then arrMissionData(intTeam).MissionData(intIndex).tgtWpAction = CByte(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "TgtMinAlt" Then arrMissionData(intTeam).MissionData(intIndex).tgtMinAlt = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "TgtMaxAlt" Then arrMissionData(intTeam).MissionData(intIndex).tgtMaxAlt = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "MisAltLowProfile" Then arrMissionData(intTeam).MissionData(intIndex).misAltLowProfile = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "MisAltHighProfile" Then arrMissionData(intTeam).MissionData(intIndex).misAltHighProfile = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    ' The SeparationTime element fills the field named separation; LoiterDist,
                    ' LoiterTimeOnEscort and MisStrength below likewise fill fields with different
                    ' names.
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "SeparationTime" Then arrMissionData(intTeam).MissionData(intIndex).separation = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "LoiterTime" Then arrMissionData(intTeam).MissionData(intIndex).loiterTime = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "LoiterTimeMinimum" Then arrMissionData(intTeam).MissionData(intIndex).loiterTimeMinimum = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "LoiterDist" Then arrMissionData(intTeam).MissionData(intIndex).loiterDistance = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "LoiterDirection" Then arrMissionData(intTeam).MissionData(intIndex).loiterDirection = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "LoiterOffset" Then arrMissionData(intTeam).MissionData(intIndex).loiterOffset = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "LoiterTrackDist" Then arrMissionData(intTeam).MissionData(intIndex).loiterTrackDist = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "LoiterTimeOnEscort" Then arrMissionData(intTeam).MissionData(intIndex).loiterTimeEscortFlight = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "MisStrength" Then arrMissionData(intTeam).MissionData(intIndex).strength = CByte(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "MinPlanTime" Then arrMissionData(intTeam).MissionData(intIndex).minPlanTime = CByte(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "MaxPlanTime" Then arrMissionData(intTeam).MissionData(intIndex).maxPlanTime = CByte(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "HoldingTime" Then arrMissionData(intTeam).MissionData(intIndex).holdingTime = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "HoldingDist" Then arrMissionData(intTeam).MissionData(intIndex).holdingDist = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "MaxAirThreat" Then arrMissionData(intTeam).MissionData(intIndex).maxAirThreat = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "MaxGndThreat" Then arrMissionData(intTeam).MissionData(intIndex).maxGndThreat = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "MinDistToFlot" Then arrMissionData(intTeam).MissionData(intIndex).minDistToFlot = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "MaxDistToFlot" Then arrMissionData(intTeam).MissionData(intIndex).maxDistToFlot = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "EscortType" Then arrMissionData(intTeam).MissionData(intIndex).escortType = CByte(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "MinDistSimilar" Then arrMissionData(intTeam).MissionData(intIndex).minDistSimilar = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "MinTimeSimilar" Then arrMissionData(intTeam).MissionData(intIndex).minTimeSimilar = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "FormationTypePrePush" Then arrMissionData(intTeam).MissionData(intIndex).formationTypePrePush = CByte(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "FormationSpacingPrePush" Then arrMissionData(intTeam).MissionData(intIndex).formationSpacingPrePush = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "FormationTypePreTgt" Then arrMissionData(intTeam).MissionData(intIndex).formationTypePreTgt = CByte(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "FormationSpacingPreTgt" Then arrMissionData(intTeam).MissionData(intIndex).formationSpacingPreTgt = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "FormationTypePostTgt" Then arrMissionData(intTeam).MissionData(intIndex).formationTypePostTgt = CByte(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "FormationSpacingPostTgt" Then arrMissionData(intTeam).MissionData(intIndex).formationSpacingPostTgt = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "FormationTypePostSplit" Then arrMissionData(intTeam).MissionData(intIndex).formationTypePostSplit = CByte(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "FormationSpacingPostSplit" Then arrMissionData(intTeam).MissionData(intIndex).formationSpacingPostSplit = CShort(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "SpecialCapabilities" Then arrMissionData(intTeam).MissionData(intIndex).specialCapabilities = CByte(xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText)
                    ' Flags is kept as the raw element text with no conversion, the same string
                    ' type that ClearMissionDataTeams fills with "0".
                    If xMissionDataAllChild.ChildNodes(i).ChildNodes(j).Name = "Flags" Then arrMissionData(intTeam).MissionData(intIndex).flags = xMissionDataAllChild.ChildNodes(i).ChildNodes(j).InnerText

                Next
            Next


        Next
        ' Reaching here means every Team element was copied; a file with no Team elements still
        ' returns True with all teams cleared.
        Return True
    End Function
    ''' <summary>
    ''' Resets every team to not included, every numeric field of every mission slot to 0, Note to
    ''' an empty string and flags to "0". It relies on arrMissionData and each MissionData array
    ''' already being allocated, which ReadMissionData does just before calling it.
    ''' </summary>
    Private Sub ClearMissionDataTeams()
        For i As Integer = 0 To arrMissionData.Length - 1
            arrMissionData(i).TeamIncluded = False
            For j As Integer = 0 To arrMissionData(i).MissionData.Length - 1
                arrMissionData(i).MissionData(j).escortType = 0
                arrMissionData(i).MissionData(j).flags = "0"
                arrMissionData(i).MissionData(j).formationSpacingPostSplit = 0
                arrMissionData(i).MissionData(j).formationSpacingPostTgt = 0
                arrMissionData(i).MissionData(j).formationSpacingPrePush = 0
                arrMissionData(i).MissionData(j).formationSpacingPreTgt = 0
                arrMissionData(i).MissionData(j).formationTypePostSplit = 0
                arrMissionData(i).MissionData(j).formationTypePostTgt = 0
                arrMissionData(i).MissionData(j).formationTypePrePush = 0
                arrMissionData(i).MissionData(j).formationTypePreTgt = 0
                ' The holding, threat and FLOT fields stay zero when the file has none of them
                ' (files of versions before 36 build 21278).
                arrMissionData(i).MissionData(j).holdingDist = 0
                arrMissionData(i).MissionData(j).holdingTime = 0
                arrMissionData(i).MissionData(j).loiterDirection = 0
                arrMissionData(i).MissionData(j).loiterDistance = 0
                arrMissionData(i).MissionData(j).loiterOffset = 0
                arrMissionData(i).MissionData(j).loiterTime = 0
                arrMissionData(i).MissionData(j).loiterTimeEscortFlight = 0
                arrMissionData(i).MissionData(j).loiterTimeMinimum = 0
                arrMissionData(i).MissionData(j).loiterTrackDist = 0
                arrMissionData(i).MissionData(j).maxAirThreat = 0
                arrMissionData(i).MissionData(j).maxDistToFlot = 0
                arrMissionData(i).MissionData(j).maxGndThreat = 0
                arrMissionData(i).MissionData(j).maxPlanTime = 0
                arrMissionData(i).MissionData(j).minDistSimilar = 0
                arrMissionData(i).MissionData(j).minDistToFlot = 0
                arrMissionData(i).MissionData(j).minPlanTime = 0
                arrMissionData(i).MissionData(j).minTimeSimilar = 0
                arrMissionData(i).MissionData(j).misAltHighProfile = 0
                arrMissionData(i).MissionData(j).misAltLowProfile = 0
                ' misIndex is reset too, so a slot the file omits looks like the first child of
                ' its Team except for its empty Note.
                arrMissionData(i).MissionData(j).misIndex = 0
                arrMissionData(i).MissionData(j).misProfile = 0
                arrMissionData(i).MissionData(j).misRole = 0
                arrMissionData(i).MissionData(j).misType = 0
                arrMissionData(i).MissionData(j).Note = ""
                arrMissionData(i).MissionData(j).routeWpAction = 0
                arrMissionData(i).MissionData(j).separation = 0
                arrMissionData(i).MissionData(j).specialCapabilities = 0
                arrMissionData(i).MissionData(j).strength = 0
                arrMissionData(i).MissionData(j).tgtDescription = 0
                arrMissionData(i).MissionData(j).tgtMaxAlt = 0
                arrMissionData(i).MissionData(j).tgtMinAlt = 0
                arrMissionData(i).MissionData(j).tgtProfile = 0
                arrMissionData(i).MissionData(j).tgtType = 0
                arrMissionData(i).MissionData(j).tgtWpAction = 0
            Next
        Next

    End Sub
    ''' <summary>
    ''' The team combo box, the grid and the copy-all button are switched together. They are enabled
    ''' only when blnMissionLoaded and IsScenario are both True, and disabled in the other three
    ''' combinations. The state is applied only when this runs, so call it again after either flag
    ''' changes.
    ''' </summary>
    Private Sub SetMissionDataEnable()
        If blnMissionLoaded Then
            If IsScenario Then
                cboMissionDataTeam.Enabled = True
                dgvMissionData.Enabled = True
                btnMissionDataCopyAll.Enabled = True
            Else
                cboMissionDataTeam.Enabled = False
                dgvMissionData.Enabled = False
                btnMissionDataCopyAll.Enabled = False
            End If
        Else
            cboMissionDataTeam.Enabled = False
            dgvMissionData.Enabled = False
            btnMissionDataCopyAll.Enabled = False
        End If
    End Sub


#End Region


End Class
End Namespace
