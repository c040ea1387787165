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
        Dim s As String = ""
        For u As Integer = 0 To VehicleDataEntries.Length - 1
            Dim CTndx As Integer = VehicleDataEntries(u).Index
            Dim CTdataType As Integer = classTableEntries(CTndx).dataType
            Dim VehIndex As Integer = VehicleDataEntries(CTdataType).Index
            If CTndx <> VehIndex Then
                s = s & "No match: Vcl: " & u & " " & L.FixName(New String(VehicleDataEntries(u).Name)) & " CT: " & CTndx & " --- CT is Vcl: " &
                    CTdataType & " " & L.FixName(New String(VehicleDataEntries(CTdataType).Name)) & " with CT: " & VehIndex & vbCrLf
            End If
        Next
        txtCheckResults.Text = s
    End Sub

    ''' <summary>
    ''' The same round trip through the weapons.
    ''' </summary>
    Private Sub btnWpnCt_Click(sender As Object, e As EventArgs) Handles btnWpnCt.Click
        Dim s As String = ""
        For u As Integer = 0 To WeaponDataEntries.Length - 1
            Dim CTndx As Integer = WeaponDataEntries(u).Index
            Dim CTdataType As Integer = classTableEntries(CTndx).dataType
            Dim WpnIndex As Integer = WeaponDataEntries(CTdataType).Index
            If CTndx <> WpnIndex Then
                s = s & "No match: Wpn: " & u & " " & L.FixName(New String(WeaponDataEntries(u).Name)) & " CT: " & CTndx & " --- CT is Wpn: " &
                    CTdataType & " " & L.FixName(New String(WeaponDataEntries(CTdataType).Name)) & " with CT: " & WpnIndex & vbCrLf
            End If
        Next
        txtCheckResults.Text = s
    End Sub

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
