Imports System.IO

Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Stats checks"

    ''' <summary>
    ''' GO shows the statistics checks (Hide Me group), in front of the statistics tabs it overlaps.
    ''' </summary>
    Private Sub btnStatGo_Click(sender As Object, e As EventArgs) Handles btnStatGo.Click
        grpExtraHide.Visible = True
        grpExtraHide.BringToFront()
    End Sub

    ''' <summary>
    ''' The round trip of btnUniCt for the vehicles: a vehicle's Index picks a class-table row, that
    ''' row's dataType names a vehicle, and that vehicle's Index should lead back to the row.
    ''' </summary>
    Private Sub btnVclCt_Click(sender As Object, e As EventArgs) Handles btnVclCt.Click
        txtCheckResults.Text = CtRoundTrip("Vcl", VehicleDataEntries.Length, Function(u) VehicleDataEntries(u).Index, Function(u) New String(VehicleDataEntries(u).Name))
    End Sub

    ''' <summary>
    ''' The same round trip through the weapons.
    ''' </summary>
    Private Sub btnWpnCt_Click(sender As Object, e As EventArgs) Handles btnWpnCt.Click
        txtCheckResults.Text = CtRoundTrip("Wpn", WeaponDataEntries.Length, Function(u) WeaponDataEntries(u).Index, Function(u) New String(WeaponDataEntries(u).Name))
    End Sub

    ''' <summary>
    ''' The round trip of btnUniCt over Count records of one Kind: record u's Index (IndexAt) picks
    ''' a class-table row, that row's dataType names a record, and that record's Index should lead
    ''' back to the row. Returns a line for each record where it does not.
    ''' </summary>
    Private Function CtRoundTrip(ByVal Kind As String, ByVal Count As Integer, ByVal IndexAt As Func(Of Integer, Integer),
                                 ByVal NameAt As Func(Of Integer, String)) As String
        Dim s As String = ""
        For u As Integer = 0 To Count - 1
            Dim CTndx As Integer = IndexAt(u)
            Dim CTdataType As Integer = classTableEntries(CTndx).dataType
            Dim BackIndex As Integer = IndexAt(CTdataType)
            If CTndx <> BackIndex Then
                s = s & "No match: " & Kind & ": " & u & " " & L.FixName(NameAt(u)) & " CT: " & CTndx & " --- CT is " & Kind & ": " &
                    CTdataType & " " & L.FixName(NameAt(CTdataType)) & " with CT: " & BackIndex & vbCrLf
            End If
        Next
        Return s
    End Function

    ''' <summary>
    ''' Lists the textures of the model header (KoreaObj.hdr) that have no file KoreaObj\n.dds in
    ''' objectdir.
    ''' </summary>
    Private Sub CheckDbTextures()
        Dim s As String = ""
        For i As Integer = 0 To HDRTable.nTextures - 1
            If Not File.Exists(objectdir & "KoreaObj\" & i & ".dds") Then
                s = s & "Missing texture: " & i & ".dds" & vbCrLf
            End If
        Next
        txtCheckResults.Text = HDRTable.nTextures & " textures, " & s
    End Sub

#End Region

#Region "File info"

    ''' <summary>
    ''' Writes the embedded files of the open mission (name, offset and size) to
    ''' ProgramPath\FileInfo.txt.
    ''' </summary>
    Private Sub CreateFileInfo()
        Dim s As String = SaveFile & vbCrLf & "File Version: " & intFileVer & vbCrLf
        For i As Integer = 0 To EmbeddedFileInfoTabel.Length - 1
            With EmbeddedFileInfoTabel(i)
                If .fileName <> "" Then s = s & .fileName & vbTab & .FileOffset & vbTab & .FileSizeBytes & vbCrLf
            End With
        Next
        File.WriteAllText(ProgramPath & "\FileInfo.txt", s)
    End Sub

    ''' <summary>
    ''' Writes every file below the install folder (path, size, date) to ProgramPath &amp; fName.
    ''' </summary>
    Private Sub CreateDirectoryInfo(ByVal fName As String)
        Dim s As New System.Text.StringBuilder
        For Each strFile As String In Directory.GetFiles(strFalconDir, "*", SearchOption.AllDirectories)
            Dim fi As New FileInfo(strFile)
            s.Append(strFile & vbTab & fi.Length & vbTab & fi.LastWriteTime & vbCrLf)
        Next
        File.WriteAllText(ProgramPath & fName, s.ToString())
    End Sub

#End Region

End Class
End Namespace
