Imports BMSUtils
Imports BMSUtils.F4Structs

Namespace MissionCommander
''' <summary>
''' Picks a new type for a unit. ChangeWhat says which kind of unit: 0 battalion, 1 squadron,
''' 6 taskforce. The types are listed as "vehicle - unit (CT:n)", optionally only those in
''' service in the chosen year; Apply leaves the chosen class table index in CT.
''' </summary>
Partial Public Class fclsChangeBattalion

    Private L As New CampLib

    Public Property ChangeWhat As Integer
    Public Property OwnerNr As Integer
    Public Property classTableEntries As Falcon4EntityClassType()
    Public Property UnitDataEntries As UnitClassDataType()
    Public Property VehicleDataEntries As VehicleClassDataType()
    Public Property YearOn As Boolean
    Public Property YearSelected As Integer
    ''' <summary>Class table index of the chosen type, -1 when none is chosen.</summary>
    Public Property CT As Integer = -1

    ''' <summary>
    ''' True until Load has set the boxes: InitializeComponent's year range raises ValueChanged
    ''' before the caller has set the tables.
    ''' </summary>
    Private blnLoading As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub fclsChangeBattalion_Load(sender As Object, e As EventArgs) Handles Me.Load
        blnLoading = True
        If ChangeWhat = 0 Then Text = "Change Battalion type"
        If ChangeWhat = 1 Then Text = "Change Squadron type"
        If ChangeWhat = 6 Then Text = "Change Taskforce type"
        chbYearFilter.Checked = YearOn
        If YearSelected >= numYearSelected.Minimum And YearSelected <= numYearSelected.Maximum Then numYearSelected.Value = YearSelected
        blnLoading = False
        FillTypeList()
    End Sub

    Private Sub chbYearFilter_Click(sender As Object, e As EventArgs) Handles chbYearFilter.Click
        YearOn = chbYearFilter.Checked
        FillTypeList()
    End Sub

    Private Sub numYearSelected_ValueChanged(sender As Object, e As EventArgs) Handles numYearSelected.ValueChanged
        YearSelected = CInt(numYearSelected.Value)
        If Not blnLoading Then FillTypeList()
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        CT = GetCt(CStr(cboType.SelectedItem))
        If CT = -1 Then DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Lists the unit types of the kind: battalions class info 3,6,1; squadrons 2,6,3;
    ''' taskforces domain 4 with type 1.
    ''' </summary>
    Private Sub FillTypeList()
        cboType.Items.Clear()
        For i As Integer = 0 To UnitDataEntries.Length - 1
            Dim ClassNr As Integer = UnitDataEntries(i).Index
            If ClassNr < 0 Or ClassNr >= classTableEntries.Length Then Continue For
            Dim ci() As Byte = classTableEntries(ClassNr).vuClassData.classInfo_
            Dim blnKind As Boolean = False
            If ChangeWhat = 0 Then blnKind = (ci(0) = 3 And ci(1) = 6 And ci(2) = 1)
            If ChangeWhat = 1 Then blnKind = (ci(0) = 2 And ci(1) = 6 And ci(2) = 3)
            If ChangeWhat = 6 Then blnKind = (ci(0) = 4 And ci(2) = 1)
            If Not blnKind Then Continue For
            If chbYearFilter.Checked AndAlso Not InTimeSlot(i) Then Continue For
            Dim VehName As String = fclsMain.GetVehName(i)
            If VehName = "" OrElse VehName.EndsWith("*") Then Continue For
            cboType.Items.Add(VehName & " - " & L.FixName(New String(UnitDataEntries(i).Name)) & " (CT:" & ClassNr & ")")
        Next
        cboType.Sorted = True
        If cboType.Items.Count > 0 Then cboType.SelectedIndex = 0
    End Sub

    ''' <summary>In service in the selected year; an end year of 0 means still in service.</summary>
    Private Function InTimeSlot(ByVal UnitNr As Integer) As Boolean
        Dim FromYear As Integer = UnitDataEntries(UnitNr).InServiceStart
        Dim ToYear As Integer = UnitDataEntries(UnitNr).InServiceEnd
        If ToYear = 0 Then ToYear = 9999
        Return FromYear <= numYearSelected.Value AndAlso ToYear >= numYearSelected.Value
    End Function

    ''' <summary>The n of the "(CT:n)" ending of a list entry, -1 without one.</summary>
    Private Function GetCt(ByVal Item As String) As Integer
        If Item Is Nothing Then Return -1
        Dim Pos As Integer = Item.LastIndexOf("(CT:")
        If Pos = -1 Then Return -1
        Dim strCt As String = Item.Substring(Pos + 4).Replace(")", "")
        If IsNumeric(strCt) Then Return CInt(strCt)
        Return -1
    End Function

End Class
End Namespace
