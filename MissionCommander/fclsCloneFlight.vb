' Lets the user pick a callsign name, a callsign number and a target package for the flight in
' FlightTab(0), and exposes those choices through public fields. Load fills the callsign and
' package lists from tables on fclsMain and sets the controls from the flight. blnLoaded stops the
' change handlers from checking while that happens. After loading, each callsign change is checked
' against every flight in fclsMain.FlightTable, and a clash puts the control back to the flight's
' own value.
Option Explicit On

Imports BMSUtils
Imports BMSUtils.F4Structs

Namespace MissionCommander
Public Class fclsCloneFlight

    ''' <summary>
    ''' The caller must set FlightTab(0) before the form loads, because every handler reads the
    ''' source flight from it.
    ''' </summary>
    Public FlightTab(0) As BMSUtils.Flight
    Public PackID As F4Structs.VU_ID        ' Package ID
    Public Callsign_ID As Integer           ' Callsign ID
    Public Callsign_Num As Integer          ' Callsign Num
    Public MoveToPack As F4Structs.VU_ID    ' Move Flight to this Package

    ''' <summary>
    ''' Stays False while Load sets SelectedItem and Value, so those assignments do not run the
    ''' in-use checks.
    ''' </summary>
    Private blnLoaded As Boolean

    Private Sub fclsCloneFlight_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        blnLoaded = False

        FillCallsign()
        cboCallsign.SelectedItem = fclsMain.CallsignTable(CInt(FlightTab(0).callsign_id)).Name
        Callsign_ID = FlightTab(0).callsign_id
        ' The number is copied only when it fits the spinner's Maximum; otherwise numCallSign
        ' keeps its designer value and Callsign_Num is left unchanged.
        If numCallSign.Maximum >= (FlightTab(0).callsign_num) Then
            numCallSign.Value = CDec(FlightTab(0).callsign_num)
            Callsign_Num = FlightTab(0).callsign_num
        End If

        FillPackage()

        blnLoaded = True
    End Sub

    Private Sub fclsCloneFlight_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Dim Location As Point

        Me.Width = btnCancel.Location.X + btnCancel.Width + 40
        Me.Height = btnCancel.Location.Y + btnCancel.Height + 50

        ' Point fields are Integers, so the Double quotients are rounded when stored; for example,
        ' X 100 and width 801 give 100 + 400.5, which is stored as 500.
        Location.X = fclsMain.Location.X + (fclsMain.Width / 2)     ' Parent Center
        Location.Y = fclsMain.Location.Y + (fclsMain.Height / 2)    ' Parent Middle

        Location.X = Location.X - (Me.Width / 2)        ' Form left edge
        Location.Y = Location.Y - (Me.Height / 2)       ' Form top edge

        Me.Location = Location
    End Sub

    Private Sub btnMoveToPackage_Click(sender As Object, e As EventArgs) Handles btnMoveToPackage.Click
        Dim nPack As Integer
        ' The blank first entry is not numeric, and a lookup result of -1 is skipped, so in both
        ' cases MoveToPack keeps its previous value.
        If IsNumeric(cboPackage.SelectedItem) Then
            nPack = fclsMain.GetPackageNrByName(CInt(cboPackage.SelectedItem))
            If Not nPack = -1 Then
                MoveToPack = fclsMain.PackageTable(nPack).id
            End If
        End If
    End Sub

    Private Sub cboCallsign_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCallsign.SelectedIndexChanged
        If blnLoaded Then
            ' The new name is checked with the current number. On a clash the name goes back to
            ' the flight's original, and that assignment runs this handler again with that name.
            If Not CheckCallsign(fclsMain.GetCallsignID(CStr(cboCallsign.SelectedItem)), CInt(numCallSign.Value)) Then
                MessageBox.Show("Callsign: " & cboCallsign.SelectedItem & " " & numCallSign.Value & " is already in use" & vbNewLine & "Select another callsign or callsign number", "Warning", MessageBoxButtons.OK)
                cboCallsign.SelectedItem = fclsMain.CallsignTable(CInt(FlightTab(0).callsign_id)).Name
            End If
            Callsign_ID = fclsMain.GetCallsignID(CStr(cboCallsign.SelectedItem))
        End If
    End Sub

    Private Sub numCallSign_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numCallSign.ValueChanged
        If blnLoaded Then
            If Not CheckCallsign(fclsMain.GetCallsignID(CStr(cboCallsign.SelectedItem)), CInt(numCallSign.Value)) Then
                MessageBox.Show("Callsign: " & cboCallsign.SelectedItem & " " & numCallSign.Value & " is already in use" & vbNewLine & "Select another Callsign number", "Warning", MessageBoxButtons.OK)
                ' The original number is clamped to Maximum, the same limit Load applies.
                numCallSign.Value = Math.Min(numCallSign.Maximum, CDec(FlightTab(0).callsign_num))
            End If
            Callsign_Num = CInt(numCallSign.Value)
        End If
    End Sub


    Private Sub FillCallsign()
        Dim i As Integer

        cboCallsign.Items.Clear()
        For i = 0 To fclsMain.CallsignTable.Length - 1
            cboCallsign.Items.Add(fclsMain.CallsignTable(i).Name)
        Next i
        cboCallsign.Sorted = True
    End Sub

    Private Sub FillPackage()
        Dim nPackID As Integer
        Dim i As Integer

        ' Below MinorPart 33 packages are shown by campId; from 33 on, each entry is cast to Unit
        ' and its name_id is used.
        If fclsMain.MinorPart < 33 Then
            nPackID = fclsMain.PackageTable(fclsMain.GetPackageNr(FlightTab(0).package)).campId
        Else
            nPackID = CType(fclsMain.PackageTable(fclsMain.GetPackageNr(FlightTab(0).package)), BMSUtils.Unit).name_id
        End If

        cboPackage.Items.Clear()
        ' The blank entry lets the user choose no package.
        cboPackage.Items.Add("")
        For i = 0 To fclsMain.PackageTable.Length - 1
            ' Only packages allied with the flight's owner and not yet full are listed.
            If fclsMain.IsAllied(FlightTab(0).owner, fclsMain.PackageTable(i).owner) AndAlso Not fclsMain.IsPackageFull(i) Then

                If fclsMain.MinorPart < 33 Then
                    cboPackage.Items.Add(fclsMain.PackageTable(i).campId)
                Else
                    cboPackage.Items.Add(CType(fclsMain.PackageTable(i), BMSUtils.Unit).name_id)
                End If

            End If
        Next i
        cboPackage.Sorted = True

        i = fclsMain.GetPackageNr(FlightTab(0).package)
        ' The current package is selected only when it is not full, because full packages were
        ' left out of the list.
        If Not fclsMain.IsPackageFull(i) Then

            If fclsMain.MinorPart < 33 Then
                cboPackage.SelectedItem = fclsMain.PackageTable(i).campId
            Else
                cboPackage.SelectedItem = CType(fclsMain.PackageTable(i), BMSUtils.Unit).name_id
            End If

        End If
    End Sub

    Private Function CheckCallsign(ByVal Callsign As Integer, ByVal CallNr As Integer) As Boolean
        Dim i As Integer

        ' Starts True, and any flight with the same callsign id and number turns it False; the
        ' loop does not stop early.
        CheckCallsign = True
        For i = 0 To fclsMain.FlightTable.Length - 1
            If fclsMain.FlightTable(i).callsign_id = Callsign Then
                If fclsMain.FlightTable(i).callsign_num = CallNr Then
                    CheckCallsign = False
                End If
            End If
        Next i

    End Function

    Private Sub fclsCloneFlight_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form without changing the public fields.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
End Namespace
