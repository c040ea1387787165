Option Explicit On

Namespace MissionCommander
Public Class fclsTactics

    Private m_thisTactic As fclsMain.Tactic
    Public Property thisTactic() As fclsMain.Tactic
        Get
            Return m_thisTactic
        End Get
        Set
            m_thisTactic = Value
        End Set
    End Property

    Private Sub fclsTactics_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call Fill()
    End Sub

    Private Sub fclsTactics_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim mainCenter As Point
        Dim posThis As Point

        Call btnCancel.Focus()
        ' The size follows the Apply button: 742 + 75 + 40 = 857 wide, 426 + 23 + 50 = 499 high.
        Me.Width = btnApply.Location.X + btnApply.Width + 40
        Me.Height = btnApply.Location.Y + btnApply.Height + 50

        mainCenter.X = fclsMain.Location.X + (fclsMain.Width / 2)
        mainCenter.Y = fclsMain.Location.Y + (fclsMain.Height / 2)

        posThis.X = mainCenter.X - (Me.Width / 2)
        posThis.Y = mainCenter.Y - (Me.Height / 2)

        Me.Location = posThis
    End Sub

    Private Sub Fill()
        Dim i As Integer

        ' Each Value assignment throws if the stored number is outside that control's
        ' Minimum..Maximum: 0 to 100 here and for domain and unit type, 0 to 1000 for the ranges,
        ' 0 to 255 for the rest.
        numID.Value = thisTactic.ID
        txtName.Text = thisTactic.Name
        ' Team 255 shows as "Any Team" at index 8. Any other team value is used as the list index
        ' directly, so only 0 to 7 fit; a larger value makes SelectedIndex throw.
        If thisTactic.team = 255 Then
            cboTeam.SelectedIndex = 8
        Else
            cboTeam.SelectedIndex = thisTactic.team
        End If
        numDomain.Value = thisTactic.domainType
        numUnitType.Value = thisTactic.unitType
        numMinRangeToDest.Value = thisTactic.minRangeToDest
        numMaxRangeToDest.Value = thisTactic.maxRangeToDest
        numDistToFront.Value = thisTactic.distToFront
        numBroken.Value = thisTactic.broken
        numEngaged.Value = thisTactic.engaged
        numCombat.Value = thisTactic.combat
        numLosses.Value = thisTactic.losses
        numRetreating.Value = thisTactic.retreating

        numOwned.Value = thisTactic.owned
        numAirborne.Value = thisTactic.airborne
        numMarine.Value = thisTactic.marine
        numMinOdds.Value = thisTactic.minOdds
        numRole.Value = thisTactic.role

        numFuel.Value = thisTactic.fuel
        numWeapons.Value = thisTactic.weapons
        numPriority.Value = thisTactic.priority
        numFormation.Value = thisTactic.formation
        numSpecial.Value = thisTactic.special

        Call dgvTacAction.Rows.Clear()

        For i = 0 To thisTactic.actionList.Length - 1
            ' The Nr column counts from 1, while actionList is zero-based.
            Call dgvTacAction.Rows.Add(i + 1, thisTactic.actionList(i))
        Next
    End Sub

End Class
End Namespace
