' Builds the unit-type filter combos of the main form from the loaded class table. Each Fill
' routine scans classTableEntries and keeps entries whose classInfo_ bytes are domain 3, class 6
' and type 1. It then routes each entry by its VU_STYPE byte to one combo and labels it with
' GetVehName of its dataType, the unit Name from UnitDataEntries and the class table index.
' Subtype 1 is split into SAM and AAA by UnitIsSamOrAaa, subtypes 5 and 13 go to the engineer and
' supply lists, and the other listed subtypes go to the combat lists. After the scan each routine
' sorts its lists, resets the matching Filter...Ct fields to -1 and selects index 0.
Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form


    'COMBAT FILTER VARIABLES
    Private FilterSamCt As Int32
    ''' <summary>
    ''' Each Filter...Ct field belongs to one type combo. In this file it is only ever set to -1, at
    ''' the point where that combo's list is rebuilt.
    ''' </summary>
    Private FilterAaaCt As Int32
    Private FilterAirmobileCt As Int32
    Private FilterArmoredCt As Int32
    Private FilterArmoredCavCt As Int32
    Private FilterHqCt As Int32
    Private FilterInfantryCt As Int32
    Private FilterMarineCt As Int32
    Private FilterMechCt As Int32
    Private FilterMissileCt As Int32
    Private FilterSpArtCt As Int32
    Private FilterTowedArtCt As Int32
    Private FilterMlrsCt As Int32
    Private FilterEngineerCt As Int32
    Private FilterSupplyCt As Int32

    ''' <summary>
    ''' Entry ct is matched on its vuClassData.classInfo_ bytes, and its dataType field is used as
    ''' an index into UnitDataEntries. Both arrays must therefore be loaded and consistent with each
    ''' other before any Fill routine runs.
    ''' </summary>
    Public classTableEntries() As BMSUtils.F4Structs.Falcon4EntityClassType
    ''' <summary>
    ''' Looked up by classTableEntries(ct).dataType; its Name gives the middle part of each combo
    ''' label.
    ''' </summary>
    Public UnitDataEntries() As BMSUtils.F4Structs.UnitClassDataType

    ''' <summary>
    ''' Rebuilds the SAM and AAA combos in one pass. Unlike the other Fill routines, it matches a
    ''' fixed VU_STYPE of 1 and then lets UnitIsSamOrAaa choose between the two lists.
    ''' </summary>
    Private Sub FillAdTypes()

        Dim ct As Int32, dataPtr As Int32
        Dim sName As String
        Dim ausType As String
        Dim vType As Int32

        ' Clearing first lets the routine be called again after the tables are reloaded without
        ' duplicating items.
        Me.cboSamType.Items.Clear()
        Me.cboAaaType.Items.Clear()

        cboSamType.Items.Add("- ALL -")
        cboAaaType.Items.Add("- ALL -")

        ' GET ADs
        For ct = 0 To Me.classTableEntries.Length - 1

            ' All four bytes must match (domain 3, class 6, type 1, subtype 1); any other entry is
            ' skipped without reading UnitDataEntries.
            If Me.classTableEntries(ct).vuClassData.classInfo_(VU_DOMAIN) = CByte(3) AndAlso _
                    Me.classTableEntries(ct).vuClassData.classInfo_(VU_CLASS) = CByte(6) AndAlso _
                    Me.classTableEntries(ct).vuClassData.classInfo_(VU_TYPE) = CByte(1) AndAlso _
                    Me.classTableEntries(ct).vuClassData.classInfo_(VU_STYPE) = CByte(1) Then

                ' A result of 1 sends the entry to the SAM list and 2 sends it to the AAA list. A
                ' result of 0 or any other value adds nothing.
                vType = UnitIsSamOrAaa(ct)
                dataPtr = Me.classTableEntries(ct).dataType
                ausType = GetVehName(dataPtr)
                ' The label has three parts: ausType comes from GetVehName on dataPtr, and sName
                ' is the unit's Name converted with CStr and passed through L.FixName.
                sName = L.FixName(CStr(Me.UnitDataEntries(dataPtr).Name))

                If vType = 0 Then ' is not ad
                ElseIf vType = 1 Then ' SAM
                    ' AndAlso evaluates left to right, so the empty-string test runs before Mid.
                    ' Mid with a start position of 0 would throw for an empty ausType. When the
                    ' test passes, Mid reads the last character, and a name ending in an asterisk
                    ' is left out.
                    If dataPtr <= Me.UnitDataEntries.Length AndAlso ausType <> "" AndAlso Mid(ausType, ausType.Length, 1) <> "*" Then
                        ' Worked example: with ausType "X", sName "Y" and ct 42, the item text is
                        ' "X Y (CT:42)", so every label carries its class table index.
                        Me.cboSamType.Items.Add(ausType & " " & sName & " (CT:" & CStr(ct) & ")")
                    End If
                ElseIf vType = 2 Then ' AAA
                    If dataPtr <= Me.UnitDataEntries.Length AndAlso ausType <> "" AndAlso Mid(ausType, ausType.Length, 1) <> "*" Then
                        Me.cboAaaType.Items.Add(ausType & " " & sName & " (CT:" & CStr(ct) & ")")
                    End If

                End If

            End If ' AD vehicle

        Next

        ' Setting Sorted after the loop sorts the items already added, including "- ALL -". Index
        ' 0 is therefore whichever item sorts first.
        Me.cboSamType.Sorted = True
        Me.cboAaaType.Sorted = True

        ' The filters are reset before SelectedIndex is assigned, so any handler raised by the
        ' selection change runs after the reset.
        FilterSamCt = -1
        FilterAaaCt = -1

        ' Each combo has its own Try, so an exception while selecting in the SAM list does not
        ' stop the AAA selection. Exceptions are discarded.
        Try
            Me.cboSamType.SelectedIndex = 0
        Catch ex As Exception
        End Try
        Try
            Me.cboAaaType.SelectedIndex = 0
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the eleven ground-combat combos in one pass. VU_STYPE 2 goes to Airmobile, 3 to
    ''' Armored, 4 to ArmoredCav, 6 to Hq, 7 to Infantry, 8 to Marine, 9 to Mech, 10 to Mlrs, 11 to
    ''' SpArt, 12 to Missile and 14 to TowedArt. Subtypes 1, 5, 13 and any others add nothing here.
    ''' </summary>
    Private Sub FillCombatTypes()

        Dim ct As Int32, dataPtr As Int32
        Dim ausType As String
        Dim sName As String

        Me.cboAirmobileType.Items.Clear()
        Me.cboArmoredType.Items.Clear()
        Me.cboArmoredCavType.Items.Clear()
        Me.cboHqType.Items.Clear()
        Me.cboInfantryType.Items.Clear()
        Me.cboMarineType.Items.Clear()
        Me.cboMechType.Items.Clear()
        Me.cboMissileType.Items.Clear()
        Me.cboSpArtType.Items.Clear()
        Me.cboTowedArtType.Items.Clear()
        Me.cboMlrsType.Items.Clear()

        Me.cboAirmobileType.Items.Add("- ALL -")
        Me.cboArmoredType.Items.Add("- ALL -")
        Me.cboArmoredCavType.Items.Add("- ALL -")
        Me.cboHqType.Items.Add("- ALL -")
        Me.cboInfantryType.Items.Add("- ALL -")
        Me.cboMarineType.Items.Add("- ALL -")
        Me.cboMechType.Items.Add("- ALL -")
        Me.cboMissileType.Items.Add("- ALL -")
        Me.cboSpArtType.Items.Add("- ALL -")
        Me.cboTowedArtType.Items.Add("- ALL -")
        Me.cboMlrsType.Items.Add("- ALL -")

        For ct = 0 To Me.classTableEntries.Length - 1

            ' Classtype for GROUND COMBAT vehs is 3600 0x0E10
            If Me.classTableEntries(ct).vuClassData.classInfo_(VU_DOMAIN) = CByte(3) AndAlso _
                    Me.classTableEntries(ct).vuClassData.classInfo_(VU_CLASS) = CByte(6) AndAlso _
                    Me.classTableEntries(ct).vuClassData.classInfo_(VU_TYPE) = CByte(1) Then

                ' Every branch repeats the same steps: take dataPtr, build the label, and add it
                ' only if GetVehName gave a non-empty name not ending in an asterisk. A change to
                ' that rule must be made in each branch and in the other two routines.
                If Me.classTableEntries(ct).vuClassData.classInfo_(VU_STYPE) = 2 Then

                    dataPtr = Me.classTableEntries(ct).dataType
                    ausType = GetVehName(dataPtr)
                    sName = L.FixName(CStr(Me.UnitDataEntries(dataPtr).Name))
                    If dataPtr <= Me.UnitDataEntries.Length AndAlso ausType <> "" AndAlso Mid(ausType, ausType.Length, 1) <> "*" Then
                        Me.cboAirmobileType.Items.Add(ausType & " " & sName & " (CT:" & CStr(ct) & ")")
                    End If

                ElseIf Me.classTableEntries(ct).vuClassData.classInfo_(VU_STYPE) = 3 Then

                    dataPtr = Me.classTableEntries(ct).dataType
                    ausType = GetVehName(dataPtr)
                    sName = L.FixName(CStr(Me.UnitDataEntries(dataPtr).Name))
                    If dataPtr <= Me.UnitDataEntries.Length AndAlso ausType <> "" AndAlso Mid(ausType, ausType.Length, 1) <> "*" Then
                        Me.cboArmoredType.Items.Add(ausType & " " & sName & " (CT:" & CStr(ct) & ")")
                    End If

                ElseIf Me.classTableEntries(ct).vuClassData.classInfo_(VU_STYPE) = 4 Then

                    dataPtr = Me.classTableEntries(ct).dataType
                    ausType = GetVehName(dataPtr)
                    sName = L.FixName(CStr(Me.UnitDataEntries(dataPtr).Name))
                    If dataPtr <= Me.UnitDataEntries.Length AndAlso ausType <> "" AndAlso Mid(ausType, ausType.Length, 1) <> "*" Then
                        Me.cboArmoredCavType.Items.Add(ausType & " " & sName & " (CT:" & CStr(ct) & ")")
                    End If

                ElseIf Me.classTableEntries(ct).vuClassData.classInfo_(VU_STYPE) = 6 Then

                    dataPtr = Me.classTableEntries(ct).dataType
                    ausType = GetVehName(dataPtr)
                    sName = L.FixName(CStr(Me.UnitDataEntries(dataPtr).Name))
                    If dataPtr <= Me.UnitDataEntries.Length AndAlso ausType <> "" AndAlso Mid(ausType, ausType.Length, 1) <> "*" Then
                        Me.cboHqType.Items.Add(ausType & " " & sName & " (CT:" & CStr(ct) & ")")
                    End If

                ElseIf Me.classTableEntries(ct).vuClassData.classInfo_(VU_STYPE) = 7 Then

                    dataPtr = Me.classTableEntries(ct).dataType
                    ausType = GetVehName(dataPtr)
                    sName = L.FixName(CStr(Me.UnitDataEntries(dataPtr).Name))
                    If dataPtr <= Me.UnitDataEntries.Length AndAlso ausType <> "" AndAlso Mid(ausType, ausType.Length, 1) <> "*" Then
                        Me.cboInfantryType.Items.Add(ausType & " " & sName & " (CT:" & CStr(ct) & ")")
                    End If

                ElseIf Me.classTableEntries(ct).vuClassData.classInfo_(VU_STYPE) = 8 Then

                    dataPtr = Me.classTableEntries(ct).dataType
                    ausType = GetVehName(dataPtr)
                    sName = L.FixName(CStr(Me.UnitDataEntries(dataPtr).Name))
                    If dataPtr <= Me.UnitDataEntries.Length AndAlso ausType <> "" AndAlso Mid(ausType, ausType.Length, 1) <> "*" Then
                        Me.cboMarineType.Items.Add(ausType & " " & sName & " (CT:" & CStr(ct) & ")")
                    End If

                ElseIf Me.classTableEntries(ct).vuClassData.classInfo_(VU_STYPE) = 9 Then

                    dataPtr = Me.classTableEntries(ct).dataType
                    ausType = GetVehName(dataPtr)
                    sName = L.FixName(CStr(Me.UnitDataEntries(dataPtr).Name))
                    If dataPtr <= Me.UnitDataEntries.Length AndAlso ausType <> "" AndAlso Mid(ausType, ausType.Length, 1) <> "*" Then
                        Me.cboMechType.Items.Add(ausType & " " & sName & " (CT:" & CStr(ct) & ")")
                    End If

                ElseIf Me.classTableEntries(ct).vuClassData.classInfo_(VU_STYPE) = 10 Then

                    dataPtr = Me.classTableEntries(ct).dataType
                    ausType = GetVehName(dataPtr)
                    sName = L.FixName(CStr(Me.UnitDataEntries(dataPtr).Name))
                    If dataPtr <= Me.UnitDataEntries.Length AndAlso ausType <> "" AndAlso Mid(ausType, ausType.Length, 1) <> "*" Then
                        ' Subtype 10 fills cboMlrsType; the branch order here does not follow the
                        ' order of the Clear and Add blocks above.
                        Me.cboMlrsType.Items.Add(ausType & " " & sName & " (CT:" & CStr(ct) & ")")
                    End If

                ElseIf Me.classTableEntries(ct).vuClassData.classInfo_(VU_STYPE) = 11 Then

                    dataPtr = Me.classTableEntries(ct).dataType
                    ausType = GetVehName(dataPtr)
                    sName = L.FixName(CStr(Me.UnitDataEntries(dataPtr).Name))
                    If dataPtr <= Me.UnitDataEntries.Length AndAlso ausType <> "" AndAlso Mid(ausType, ausType.Length, 1) <> "*" Then
                        Me.cboSpArtType.Items.Add(ausType & " " & sName & " (CT:" & CStr(ct) & ")")
                    End If

                ElseIf Me.classTableEntries(ct).vuClassData.classInfo_(VU_STYPE) = 12 Then

                    dataPtr = Me.classTableEntries(ct).dataType
                    ausType = GetVehName(dataPtr)
                    sName = L.FixName(CStr(Me.UnitDataEntries(dataPtr).Name))
                    If dataPtr <= Me.UnitDataEntries.Length AndAlso ausType <> "" AndAlso Mid(ausType, ausType.Length, 1) <> "*" Then
                        Me.cboMissileType.Items.Add(ausType & " " & sName & " (CT:" & CStr(ct) & ")")
                    End If

                ElseIf Me.classTableEntries(ct).vuClassData.classInfo_(VU_STYPE) = 14 Then

                    dataPtr = Me.classTableEntries(ct).dataType
                    ausType = GetVehName(dataPtr)
                    sName = L.FixName(CStr(Me.UnitDataEntries(dataPtr).Name))
                    If dataPtr <= Me.UnitDataEntries.Length AndAlso ausType <> "" AndAlso Mid(ausType, ausType.Length, 1) <> "*" Then
                        Me.cboTowedArtType.Items.Add(ausType & " " & sName & " (CT:" & CStr(ct) & ")")
                    End If

                End If

            End If

        Next

        ' Same as FillAdTypes: sorting happens after all items are added, so the first item of
        ' each list is decided by the sort.
        Me.cboAirmobileType.Sorted = True
        Me.cboArmoredType.Sorted = True
        Me.cboArmoredCavType.Sorted = True
        Me.cboHqType.Sorted = True
        Me.cboInfantryType.Sorted = True
        Me.cboMarineType.Sorted = True
        Me.cboMechType.Sorted = True
        Me.cboMissileType.Sorted = True
        Me.cboSpArtType.Sorted = True
        Me.cboTowedArtType.Sorted = True
        Me.cboMlrsType.Sorted = True

        ' All eleven filters are reset before any SelectedIndex assignment below.
        FilterAirmobileCt = -1
        FilterArmoredCt = -1
        FilterArmoredCavCt = -1
        FilterHqCt = -1
        FilterInfantryCt = -1
        FilterMarineCt = -1
        FilterMechCt = -1
        FilterMissileCt = -1
        FilterMlrsCt = -1
        FilterSpArtCt = -1
        FilterTowedArtCt = -1

        ' One Try covers all eleven assignments. An exception on any combo therefore skips the
        ' selection of every combo after it in this block, and the exception is discarded.
        Try
            Me.cboAirmobileType.SelectedIndex = 0
            Me.cboArmoredType.SelectedIndex = 0
            Me.cboArmoredCavType.SelectedIndex = 0
            Me.cboHqType.SelectedIndex = 0
            Me.cboInfantryType.SelectedIndex = 0
            Me.cboMarineType.SelectedIndex = 0
            Me.cboMechType.SelectedIndex = 0
            Me.cboMissileType.SelectedIndex = 0
            Me.cboSpArtType.SelectedIndex = 0
            Me.cboTowedArtType.SelectedIndex = 0
            Me.cboMlrsType.SelectedIndex = 0
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the engineer and supply combos from the same domain 3, class 6, type 1 entries.
    ''' VU_STYPE 5 goes to cboEngineerType, 13 goes to cboSupplyType, and every other subtype is
    ''' ignored.
    ''' </summary>
    Private Sub FillSupportTypes()

        Dim ct As Int32, dataPtr As Int32
        Dim sName As String
        Dim ausType As String

        Me.cboEngineerType.Items.Clear()
        Me.cboSupplyType.Items.Clear()

        Me.cboEngineerType.Items.Add("- ALL -")
        Me.cboSupplyType.Items.Add("- ALL -")

        For ct = 0 To Me.classTableEntries.Length - 1

            ' Classtype for GROUND COMBAT vehs is 3600 0x0E10
            If Me.classTableEntries(ct).vuClassData.classInfo_(VU_DOMAIN) = CByte(3) AndAlso _
                    Me.classTableEntries(ct).vuClassData.classInfo_(VU_CLASS) = CByte(6) AndAlso _
                    Me.classTableEntries(ct).vuClassData.classInfo_(VU_TYPE) = CByte(1) Then

                If Me.classTableEntries(ct).vuClassData.classInfo_(VU_STYPE) = 5 Then

                    dataPtr = Me.classTableEntries(ct).dataType
                    ausType = GetVehName(dataPtr)
                    sName = L.FixName(CStr(Me.UnitDataEntries(dataPtr).Name))
                    ' Same filter as the other routines: the empty test comes before Mid, and
                    ' names ending in an asterisk are excluded.
                    If dataPtr <= Me.UnitDataEntries.Length AndAlso ausType <> "" AndAlso Mid(ausType, ausType.Length, 1) <> "*" Then
                        Me.cboEngineerType.Items.Add(ausType & " " & sName & " (CT:" & CStr(ct) & ")")
                    End If

                ElseIf Me.classTableEntries(ct).vuClassData.classInfo_(VU_STYPE) = 13 Then

                    dataPtr = Me.classTableEntries(ct).dataType
                    ausType = GetVehName(dataPtr)
                    sName = L.FixName(CStr(Me.UnitDataEntries(dataPtr).Name))
                    If dataPtr <= Me.UnitDataEntries.Length AndAlso ausType <> "" AndAlso Mid(ausType, ausType.Length, 1) <> "*" Then
                        Me.cboSupplyType.Items.Add(ausType & " " & sName & " (CT:" & CStr(ct) & ")")
                    End If

                End If

            End If

        Next

        Me.cboEngineerType.Sorted = True
        Me.cboSupplyType.Sorted = True

        ' Reset before the selections below, in the same order as the other two routines.
        FilterEngineerCt = -1
        FilterSupplyCt = -1

        ' Both selections share one Try, so an exception on the engineer combo leaves the supply
        ' combo's selection unassigned.
        Try
            Me.cboEngineerType.SelectedIndex = 0
            Me.cboSupplyType.SelectedIndex = 0
        Catch ex As Exception
        End Try

    End Sub


End Class
End Namespace
