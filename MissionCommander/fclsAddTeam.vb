' Dialog that collects the settings for a new team: a name, a flag and a colour that no entry in
' fclsMain.TeamTable already uses, and two skill levels. On load it proposes a name from
' fclsMain.TeamNR and builds lists of the free flag and colour ids from 0 to 7. It then sets the
' two numeric selectors to step through positions in those lists, not through the ids themselves.
' Clicking OK turns the current selections into the public fields for the caller to read.
Option Explicit On
Option Infer Off

Imports BMSUtils

Namespace MissionCommander
Public Class fclsAddTeam
    Private P As New clsPhyconst '                                          //physical constants class
    Private L As New CampLib '                                              //campaign library class

    ''' <summary>
    ''' These public fields are written only in btnOk_Click, so they keep their defaults until OK is
    ''' pressed.
    ''' </summary>
    Public tName As String '                                                //new team name
    Public tFlag As Byte '                                                  //new team flag
    Public tColor As Byte '                                                 //new team color
    Public PilotSkill As Byte
    Public AdaSkill As Byte

    ''' <summary>
    ''' Free ids in ascending order. For example, if the existing teams use flags 0 and 2,
    ''' AvailFlags is {1,3,4,5,6,7}, and selector position 1 means flag 3.
    ''' </summary>
    Private AvailFlags() As Integer = {}
    Private AvailColors() As Integer = {}

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        tName = txtName.Text
        ' numFlag.Value is a position in AvailFlags, so it is mapped through the array to get the
        ' real flag id.
        tFlag = CByte(AvailFlags(CInt(numFlag.Value)))
        tColor = CByte(AvailColors(CInt(numColor.Value)))
        ' GetSkill matches the item text, so the combo entries must stay spelled exactly like its
        ' Case labels.
        PilotSkill = GetSkill(CStr(cboPilotSkill.SelectedItem))
        AdaSkill = GetSkill(CStr(cboAdaSkill.SelectedItem))
    End Sub


