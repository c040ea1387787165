' Cross-checks the unit and object data tables against the shared class table, writes any
' mismatches to the results text box, and lets the user read one cell of the first campaign's
' packed map. Both check handlers follow an entry's Index into classTableEntries, use that
' record's dataType as an index back into the same data array, and report the entry when this
' round trip lands on a different Index. The map viewer reads the low four bits of one map byte as
' a team number.
Option Explicit On
Imports System.Math
Imports System.ComponentModel
Imports BMSUtils
Imports MissionCommander.ObjectiveClass
Imports MissionCommander.OrderOfBattleDefinition
Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Object records checked by btnObjCt_Click; each supplies an Index into classTableEntries and
    ''' a character-array Name.
    ''' </summary>
    Public ObjectDataEntries() As F4Structs.ObjClassDataType



    Private Sub btnUniCt_Click(sender As Object, e As EventArgs) Handles btnUniCt.Click
        'CT dataType should be the UnitID.  That number is the index to the unitclassdatatable [untypedndx]
        Dim CTndx As Integer
        Dim CTname As String
        Dim CTdataType As Integer
        Dim UnitIndex As Integer
        Dim Ustr As String
        Dim s As String = ""
        ' Round trip example: entry 5 has Index 120, and classTableEntries(120).dataType is 5, so
        ' UnitDataEntries(5).Index is 120 again and nothing is reported.
        For u As Integer = 0 To UnitDataEntries.Length - 1
            CTndx = UnitDataEntries(u).Index
            CTname = L.FixName(New String(UnitDataEntries(u).Name))
            CTdataType = classTableEntries(CTndx).dataType
            UnitIndex = UnitDataEntries(CTdataType).Index
            Ustr = L.FixName(New String(UnitDataEntries(CTdataType).Name))
            If CTndx <> UnitIndex Then
                s = s & "No match: Vcl: " & u & " " & CTname & " CT: " & CTndx & " --- CT is Unit: " & CTdataType & " " & Ustr & " with CT: " & UnitIndex & vbCrLf
            End If
        Next
        ' An empty text box means every entry round-tripped.
        txtCheckResults.Text = s
    End Sub

    Private Sub btnObjCt_Click(sender As Object, e As EventArgs) Handles btnObjCt.Click
        Dim CTndx As Integer
        Dim CTname As String
        Dim CTdataType As Integer
        Dim ObjIndex As Integer
        Dim Ustr As String
        Dim s As String = ""
        ' Same round trip as the unit check, but the dataType indexes ObjectDataEntries.
        For u As Integer = 0 To ObjectDataEntries.Length - 1
            CTndx = ObjectDataEntries(u).Index
            CTname = L.FixName(New String(ObjectDataEntries(u).Name))
            CTdataType = classTableEntries(CTndx).dataType
            ObjIndex = ObjectDataEntries(CTdataType).Index
            Ustr = L.FixName(New String(ObjectDataEntries(CTdataType).Name))
            If CTndx <> ObjIndex Then
                s = s & "No match: Vcl: " & u & " " & CTname & " CT: " & CTndx & " --- CT is Obj: " & CTdataType & " " & Ustr & " with CT: " & ObjIndex & vbCrLf
            End If
        Next
        txtCheckResults.Text = s
    End Sub

    Private Sub numEnterCampMap_ValueChanged(sender As Object, e As EventArgs) Handles numEnterCampMap.ValueChanged
        If CampaignTable(0).CampMap IsNot Nothing Then
            ' Keeps the spinner within the map array so the lookup below stays in bounds.
            numEnterCampMap.Maximum = CampaignTable(0).CampMap.Length - 1
        End If
        lblReturnCampMap.Text = CStr(ReturnFromCampMap(CampaignTable(0).CampMap, numEnterCampMap.Value))
    End Sub
    Private Function ReturnFromCampMap(ByVal map_data() As Byte, ByVal Insert As Integer) As Integer
        ' With no map loaded, team 0 is returned.
        If IsNothing(map_data) Then
            ReturnFromCampMap = 0
            Exit Function
        End If
        Dim total_x As Integer = Insert
        Dim out_x As Integer
        Dim x_length As Integer = CInt(Floor(CampaignTable(0).TheaterSizeX / MAP_RATIO))
        Dim y_length As Integer = CInt(Floor(CampaignTable(0).TheaterSizeY / MAP_RATIO))
        Dim total_length As Integer = CInt(Round(x_length * y_length / 2))
        Dim packed_data As Byte = map_data(total_x)
        ' The low nibble holds the team. For example, byte &HA7 gives 7.
        out_x = packed_data And &HF
        ' Any nibble that is not a valid team number is reported as team 0.
        If out_x >= NUM_TEAMS Then
            out_x = 0
        End If
        Return out_x
    End Function

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the components
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
