Imports BMSUtils.F4Structs
Imports System.IO

Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Station ILS"

    ''' <summary>
    ''' One entry of the station/ILS list: the airbase (CampId), its TACAN, the radio frequencies
    ''' in kHz (251500 is 251.500 MHz), the ILS frequencies in 10 kHz (10950 is 109.50 MHz), the
    ''' sound fragments of tower, ground, approach and ATIS, and two comments.
    ''' </summary>
    Public Structure Stations
        Public CampId As Integer
        Public TCN_Channel As Integer
        Public TCN_Band As String
        Public TCN_Callsign As Integer
        Public TCN_Range As Integer
        Public TCN_Type As Integer
        Public UHF As Integer
        Public VHF As Integer
        Public GroundUHF As Integer
        Public ApproachUHF As Integer
        Public LsoUHF As Integer
        Public OpsUHF As Integer
        Public ATIS_freq_VHF As Integer
        Public ILS_1 As Integer
        Public ILS_2 As Integer
        Public ILS_3 As Integer
        Public ILS_4 As Integer
        Public towerFrag As Integer
        Public groundFrag As Integer
        Public approachFrag As Integer
        Public atisFrag As Integer
        Public Comment1 As String
        Public Comment2 As String
    End Structure

    Private Sub dgvStationsNew_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvStationsNew.MouseDoubleClick
        Dim Row As Integer = CType(sender.HitTest(e.X, e.Y), DataGridView.HitTestInfo).RowIndex
        If Row = -1 Then Exit Sub
        selDatagridStationRow = Row
        ' Column 0 holds the StationIls index, column 2 the CampId.
        OpenStation(False, CInt(dgvStationsNew(0, Row).Value), CInt(dgvStationsNew(2, Row).Value))
    End Sub

    ''' <summary>
    ''' A right click on a station row selects it and opens the station menu (Open, Add, Delete).
    ''' </summary>
    Private Sub dgvStationsNew_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvStationsNew.MouseClick
        Dim Row As Integer = CType(sender.HitTest(e.X, e.Y), DataGridView.HitTestInfo).RowIndex
        If e.Button <> Windows.Forms.MouseButtons.Right Or Row = -1 Then Exit Sub
        selDatagridStationRow = Row
        dgvStationsNew.CurrentCell = dgvStationsNew(0, Row)
        cmsStations.Show(dgvStationsNew, e.Location)
    End Sub

    ''' <summary>
    ''' Station menu Open.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Dim Row As Integer = selDatagridStationRow
        OpenStation(False, CInt(dgvStationsNew(0, Row).Value), CInt(dgvStationsNew(2, Row).Value))
    End Sub

    ''' <summary>
    ''' Station menu Add.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        OpenStation(True, -1, 0)
    End Sub

    Private Sub btnAddStation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddStation.Click
        OpenStation(True, -1, 0)
    End Sub

    ''' <summary>
    ''' Opens fclsStation on entry Nr (or a new entry when blnAdd) and refills the grid after OK.
    ''' </summary>
    Private Sub OpenStation(ByVal blnAdd As Boolean, ByVal Nr As Integer, ByVal CampId As Integer)
        Dim Station As New fclsStation
        Station.AddNew = blnAdd
        Station.Nr = Nr
        Station.CampId = CampId
        Station.StatlionsIls = StationIls
        Station.classTableEntries = classTableEntries
        Station.ObjectDataEntries = ObjectDataEntries
        Station.PtDataEntriesExtended = PtDataEntriesExtended
        Station.PtHeaderDataEntries = PtHeaderDataEntries
        Station.ObjectiveTable = ObjectiveTable
        If Station.ShowDialog() = Windows.Forms.DialogResult.OK Then
            StationIls = Station.StatlionsIls
            FillStations34()
        End If
    End Sub

    ''' <summary>
    ''' The stations are read and listed when their tab is first shown (the grid keeps the row
    ''' clicked, which Delete and Move act on, when the focus comes back to the tab).
    ''' </summary>
    Private Sub tabStationIls_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabStationIls.Enter
        If StationIls.Length = 0 Then
            ReadStations(campaigndir & "Station+Ils.dat")
            FillStations34()
        End If
    End Sub

    Private Sub btnSaveStations_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveStations.Click
        StationComments = txtStationComments.Text
        SaveStations(campaigndir & "Station+Ils.dat")
        MessageBox.Show(campaigndir & "Station+Ils.dat Saved OK", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Reads the station file into StationIls: the "#" lines before the first station are the
    ''' file's comments (StationComments); a station line holds CampId, TACAN channel, band,
    ''' callsign, range and type, UHF, VHF, GND, APP, LSO, OPS and ATIS in kHz, ILS 1 to 4 in
    ''' 10 kHz and the tower, ground, approach and ATIS sound fragments, split by tabs or spaces,
    ''' then "#" Comment1 and "#" Comment2. Lines with fewer fields are skipped.
    ''' </summary>
    Public Sub ReadStations(ByVal fName As String)
        ReDim StationIls(-1)
        StationComments = ""
        If Not File.Exists(fName) Then Exit Sub
        For Each strLine As String In File.ReadAllLines(fName)
            Dim Parts As String() = strLine.Split("#"c)
            Dim v As String() = Parts(0).Split(New Char() {" "c, CChar(vbTab)}, StringSplitOptions.RemoveEmptyEntries)
            If v.Length = 0 And StationIls.Length = 0 And Parts.Length > 1 Then
                StationComments = StationComments & strLine & vbCrLf
            ElseIf v.Length >= 21 Then
                Dim f As Integer() = Array.ConvertAll(v, Function(x) If(IsNumeric(x), CInt(x), 0))
                Dim S As Stations
                S.CampId = f(0) : S.TCN_Channel = f(1) : S.TCN_Band = v(2) : S.TCN_Callsign = f(3) : S.TCN_Range = f(4) : S.TCN_Type = f(5)
                S.UHF = f(6) : S.VHF = f(7) : S.GroundUHF = f(8) : S.ApproachUHF = f(9) : S.LsoUHF = f(10) : S.OpsUHF = f(11) : S.ATIS_freq_VHF = f(12)
                S.ILS_1 = f(13) : S.ILS_2 = f(14) : S.ILS_3 = f(15) : S.ILS_4 = f(16)
                S.towerFrag = f(17) : S.groundFrag = f(18) : S.approachFrag = f(19) : S.atisFrag = f(20)
                S.Comment1 = If(Parts.Length > 1, Parts(1).Trim(), "")
                S.Comment2 = If(Parts.Length > 2, Parts(2).Trim(), "")
                Array.Resize(StationIls, StationIls.Length + 1)
                StationIls(StationIls.Length - 1) = S
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes StationComments (each line as a "#" line) and StationIls in the layout ReadStations
    ''' reads, one station a line.
    ''' </summary>
    Public Sub SaveStations(ByVal fName As String)
        Dim Lines As New List(Of String)
        For Each strLine As String In If(StationComments, "").Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Lines.Add(If(strLine.TrimStart().StartsWith("#"), strLine, "# " & strLine))
        Next
        For Each S As Stations In StationIls
            Lines.Add(String.Join(vbTab, New Object() {S.CampId, S.TCN_Channel, S.TCN_Band, S.TCN_Callsign, S.TCN_Range, S.TCN_Type,
                      S.UHF, S.VHF, S.GroundUHF, S.ApproachUHF, S.LsoUHF, S.OpsUHF, S.ATIS_freq_VHF, S.ILS_1, S.ILS_2, S.ILS_3, S.ILS_4,
                      S.towerFrag, S.groundFrag, S.approachFrag, S.atisFrag}) & vbTab & "# " & S.Comment1 & vbTab & "# " & S.Comment2)
        Next
        File.WriteAllLines(fName, Lines)
    End Sub

    Private Sub btnShowDoubleReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowDoubleReport.Click
        MessageBox.Show(GetDoubleReport(), "Double frequencies", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnCheckDistIls_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCheckDistIls.Click
        MessageBox.Show(GetDistReport(3), "ILS distances", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnCheckDistVhf_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCheckDistVhf.Click
        MessageBox.Show(GetDistReport(2), "VHF distances", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnCheckDistUhf_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCheckDistUhf.Click
        MessageBox.Show(GetDistReport(1), "UHF distances", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Delete (button and station menu) takes the selected station out of the list.
    ''' </summary>
    Private Sub btnDeleteStation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteStation.Click, ToolStripMenuItem7.Click
        If dgvStationsNew.CurrentRow Is Nothing Then Exit Sub
        RemoveAt(StationIls, CInt(dgvStationsNew(0, dgvStationsNew.CurrentRow.Index).Value))
        selDatagridStationRow = Math.Min(dgvStationsNew.CurrentRow.Index, StationIls.Length - 1)
        FillStations34()
    End Sub

    Private Sub btnMoveStationUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveStationUp.Click
        MoveStation(-1)
    End Sub

    Private Sub btnMoveStationDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveStationDown.Click
        MoveStation(1)
    End Sub

    ''' <summary>
    ''' Swaps the selected station with the one above (Offset -1) or below (+1); the row moved
    ''' stays selected.
    ''' </summary>
    Private Sub MoveStation(ByVal Offset As Integer)
        If dgvStationsNew.CurrentRow Is Nothing Then Exit Sub
        Dim n As Integer = MoveEntry(StationIls, CInt(dgvStationsNew(0, dgvStationsNew.CurrentRow.Index).Value), Offset)
        If n < 0 Then Exit Sub
        selDatagridStationRow = n
        FillStations34()
    End Sub

    ''' <summary>
    ''' Fill Empty GND gives every station without a ground frequency its tower UHF.
    ''' </summary>
    Private Sub btnFillEmptyGnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFillEmptyGnd.Click
        For n As Integer = 0 To StationIls.Length - 1
            If StationIls(n).GroundUHF = 0 Then StationIls(n).GroundUHF = StationIls(n).UHF
        Next
        FillStations34()
    End Sub

    ''' <summary>
    ''' Fill Empty APP gives every station without an approach frequency its tower UHF.
    ''' </summary>
    Private Sub btnFillEmptyApp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFillEmptyApp.Click
        For n As Integer = 0 To StationIls.Length - 1
            If StationIls(n).ApproachUHF = 0 Then StationIls(n).ApproachUHF = StationIls(n).UHF
        Next
        FillStations34()
    End Sub

    Private Sub btnSaveTextStations_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveTextStations.Click
        SaveGridText(dgvStationsNew, "Stations.txt")
    End Sub

    ''' <summary>
    ''' Save TXT: writes a grid as it is shown, its column headers and then one line a row, the
    ''' cells split by tabs, to a text file the user picks.
    ''' </summary>
    Private Sub SaveGridText(ByVal dgv As DataGridView, ByVal strFileName As String)
        Dim FileDialog As New SaveFileDialog With {.InitialDirectory = ProgramPath, .FileName = strFileName, .Filter = "txt|*.txt"}
        If FileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim Lines As New List(Of String)
            Lines.Add(String.Join(vbTab, dgv.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.HeaderText)))
            For Each Row As DataGridViewRow In dgv.Rows
                Lines.Add(String.Join(vbTab, Row.Cells.Cast(Of DataGridViewCell)().Select(Function(c) Convert.ToString(c.Value))))
            Next
            File.WriteAllLines(FileDialog.FileName, Lines)
        End If
        FileDialog.Dispose()
    End Sub

    ''' <summary>
    ''' Lists every station radio frequency that CheckDoubleUhf/CheckDoubleVhf find elsewhere:
    ''' one line per field with the station index, its CampId, the field and the frequency.
    ''' </summary>
    Private Function GetDoubleReport() As String
        Dim Report As String = ""
        For n As Integer = 0 To StationIls.Length - 1
            With StationIls(n)
                Dim UhfFields As Integer() = { .UHF, .GroundUHF, .ApproachUHF, .LsoUHF, .OpsUHF}
                Dim UhfNames As String() = {"UHF", "GND", "APP", "LSO", "OPS"}
                For f As Integer = 0 To UhfFields.Length - 1
                    If CheckDoubleUhf(1, n, UhfFields(f)) > 0 Then
                        Report = Report & n & " (CampId " & .CampId & ") " & UhfNames(f) & " " & Format(UhfFields(f) / 1000, "#.000") & vbNewLine
                    End If
                Next
                If CheckDoubleVhf(1, n, .VHF) > 0 Then Report = Report & n & " (CampId " & .CampId & ") VHF " & Format(.VHF / 1000, "#.000") & vbNewLine
                If CheckDoubleVhf(2, n, .ATIS_freq_VHF) > 0 Then Report = Report & n & " (CampId " & .CampId & ") ATIS " & Format(.ATIS_freq_VHF / 1000, "#.000") & vbNewLine
            End With
        Next
        If Report = "" Then Report = "No double frequencies found"
        Return Report
    End Function

    ''' <summary>
    ''' Lists the pairs of stations that share a UHF (intKind 1), VHF (2) or ILS (3) frequency with
    ''' the distance between their objectives in nm, nearest first within each frequency.
    ''' </summary>
    Private Function GetDistReport(ByVal intKind As Integer) As String
        Dim Report As String = ""
        For a As Integer = 0 To StationIls.Length - 1
            For b As Integer = a + 1 To StationIls.Length - 1
                For Each Freq As Integer In SharedFrequencies(intKind, StationIls(a), StationIls(b))
                    Dim ObjA As Integer = GetObjNrByCampId(StationIls(a).CampId)
                    Dim ObjB As Integer = GetObjNrByCampId(StationIls(b).CampId)
                    Dim strDist As String = "?"
                    If ObjA <> -1 And ObjB <> -1 Then
                        ' Objective x and y are in km.
                        Dim dx As Double = ObjectiveTable(ObjA).x - ObjectiveTable(ObjB).x
                        Dim dy As Double = ObjectiveTable(ObjA).y - ObjectiveTable(ObjB).y
                        strDist = Format(Math.Sqrt(dx * dx + dy * dy) / 1.852, "0") & " nm"
                    End If
                    Report = Report & Format(Freq / If(intKind = 3, 100, 1000), If(intKind = 3, "#.00", "#.000")) & ": CampId " &
                             StationIls(a).CampId & " - CampId " & StationIls(b).CampId & ", " & strDist & vbNewLine
                Next
            Next
        Next
        If Report = "" Then Report = "No shared frequencies found"
        Return Report
    End Function

    ''' <summary>
    ''' The non-zero UHF (intKind 1: tower, ground, approach, LSO and OPS), VHF (intKind 2: tower
    ''' and ATIS) or ILS (intKind 3) frequencies both stations use.
    ''' </summary>
    Private Function SharedFrequencies(ByVal intKind As Integer, ByVal A As Stations, ByVal B As Stations) As List(Of Integer)
        Dim FreqA As Integer() = StationFrequencies(intKind, A)
        Dim FreqB As Integer() = StationFrequencies(intKind, B)
        Dim Found As New List(Of Integer)
        For Each f As Integer In FreqA
            If f <> 0 AndAlso Array.IndexOf(FreqB, f) >= 0 AndAlso Not Found.Contains(f) Then Found.Add(f)
        Next
        Return Found
    End Function

    Private Function StationFrequencies(ByVal intKind As Integer, ByVal S As Stations) As Integer()
        Select Case intKind
            Case 1 : Return {S.UHF, S.GroundUHF, S.ApproachUHF, S.LsoUHF, S.OpsUHF}
            Case 2 : Return {S.VHF, S.ATIS_freq_VHF}
            Case Else : Return {S.ILS_1, S.ILS_2, S.ILS_3, S.ILS_4}
        End Select
    End Function

    ''' <summary>
    ''' Checks a UHF frequency in kHz: -1 no frequency (0), 0 OK, 1 not on the 25 kHz raster,
    ''' 2 below 225.000, 3 above 399.975, 4 the guard frequency 243.000.
    ''' </summary>
    Public Function CheckValidUHF(ByVal Freq As Integer) As Integer
        If Freq = 0 Then Return -1
        If Freq < 225000 Then Return 2
        If Freq > 399975 Then Return 3
        If Freq Mod 25 <> 0 Then Return 1
        If Freq = 243000 Then Return 4
        Return 0
    End Function

    ''' <summary>
    ''' Checks a VHF frequency in kHz: -1 no frequency (0), 0 OK, 1 not valid (off the 25 kHz
    ''' raster, or between the two bands), 2 too low, 3 above 144.000, 4 the guard frequency
    ''' 121.500, 7 the pilot to pilot frequency 123.450. The band is 118.000 to 144.000; from
    ''' version 36 build 23140 on, 30.000 to 61.000 is valid too.
    ''' </summary>
    Public Function CheckValidVHF(ByVal Freq As Integer) As Integer
        Dim blnLowBand As Boolean = MinorPart >= 36 And Build >= 23140
        If Freq = 0 Then Return -1
        If Freq > 144000 Then Return 3
        If Freq < 118000 Then
            If Not blnLowBand Or Freq < 30000 Then Return 2
            If Freq > 61000 Then Return 1
        End If
        If Freq Mod 25 <> 0 Then Return 1
        If Freq = 121500 Then Return 4
        If Freq = 123450 Then Return 7
        Return 0
    End Function

    ''' <summary>
    ''' Checks an ILS frequency in 10 kHz: 2 no ILS (0), 0 OK, 1 not valid. Localizer channels are
    ''' 108.10 to 111.95 with an odd tenth (108.10, 108.15, 108.30 ...).
    ''' </summary>
    Public Function CheckValidILS(ByVal Freq As Integer) As Integer
        If Freq = 0 Then Return 2
        If Freq < 10810 Or Freq > 11195 Then Return 1
        If Freq Mod 5 <> 0 Or (Freq \ 10) Mod 2 <> 1 Then Return 1
        Return 0
    End Function

    ''' <summary>
    ''' Whether UHF frequency Freq of station StationNr is used elsewhere: 9 by a UHF field (UHF,
    ''' GND, APP, LSO, OPS) of another station, 8 as a flight radio UHF, 10 as a flight radio
    ''' backup UHF; 0 when it is not (or Freq is 0). Kind 1 checks all these lists.
    ''' </summary>
    Public Function CheckDoubleUhf(ByVal Kind As Integer, ByVal StationNr As Integer, ByVal Freq As Integer) As Integer
        If Freq = 0 Then Return 0
        For i As Integer = 0 To StationIls.Length - 1
            If i <> StationNr Then
                With StationIls(i)
                    If Array.IndexOf(New Integer() { .UHF, .GroundUHF, .ApproachUHF, .LsoUHF, .OpsUHF}, Freq) >= 0 Then Return 9
                End With
            End If
        Next
        If Kind = 1 Then
            For i As Integer = 0 To FltRadio.Length - 1
                If RadioFreq(FltRadio(i).Uhf) = Freq Then Return 8
            Next
            For i As Integer = 0 To FltRadio.Length - 1
                If RadioFreq(FltRadio(i).UhfBackup) = Freq Then Return 10
            Next
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Whether VHF frequency Freq of station StationNr, its tower (Kind 1) or ATIS (Kind 2)
    ''' frequency, is used elsewhere: 9 as the tower or ATIS frequency of another station or as
    ''' the other one of its own, 8 as a flight radio VHF; 0 when it is not (or Freq is 0).
    ''' </summary>
    Public Function CheckDoubleVhf(ByVal Kind As Integer, ByVal StationNr As Integer, ByVal Freq As Integer) As Integer
        If Freq = 0 Then Return 0
        For i As Integer = 0 To StationIls.Length - 1
            If StationIls(i).VHF = Freq And Not (i = StationNr And Kind = 1) Then Return 9
            If StationIls(i).ATIS_freq_VHF = Freq And Not (i = StationNr And Kind = 2) Then Return 9
        Next
        For i As Integer = 0 To FltRadio.Length - 1
            If RadioFreq(FltRadio(i).Vhf) = Freq Then Return 8
        Next
        Return 0
    End Function

    ''' <summary>
    ''' A flight radio frequency as kHz; "NONE", empty or other text gives 0.
    ''' </summary>
    Private Function RadioFreq(ByVal Value As String) As Integer
        If IsNumeric(Value) Then Return CInt(Value)
        Return 0
    End Function

    ''' <summary>
    ''' Index in ObjectiveTable of the objective with this CampId; -1 when there is none.
    ''' </summary>
    Public Function GetObjNrByCampId(ByVal CampId As Integer) As Integer
        For i As Integer = 0 To ObjectiveTable.Length - 1
            If ObjectiveTable(i).campId = CampId Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Runway designator of a heading in degrees: the heading in tens, 36 for north, two digits,
    ''' with L or R from LtRt (negative left, positive right). 45 and -1 give "05L".
    ''' </summary>
    Public Function GetRwyName(ByVal Heading As Single, ByVal LtRt As Integer) As String
        Dim intNr As Integer = CInt(Math.Round(Heading / 10, MidpointRounding.AwayFromZero)) Mod 36
        If intNr <= 0 Then intNr += 36
        Dim strName As String = Format(intNr, "00")
        If LtRt < 0 Then
            strName = strName & "L"
        ElseIf LtRt > 0 Then
            strName = strName & "R"
        End If
        Return strName
    End Function

    ''' <summary>
    ''' Index in Rwys of the runway shown in ILS slot Rwy: slots 1 and 2 take the second and first
    ''' runway with Prio 0, slots 3 and 4 the second and first with Prio 1; -1 when there is none.
    ''' </summary>
    Public Function GetRwyPrio(ByVal Rwys As Runway(), ByVal Rwy As Integer) As Integer
        If Rwy < 1 Or Rwy > 4 Then Return -1
        Dim Prio As Integer = If(Rwy <= 2, 0, 1)
        Dim intSkip As Integer = If(Rwy Mod 2 = 1, 1, 0)
        For i As Integer = 0 To Rwys.Length - 1
            If Rwys(i).Prio = Prio Then
                If intSkip = 0 Then Return i
                intSkip -= 1
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' The runways of the airbase with this CampId from its point headers: Prio, Heading, LtRt and
    ''' texIdx of every runway header (type 1), its touch-down and take-off points, and the corners
    ''' of the matching corner headers (type 8). Empty when the objective has no runways.
    ''' </summary>
    Public Function GetRwys(ByVal CampId As Integer) As Runway()
        Dim Rwys As Runway() = New Runway() {}
        Dim ObjectiveNr As Integer = GetObjNrByCampId(CampId)
        If ObjectiveNr = -1 Then Return Rwys
        Dim etype As Integer = ObjectiveTable(ObjectiveNr).entityType - ENTITY_TYPE_OFFSET
        If etype <= 0 Or etype >= classTableEntries.Length Then Return Rwys
        Dim classnr As Integer = classTableEntries(etype).vuClassData.classInfo_(VU_TYPE)
        If classnr <> 1 And classnr <> 2 Then Return Rwys
        Dim ptDataIdx As Integer = ObjectDataEntries(classTableEntries(etype).dataType).PtDataIndex
        If ptDataIdx < 0 Then Return Rwys

        For Pass As Integer = 1 To 2
            For i As Integer = ptDataIdx To Math.Min(ptDataIdx + 10, PtHeaderDataEntries.Length - 1)
                Dim Hdr As PtHeaderDataType = PtHeaderDataEntries(i)
                If Pass = 1 And Hdr.type = 1 Then
                    Dim Rwy As Runway
                    Rwy.Prio = Hdr.runwayNum
                    Rwy.Heading = Hdr.data
                    Rwy.LtRt = Hdr.ltrt
                    Rwy.texIdx = Hdr.texIdx
                    ReDim Rwy.RwyPt(3)
                    For n As Integer = Hdr.first To Hdr.first + Hdr.count - 1
                        If PtDataEntriesExtended(n).type = 1 Then
                            Rwy.RunwayPt.FeetX = PtDataEntriesExtended(n).xOffset
                            Rwy.RunwayPt.FeetY = PtDataEntriesExtended(n).yOffset
                            Rwy.RunwayPt.Type = 1
                        ElseIf PtDataEntriesExtended(n).type = 2 Then
                            Rwy.TakeoffPt.FeetX = PtDataEntriesExtended(n).xOffset
                            Rwy.TakeoffPt.FeetY = PtDataEntriesExtended(n).yOffset
                            Rwy.TakeoffPt.Type = 2
                        End If
                    Next
                    Array.Resize(Rwys, Rwys.Length + 1)
                    Rwys(Rwys.Length - 1) = Rwy
                ElseIf Pass = 2 And Hdr.type = 8 Then
                    For k As Integer = 0 To Rwys.Length - 1
                        If Rwys(k).Prio = Hdr.runwayNum Then
                            Dim RwyPtNr As Integer = 0
                            For n As Integer = Hdr.first To Hdr.first + Hdr.count - 1
                                If PtDataEntriesExtended(n).type = 8 AndAlso RwyPtNr < 4 Then
                                    Rwys(k).RwyPt(RwyPtNr).FeetX = PtDataEntriesExtended(n).xOffset
                                    Rwys(k).RwyPt(RwyPtNr).FeetY = PtDataEntriesExtended(n).yOffset
                                    RwyPtNr += 1
                                End If
                            Next
                        End If
                    Next
                End If
                If Hdr.nextHeader = 0 Then Exit For
            Next
        Next
        Return Rwys
    End Function

#End Region

End Class
End Namespace