#Region "helpers"
    ''' <summary>
    ''' Updates the flag preview as the user steps through the free flags.
    ''' </summary>
    Private Sub numFlag_ValueChanged(sender As Object, e As EventArgs) Handles numFlag.ValueChanged
        SetFlagPicture()
    End Sub

    Private Sub numColor_ValueChanged(sender As Object, e As EventArgs) Handles numColor.ValueChanged
        SetColor()
    End Sub

    Private Sub fclsAddTeam_Load(sender As Object, e As EventArgs) Handles Me.Load
        txtName.Text = "Team #" & CStr(fclsMain.TeamNR)

        ' These calls must run before anything reads AvailFlags or AvailColors, because they fill
        ' the arrays and set the selector ranges.
        CheckAvailFlags()
        CheckAvailColors()

        FillPilotSkill()
        FillAdaSkill()
        ' Index 0 is "Ace", so both skills default to 100.
        cboPilotSkill.SelectedIndex = 0
        cboAdaSkill.SelectedIndex = 0

    End Sub

    Private Sub FillPilotSkill()
        cboPilotSkill.Items.Clear()
        cboPilotSkill.Items.Add("Ace")
        cboPilotSkill.Items.Add("Veteran")
        cboPilotSkill.Items.Add("Rookie")
        cboPilotSkill.Items.Add("Cadet")
        cboPilotSkill.Items.Add("Recruit")
    End Sub

    Private Sub FillAdaSkill()
        cboAdaSkill.Items.Clear()
        cboAdaSkill.Items.Add("Ace")
        cboAdaSkill.Items.Add("Veteran")
        cboAdaSkill.Items.Add("Rookie")
        cboAdaSkill.Items.Add("Cadet")
        cboAdaSkill.Items.Add("Recruit")
    End Sub

    Private Sub SetFlagPicture()
        ' Maps the actual flag id, not the selector position, to one of fclsMain's flag images. An
        ' id outside 0–16 leaves the picture unchanged, and CheckAvailFlags only produces ids 0–7.
        Select Case AvailFlags(CInt(numFlag.Value))
            Case 0
                picFlag.BackgroundImage = fclsMain.FlagImage0
            Case 1
                picFlag.BackgroundImage = fclsMain.FlagImage1
            Case 2
                picFlag.BackgroundImage = fclsMain.FlagImage2
            Case 3
                picFlag.BackgroundImage = fclsMain.FlagImage3
            Case 4
                picFlag.BackgroundImage = fclsMain.FlagImage4
            Case 5
                picFlag.BackgroundImage = fclsMain.FlagImage5
            Case 6
                picFlag.BackgroundImage = fclsMain.FlagImage6
            Case 7
                picFlag.BackgroundImage = fclsMain.FlagImage7
            Case 8
                picFlag.BackgroundImage = fclsMain.FlagImage8
            Case 9
                picFlag.BackgroundImage = fclsMain.FlagImage9
            Case 10
                picFlag.BackgroundImage = fclsMain.FlagImage10
            Case 11
                picFlag.BackgroundImage = fclsMain.FlagImage11
            Case 12
                picFlag.BackgroundImage = fclsMain.FlagImage12
            Case 13
                picFlag.BackgroundImage = fclsMain.FlagImage13
            Case 14
                picFlag.BackgroundImage = fclsMain.FlagImage14
            Case 15
                picFlag.BackgroundImage = fclsMain.FlagImage15
            Case 16
                picFlag.BackgroundImage = fclsMain.FlagImage16
        End Select
        picFlag.Refresh()
    End Sub

    Private Sub SetColor()
        ' The colour is looked up by the real colour id taken from AvailColors.
        lblTeamColor.BackColor = fclsMain.GetTeamColor(AvailColors(CInt(numColor.Value)))
    End Sub

    Private Sub CheckAvailFlags()
        Dim found As Boolean
        Dim cnt As Integer

        Array.Resize(AvailFlags, 0)
        ' Despite the loop variable's name, this loop walks flag ids 0–7. An id counts as free
        ' only when no TeamTable entry has that teamFlag.
        For cntColor As Integer = 0 To 7
            found = True
            For cnt = 0 To fclsMain.TeamTable.Length - 1
                If fclsMain.TeamTable(cnt).teamFlag = cntColor Then found = False
            Next
            If found Then
                Array.Resize(AvailFlags, AvailFlags.Length + 1)
                AvailFlags(AvailFlags.Length - 1) = cntColor
            End If
        Next
        numFlag.Minimum = 0
        ' Capping Maximum at count−1 keeps every selector position inside AvailFlags.
        numFlag.Maximum = AvailFlags.Length - 1
        numFlag.Value = 0

        SetFlagPicture()
    End Sub

    Private Sub CheckAvailColors()
        Dim found As Boolean
        Dim cnt As Integer

        '/COLORS are color uniqe
        Array.Resize(AvailColors, 0)
        ' This check is the same as CheckAvailFlags but compares teamColor, so a colour also
        ' cannot be reused by another team.
        For cntColor As Integer = 0 To 7
            found = True
            For cnt = 0 To fclsMain.TeamTable.Length - 1
                If fclsMain.TeamTable(cnt).teamColor = cntColor Then found = False
            Next
            If found Then
                Array.Resize(AvailColors, AvailColors.Length + 1)
                AvailColors(AvailColors.Length - 1) = cntColor
            End If
        Next
        numColor.Minimum = 0
        numColor.Maximum = AvailColors.Length - 1
        numColor.Value = 0

        SetColor()
    End Sub

    ''' <summary>
    ''' Skill steps down by 10, from Ace = 100 to Recruit = 60. Text that matches no Case leaves the
    ''' Byte result at its default of 0.
    ''' </summary>
    Private Function GetSkill(ByVal Value As String) As Byte
        Select Case Value
            Case "Ace"
                GetSkill = 100
            Case "Veteran"
                GetSkill = 90
            Case "Rookie"
                GetSkill = 80
            Case "Cadet"
                GetSkill = 70
            Case "Recruit"
                GetSkill = 60
        End Select
    End Function

#End Region

End Class
End Namespace
