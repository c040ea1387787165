' A dialog for editing one tactic record, which must be assigned to thisTactic before the form
' loads. Load copies every field into the controls, and Shown sizes the form and centers it over
' the fclsMain form. Apply copies the edited values back through the same property.
Option Explicit On

Namespace MissionCommander
Public Class fclsTactics

    ''' <summary>
    ''' Holds the record that Fill reads and that btnApply_Click replaces.
    ''' </summary>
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
        ' The form ends 40 pixels right of and 50 below Apply's far corner. For example, Apply at
        ' X=300 with width 80 gives a width of 420.
        Me.Width = btnApply.Location.X + btnApply.Width + 40
        Me.Height = btnApply.Location.Y + btnApply.Height + 50

        mainCenter.X = fclsMain.Location.X + (fclsMain.Width / 2)
        mainCenter.Y = fclsMain.Location.Y + (fclsMain.Height / 2)

        ' Centering over the main form: with fclsMain at X=100 and width 800, the center is 500,
        ' so a 420-wide dialog lands at X=290.
        posThis.X = mainCenter.X - (Me.Width / 2)
        posThis.Y = mainCenter.Y - (Me.Height / 2)

        Me.Location = posThis
    End Sub

    Private Sub Fill()
        Dim i As Integer

        ' Fill reads thisTactic with no Nothing check, so the property must be set before the form
        ' loads.
        numID.Value = thisTactic.ID
        txtName.Text = thisTactic.Name
        ' Team 255 is shown as the ninth list entry (index 8). Other teams use their value
        ' directly as the index, so team 3 selects index 3.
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
            ' Column 0 holds a 1-based row number for display only, and column 1 holds the action
            ' value that Apply reads back.
            Call dgvTacAction.Rows.Add(i + 1, thisTactic.actionList(i))
        Next
    End Sub

    ''' <summary>
    ''' Apply (DialogResult OK) takes the shown values back into thisTactic, Fill's fields in
    ''' reverse: "Any Team" as 255, the team the box shows (also one typed or picked by keys),
    ''' the actions from the Action column in row order.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Dim T As fclsMain.Tactic = thisTactic
        T.ID = CInt(numID.Value)
        T.Name = txtName.Text
        Dim intTeam As Integer = cboTeam.FindStringExact(cboTeam.Text)
        ' FindStringExact returns -1 when the typed text matches no item, so the team is left
        ' unchanged.
        If intTeam <> -1 Then T.team = If(intTeam = 8, 255, intTeam)
        T.domainType = CInt(numDomain.Value)
        T.unitType = CInt(numUnitType.Value)
        T.minRangeToDest = CInt(numMinRangeToDest.Value)
        T.maxRangeToDest = CInt(numMaxRangeToDest.Value)
        T.distToFront = CInt(numDistToFront.Value)
        T.broken = CInt(numBroken.Value)
        T.engaged = CInt(numEngaged.Value)
        T.combat = CInt(numCombat.Value)
        T.losses = CInt(numLosses.Value)
        T.retreating = CInt(numRetreating.Value)
        T.owned = CInt(numOwned.Value)
        T.airborne = CInt(numAirborne.Value)
        T.marine = CInt(numMarine.Value)
        T.minOdds = CInt(numMinOdds.Value)
        T.role = CInt(numRole.Value)
        T.fuel = CInt(numFuel.Value)
        T.weapons = CInt(numWeapons.Value)
        T.priority = CInt(numPriority.Value)
        T.formation = CInt(numFormation.Value)
        T.special = CInt(numSpecial.Value)
        ' Val yields 0 for text that does not start with a number, and CInt rounds any fraction.
        ' The numbering column is ignored.
        T.actionList = dgvTacAction.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(Val(r.Cells(1).Value))).ToArray()
        ' Assigning T back through the setter keeps the edits even if Tactic is a value type and T
        ' is a copy.
        thisTactic = T
    End Sub

End Class
End Namespace
