' Keeps the squadron record in thisSquadron in step with the unit and class tables the form was
' loaded with, and with the shared tables held on fclsMain. Changing the aircraft switches the
' squadron to another unit entry. It then refreshes the form, refills the stores from that unit's
' stores table row and updates the campaign squad info entry. Other helpers flag an airbase with
' too few heli spots, zero the schedule, build the skin set label, open the header form for the
' unit's parent, and start an external skin viewer with model data from fclsMain. Most steps check
' table indexes and report bad database entries in a message box instead of throwing.
Imports System.IO
Imports BMSUtils
Imports BMSUtils.F4Structs

Namespace MissionCommander
Partial Public Class fclsSquadron
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The heli spot count is taken for the objective at objNr. AirbaseID only decides whether the
    ''' check runs at all.
    ''' </summary>
    Private Sub CheckHeli(ByVal AirbaseID As VU_ID)
        ' VB's Or evaluates both sides, so GetTaskForceNr is called even when num_ is 0. A task
        ' force airbase or an id whose num_ is 0 gets a cleared label.
        If fclsMain.GetTaskForceNr(AirbaseID) >= 0 Or AirbaseID.num_ = 0 Then
            lblHeliWarning.BackColor = Me.BackColor
            lblHeliWarning.Text = ""
        Else

            ' Subtracting ENTITY_TYPE_OFFSET from the entity type gives the class table index,
            ' which GetObjPtCount takes as its first argument.
            Dim flag As Integer = fclsMain.ObjectiveTable(objNr).entityType - ENTITY_TYPE_OFFSET
            Dim cntHeli As Integer = fclsMain.GetObjPtCount(flag, 14, 16)
            ' A count of 0 or less shows red, 1 to 3 shows orange, and 4 or more clears the
            ' warning. For example, a count of 2 shows "Below MIN Heli Spots".
            If cntHeli <= 0 Then
                lblHeliWarning.BackColor = Color.Red
                lblHeliWarning.Text = "No Heli Spots"
            ElseIf cntHeli <= 3 Then
                lblHeliWarning.BackColor = Color.Orange
                lblHeliWarning.Text = "Below MIN Heli Spots"
            Else
                lblHeliWarning.BackColor = Me.BackColor
                lblHeliWarning.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick another aircraft, then moves the squadron to the first unit entry whose
    ''' first vehicle has the chosen name.
    ''' </summary>
    Private Sub ChangeAircraft()

        Dim dlgChangeAC As New fclsChangeSquadAC
        Dim CT As Integer = m_UnitDataEntries(UnitNr).VehicleType(0)
        Dim vehicleNr, unitCT, SqNr As Integer
        Dim vehName As String
        ' Both the class index and the vehicle index are range-checked before the name is read. A
        ' bad index reports the numbers and returns before the dialog is shown.
        If CT >= 0 And CT < m_classTableEntries.Length Then
            vehicleNr = m_classTableEntries(CT).dataType
            If vehicleNr >= 0 And vehicleNr < fclsMain.VehicleDataEntries.Length Then
                vehName = L.FixName(fclsMain.VehicleDataEntries(vehicleNr).Name)
            Else
                MessageBox.Show("Unit in DB: " & UnitNr & " CT: " & CT & " VehNr: " & vehicleNr & " is wrong")
                Exit Sub
            End If
        Else
            MessageBox.Show("UnitNr: " & UnitNr & " CT: " & CT & " is wrong")
            Exit Sub
        End If

        dlgChangeAC.classTableEntries = Me.m_classTableEntries
        dlgChangeAC.UnitDataEntries = Me.m_UnitDataEntries
        dlgChangeAC.YearOn = fclsMain.blnYearOn
        dlgChangeAC.YearSelected = fclsMain.YearSelected
        ' The dialog gets the squadron's class index from its entity type, and the name of the
        ' current unit's first vehicle.
        dlgChangeAC.CT = thisSquadron.entityType - ENTITY_TYPE_OFFSET
        dlgChangeAC.VehName = vehName

        If dlgChangeAC.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The year filter settings are copied back on OK even when no unit ends up matching.
            fclsMain.blnYearOn = dlgChangeAC.YearOn
            fclsMain.YearSelected = dlgChangeAC.YearSelected

            ' Only unit entries whose own class has classInfo_(VU_TYPE) equal to 3 are compared.
            ' An entry with a bad index is reported and skipped, so the scan goes on.
            For Temp As Integer = 0 To m_UnitDataEntries.Length - 1
                unitCT = m_UnitDataEntries(Temp).Index
                If unitCT >= 0 And unitCT < m_classTableEntries.Length Then
                    If m_classTableEntries(unitCT).vuClassData.classInfo_(VU_TYPE) = 3 Then
                        CT = m_UnitDataEntries(Temp).VehicleType(0)
                        If CT >= 0 And CT < m_classTableEntries.Length Then
                            vehicleNr = m_classTableEntries(CT).dataType
                            If vehicleNr >= 0 And vehicleNr < fclsMain.VehicleDataEntries.Length Then
                                vehName = L.FixName(fclsMain.VehicleDataEntries(vehicleNr).Name)
                            Else
                                MessageBox.Show("Unit in DB: " & Temp & " CT: " & CT & " VehNr: " & vehicleNr & " is wrong")
                                Continue For
                            End If
                        Else
                            MessageBox.Show("UnitNr: " & Temp & " CT: " & CT & " is wrong")
                            Continue For
                        End If

                        ' The match is exact string equality of the fixed names, and Exit For
                        ' makes the first match win. If nothing matches, the squadron is left
                        ' unchanged.
                        If dlgChangeAC.VehName = vehName Then
                            ' The entity type stores the class index plus ENTITY_TYPE_OFFSET, the
                            ' inverse of the subtraction used for the dialog's CT.
                            thisSquadron.entityType = CUShort(m_UnitDataEntries(Temp).Index + ENTITY_TYPE_OFFSET)
                            thisSquadron.roster = fclsMain.MaxRoster(m_UnitDataEntries(Temp).Index)
                            ' ResupplyStores reads m_UnitDataEntries(UnitNr), so UnitNr must be
                            ' updated before it is called.
                            UnitNr = Temp
                            FillData()
                            ResupplyStores()
                            SqNr = fclsMain.GetSquadNrinInfoTable(thisSquadron.id)
                            ' A result of -1 means the squadron has no info table entry. One is
                            ' added only for an active squadron and then looked up again for its
                            ' index; an inactive squadron stays without one. Every path that has
                            ' an entry sets descriptionIndex to the new class index.
                            If SqNr = -1 Then
                                If fclsMain.UnitIsActive(thisSquadron.unit_flags) Then
                                    fclsMain.AddSquadToInfoTable(thisSquadron.id, thisSquadron.airbase_id)
                                    SqNr = fclsMain.GetSquadNrinInfoTable(thisSquadron.id)
                                    fclsMain.CampaignTable(0).SquadInfo(SqNr).descriptionIndex = CShort(thisSquadron.entityType - ENTITY_TYPE_OFFSET)
                                End If
                            Else
                                fclsMain.CampaignTable(0).SquadInfo(SqNr).descriptionIndex = CShort(thisSquadron.entityType - ENTITY_TYPE_OFFSET)
                            End If
                            Exit For
                        End If
                    End If
                Else
                    MessageBox.Show("Unit in DB: " & Temp & " CT: " & unitCT & " is wrong")
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' Packs a roster from the high byte of each of the 16 NumElements entries.
    ''' </summary>
    Private Function GetMaxRoster(ByVal UnitNr As Integer) As Integer

        'BMS calculates the roster by adding the numelements.

        'NumElements is a Byte where the first two bits are Squadron #1, the next
        'two bits are often Squadron #2, likewise for #3 and #4. The meanings of
        'the bits are as follows:

        'Bit 0 = ACTIVE (1 = active, 0 = inactive)
        'Bit 1 = STORY  (1 = story, 0 = squadron [not story]) <-- Ignore
        'Bit 2 = ACTIVE
        'Bit 3 = STORY
        'Bit 4 = ACTIVE
        'Bit 5 = STORY
        'Bit 6 = ACTIVE
        'Bit 7 = STORY

        Dim temp, roster, increment As Integer
        Dim pow1, pow2 As Boolean
        Dim bitArray As System.Collections.BitArray = New System.Collections.BitArray(32)
        Dim byteArray(4) As Byte


        'Calculate the 16 blocks using the 2 first bits of numelements
        roster = 0
        ' Element i writes bits 2i and 2i+1, with pow1 in the lower bit, and pow1 and pow2 start
        ' False. For example, a high byte of 1 in element 0 and 2 in element 1 set bits 0 and 3,
        ' so the roster is 9.
        For increment = 0 To 15
            ' The \ here is integer division, so the low byte is dropped. So 640 \ 256 gives 2.
            ' A value other than 0 to 3 leaves pow1 and pow2 as the previous element set them.
            temp = m_UnitDataEntries(UnitNr).NumElements(increment) \ 256
            If temp = 0 Then
                pow1 = False
                pow2 = False
            ElseIf temp = 1 Then
                pow1 = True
                pow2 = False
            ElseIf temp = 2 Then
                pow1 = False
                pow2 = True
            ElseIf temp = 3 Then
                pow1 = True
                pow2 = True
            End If

            If increment = 0 Then
                bitArray.Set(0, pow1)
                bitArray.Set(1, pow2)
            ElseIf increment = 1 Then
                bitArray.Set(2, pow1)
                bitArray.Set(3, pow2)
            ElseIf increment = 2 Then
                bitArray.Set(4, pow1)
                bitArray.Set(5, pow2)
            ElseIf increment = 3 Then
                bitArray.Set(6, pow1)
                bitArray.Set(7, pow2)
            ElseIf increment = 4 Then
                bitArray.Set(8, pow1)
                bitArray.Set(9, pow2)
            ElseIf increment = 5 Then
                bitArray.Set(10, pow1)
                bitArray.Set(11, pow2)
            ElseIf increment = 6 Then
                bitArray.Set(12, pow1)
                bitArray.Set(13, pow2)
            ElseIf increment = 7 Then
                bitArray.Set(14, pow1)
                bitArray.Set(15, pow2)
            ElseIf increment = 8 Then
                bitArray.Set(16, pow1)
                bitArray.Set(17, pow2)
            ElseIf increment = 9 Then
                bitArray.Set(18, pow1)
                bitArray.Set(19, pow2)
            ElseIf increment = 10 Then
                bitArray.Set(20, pow1)
                bitArray.Set(21, pow2)
            ElseIf increment = 11 Then
                bitArray.Set(22, pow1)
                bitArray.Set(23, pow2)
            ElseIf increment = 12 Then
                bitArray.Set(24, pow1)
                bitArray.Set(25, pow2)
            ElseIf increment = 13 Then
                bitArray.Set(26, pow1)
                bitArray.Set(27, pow2)
            ElseIf increment = 14 Then
                bitArray.Set(28, pow1)
                bitArray.Set(29, pow2)
            ElseIf increment = 15 Then
                bitArray.Set(30, pow1)
                bitArray.Set(31, pow2)
            End If
            ' CopyTo packs bit 0 as the lowest bit of byte 0, and ToInt32 reads the first four
            ' bytes. On a little-endian machine bit 31 therefore makes the value negative.
            bitArray.CopyTo(byteArray, 0)
            ' Each pass replaces roster with the value of every bit set so far, so after the
            ' last pass it holds the packed value of all 16 elements.
            roster = BitConverter.ToInt32(byteArray, 0)

        Next increment

        ' The return value is the value from the last pass of the loop, which covers all 16
        ' elements.
        Return roster

    End Function

    ''' <summary>
    ''' Replaces the squadron's stores with the stores table row that the unit's SpecialIndex points
    ''' to, then redraws them.
    ''' </summary>
    Private Sub ResupplyStores()

        ' An out-of-range SpecialIndex shows an error and returns. The stores are left unchanged
        ' and FillStores is not called.
        If m_UnitDataEntries(UnitNr).SpecialIndex < 0 Or m_UnitDataEntries(UnitNr).SpecialIndex > fclsMain.SquadronStoresDataTable.Length - 1 Then
            MessageBox.Show("For Unit: " & UnitNr & vbNewLine & _
                            "Pointer to the Squadron Stores " & m_UnitDataEntries(UnitNr).SpecialIndex & " is not correct." & vbNewLine & _
                            "Check the database!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The copy runs over the length of thisSquadron.stores. If the table row is shorter, the
        ' remaining slots are zeroed; if it is longer, the extra values are ignored. For example,
        ' with 10 slots and a row of 8, slots 8 and 9 become 0.
        For Temp As Integer = 0 To thisSquadron.stores.Length - 1
            If Temp <= fclsMain.SquadronStoresDataTable(m_UnitDataEntries(UnitNr).SpecialIndex).Stores.Length - 1 Then
                thisSquadron.stores(Temp) = fclsMain.SquadronStoresDataTable(m_UnitDataEntries(UnitNr).SpecialIndex).Stores(Temp)
            Else
                thisSquadron.stores(Temp) = 0
            End If
        Next

        ' The stores display is redrawn only after every slot has been written.
        FillStores()

    End Sub

    Private Sub ClearSchedule()

        ' Every schedule slot is zeroed before FillSchedule redraws, so the display matches the
        ' empty schedule.
        For Temp As Integer = 0 To thisSquadron.schedule.Length - 1
            thisSquadron.schedule(Temp) = 0
        Next

        FillSchedule()

    End Sub

    Private Sub SetSkinSet()
        Dim tempSkinSet As New clsSkinSet
        Dim txtNewSkinSet As String = "Skinset Used: "

        ' When the unit name text is not numeric, both the label and texSet are left as they were.
        If IsNumeric(txtUnitName.Text) Then
            ' When either version value reaches its bound, the label just shows numTexSet.Value
            ' and texSet is not changed here.
            If fclsMain.MinorPart >= 36 Or fclsMain.Build >= 22524 Then
                lblSkinSet.Text = txtNewSkinSet & numTexSet.Value
            Else
                tempSkinSet.MinorPart = fclsMain.MinorPart
                tempSkinSet.Build = fclsMain.Build
                tempSkinSet.classTableEntries = Me.m_classTableEntries
                tempSkinSet.UnitDataEntries = Me.m_UnitDataEntries
                tempSkinSet.SqTexSets = fclsMain.SqTexSets
                tempSkinSet.MissionSqTexSets = fclsMain.MissionSqTexSets
                'type:
                '0 = Normal, no !
                '1 = "*"
                '2 = "**"
                '3 = "***" bound to Campaign Squadron ID
                Dim ClsType As Integer = 0
                ' The label suffix is chosen from ClsType after GetSkin, with one star each for
                ' types 1 to 3. Any other value leaves the label text as it was, but texSet is
                ' still updated.
                SkinSet = tempSkinSet.GetSkin(thisSquadron.name_id, thisSquadron.entityType - ENTITY_TYPE_OFFSET, thisSquadron.id, thisSquadron.owner, numSkinSets, ClsType)
                If ClsType = 0 Then
                    lblSkinSet.Text = txtNewSkinSet & SkinSet
                ElseIf ClsType = 1 Then
                    lblSkinSet.Text = txtNewSkinSet & SkinSet & " *"
                ElseIf ClsType = 2 Then
                    lblSkinSet.Text = txtNewSkinSet & SkinSet & " **"
                ElseIf ClsType = 3 Then
                    lblSkinSet.Text = txtNewSkinSet & SkinSet & " ***"
                End If
                thisSquadron.texSet = SkinSet
            End If
        End If

    End Sub

    Private Sub ShowHDR()
        ' A parent number of -1 means there is no parent, so nothing opens.
        Dim ParentNr As Integer = fclsMain.GetParent(UnitNr, 0)
        If ParentNr = -1 Then Exit Sub
        Dim hdr As New fclsHdr
        hdr.ParentNr = ParentNr
        ' Show is non-modal, so this method returns while the header form stays open.
        hdr.Show()
    End Sub

    Private Sub ViewSkins()
        ' The skin viewer is expected next to this program. If it is missing, a message is shown
        ' and nothing else happens.
        Dim strAppName As String = fclsMain.ProgramPath & "\SkinSet.exe"

        If Not (File.Exists(strAppName)) Then
            MessageBox.Show("Can't find " & strAppName & vbNewLine & _
                "Make sure it is located in the same directory as this tool.", _
                "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The wait cursor is set only after the existence check, so the early return needs no
        ' cursor reset.
        Me.Cursor = Cursors.WaitCursor

        Dim texdir As String
        Dim objDir As String

        ' The configured object directory is used only if it contains KoreaObj.hdr; otherwise the
        ' default directory is used.
        If File.Exists(fclsMain.objectdir & "KoreaObj.hdr") Then
            objDir = fclsMain.objectdir
        Else
            objDir = fclsMain.DefObjDir
        End If

        ' Replacing spaces with underscores keeps texdir as a single token in the space-separated
        ' argument string.
        texdir = Replace(objDir, " ", "_")
        Dim modelname As String = ""
        Dim texarg As String = ""

        Dim Parent, LOD, UnitSize, TexSets, SelSet As Integer
        Dim offset As Long
        ' GetModelData supplies the model name, parent, LOD, offset, size and texture set count
        ' for the unit's first entry.
        fclsMain.GetModelData(UnitNr, 0, modelname, Parent, LOD, offset, UnitSize, TexSets)
        'Check if the Skinset number is too high
        If SkinSet > TexSets - 1 Then
            ' Here GetSkin's result is used only to pick the caution shown for types 2 and 3;
            ' SkinSet is then set to 0. For example, with 4 texture sets and SkinSet 5, the viewer
            ' gets selset 0.
            Dim ClsType As Integer
            Dim Skin As New clsSkinSet
            Skin.MinorPart = fclsMain.MinorPart
            Skin.Build = fclsMain.Build
            Skin.classTableEntries = Me.m_classTableEntries
            Skin.UnitDataEntries = Me.m_UnitDataEntries
            Skin.SqTexSets = fclsMain.SqTexSets
            Skin.MissionSqTexSets = fclsMain.MissionSqTexSets

            ClsType = 0
            SkinSet = Skin.GetSkin(Me.thisSquadron.name_id, Me.CT, Me.thisSquadron.id, OwnerNr, numSkinSets, ClsType)
            If ClsType = 2 Then
                MessageBox.Show("Selected skin is higher than the total number of skins for this model." & vbNewLine & _
                    "The selected skin is set by the CAMO.cfg." & vbNewLine & _
                    "A different skin will be shown.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf ClsType = 3 Then
                MessageBox.Show("Selected skin is higher than the total number of skins for this model." & vbNewLine & _
                    "The selected skin is set by the BMS code." & vbNewLine & _
                    "A different skin will be shown.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            SkinSet = 0
        End If
        SelSet = SkinSet

        ' Each option is followed by its value. A model name that contains a space would split
        ' into separate arguments.
        texarg = "-texdir " & texdir & " -modelname " & modelname & " -parent " & Parent _
            & " -lod " & LOD & " -offset " & offset & " -size " & UnitSize & " -textsets " & _
            TexSets & " -selset " & SelSet

        ' An offset or size of -1 means there is no usable model data, so the viewer is not
        ' started and only the cursor is reset.
        If offset <> -1 AndAlso UnitSize <> -1 Then

            Dim startInfo As New ProcessStartInfo()
            startInfo.FileName = strAppName
            startInfo.Arguments = texarg
            startInfo.UseShellExecute = True
            startInfo.WindowStyle = ProcessWindowStyle.Normal

            ' A failed start is caught and ignored, and the cursor is still reset afterwards.
            Try
                Process.Start(startInfo)
            Catch ex As Exception
            End Try

            Me.Cursor = Cursors.Arrow

        Else
            Me.Cursor = Cursors.Arrow
        End If

    End Sub

End Class
End Namespace
