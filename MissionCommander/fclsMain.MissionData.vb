Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "MissionData"

    ''' <summary>
    ''' The mission data of one team: whether the file holds the team, and one entry per mission
    ''' type (ReadMissionData sizes the array).
    ''' </summary>
    Public Structure MissionDataTeams
        Public TeamIncluded As Boolean
        Public MissionData() As MissionDataType
    End Structure

    ''' <summary>
    ''' The values of one mission type, as ReadMissionData reads and SaveMissionData writes them:
    ''' misIndex is the element's position in its team, Note its element name, flags the text of
    ''' its Flags element.
    ''' </summary>
    Public Structure MissionDataType
        Public misIndex As Byte
        Public Note As String
        Public misType As Byte
        Public tgtType As Byte
        Public misRole As Byte
        Public misProfile As Byte
        Public tgtProfile As Byte
        Public tgtDescription As Byte
        Public routeWpAction As Byte
        Public tgtWpAction As Byte
        Public tgtMinAlt As Short
        Public tgtMaxAlt As Short
        Public misAltLowProfile As Short
        Public misAltHighProfile As Short
        Public separation As Short
        Public loiterTime As Short
        Public loiterTimeMinimum As Short
        Public loiterDistance As Short
        Public loiterDirection As Short
        Public loiterOffset As Short
        Public loiterTrackDist As Short
        Public loiterTimeEscortFlight As Short
        Public strength As Byte
        Public minPlanTime As Byte
        Public maxPlanTime As Byte
        Public holdingTime As Short
        Public holdingDist As Short
        Public maxAirThreat As Short
        Public maxGndThreat As Short
        Public minDistToFlot As Short
        Public maxDistToFlot As Short
        Public escortType As Byte
        Public minDistSimilar As Short
        Public minTimeSimilar As Short
        Public formationTypePrePush As Byte
        Public formationSpacingPrePush As Short
        Public formationTypePreTgt As Byte
        Public formationSpacingPreTgt As Short
        Public formationTypePostTgt As Byte
        Public formationSpacingPostTgt As Short
        Public formationTypePostSplit As Byte
        Public formationSpacingPostSplit As Short
        Public specialCapabilities As Byte
        Public flags As String
    End Structure

    ''' <summary>
    ''' Reads the chosen mission data file and shows its default team.
    ''' </summary>
    Private Sub btnMissionDataBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMissionDataBrowse.Click
        Dim ofd As New OpenFileDialog
        ofd.InitialDirectory = campaigndir
        ofd.Filter = "xml|*.xml"
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            LoadMissionData(ofd.FileName)
        End If
    End Sub

    Private Sub LoadMissionData(ByVal fName As String)
        If ReadMissionData(fName) Then
            MissionDataFile = fName
            lblMissionDataFile.Text = fName
            SetMissionDataGrid()
            SetMissionDataEnable()
            If cboMissionDataTeam.SelectedIndex = 0 Then
                FillMissionDataGrid()
            Else
                cboMissionDataTeam.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub cboMissionDataTeam_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMissionDataTeam.SelectedIndexChanged
        FillMissionDataGrid()
    End Sub

    ''' <summary>
    ''' Gives teams 0 to 7 a copy of the default team's mission data, writes the file and shows
    ''' the selected team again.
    ''' </summary>
    Private Sub btnMissionDataCopyAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMissionDataCopyAll.Click
        If arrMissionData Is Nothing Then Exit Sub
        For t As Integer = 0 To 7
            arrMissionData(t).MissionData = CType(arrMissionData(8).MissionData.Clone(), MissionDataType())
            arrMissionData(t).TeamIncluded = True
        Next
        SaveMissionData(MissionDataFile)
        FillMissionDataGrid()
    End Sub

#End Region

End Class
End Namespace
