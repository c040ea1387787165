Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsTaskForce

    ''' <summary>
    ''' Writes the boxes the dialog does not apply as they change (name, roster, orders, supply,
    ''' position) into the taskforce and refreshes the Units grid.
    ''' </summary>
    Private Sub ApplyTaskForce()
        If IsNumeric(txtUnitName.Text) Then ThisTaskforce.name_id = CShort(txtUnitName.Text)
        If IsNumeric(txtRoster.Text) Then ThisTaskforce.roster = CInt(txtRoster.Text)
        If cboOrders.SelectedIndex <> -1 Then ThisTaskforce.orders = CByte(L.OrdersInteger(cboOrders.Text))
        If IsNumeric(txtSupply.Text) Then ThisTaskforce.supply = CByte(txtSupply.Text)
        If IsNumeric(txtX.Text) Then ThisTaskforce.x = CShort(txtX.Text)
        If IsNumeric(txtY.Text) Then ThisTaskforce.y = CShort(txtY.Text)
        If IsNumeric(txtZ.Text) Then ThisTaskforce.z = CSng(txtZ.Text)
        fclsMain.FillUnits()
    End Sub

    ''' <summary>Opens the advanced options (flags, owner) on the taskforce itself.</summary>
    Private Sub ShowAdvOptions()
        Dim frm As New fclsAdvTFOptions With {.TfNr = TaskforceNr, .thisTaskF = ThisTaskforce}
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then LoadData()
        frm.Dispose()
    End Sub

End Class
End Namespace
