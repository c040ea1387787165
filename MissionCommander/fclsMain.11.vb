' Rebuilds the stations grid from the StationIls array, one row per entry, and colours its cells
' to show the results of the frequency and TACAN checks. For each station it looks up the
' objective and its class type, runs the range checks and then the duplicate checks, and formats
' frequencies and ILS values for display, prefixing runway names. The legend labels are painted
' with the same colours as the cells, so each cell colour can be matched to its meaning. After the
' loop, the previously selected row is selected again, and failures in that step are ignored.
Imports System.Math
Imports BMSUtils
Imports BMSUtils.F4Utils

Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Text copied into txtStationComments each time FillStations34 runs; it is assigned outside
    ''' this method.
    ''' </summary>
    Dim StationComments As String
    ''' <summary>
    ''' Row index that FillStations34 selects again after rebuilding the grid; a value past the last
    ''' row is ignored by the Try block at the end.
    ''' </summary>
    Private selDatagridStationRow As Integer


#Region " Menu Stations 34 "


    ''' <summary>
    ''' Clears and refills dgvStationsNew from StationIls. Row n of the grid always holds
    ''' StationIls(n), because rows are appended in loop order after a clear. The colouring code
    ''' depends on that when it addresses cells as dgvStationsNew(column, n).
    ''' </summary>
    Private Sub FillStations34()
        Dim idx As Integer
        Dim ci As Integer
        Dim ct As Integer
        Dim stroname As String
        Dim strUHF As String
        Dim strILS1 As String
        Dim strILS2 As String
        Dim strILS3 As String
        Dim strILS4 As String
        Dim strVhf As String
        Dim strGndUHF As String
        Dim strAppUHF As String
        Dim strLsoUHF As String
        Dim strOpsUHF As String
        Dim strAtisFreqVHF As String

        ' These colours are used both for the legend labels below and for cell backgrounds.
        ' Changing one here keeps the legend and the grid in step, but the literal Color.Orange,
        ' Color.LightGreen and Color.LightBlue uses further down will not follow.
        Dim cellColor1 As Color = Color.Red
        Dim cellColor2 As Color = Color.Orange
        Dim cellColor3 As Color = Color.LightGreen
        Dim cellColor4 As Color = Color.LightSeaGreen
        Dim cellColor5 As Color = Color.LightCoral

        txtStationComments.Text = StationComments
        lblOutOfRange.BackColor = cellColor1
        lblReserved.BackColor = cellColor2
        lblTwrGndApp.BackColor = Color.LightBlue
        lblFoundInStationIls.BackColor = cellColor3
        lblFltRadio.BackColor = cellColor4
        lblAtisTower.BackColor = cellColor5

        ' Clearing first makes the grid row index equal to n for every row added in the loop.
        dgvStationsNew.Rows.Clear()
        For n As Integer = 0 To StationIls.Length - 1
            ' Only an idx above 0 gets a class type; idx 0 or -1 leaves ct at 0. An idx of 0 still
            ' gets a name below, because only -1 suppresses the name lookup.
            idx = GetObjNrByCampId(StationIls(n).CampId)
            If idx > 0 Then
                ct = 0
                'get the type
                ci = GetObjCt(ObjectiveTable(idx).id)
                ' Bounds check on the class index. An out-of-range ci leaves ct at 0, and then no
                ' frequency cell in this row is coloured, since colouring below needs ct 1 or 2.
                If ci >= 0 And ci < Me.classTableEntries.Length Then ct = Me.classTableEntries(ci).vuClassData.classInfo_(VU_TYPE)
            Else
                ct = 0
            End If
            stroname = ""
            If idx <> -1 Then
                stroname = GetObjTName(ObjectiveTable(idx).id)
            End If

            ' Each check returns an integer code that selects a cell colour further down. The
            ' codes used are -1, 1 to 3, 4 to 7, 8, 9 and 10; 0 and any other value leave the cell
            ' unstyled.
            Dim intUhfCheck As Integer = CheckValidUHF(StationIls(n).UHF)
            Dim intVhfCheck As Integer = CheckValidVHF(StationIls(n).VHF)
            Dim intAtisVhfCheck As Integer = CheckValidVHF(StationIls(n).ATIS_freq_VHF)
            Dim intGndUhfCheck As Integer = CheckValidUHF(StationIls(n).GroundUHF)
            Dim intAppUhfCheck As Integer = CheckValidUHF(StationIls(n).ApproachUHF)
            Dim intLsoUhfCheck As Integer = CheckValidUHF(StationIls(n).LsoUHF)
            Dim intOpsUhfCheck As Integer = CheckValidUHF(StationIls(n).OpsUHF)
            Dim intIls1Check As Integer = CheckValidILS(StationIls(n).ILS_1)
            Dim intIls2Check As Integer = CheckValidILS(StationIls(n).ILS_2)
            Dim intIls3Check As Integer = CheckValidILS(StationIls(n).ILS_3)
            Dim intIls4Check As Integer = CheckValidILS(StationIls(n).ILS_4)
            ' Duplicate checks run only when the range check returned 0, so a range result always
            ' wins over a duplicate result. ATIS passes 2 as the first argument, and every other
            ' frequency passes 1.
            If intVhfCheck = 0 Then intVhfCheck = CheckDoubleVhf(1, n, StationIls(n).VHF)
            If intAtisVhfCheck = 0 Then intAtisVhfCheck = CheckDoubleVhf(2, n, StationIls(n).ATIS_freq_VHF)
            If intUhfCheck = 0 Then intUhfCheck = CheckDoubleUhf(1, n, StationIls(n).UHF)
            If intGndUhfCheck = 0 Then intGndUhfCheck = CheckDoubleUhf(1, n, StationIls(n).GroundUHF)
            If intAppUhfCheck = 0 Then intAppUhfCheck = CheckDoubleUhf(1, n, StationIls(n).ApproachUHF)
            If intLsoUhfCheck = 0 Then intLsoUhfCheck = CheckDoubleUhf(1, n, StationIls(n).LsoUHF)
            If intOpsUhfCheck = 0 Then intOpsUhfCheck = CheckDoubleUhf(1, n, StationIls(n).OpsUHF)

            ' A stored 0 shows as an empty cell. Otherwise the value is divided by 1000 and shown
            ' with three decimals, so 251000 becomes "251.000". The "#" means values under 1000
            ' lose the leading zero, so 500 shows as ".500".
            If StationIls(n).UHF = 0 Then
                strUHF = ""
            Else
                strUHF = Format(StationIls(n).UHF / 1000, "#.000")
            End If

            If StationIls(n).VHF = 0 Then
                strVhf = ""
            Else
                strVhf = Format(StationIls(n).VHF / 1000, "#.000")
            End If

            If StationIls(n).GroundUHF = 0 Then
                strGndUHF = ""
            Else
                strGndUHF = Format(StationIls(n).GroundUHF / 1000, "#.000")
            End If

            If StationIls(n).ApproachUHF = 0 Then
                strAppUHF = ""
            Else
                strAppUHF = Format(StationIls(n).ApproachUHF / 1000, "#.000")
            End If

            If StationIls(n).LsoUHF = 0 Then
                strLsoUHF = ""
            Else
                strLsoUHF = Format(StationIls(n).LsoUHF / 1000, "#.000")
            End If

            If StationIls(n).OpsUHF = 0 Then
                strOpsUHF = ""
            Else
                strOpsUHF = Format(StationIls(n).OpsUHF / 1000, "#.000")
            End If

            If StationIls(n).ATIS_freq_VHF = 0 Then
                strAtisFreqVHF = ""
            Else
                strAtisFreqVHF = Format(StationIls(n).ATIS_freq_VHF / 1000, "#.000")
            End If

            Dim i As Integer
            ' Runways of the station's campaign objective. GetRwyPrio returns an index into
            ' objRwys for the given priority (1 to 4), or -1 when none is found.
            Dim objRwys() As F4Structs.Runway = GetRwys(StationIls(n).CampId)
            i = GetRwyPrio(objRwys, 1)
            Dim name1 As String
            If i <> -1 Then
                ' With a runway found, the ILS value is divided by 100 with two decimals, so 10950
                ' gives "109.50". For non-carrier objectives the runway name is prefixed, giving
                ' "name, 109.50". A zero ILS still gets the prefix, leaving "name, " with an empty
                ' value.
                name1 = GetRwyName(objRwys(i).Heading, objRwys(i).LtRt)
                If StationIls(n).ILS_1 = 0 Then
                    strILS1 = ""
                Else
                    strILS1 = Format(StationIls(n).ILS_1 / 100, "#.00")
                End If
                If Not IsCarrierObjective(idx) Then
                    strILS1 = name1 & ", " & strILS1
                End If
            Else
                ' No runway for this priority: only the formatted ILS value is shown, with no
                ' name, whether or not the objective is a carrier.
                If StationIls(n).ILS_1 = 0 Then
                    strILS1 = ""
                Else
                    strILS1 = Format(StationIls(n).ILS_1 / 100, "#.00")
                End If
            End If
            ' Same pattern as ILS_1, for runway priority 2.
            i = GetRwyPrio(objRwys, 2)
            Dim name2 As String
            If i <> -1 Then
                name2 = GetRwyName(objRwys(i).Heading, objRwys(i).LtRt)
                If StationIls(n).ILS_2 = 0 Then
                    strILS2 = ""
                Else
                    strILS2 = Format(StationIls(n).ILS_2 / 100, "#.00")
                End If
                If Not IsCarrierObjective(idx) Then
                    strILS2 = name2 & ", " & strILS2
                End If
            Else
                If StationIls(n).ILS_2 = 0 Then
                    strILS2 = ""
                Else
                    strILS2 = Format(StationIls(n).ILS_2 / 100, "#.00")
                End If
            End If
            ' Same pattern as ILS_1, for runway priority 3.
            i = GetRwyPrio(objRwys, 3)
            Dim name3 As String
            If i <> -1 Then
                name3 = GetRwyName(objRwys(i).Heading, objRwys(i).LtRt)
                If StationIls(n).ILS_3 = 0 Then
                    strILS3 = ""
                Else
                    strILS3 = Format(StationIls(n).ILS_3 / 100, "#.00")
                End If
                If Not IsCarrierObjective(idx) Then
                    strILS3 = name3 & ", " & strILS3
                End If
            Else
                If StationIls(n).ILS_3 = 0 Then
                    strILS3 = ""
                Else
                    strILS3 = Format(StationIls(n).ILS_3 / 100, "#.00")
                End If
            End If
            ' Same pattern as ILS_1, for runway priority 4.
            i = GetRwyPrio(objRwys, 4)
            Dim name4 As String
            If i <> -1 Then
                name4 = GetRwyName(objRwys(i).Heading, objRwys(i).LtRt)
                If StationIls(n).ILS_4 = 0 Then
                    strILS4 = ""
                Else
                    strILS4 = Format(StationIls(n).ILS_4 / 100, "#.00")
                End If
                If Not IsCarrierObjective(idx) Then
                    strILS4 = name4 & ", " & strILS4
                End If
            Else
                If StationIls(n).ILS_4 = 0 Then
                    strILS4 = ""
                Else
                    strILS4 = Format(StationIls(n).ILS_4 / 100, "#.00")
                End If
            End If

            ' Column positions follow this argument order, and the colouring below relies on them:
            ' 0 is n (the StationIls index), 3 channel, 4 band, 6 range, 7 type, 8 UHF, 9 VHF, 10
            ' ground UHF, 11 approach UHF, 12 LSO UHF, 13 ops UHF, 14 ATIS VHF, and 15 to 18 the
            ' ILS strings.
            dgvStationsNew.Rows.Add(n, stroname, StationIls(n).CampId, StationIls(n).TCN_Channel, StationIls(n).TCN_Band, _
                                    StationIls(n).TCN_Callsign, StationIls(n).TCN_Range, StationIls(n).TCN_Type, _
                                    strUHF, strVhf, strGndUHF, strAppUHF, strLsoUHF, strOpsUHF, strAtisFreqVHF, strILS1, strILS2, strILS3, strILS4, _
                                    StationIls(n).Comment1, StationIls(n).Comment2)

            'Check if a Tacan channel is illegal
            If StationIls(n).TCN_Channel < 1 Or StationIls(n).TCN_Channel > 126 Then
                ' Allowed channels are 1 to 126, so 0 or 127 turns the channel cell red. Each
                ' styling step moves CurrentCell onto the cell and then sets that cell's own
                ' style. The last move is overridden by the selection restore after the loop.
                dgvStationsNew.CurrentCell = dgvStationsNew(3, n)
                dgvStationsNew.CurrentCell.Style.BackColor = cellColor1
            End If

            'Check TACAN band - X or Y
            If StationIls(n).TCN_Band = "X" Then
                ' Only "X" is green; "Y", an empty band or any other text is blue.
                dgvStationsNew.CurrentCell = dgvStationsNew(4, n)
                dgvStationsNew.CurrentCell.Style.BackColor = Color.LightGreen
            Else
                dgvStationsNew.CurrentCell = dgvStationsNew(4, n)
                dgvStationsNew.CurrentCell.Style.BackColor = Color.LightBlue
            End If

            'Check TACAN range - all 0
            If StationIls(n).TCN_Range < 1 Then
                ' A range of 0 or below is marked light yellow.
                dgvStationsNew.CurrentCell = dgvStationsNew(6, n)
                dgvStationsNew.CurrentCell.Style.BackColor = Color.LightYellow
            End If

            'Check TACAN mode
            If StationIls(n).TCN_Type > 1 Then
                ' Type values above 1 are marked red; 0 and 1 stay unstyled.
                dgvStationsNew.CurrentCell = dgvStationsNew(7, n)
                dgvStationsNew.CurrentCell.Style.BackColor = Color.Red
            End If

            ' Frequency cells are coloured only for class types 1 and 2. Every other type,
            ' including the 0 set for an unknown objective, leaves columns 8 to 14 in the default
            ' colour.
            If ct = 1 Or ct = 2 Then
                ' Mapping from code to colour: -1 light yellow; 1 to 3 the out-of-range colour; 4
                ' to 7 orange (same as the reserved colour); 8 and 10 the flight-radio colour; 9
                ' the found-in-StationIls colour. For example, a code of 5 paints column 8 orange.
                If intUhfCheck = -1 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(8, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = Color.LightYellow
                ElseIf intUhfCheck > 0 And intUhfCheck <= 3 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(8, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor1
                ElseIf intUhfCheck > 3 And intUhfCheck <= 7 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(8, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = Color.Orange
                ElseIf intUhfCheck = 8 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(8, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor4
                ElseIf intUhfCheck = 9 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(8, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor3
                ElseIf intUhfCheck = 10 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(8, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor4
                End If
                ' VHF uses the same mapping except that 9 takes the ATIS/tower colour, and there
                ' is no case for 10, so a 10 leaves the VHF cell unstyled.
                If intVhfCheck = -1 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(9, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = Color.LightYellow
                ElseIf intVhfCheck > 0 And intVhfCheck <= 3 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(9, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor1
                ElseIf intVhfCheck > 3 And intVhfCheck <= 7 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(9, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor2
                ElseIf intVhfCheck = 8 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(9, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor4
                ElseIf intVhfCheck = 9 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(9, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor5
                End If
                'ground UHF
                If intGndUhfCheck = -1 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(10, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = Color.LightYellow
                ElseIf intGndUhfCheck > 0 And intGndUhfCheck <= 3 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(10, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor1
                ElseIf intGndUhfCheck > 3 And intGndUhfCheck <= 7 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(10, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor2
                ElseIf intGndUhfCheck = 8 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(10, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor4
                ElseIf intGndUhfCheck = 9 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(10, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor3
                ElseIf intGndUhfCheck = 10 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(10, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor4
                End If
                'approach UHF
                If intAppUhfCheck = -1 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(11, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = Color.LightYellow
                ElseIf intAppUhfCheck > 0 And intAppUhfCheck <= 3 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(11, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor1
                ElseIf intAppUhfCheck > 3 And intAppUhfCheck <= 7 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(11, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor2
                ElseIf intAppUhfCheck = 8 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(11, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor4
                ElseIf intAppUhfCheck = 9 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(11, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor3
                ElseIf intAppUhfCheck = 10 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(11, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor4
                End If
                'LSO UHF
                If intLsoUhfCheck = -1 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(12, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = Color.LightYellow
                ElseIf intLsoUhfCheck > 0 And intLsoUhfCheck <= 3 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(12, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor1
                ElseIf intLsoUhfCheck > 3 And intLsoUhfCheck <= 7 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(12, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor2
                ElseIf intLsoUhfCheck = 8 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(12, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor4
                ElseIf intLsoUhfCheck = 9 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(12, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor3
                ElseIf intLsoUhfCheck = 10 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(12, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor4
                End If
                'OPS UHF
                If intOpsUhfCheck = -1 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(13, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = Color.LightYellow
                ElseIf intOpsUhfCheck > 0 And intOpsUhfCheck <= 3 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(13, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor1
                ElseIf intOpsUhfCheck > 3 And intOpsUhfCheck <= 7 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(13, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor2
                ElseIf intOpsUhfCheck = 8 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(13, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor4
                ElseIf intOpsUhfCheck = 9 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(13, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor3
                ElseIf intOpsUhfCheck = 10 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(13, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor4
                End If
                'ATIS freq VHF
                If intAtisVhfCheck = -1 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(14, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = Color.LightYellow
                ElseIf intAtisVhfCheck > 0 And intAtisVhfCheck <= 3 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(14, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor1
                ElseIf intAtisVhfCheck > 3 And intAtisVhfCheck <= 7 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(14, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor2
                ElseIf intAtisVhfCheck = 8 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(14, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor4
                ElseIf intAtisVhfCheck = 9 Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(14, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = cellColor5
                End If
                ' These run after the code-based colouring, so a tower UHF equal to the ground or
                ' approach UHF repaints both cells light blue, the tower/ground/approach legend
                ' colour. Two zero frequencies also count as equal and are painted this way.
                If StationIls(n).UHF = StationIls(n).GroundUHF Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(8, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = Color.LightBlue
                    dgvStationsNew.CurrentCell = dgvStationsNew(10, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = Color.LightBlue
                End If
                If StationIls(n).UHF = StationIls(n).ApproachUHF Then
                    dgvStationsNew.CurrentCell = dgvStationsNew(8, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = Color.LightBlue
                    dgvStationsNew.CurrentCell = dgvStationsNew(11, n)
                    dgvStationsNew.CurrentCell.Style.BackColor = Color.LightBlue
                End If
            End If

            ' ILS cells are flagged for every class type, not only 1 and 2, and only for code 1;
            ' any other code leaves them unstyled.
            If intIls1Check = 1 Then
                dgvStationsNew.CurrentCell = dgvStationsNew(15, n)
                dgvStationsNew.CurrentCell.Style.BackColor = cellColor1
            End If
            If intIls2Check = 1 Then
                dgvStationsNew.CurrentCell = dgvStationsNew(16, n)
                dgvStationsNew.CurrentCell.Style.BackColor = cellColor1
            End If
            If intIls3Check = 1 Then
                dgvStationsNew.CurrentCell = dgvStationsNew(17, n)
                dgvStationsNew.CurrentCell.Style.BackColor = cellColor1
            End If
            If intIls4Check = 1 Then
                dgvStationsNew.CurrentCell = dgvStationsNew(18, n)
                dgvStationsNew.CurrentCell.Style.BackColor = cellColor1
            End If
        Next
        ' Restores the earlier selection and moves the current cell to column 0 of that row. An
        ' empty grid or a stored index past the last row throws, and the empty Catch leaves the
        ' selection where the colouring loop put it.
        Try
            dgvStationsNew.Rows(Me.selDatagridStationRow).Selected = True
            dgvStationsNew.CurrentCell = dgvStationsNew.Rows(Me.selDatagridStationRow).Cells(0)
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
End Namespace
