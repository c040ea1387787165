' Lets the user pick a replacement weapon for one aircraft hardpoint, given a reason code and the
' weapon previously on it. The caller fills the public fields before showing the form. On Load,
' FillInfo shows the previous weapon from the prev* tables, FillCombo lists the weapons the
' hardpoint allows from the current tables, and then Proposed is preselected. Every selection
' change runs cboWpn_SelectedIndexChanged, which overwrites WpnId with the chosen weapon's id, so
' WpnId and Always carry the answer back. Cancel sets fclsMain.StopConvert instead.
Imports BMSUtils

Namespace MissionCommander
Public Class fclsSelectWpn

    Private L As New CampLib

    ''' <summary>
    ''' Reason code from the caller: 0 shows " could not be found.", 1 shows the hardpoint message,
    ''' and any other value leaves the message empty.
    ''' </summary>
    Public intReason As Integer
    ''' <summary>
    ''' On entry this is the previous weapon's id in the prev* tables, read by FillInfo. Each combo
    ''' selection then replaces it with the new weapon's id.
    ''' </summary>
    Public WpnId As Integer
    Public WpnCount As Integer
    Public AcNr As Integer
    Public Hpt As Integer
    Public AcName As String
    Public AcMission As String
    Public PrevWpnName As String
    Public Proposed As String
    Private NewWpnName As String
    ''' <summary>
    ''' Set only by Apply.
    ''' </summary>
    Public Always As Boolean

    Private Sub fclsSelectWpn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' FillInfo must run before any combo selection, because the selection handler rewrites
        ' WpnId and FillInfo needs the caller's value.
        Call FillInfo()
        Call FillCombo()
        lblPrevVeh.Text = PrevWpnName
        chbAlways.Checked = False

        ' First pass looks for a case-insensitive exact match of Proposed. Setting SelectedIndex
        ' fires the change handler, which resets both label colours, so green is set only after
        ' the match.
        For i As Integer = 0 To cboWpn.Items.Count - 1
            Dim sTmp As String

            cboWpn.SelectedIndex = i
            sTmp = CStr(cboWpn.SelectedItem)
            If LCase(sTmp) = LCase(Proposed) Then
                cboWpn.SelectedItem = sTmp
                chbAlways.Checked = True
                If Proposed <> "No Weapon" Then
                    lblPrevVeh.BackColor = Color.LightGreen
                    lblNewVeh.BackColor = Color.LightGreen
                End If
                GoTo Ende
            End If
        Next i

        ' The second pass is reached only without an exact match. It takes the first item that
        ' contains Proposed as a case-insensitive substring, so Proposed "AIM-9" would pick an
        ' item "AIM-9M".
        For i As Integer = 0 To cboWpn.Items.Count - 1
            Dim sTmp As String

            cboWpn.SelectedIndex = i
            sTmp = CStr(cboWpn.SelectedItem)
            If (InStr(LCase(sTmp), LCase(Proposed)) > 0) Then
                cboWpn.SelectedItem = sTmp
                chbAlways.Checked = True
                If Proposed <> "No Weapon" Then
                    lblPrevVeh.BackColor = Color.LightGreen
                    lblNewVeh.BackColor = Color.LightGreen
                End If
                GoTo Ende
            End If
        Next i
        ' Without any match, this falls back to item 0, which FillCombo always adds. It also moves
        ' the selection off the last item the loops left selected.
        cboWpn.SelectedItem = "No Weapon"
Ende:

    End Sub

    Private Sub fclsSelectWpn_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim MLoc As Point
        Dim TLoc As Point

        ' Fits the form around btnApply and centres it on fclsMain. For example, with main at
        ' X=100 and width 800, MLoc.X is 500; a form width of 400 gives TLoc.X = 300.
        Me.Width = btnApply.Location.X + btnApply.Width + 35
        Me.Height = btnApply.Location.Y + btnApply.Height + 50
        MLoc.X = CInt(fclsMain.Location.X + (fclsMain.Width / 2))
        MLoc.Y = CInt(fclsMain.Location.Y + (fclsMain.Height / 2))
        TLoc.X = CInt(MLoc.X - (Me.Width / 2))
        TLoc.Y = CInt(MLoc.Y - (Me.Height / 2))
        Me.Location = TLoc
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click

        ' CheckState converts to Boolean: Unchecked (0) becomes False and any other state becomes
        ' True.
        Always = chbAlways.CheckState

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        fclsMain.StopConvert = True
        Exit Sub
    End Sub

    Private Sub cboWpn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWpn.SelectedIndexChanged
        Dim VehicleID As Integer
        Dim wClass As String = ""
        Dim wGuid As String = ""
        Dim wStr As String = ""

        NewWpnName = CStr(cboWpn.SelectedItem)
        WpnId = fclsMain.GetWpnIdByName(NewWpnName)

        lblNewVeh.Text = NewWpnName
        ' Class comes from SimWeaponDataEntries, reached through classTableEntries. For the "Tank"
        ' class, Strength is shown in place of Weight and guidance is dropped.
        If WpnId >= 0 Then
            VehicleID = fclsMain.classTableEntries(fclsMain.WeaponDataEntries(WpnId).Index).vehicleDataIndex
            wClass = GetWpnClass(fclsMain.SimWeaponDataEntries(VehicleID).weaponClass)
            wGuid = " - " & GetGuidance(fclsMain.WeaponDataEntries(WpnId).GuidanceFlags)
            If wClass = "Tank" Then
                wStr = CStr(fclsMain.WeaponDataEntries(WpnId).Strength)
                wGuid = ""
            Else
                wStr = CStr(fclsMain.WeaponDataEntries(WpnId).Weight)
            End If
        End If

        ' The maximum count is looked up only when Hpt lies inside the aircraft's Weapon array;
        ' otherwise "Not known" is shown.
        If Not (Hpt = -1) AndAlso Hpt <= fclsMain.VehicleDataEntries(AcNr).Weapon.Length - 1 Then
            Dim idWpn As Integer = fclsMain.VehicleDataEntries(AcNr).Weapon(Hpt)
            Dim WpnCt As Integer = fclsMain.WpnCountOnHpt(idWpn, WpnId)

            lblNewMaxVal.Text = CStr(WpnCt)
        Else
            lblNewMaxVal.Text = "Not known"
        End If
        lblNewTypeVal.Text = wClass & wGuid
        lblNewWeightVal.Text = wStr & " lbs"

        lblPrevVeh.BackColor = Control.DefaultBackColor
        lblNewVeh.BackColor = Control.DefaultBackColor
        Exit Sub
    End Sub

    Private Sub FillInfo()
        Dim wId As Integer

        Dim sErr As String = ""
        Dim sPrv As String = ""
        Dim prevWpn As String
        Dim VehicleID As Integer
        Dim wClass As String
        Dim wGuid As String
        Dim wStr As String

        ' Unlike the selection handler, this reads the prev* tables, so the left side describes
        ' the weapon as it was before.
        prevWpn = fclsMain.PrevGetWpnName(WpnId)
        If AcNr >= 0 Then
            ' sPrv is filled only when the hardpoint's entry lies inside WeaponListDataTable;
            ' otherwise the hardpoint label shows just the number.
            wId = fclsMain.VehicleDataEntries(AcNr).Weapon(Hpt)
            If wId < fclsMain.WeaponListDataTable.Length Then
                sPrv = New String(fclsMain.WeaponListDataTable(wId).Name)
            End If
            VehicleID = fclsMain.prevClassTableEntries(fclsMain.prevWeaponDataEntries(WpnId).Index).vehicleDataIndex
            wClass = GetWpnClass(fclsMain.prevSimWeaponDataEntries(VehicleID).weaponClass)
            wGuid = " - " & GetGuidance(fclsMain.prevWeaponDataEntries(WpnId).GuidanceFlags)
            If wClass = "Tank" Then
                wStr = CStr(fclsMain.prevWeaponDataEntries(WpnId).Strength)
                wGuid = ""
            Else
                wStr = CStr(fclsMain.prevWeaponDataEntries(WpnId).Weight)
            End If
            If intReason = 0 Then
                sErr = " could not be found."
            ElseIf intReason = 1 Then
                sErr = " can not be loaded on this hardpoint. "
            End If


            lblMissionVal.Text = AcMission
            lblAircraft.Text = AcName & " (" & CStr(AcNr) & ")"
            lblWpn.Text = prevWpn
            lblTypeVal.Text = wClass & wGuid
            lblWeightVal.Text = wStr & " lbs"
            lblAmountVal.Text = CStr(WpnCount)
            lblInfo3.Text = sErr
            lblHptVal.Text = CStr(Hpt) & ".   " & sPrv
        End If
    End Sub

    Private Sub FillCombo()
        Dim i, j As Integer
        Dim sTmp As String
        Dim slist() As String = {}
        Dim wpnTmp As Integer = 0

        ' With a negative aircraft number, nothing is added, not even "No Weapon".
        If AcNr < 0 Then
            Exit Sub
        End If

        wpnTmp = fclsMain.VehicleDataEntries(AcNr).Weapon(Hpt)
        ' When the count is 255, Weapon(Hpt) indexes WeaponListDataTable, and every id above zero in
        ' that list is offered. Otherwise Weapon(Hpt) is a single weapon id.
        If fclsMain.VehicleDataEntries(AcNr).Weapons(Hpt) = 255 Then
            If wpnTmp < fclsMain.WeaponListDataTable.Length Then
                For i = 0 To fclsMain.WeaponListDataTable(wpnTmp).WeaponID.Length - 1
                    j = fclsMain.WeaponListDataTable(wpnTmp).WeaponID(i)

                    ' Id 0 and empty slots (-1) are never offered. Duplicate names are not removed.
                    If j <= 0 Then
                        Continue For
                    Else
                        sTmp = fclsMain.GetWpnName(j)
                    End If
                    Array.Resize(slist, slist.Length + 1)
                    slist(slist.Length - 1) = sTmp
                Next
            End If
        ElseIf wpnTmp <= fclsMain.WeaponDataEntries.Length Then
            j = wpnTmp
            ' Id 0 adds nothing, leaving only "No Weapon".
            If j = 0 Then
            Else
                sTmp = fclsMain.GetWpnName(j)
                Array.Resize(slist, slist.Length + 1)
                slist(slist.Length - 1) = sTmp
            End If

        End If
        ' The list is sorted before "No Weapon" is added, so that entry always stays at index 0.
        Array.Sort(slist)

        cboWpn.Items.Clear()
        cboWpn.Items.Add("No Weapon")
        For i = 0 To slist.Length - 1
            cboWpn.Items.Add(slist(i))
        Next
    End Sub

    ''' <summary>
    ''' Maps weaponClass to a display name. Both 5 and 11 give "Tank", which selects the Strength
    ''' display; any value outside 0–11 gives an empty string.
    ''' </summary>
    Private Function GetWpnClass(ByVal Cls As Integer) As String
        Dim sRes As String = ""

        If Cls = 0 Then
            sRes = "A-A missle"
        ElseIf Cls = 1 Then
            sRes = "Rocket"
        ElseIf Cls = 2 Then
            sRes = "Bomb"
        ElseIf Cls = 3 Then
            sRes = "Gun"
        ElseIf Cls = 4 Then
            sRes = "ECM"
        ElseIf Cls = 5 Then
            sRes = "Tank"
        ElseIf Cls = 6 Then
            sRes = "A-G missle"
        ElseIf Cls = 7 Then
            sRes = "HARM"
        ElseIf Cls = 8 Then
            sRes = "SAM"
        ElseIf Cls = 9 Then
            sRes = "GBU"
        ElseIf Cls = 10 Then
            sRes = "Camera"
        ElseIf Cls = 11 Then
            sRes = "Tank"
        End If

        Return sRes
    End Function

    ''' <summary>
    ''' Each set bit overwrites the previous result, so the highest listed bit wins. For example,
    ''' G=6 (2+4) gives "Radar Guided", and G=0 gives "Ballistic". If only unlisted bits are set,
    ''' such as 128, the result is empty.
    ''' </summary>
    Private Function GetGuidance(ByVal G As Integer) As String
        Dim sRes As String = ""

        If G = 0 Then
            sRes = "Ballistic"
        End If
        If (G And 1) <> 0 Then
            sRes = "Anti-Radar"
        End If
        If (G And 2) <> 0 Then
            sRes = "IR (All-Aspect)"
        End If
        If (G And 4) <> 0 Then
            sRes = "Radar Guided"
        End If
        If (G And 8) <> 0 Then
            sRes = "Laser"
        End If
        If (G And 16) <> 0 Then
            sRes = "Optical"
        End If
        If (G And 32) <> 0 Then
            sRes = "IR (Rear-Aspect)"
        End If
        If (G And 64) <> 0 Then
            sRes = "IR (SAM)"
        End If
        If (G And 4096) <> 0 Then
            sRes = "Dumb Only"
        End If
        If (G And 8192) <> 0 Then
            sRes = "No GPS Only"
        End If

        Return sRes
    End Function

End Class
End Namespace
