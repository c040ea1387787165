' Shows, edits and saves the per-team mission data table of the main form. FillMissionDataGrid
' takes the team chosen in cboMissionDataTeam and turns each mission entry of arrMissionData into
' one grid row. It decodes the hex or decimal flags text into one "X" column per bit and marks
' suspect values in red. A double-click on a row hands the whole array and that row's slot to an
' fclsMissionDataXml dialog; when the dialog returns OK, SaveMissionData writes the array to
' MissionDataFile and the grid is rebuilt. Both the fill and the save pick the entry count and
' field layout from MinorPart and Build, so they must agree with each other and with the grid's
' columns.
Imports BMSUtils
Imports System.IO
Imports System.Xml
Imports System.Windows
Imports System.Drawing.Drawing2D

Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Path that SaveMissionData writes to after a confirmed edit in the double-click handler; it
    ''' must hold a usable file path before any edit is accepted.
    ''' </summary>
    Private MissionDataFile As String

    ''' <summary>
    ''' Rebuilds dgvMissionData from scratch for the selected team, one row per mission entry, and
    ''' stores each entry's slot in the row's Tag for the double-click handler. A team whose
    ''' TeamIncluded is false leaves the grid empty after the clear.
    ''' </summary>
    Private Sub FillMissionDataGrid()

        ' With no data loaded, the grid is left as it was rather than cleared.
        If Me.arrMissionData Is Nothing Then Exit Sub

        ' Add the mission data
        Dim i, ColIdx, Team As Integer
        ' "X" marks a set flag bit; cleared bits show as empty text.
        Dim ApplyString As String
        Dim cFlags, bAIRCSAR, bEWarning, bICR, bASTANKER, bMED, bSE, bPOSTSTRIKE, bDSEADESCORT, bSSEADESCORT, bNEARFLOT, bASTANKERJET, bSWINGROLE, bNOCHUTE As String
        Dim IN_SOCCER, bCARGOEF, b3DNAV, bHIGHSTRENGTH, bFLOTSTRIKE, bCARRIERPRIMARY, bKEEPFORMATION, bGROUNDTAXI, bSSIMINTERCEPT, bLOROSCHECK, bNOPAKBAI, bPINPOINT As String
        Dim bFLAG25, bFLAG26, bFLAG27, bFLAG28, bFLAG29, bFLAG30 As String
        ' Starts at -1 so that the increment before each Rows.Add makes it the index of the row
        ' just added.
        ColIdx = -1

        ApplyString = "X"

        ' Old rows must go before the refill, otherwise ColIdx would no longer match the indexes
        ' of the new rows.
        dgvMissionData.Rows.Clear()
        dgvMissionData.Refresh()

        ' Determine the team
        Team = cboMissionDataTeam.SelectedIndex - 1
        ' Combo index 0 gives -1, which is kept in slot 8; index 3 gives team 2. SaveMissionData
        ' uses the same mapping and writes slot 8 with Num -1.
        If Team < 0 Then
            Team = 8
        End If

        Dim iRows As Integer
        ' Both parts of the version must reach their thresholds, because And evaluates both sides.
        ' For example, MinorPart 35 with Build 20088 gives 50 entries, and MinorPart 35 with Build
        ' 20000 gives 41. The same test in SaveMissionData must stay in step, and MissionData must
        ' hold at least this many entries.
        If Me.MinorPart >= 35 And Me.Build >= 20088 Then
            iRows = 50
        Else
            iRows = 41
        End If

        If Me.arrMissionData(Team).TeamIncluded Then

            For i = 0 To iRows - 1

                ' Strips the hex prefix so the digits can be tested and parsed; decimal text
                ' passes through unchanged.
                cFlags = Replace(Me.arrMissionData(Team).MissionData(i).flags, "0x", "")

                ' All flag columns are reset for each entry, so an unparsable flags value shows
                ' blank columns instead of the previous entry's marks.
                bAIRCSAR = "" : bEWarning = "" : bICR = "" : bASTANKER = "" : bMED = "" : bSE = "" : bPOSTSTRIKE = "" : bDSEADESCORT = ""
                bSSEADESCORT = "" : bNEARFLOT = "" : bASTANKERJET = "" : bSWINGROLE = "" : bNOCHUTE = "" : IN_SOCCER = "" : bCARGOEF = ""
                b3DNAV = "" : bHIGHSTRENGTH = "" : bFLOTSTRIKE = "" : bCARRIERPRIMARY = "" : bKEEPFORMATION = "" : bGROUNDTAXI = ""
                bSSIMINTERCEPT = "" : bLOROSCHECK = "" : bNOPAKBAI = "" : bPINPOINT = "" : bFLAG25 = "" : bFLAG26 = "" : bFLAG27 = ""
                bFLAG28 = "" : bFLAG29 = "" : bFLAG30 = ""

                ' Bits are decoded only when the stripped text passes IsNumeric; otherwise every
                ' flag column of this row stays empty.
                If IsNumeric(cFlags) Then

                    Dim lFlags As UInteger

                    ' A "0x" prefix means base 16, so "0x9" gives 9. Text without the prefix is
                    ' converted implicitly as decimal, so "12" gives 12.
                    If Me.arrMissionData(Team).MissionData(i).flags.StartsWith("0x") Then
                        lFlags = Convert.ToUInt32(cFlags, 16)
                    Else
                        lFlags = cFlags
                    End If

                    ' Bits 0 through 30 each fill one column in ascending order. Value 9 (bits 0
                    ' and 3) marks bAIRCSAR and bASTANKER, and 12 (bits 2 and 3) marks bICR and
                    ' bASTANKER. The order of these variables in Rows.Add must match the order of
                    ' the grid's flag columns.
                    bAIRCSAR = IIf((lFlags And 1UL) = 1UL, ApplyString, "")
                    bEWarning = IIf((lFlags And 2UL) = 2UL, ApplyString, "")
                    bICR = IIf((lFlags And 4UL) = 4UL, ApplyString, "")
                    bASTANKER = IIf((lFlags And 8UL) = 8UL, ApplyString, "")
                    bMED = IIf((lFlags And 16UL) = 16UL, ApplyString, "")
                    bSE = IIf((lFlags And 32UL) = 32UL, ApplyString, "")
                    bPOSTSTRIKE = IIf((lFlags And 64UL) = 64UL, ApplyString, "")
                    bDSEADESCORT = IIf((lFlags And 128UL) = 128UL, ApplyString, "")
                    bSSEADESCORT = IIf((lFlags And 256UL) = 256UL, ApplyString, "")
                    bNEARFLOT = IIf((lFlags And 512UL) = 512UL, ApplyString, "")
                    bASTANKERJET = IIf((lFlags And 1024UL) = 1024UL, ApplyString, "")

                    ' new flags
                    bSWINGROLE = IIf((lFlags And 2048UL) = 2048UL, ApplyString, "")
                    bNOCHUTE = IIf((lFlags And 4096UL) = 4096UL, ApplyString, "")
                    IN_SOCCER = IIf((lFlags And 8192UL) = 8192UL, ApplyString, "")
                    bCARGOEF = IIf((lFlags And 16384UL) = 16384UL, ApplyString, "")
                    b3DNAV = IIf((lFlags And 32768UL) = 32768UL, ApplyString, "")
                    bHIGHSTRENGTH = IIf((lFlags And 65536UL) = 65536UL, ApplyString, "")
                    bFLOTSTRIKE = IIf((lFlags And 131072UL) = 131072UL, ApplyString, "")
                    bCARRIERPRIMARY = IIf((lFlags And 262144UL) = 262144UL, ApplyString, "")
                    bKEEPFORMATION = IIf((lFlags And 524288UL) = 524288UL, ApplyString, "")
                    bGROUNDTAXI = IIf((lFlags And 1048576UL) = 1048576UL, ApplyString, "")
                    bSSIMINTERCEPT = IIf((lFlags And 2097152UL) = 2097152UL, ApplyString, "")
                    bLOROSCHECK = IIf((lFlags And 4194304UL) = 4194304UL, ApplyString, "")
                    bNOPAKBAI = IIf((lFlags And 8388608UL) = 8388608UL, ApplyString, "")
                    bPINPOINT = IIf((lFlags And 16777216UL) = 16777216UL, ApplyString, "")
                    bFLAG25 = IIf((lFlags And 33554432UL) = 33554432UL, ApplyString, "")
                    bFLAG26 = IIf((lFlags And 67108864UL) = 67108864UL, ApplyString, "")
                    bFLAG27 = IIf((lFlags And 134217728UL) = 134217728UL, ApplyString, "")
                    bFLAG28 = IIf((lFlags And 268435456UL) = 268435456UL, ApplyString, "")
                    bFLAG29 = IIf((lFlags And 536870912UL) = 536870912UL, ApplyString, "")
                    bFLAG30 = IIf((lFlags And 1073741824UL) = 1073741824UL, ApplyString, "")

                End If

                Dim sLoiterDirection As String

                ' Codes 0, 1 and 2 map to text; any other value is shown as "Error" so a bad entry
                ' stands out in the grid.
                Select Case Me.arrMissionData(Team).MissionData(i).loiterDirection
                    Case 0
                        sLoiterDirection = "Away"
                    Case 1
                        sLoiterDirection = "Parallel"
                    Case 2
                        sLoiterDirection = "Toward"
                    Case Else
                        sLoiterDirection = "Error"
                End Select

                ' The role and the four formation types are shown as text from L's converters
                ' instead of their raw numbers.
                Dim RoleStr As String = Me.L.RoleAirToString(Me.arrMissionData(Team).MissionData(i).misRole)
                Dim TypePrepush As String = Me.L.FormationString(Me.arrMissionData(Team).MissionData(i).formationTypePrePush)
                Dim TypePreTgt As String = Me.L.FormationString(Me.arrMissionData(Team).MissionData(i).formationTypePreTgt)
                Dim TypePostTgt As String = Me.L.FormationString(Me.arrMissionData(Team).MissionData(i).formationTypePostTgt)
                Dim TypePostSplit As String = Me.L.FormationString(Me.arrMissionData(Team).MissionData(i).formationTypePostSplit)

                ColIdx += 1

                ' Cell 4 is later colored by position, so adding or moving a column before it
                ' changes which value gets marked. Cell 4 is the role text in both layouts.
                If Me.MinorPart >= 36 And Me.Build >= 21278 Then
                    ' Values fill the grid's columns by position. This layout carries six more
                    ' values after separation: holdingTime, holdingDist, minDistToFlot,
                    ' maxDistToFlot, maxAirThreat and maxGndThreat. The grid's column set must
                    ' therefore match the version, so that every later value lands under its own
                    ' header.
                    Me.dgvMissionData.Rows.Add( _
                            Me.arrMissionData(Team).MissionData(i).misIndex, _
                            Me.arrMissionData(Team).MissionData(i).Note, _
                            Me.arrMissionData(Team).MissionData(i).misType, _
                            Me.arrMissionData(Team).MissionData(i).tgtType, _
                            RoleStr, _
                            Me.arrMissionData(Team).MissionData(i).misProfile, _
                            Me.arrMissionData(Team).MissionData(i).tgtProfile, _
                            Me.arrMissionData(Team).MissionData(i).tgtDescription, _
                            Me.arrMissionData(Team).MissionData(i).routeWpAction, _
                            Me.arrMissionData(Team).MissionData(i).tgtWpAction, _
                            Me.arrMissionData(Team).MissionData(i).tgtMinAlt, _
                            Me.arrMissionData(Team).MissionData(i).tgtMaxAlt, _
                            Me.arrMissionData(Team).MissionData(i).misAltLowProfile, _
                            Me.arrMissionData(Team).MissionData(i).misAltHighProfile, _
                            Me.arrMissionData(Team).MissionData(i).separation, _
                            Me.arrMissionData(Team).MissionData(i).holdingTime, _
                            Me.arrMissionData(Team).MissionData(i).holdingDist, _
                            Me.arrMissionData(Team).MissionData(i).minDistToFlot, _
                            Me.arrMissionData(Team).MissionData(i).maxDistToFlot, _
                            Me.arrMissionData(Team).MissionData(i).maxAirThreat, _
                            Me.arrMissionData(Team).MissionData(i).maxGndThreat, _
                            Me.arrMissionData(Team).MissionData(i).loiterTime, _
                            Me.arrMissionData(Team).MissionData(i).loiterTimeMinimum, _
                            Me.arrMissionData(Team).MissionData(i).loiterDistance, _
                            sLoiterDirection, _
                            Me.arrMissionData(Team).MissionData(i).loiterOffset, _
                            Me.arrMissionData(Team).MissionData(i).loiterTrackDist, _
                            Me.arrMissionData(Team).MissionData(i).loiterTimeEscortFlight, _
                            Me.arrMissionData(Team).MissionData(i).strength, _
                            Me.arrMissionData(Team).MissionData(i).minPlanTime, _
                            Me.arrMissionData(Team).MissionData(i).maxPlanTime, _
                            Me.arrMissionData(Team).MissionData(i).escortType, _
                            Me.arrMissionData(Team).MissionData(i).minDistSimilar, _
                            Me.arrMissionData(Team).MissionData(i).minTimeSimilar, _
                            TypePrepush, _
                            Me.arrMissionData(Team).MissionData(i).formationSpacingPrePush, _
                            TypePreTgt, _
                            Me.arrMissionData(Team).MissionData(i).formationSpacingPreTgt, _
                            TypePostTgt, _
                            Me.arrMissionData(Team).MissionData(i).formationSpacingPostTgt, _
                            TypePostSplit, _
                            Me.arrMissionData(Team).MissionData(i).formationSpacingPostSplit, _
                            Me.arrMissionData(Team).MissionData(i).specialCapabilities, _
                            Me.arrMissionData(Team).MissionData(i).flags, _
                            bAIRCSAR, _
                            bEWarning, _
                            bICR, _
                            bASTANKER, _
                            bMED, _
                            bSE, _
                            bPOSTSTRIKE, _
                            bDSEADESCORT, _
                            bSSEADESCORT, _
                            bNEARFLOT, _
                            bASTANKERJET, _
                            bSWINGROLE, _
                            bNOCHUTE, _
                            IN_SOCCER, _
                            bCARGOEF, _
                            b3DNAV, _
                            bHIGHSTRENGTH, _
                            bFLOTSTRIKE, _
                            bCARRIERPRIMARY, _
                            bKEEPFORMATION, _
                            bGROUNDTAXI, _
                            bSSIMINTERCEPT, _
                            bLOROSCHECK, _
                            bNOPAKBAI, _
                            bPINPOINT, _
                            bFLAG25, _
                            bFLAG26, _
                            bFLAG27, _
                            bFLAG28, _
                            bFLAG29, _
                            bFLAG30)
                Else

                    ' Older layout without the holding, FLOT-distance and threat values; here
                    ' loiterTime directly follows separation.
                    Me.dgvMissionData.Rows.Add( _
                        Me.arrMissionData(Team).MissionData(i).misIndex, _
                        Me.arrMissionData(Team).MissionData(i).Note, _
                        Me.arrMissionData(Team).MissionData(i).misType, _
                        Me.arrMissionData(Team).MissionData(i).tgtType, _
                        RoleStr, _
                        Me.arrMissionData(Team).MissionData(i).misProfile, _
                        Me.arrMissionData(Team).MissionData(i).tgtProfile, _
                        Me.arrMissionData(Team).MissionData(i).tgtDescription, _
                        Me.arrMissionData(Team).MissionData(i).routeWpAction, _
                        Me.arrMissionData(Team).MissionData(i).tgtWpAction, _
                        Me.arrMissionData(Team).MissionData(i).tgtMinAlt, _
                        Me.arrMissionData(Team).MissionData(i).tgtMaxAlt, _
                        Me.arrMissionData(Team).MissionData(i).misAltLowProfile, _
                        Me.arrMissionData(Team).MissionData(i).misAltHighProfile, _
                        Me.arrMissionData(Team).MissionData(i).separation, _
                        Me.arrMissionData(Team).MissionData(i).loiterTime, _
                        Me.arrMissionData(Team).MissionData(i).loiterTimeMinimum, _
                        Me.arrMissionData(Team).MissionData(i).loiterDistance, _
                        sLoiterDirection, _
                        Me.arrMissionData(Team).MissionData(i).loiterOffset, _
                        Me.arrMissionData(Team).MissionData(i).loiterTrackDist, _
                        Me.arrMissionData(Team).MissionData(i).loiterTimeEscortFlight, _
                        Me.arrMissionData(Team).MissionData(i).strength, _
                        Me.arrMissionData(Team).MissionData(i).minPlanTime, _
                        Me.arrMissionData(Team).MissionData(i).maxPlanTime, _
                        Me.arrMissionData(Team).MissionData(i).escortType, _
                        Me.arrMissionData(Team).MissionData(i).minDistSimilar, _
                        Me.arrMissionData(Team).MissionData(i).minTimeSimilar, _
                        TypePrepush, _
                        Me.arrMissionData(Team).MissionData(i).formationSpacingPrePush, _
                        TypePreTgt, _
                        Me.arrMissionData(Team).MissionData(i).formationSpacingPreTgt, _
                        TypePostTgt, _
                        Me.arrMissionData(Team).MissionData(i).formationSpacingPostTgt, _
                        TypePostSplit, _
                        Me.arrMissionData(Team).MissionData(i).formationSpacingPostSplit, _
                        Me.arrMissionData(Team).MissionData(i).specialCapabilities, _
                        Me.arrMissionData(Team).MissionData(i).flags, _
                        bAIRCSAR, _
                        bEWarning, _
                        bICR, _
                        bASTANKER, _
                        bMED, _
                        bSE, _
                        bPOSTSTRIKE, _
                        bDSEADESCORT, _
                        bSSEADESCORT, _
                        bNEARFLOT, _
                        bASTANKERJET, _
                        bSWINGROLE, _
                        bNOCHUTE, _
                        IN_SOCCER, _
                        bCARGOEF, _
                        b3DNAV, _
                        bHIGHSTRENGTH, _
                        bFLOTSTRIKE, _
                        bCARRIERPRIMARY, _
                        bKEEPFORMATION, _
                        bGROUNDTAXI, _
                        bSSIMINTERCEPT, _
                        bLOROSCHECK, _
                        bNOPAKBAI, _
                        bPINPOINT, _
                        bFLAG25, _
                        bFLAG26, _
                        bFLAG27, _
                        bFLAG28, _
                        bFLAG29, _
                        bFLAG30)
                End If
                ' The row keeps its slot, which a sort by a column header does not change.
                Me.dgvMissionData.Rows(ColIdx).Tag = i

                ' Roles above 15 fall outside the 0 to 15 range that GetMissiondataRole names, so
                ' they turn the role cell red; any other role sets it to white.
                If Me.arrMissionData(Team).MissionData(i).misRole > 15 Then
                    Me.dgvMissionData.Item(4, ColIdx).Style.BackColor = Color.Red
                Else
                    Me.dgvMissionData.Item(4, ColIdx).Style.BackColor = Color.White
                End If

                ' Only roles 12 and 14 get this check. If the minimum time between similar
                ' missions is shorter than the loiter time, both cells turn red; for example,
                ' loiterTime 60 with minTimeSimilar 45 marks both. These cells are addressed by
                ' column name, so they are found in either layout. For other roles the cells keep
                ' their default style.
                If Me.arrMissionData(Team).MissionData(i).misRole = 12 Or Me.arrMissionData(Team).MissionData(i).misRole = 14 Then
                    If Me.arrMissionData(Team).MissionData(i).minTimeSimilar < Me.arrMissionData(Team).MissionData(i).loiterTime Then
                        Me.dgvMissionData.Item("LoiterTime", ColIdx).Style.BackColor = Color.Red
                        Me.dgvMissionData.Item("MinTimeSimilar", ColIdx).Style.BackColor = Color.Red
                    Else
                        Me.dgvMissionData.Item("LoiterTime", ColIdx).Style.BackColor = Color.White
                        Me.dgvMissionData.Item("MinTimeSimilar", ColIdx).Style.BackColor = Color.White
                    End If
                End If

            Next
        End If

    End Sub

    ''' <summary>
    ''' Opens the edit dialog for the double-clicked mission entry, then saves to file and redraws
    ''' the grid when the dialog returns OK.
    ''' </summary>
    Private Sub dgvMissions_DoubleClick(sender As Object, e As MouseEventArgs) Handles dgvMissionData.DoubleClick

        Dim LNr As String
        Dim TNr As String
        Dim i As Integer
        Dim SelectedRow As Integer

        SelectedRow = -1


        ' HitTest is late-bound on sender. A RowIndex of -1 means the click was not on a data row,
        ' such as a click on a header, and then nothing happens.
        If sender.HitTest(e.X, e.Y).RowIndex <> -1 Then
            ' Takes the selected row with the lowest index; if no row is selected, the handler
            ' does nothing.
            For i = 0 To Me.dgvMissionData.Rows.Count - 1
                If Me.dgvMissionData.Rows(i).Selected = True Then
                    SelectedRow = i
                    Exit For
                End If
            Next

            If SelectedRow >= 0 Then
                ' The row's Tag is its mission slot, the entry to edit, also after a sort.
                Me.dgvMissionData.CurrentCell = dgvMissionData(0, SelectedRow)
                ' The Integer Tag is converted implicitly to text here, and converted again when
                ' it is assigned to ThisAmis.
                LNr = Me.dgvMissionData.Rows(SelectedRow).Tag

                Dim DataView As fclsMissionDataXml

                DataView = New fclsMissionDataXml()
                ' Same team mapping as in FillMissionDataGrid: combo index 0 becomes slot 8.
                TNr = cboMissionDataTeam.SelectedIndex - 1
                If TNr < 0 Then
                    TNr = 8
                End If

                DataView.ThisAmis = LNr
                DataView.ThisTeam = TNr
                ' The dialog gets the whole array plus the team and entry to edit, not a single
                ' entry.
                DataView.arrMissionData = Me.arrMissionData

                ' Only on OK is the dialog's array taken back, written to MissionDataFile and
                ' shown again. Any other result saves nothing and leaves the grid unchanged.
                If DataView.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    Me.arrMissionData = DataView.arrMissionData
                    Call Me.SaveMissionData(Me.MissionDataFile)
                    ' Reload
                    Call Me.FillMissionDataGrid()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns a role number into "number NAME" text; for example, 7 gives "7 SEAD". Any value
    ''' outside 0 to 15 gives plain "NONE" without a number, so 0 and 20 produce different text.
    ''' </summary>
    Private Function GetMissiondataRole(ByVal Val As Integer) As String

        Select Case Val
            Case 0
                Return "0 NONE"
            Case 1
                Return "1 CAP"
            Case 2
                Return "2 TACTRANS"
            Case 3
                Return "3 STRIKE"
            Case 4
                Return "4 GROUND ATTACK"
            Case 5
                Return "5 STRATBOMB"
            Case 6
                Return "6 ECM"
            Case 7
                Return "7 SEAD"
            Case 8
                Return "8 ASW"
            Case 9
                Return "9 ANTI SHIP"
            Case 10
                Return "10 RECON"
            Case 11
                Return "11 TRANSPORT"
            Case 12
                Return "12 AWACS"
            Case 13
                Return "13 JSTAR"
            Case 14
                Return "14 TANKER"
            Case 15
                Return "15 FAC"
            Case Else
                Return "NONE"
        End Select
    End Function

    ''' <summary>
    ''' Writes arrMissionData as indented XML. There is a MissionData root, one Team element per
    ''' included team, and under it one element per mission entry with one child element per field.
    ''' It returns at once when no data is loaded.
    ''' </summary>
    Private Sub SaveMissionData(ByVal sFileName As String)
        If Me.arrMissionData Is Nothing Then Exit Sub
        ' Save the mission data
        Dim i, t, Team, iRows As Integer
        Dim EntryName As String

        ' Same entry-count test as in FillMissionDataGrid; the two must agree, or saved and
        ' displayed entries would differ in number.
        If Me.MinorPart >= 35 And Me.Build >= 20088 Then
            iRows = 50
        Else
            iRows = 41
        End If

        ' The file is always rewritten from scratch: any existing file is removed before the
        ' writer creates a new one.
        If File.Exists(sFileName) Then File.Delete(sFileName)

        If Not File.Exists(sFileName) Then

            Dim BmsF4 As BMSUtils.F4Structs
            BmsF4 = New BMSUtils.F4Structs()

            Dim xmlSet As XmlWriterSettings
            xmlSet = New XmlWriterSettings()
            ' Four-space indentation puts each element on its own line.
            xmlSet.Indent = True
            xmlSet.IndentChars = ("    ")
            Dim xmlW As XmlWriter
            xmlW = XmlWriter.Create(sFileName, xmlSet)

            xmlW.WriteStartDocument()
            xmlW.WriteStartElement("MissionData")

            ' Slot 8 is written first, with Num -1, followed by teams 0 to 7 under their own
            ' numbers. This matches the combo mapping, in which index 0 selects slot 8.
            For t = -1 To 7
                ' Team
                If t = -1 Then
                    Team = 8
                Else
                    Team = t
                End If

                ' Teams that are not included get no Team element at all.
                If Me.arrMissionData(Team).TeamIncluded Then

                    xmlW.WriteStartElement("Team")
                    xmlW.WriteAttributeString("Num", t)

                    ' Each included team writes all iRows entries in index order.
                    For i = 0 To iRows - 1
                        ' AMIS
                        EntryName = Me.L.AmisString(i, Me.MinorPart, Me.Build)

                        xmlW.WriteStartElement(EntryName.ToString())
                        xmlW.WriteElementString("MisType", Me.arrMissionData(Team).MissionData(i).misType.ToString())
                        xmlW.WriteElementString("TgtType", Me.arrMissionData(Team).MissionData(i).tgtType.ToString())
                        xmlW.WriteElementString("MisRole", Me.arrMissionData(Team).MissionData(i).misRole.ToString())
                        xmlW.WriteElementString("MisProfile", Me.arrMissionData(Team).MissionData(i).misProfile.ToString())
                        xmlW.WriteElementString("TgtProfile", Me.arrMissionData(Team).MissionData(i).tgtProfile.ToString())
                        xmlW.WriteElementString("TgtDescription", Me.arrMissionData(Team).MissionData(i).tgtDescription.ToString())
                        xmlW.WriteElementString("RouteWpAction", Me.arrMissionData(Team).MissionData(i).routeWpAction.ToString())
                        xmlW.WriteElementString("TgtWpAction", Me.arrMissionData(Team).MissionData(i).tgtWpAction.ToString())
                        xmlW.WriteElementString("TgtMinAlt", Me.arrMissionData(Team).MissionData(i).tgtMinAlt.ToString())
                        xmlW.WriteElementString("TgtMaxAlt", Me.arrMissionData(Team).MissionData(i).tgtMaxAlt.ToString())
                        xmlW.WriteElementString("MisAltLowProfile", Me.arrMissionData(Team).MissionData(i).misAltLowProfile.ToString())
                        xmlW.WriteElementString("MisAltHighProfile", Me.arrMissionData(Team).MissionData(i).misAltHighProfile.ToString())
                        xmlW.WriteElementString("SeparationTime", Me.arrMissionData(Team).MissionData(i).separation.ToString())
                        xmlW.WriteElementString("LoiterTime", Me.arrMissionData(Team).MissionData(i).loiterTime.ToString())
                        xmlW.WriteElementString("LoiterTimeMinimum", Me.arrMissionData(Team).MissionData(i).loiterTimeMinimum.ToString())
                        xmlW.WriteElementString("LoiterDist", Me.arrMissionData(Team).MissionData(i).loiterDistance.ToString())
                        xmlW.WriteElementString("LoiterDirection", Me.arrMissionData(Team).MissionData(i).loiterDirection.ToString())
                        xmlW.WriteElementString("LoiterOffset", Me.arrMissionData(Team).MissionData(i).loiterOffset.ToString())
                        xmlW.WriteElementString("LoiterTrackDist", Me.arrMissionData(Team).MissionData(i).loiterTrackDist.ToString())
                        xmlW.WriteElementString("LoiterTimeOnEscort", Me.arrMissionData(Team).MissionData(i).loiterTimeEscortFlight.ToString())
                        xmlW.WriteElementString("MisStrength", Me.arrMissionData(Team).MissionData(i).strength.ToString())
                        xmlW.WriteElementString("MinPlanTime", Me.arrMissionData(Team).MissionData(i).minPlanTime.ToString())
                        xmlW.WriteElementString("MaxPlanTime", Me.arrMissionData(Team).MissionData(i).maxPlanTime.ToString())

                        ' These six fields are written only for the newer version, matching the
                        ' extra grid columns; files for older versions get no such elements.
                        If Me.MinorPart >= 36 And Me.Build >= 21278 Then
                            xmlW.WriteElementString("HoldingTime", Me.arrMissionData(Team).MissionData(i).holdingTime.ToString())
                            xmlW.WriteElementString("HoldingDist", Me.arrMissionData(Team).MissionData(i).holdingDist.ToString())
                            xmlW.WriteElementString("MaxAirThreat", Me.arrMissionData(Team).MissionData(i).maxAirThreat.ToString())
                            xmlW.WriteElementString("MaxGndThreat", Me.arrMissionData(Team).MissionData(i).maxGndThreat.ToString())
                            xmlW.WriteElementString("MinDistToFlot", Me.arrMissionData(Team).MissionData(i).minDistToFlot.ToString())
                            xmlW.WriteElementString("MaxDistToFlot", Me.arrMissionData(Team).MissionData(i).maxDistToFlot.ToString())
                        End If

                        xmlW.WriteElementString("EscortType", Me.arrMissionData(Team).MissionData(i).escortType.ToString())
                        xmlW.WriteElementString("MinDistSimilar", Me.arrMissionData(Team).MissionData(i).minDistSimilar.ToString())
                        xmlW.WriteElementString("MinTimeSimilar", Me.arrMissionData(Team).MissionData(i).minTimeSimilar.ToString())
                        xmlW.WriteElementString("FormationTypePrePush", Me.arrMissionData(Team).MissionData(i).formationTypePrePush.ToString())
                        xmlW.WriteElementString("FormationSpacingPrePush", Me.arrMissionData(Team).MissionData(i).formationSpacingPrePush.ToString())
                        xmlW.WriteElementString("FormationTypePreTgt", Me.arrMissionData(Team).MissionData(i).formationTypePreTgt.ToString())
                        xmlW.WriteElementString("FormationSpacingPreTgt", Me.arrMissionData(Team).MissionData(i).formationSpacingPreTgt.ToString())
                        xmlW.WriteElementString("FormationTypePostTgt", Me.arrMissionData(Team).MissionData(i).formationTypePostTgt.ToString())
                        xmlW.WriteElementString("FormationSpacingPostTgt", Me.arrMissionData(Team).MissionData(i).formationSpacingPostTgt.ToString())
                        xmlW.WriteElementString("FormationTypePostSplit", Me.arrMissionData(Team).MissionData(i).formationTypePostSplit.ToString())
                        xmlW.WriteElementString("FormationSpacingPostSplit", Me.arrMissionData(Team).MissionData(i).formationSpacingPostSplit.ToString())
                        xmlW.WriteElementString("SpecialCapabilities", Me.arrMissionData(Team).MissionData(i).specialCapabilities.ToString())
                        ' A missing flags value is written as "0", and the array entry itself is
                        ' set to "0", so the in-memory data changes as well.
                        If Me.arrMissionData(Team).MissionData(i).flags Is Nothing Then
                            Me.arrMissionData(Team).MissionData(i).flags = "0"
                        End If
                        xmlW.WriteElementString("Flags", Me.arrMissionData(Team).MissionData(i).flags.ToString())

                        ' Closes the entry element; the next WriteEndElement after the loop closes
                        ' the Team element.
                        xmlW.WriteEndElement()
                    Next
                    xmlW.WriteEndElement()
                End If
            Next

            xmlW.WriteEndDocument()
            ' The writer must be closed before the file is reopened for appending, so that all XML
            ' is flushed and the file is released.
            xmlW.Close()
            xmlW = Nothing

            ' Appends one line break after the closing root tag, so the file ends with a newline.
            Using sw2 As StreamWriter = File.AppendText(sFileName)
                sw2.WriteLine("")
            End Using

        End If
    End Sub

    ''' <summary>
    ''' Runs the database texture check when the button is clicked.
    ''' </summary>
    Private Sub btnCheckTextures_Click(sender As Object, e As EventArgs) Handles btnCheckTextures.Click

        Call CheckDbTextures()


    End Sub

    ''' <summary>
    ''' Saves the text of txtCheckResults to a file that the user picks, starting in ProgramPath
    ''' with "Report.text" as the default name.
    ''' </summary>
    Private Sub btnSaveReport_Click(sender As Object, e As EventArgs) Handles btnSaveReport.Click

        Dim FileDialog As SaveFileDialog
        FileDialog = New SaveFileDialog()

        FileDialog.InitialDirectory = ProgramPath
        FileDialog.FileName = "Report.text"

        If FileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            Dim cText As String = txtCheckResults.Text
            ' Any exception during the write is caught and its message is shown to the user.
            Try
                ' CreateText replaces any existing file of that name instead of appending to it.
                Dim fs As StreamWriter = File.CreateText(FileDialog.FileName)
                fs.Write(cText)
                fs.Flush()
                fs.Dispose()
            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try

        End If

        ' The dialog is disposed whether or not the user confirmed.
        FileDialog.Dispose()

    End Sub


End Class
End Namespace
