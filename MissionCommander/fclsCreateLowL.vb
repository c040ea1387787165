' Edits the elevation bands and colors for low-level terrain charts, starting from defaults
' derived from a target elevation. ElvData is the working copy. Defaults, the setup file and
' backup .ini files write into it, SetColors and SetHeights push it into the color labels and
' spinners, and Apply copies the spinner heights back before StoreData saves the setup. Saves read
' colors from the label back colors, so SetColors must follow every change to ElvData colors.
' Spinner changes run CheckHeights or ChangeBase, which raise each following spinner's Minimum to
' keep the bands ascending and rewrite the range labels.
Option Strict On

Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms

Namespace MissionCommander
''' <summary>
''' The public fields are the state this form shares with its caller. TgtElv is read by SetDefaults,
''' ElvData holds the working bands and colors, and Options and fName are written when Apply is
''' clicked.
''' </summary>
Public Class fclsCreateLowL
    ''' <summary>
    ''' Working copy of the band heights and colors. This form reads and overwrites its fields
    ''' directly, and after Apply it holds the spinner heights and the colors chosen here.
    ''' </summary>
    Public ElvData As fclsMain.ElevationData
    ''' <summary>
    ''' Written only by Apply, as the TerrainMap folder plus the theater name of campaign table
    ''' entry 0, with no file extension.
    ''' </summary>
    Public fName As String
    ''' <summary>
    ''' Bit flags persisted as LowLevel/Options. Bit value 2 mirrors chbRiver and 32 mirrors
    ''' chbLines; SetOptions rebuilds the value from the checkboxes.
    ''' </summary>
    Public Options As Integer
    ''' <summary>
    ''' SetDefaults rounds this to hundreds of feet to seed the lowest band.
    ''' </summary>
    Public TgtElv As Integer
    Public LowElv As Integer
    ''' <summary>
    ''' While True, CheckHeights, ChangeBase and SetOptions return at once; SetDefaults sets it for
    ''' its whole run.
    ''' </summary>
    Private Ignore As Boolean
    Private HeightPath As String      'Path for the low level charts
    Private LastBackup As String      'Path last Backup file

    ''' <summary>
    ''' The order matters. SetDefaults fills ElvData first, so LoadSetup only overrides the colors,
    ''' Options and LastBackup the setup file actually holds, and defaults survive missing or bad
    ''' keys. Heights always start from TgtElv because LoadSetup reads none. The controls are filled
    ''' only once ElvData is final, and CheckHeights runs last to replace the Minimum values
    ''' SetHeights left with the 10-foot chain and to write the range text.
    ''' </summary>
    Private Sub fclsCreateLowL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HeightPath = fclsMain.ProgramPath & "\TerrainMap"
        ' Ensures the folder exists before the backup dialogs propose a file inside it.
        ' Directory.CreateDirectory also creates any missing parent folders.
        CheckForDir(HeightPath)

        SetDefaults()
        LoadSetup()
        SetColors()
        SetHeights()
        CheckHeights()
    End Sub

    ''' <summary>
    ''' Index 0 selects the water color and 1 to 16 select the band colors, matching both Select
    ''' Case blocks in ChangeColor.
    ''' </summary>
    Private Sub btnCsl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCsl.Click
        ChangeColor(0)
    End Sub

    Private Sub btnC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC1.Click
        ChangeColor(1)
    End Sub
    Private Sub btnC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC2.Click
        ChangeColor(2)
    End Sub
    Private Sub btnC3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC3.Click
        ChangeColor(3)
    End Sub
    Private Sub btnC4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC4.Click
        ChangeColor(4)
    End Sub
    Private Sub btnC5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC5.Click
        ChangeColor(5)
    End Sub
    Private Sub btnC6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC6.Click
        ChangeColor(6)
    End Sub
    Private Sub btnC7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC7.Click
        ChangeColor(7)
    End Sub
    Private Sub btnC8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC8.Click
        ChangeColor(8)
    End Sub
    Private Sub btnC9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC9.Click
        ChangeColor(9)
    End Sub
    Private Sub btnC10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC10.Click
        ChangeColor(10)
    End Sub
    Private Sub btnC11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC11.Click
        ChangeColor(11)
    End Sub
    ''' <summary>
    ''' This button edits band 12.
    ''' </summary>
    Private Sub btnC112_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC112.Click
        ChangeColor(12)
    End Sub
    Private Sub btnC13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC13.Click
        ChangeColor(13)
    End Sub
    Private Sub btnC14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC14.Click
        ChangeColor(14)
    End Sub
    Private Sub btnC15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC15.Click
        ChangeColor(15)
    End Sub
    Private Sub btnC16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC16.Click
        ChangeColor(16)
    End Sub

    ''' <summary>
    ''' Rebuilds the TgtElv-based heights and the built-in water, band and urban colors, discarding
    ''' colors read from the setup file or a backup. Nothing is written until Apply.
    ''' </summary>
    Private Sub btnDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefaults.Click
        SetDefaults()
        SetColors()
        SetHeights()
        CheckHeights()
    End Sub

    ''' <summary>
    ''' Whitens the sixteen band colors only, keeping the water color. SetColors must follow because
    ''' StoreData and SaveBackup read the label colors.
    ''' </summary>
    Private Sub btnAllWhite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllWhite.Click
        ElvData.Color1 = Color.White
        ElvData.Color2 = Color.White
        ElvData.Color3 = Color.White
        ElvData.Color4 = Color.White
        ElvData.Color5 = Color.White
        ElvData.Color6 = Color.White
        ElvData.Color7 = Color.White
        ElvData.Color8 = Color.White
        ElvData.Color9 = Color.White
        ElvData.Color10 = Color.White
        ElvData.Color11 = Color.White
        ElvData.Color12 = Color.White
        ElvData.Color13 = Color.White
        ElvData.Color14 = Color.White
        ElvData.Color15 = Color.White
        ElvData.Color16 = Color.White

        SetColors()
    End Sub

    ''' <summary>
    ''' LastBackup is only proposed here, not updated, so after loading another file the next dialog
    ''' still offers the last saved one.
    ''' </summary>
    Private Sub btnLoadBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadBackup.Click
        Dim FD As New OpenFileDialog

        ' When the remembered backup file does not exist, the dialog proposes an .ini file in the
        ' TerrainMap folder named after the theater of campaign table entry 0.
        If Not File.Exists(LastBackup) Then
            LastBackup = HeightPath & "\" & fclsMain.CampaignTable(0).TheaterName & ".ini"
        End If

        FD.FileName = LastBackup
        FD.Filter = "ini|*.ini"
        If FD.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' LoadBackup changes only ElvData, so the three refresh calls are needed to show the
            ' loaded colors and heights and to rebuild the spinner limits.
            LoadBackup(FD.FileName)
            SetColors()
            SetHeights()
            CheckHeights()
        End If
    End Sub

    ''' <summary>
    ''' LastBackup changes here, but it reaches the setup file only when Apply runs StoreData.
    ''' </summary>
    Private Sub btnSaveBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveBackup.Click
        Dim SD As New SaveFileDialog

        ' Same fallback as the load dialog: a missing remembered file is replaced by the
        ' theater-named file in the TerrainMap folder.
        If Not File.Exists(LastBackup) Then
            LastBackup = HeightPath & "\" & fclsMain.CampaignTable(0).TheaterName & ".ini"
        End If

        SD.FileName = LastBackup
        SD.Filter = "ini|*.ini"
        If SD.ShowDialog = Windows.Forms.DialogResult.OK Then
            SaveBackup(SD.FileName)
            LastBackup = SD.FileName
        End If
    End Sub

    ''' <summary>
    ''' SetOptions must run before StoreData, or the Options written to the setup file would not
    ''' reflect the current checkboxes. ApplyHeights runs first, so ElvData carries the edited
    ''' heights once Apply finishes.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ApplyHeights()
        SetOptions()
        StoreData()
        fName = HeightPath & "\" & fclsMain.CampaignTable(0).TheaterName
    End Sub

    ''' <summary>
    ''' Moving the base spinner pushes every band spinner up with the wider SetDefaults spacing
    ''' through ChangeBase.
    ''' </summary>
    Private Sub numBase_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBase.ValueChanged
        ChangeBase()
    End Sub

    ''' <summary>
    ''' Each band spinner change re-runs the 10-foot ordering chain. Minimum changes made inside
    ''' CheckHeights can lift other spinners and fire these handlers again, nesting calls until no
    ''' value moves.
    ''' </summary>
    Private Sub numHeight1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHeight1.ValueChanged
        CheckHeights()
    End Sub
    Private Sub numHeight2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHeight2.ValueChanged
        CheckHeights()
    End Sub
    Private Sub numHeight3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHeight3.ValueChanged
        CheckHeights()
    End Sub
    Private Sub numHeight4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHeight4.ValueChanged
        CheckHeights()
    End Sub
    Private Sub numHeight5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHeight5.ValueChanged
        CheckHeights()
    End Sub
    Private Sub numHeight6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHeight6.ValueChanged
        CheckHeights()
    End Sub
    Private Sub numHeight7_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHeight7.ValueChanged
        CheckHeights()
    End Sub
    Private Sub numHeight8_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHeight8.ValueChanged
        CheckHeights()
    End Sub
    Private Sub numHeight9_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHeight9.ValueChanged
        CheckHeights()
    End Sub
    Private Sub numHeight10_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHeight10.ValueChanged
        CheckHeights()
    End Sub
    Private Sub numHeight11_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHeight11.ValueChanged
        CheckHeights()
    End Sub
    Private Sub numHeight12_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHeight12.ValueChanged
        CheckHeights()
    End Sub
    Private Sub numHeight13_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHeight13.ValueChanged
        CheckHeights()
    End Sub
    Private Sub numHeight14_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHeight14.ValueChanged
        CheckHeights()
    End Sub
    Private Sub numHeight15_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHeight15.ValueChanged
        CheckHeights()
    End Sub
    Private Sub numHeight16_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckHeights()
    End Sub

    ''' <summary>
    ''' Reads Options, LastBackup and Color1 to Color16 from the LowLevel section of the setup file.
    ''' Each key has its own Try, so one bad entry skips only that key and the current value stays,
    ''' normally the SetDefaults color. Heights and the water color are not read here.
    ''' </summary>
    Private Sub LoadSetup()
        Dim INI As New clsIni
        Dim TmpStr As String

        ' Without a setup file, Options, LastBackup and the colors keep the values they already
        ' have.
        If Not File.Exists(fclsMain.SetupFileName) Then Exit Sub

        ' A non-numeric Options value makes CInt throw, and the flags drop to 0.
        Try
            Options = CInt(INI.INIRead(fclsMain.SetupFileName, "LowLevel", "Options"))
        Catch ex As Exception
            Options = 0
        End Try

        Try
            LastBackup = INI.INIRead(fclsMain.SetupFileName, "LowLevel", "LastBackup")
        Catch ex As Exception
            LastBackup = ""
        End Try

        ' A set bit checks its checkbox; a cleared bit leaves the checkbox untouched rather than
        ' unchecking it.
        If (Options And 2) <> 0 Then chbRiver.Checked = True
        If (Options And 32) <> 0 Then chbLines.Checked = True

        ' A value such as 234,255,234 is split by GetR, GetG and GetB. A part that is not numeric
        ' comes back as -1, Color.FromArgb then throws ArgumentException, and the empty catch
        ' keeps the previous color.
        Try
            TmpStr = INI.INIRead(fclsMain.SetupFileName, "LowLevel", "Color1")
            ElvData.Color1 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fclsMain.SetupFileName, "LowLevel", "Color2")
            ElvData.Color2 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fclsMain.SetupFileName, "LowLevel", "Color3")
            ElvData.Color3 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fclsMain.SetupFileName, "LowLevel", "Color4")
            ElvData.Color4 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fclsMain.SetupFileName, "LowLevel", "Color5")
            ElvData.Color5 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fclsMain.SetupFileName, "LowLevel", "Color6")
            ElvData.Color6 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fclsMain.SetupFileName, "LowLevel", "Color7")
            ElvData.Color7 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fclsMain.SetupFileName, "LowLevel", "Color8")
            ElvData.Color8 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fclsMain.SetupFileName, "LowLevel", "Color9")
            ElvData.Color9 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fclsMain.SetupFileName, "LowLevel", "Color10")
            ElvData.Color10 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fclsMain.SetupFileName, "LowLevel", "Color11")
            ElvData.Color11 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fclsMain.SetupFileName, "LowLevel", "Color12")
            ElvData.Color12 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fclsMain.SetupFileName, "LowLevel", "Color13")
            ElvData.Color13 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fclsMain.SetupFileName, "LowLevel", "Color14")
            ElvData.Color14 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fclsMain.SetupFileName, "LowLevel", "Color15")
            ElvData.Color15 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fclsMain.SetupFileName, "LowLevel", "Color16")
            ElvData.Color16 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes the LowLevel section of the setup file. Colors come from the label back colors, which
    ''' SetColors keeps equal to ElvData. They are written as decimal R,G,B text with no spaces,
    ''' which GetR, GetG and GetB parse back. Heights and the water color are not written here.
    ''' </summary>
    Private Sub StoreData()
        Dim INI As New clsIni
        Dim Value As String

        ' Options must already be rebuilt by SetOptions; btnApply calls that first.
        INI.INIWrite(fclsMain.SetupFileName, "LowLevel", "Options", CStr(Options))
        INI.INIWrite(fclsMain.SetupFileName, "LowLevel", "LastBackup", LastBackup)

        ' A label colored 234,255,234 is written as the text 234,255,234.
        Value = CStr(lblColor1.BackColor.R) & "," & CStr(lblColor1.BackColor.G) & "," & CStr(lblColor1.BackColor.B)
        INI.INIWrite(fclsMain.SetupFileName, "LowLevel", "Color1", Value)
        Value = CStr(lblColor2.BackColor.R) & "," & CStr(lblColor2.BackColor.G) & "," & CStr(lblColor2.BackColor.B)
        INI.INIWrite(fclsMain.SetupFileName, "LowLevel", "Color2", Value)
        Value = CStr(lblColor3.BackColor.R) & "," & CStr(lblColor3.BackColor.G) & "," & CStr(lblColor3.BackColor.B)
        INI.INIWrite(fclsMain.SetupFileName, "LowLevel", "Color3", Value)
        Value = CStr(lblColor4.BackColor.R) & "," & CStr(lblColor4.BackColor.G) & "," & CStr(lblColor4.BackColor.B)
        INI.INIWrite(fclsMain.SetupFileName, "LowLevel", "Color4", Value)
        Value = CStr(lblColor5.BackColor.R) & "," & CStr(lblColor5.BackColor.G) & "," & CStr(lblColor5.BackColor.B)
        INI.INIWrite(fclsMain.SetupFileName, "LowLevel", "Color5", Value)
        Value = CStr(lblColor6.BackColor.R) & "," & CStr(lblColor6.BackColor.G) & "," & CStr(lblColor6.BackColor.B)
        INI.INIWrite(fclsMain.SetupFileName, "LowLevel", "Color6", Value)
        Value = CStr(lblColor7.BackColor.R) & "," & CStr(lblColor7.BackColor.G) & "," & CStr(lblColor7.BackColor.B)
        INI.INIWrite(fclsMain.SetupFileName, "LowLevel", "Color7", Value)
        Value = CStr(lblColor8.BackColor.R) & "," & CStr(lblColor8.BackColor.G) & "," & CStr(lblColor8.BackColor.B)
        INI.INIWrite(fclsMain.SetupFileName, "LowLevel", "Color8", Value)
        Value = CStr(lblColor9.BackColor.R) & "," & CStr(lblColor9.BackColor.G) & "," & CStr(lblColor9.BackColor.B)
        INI.INIWrite(fclsMain.SetupFileName, "LowLevel", "Color9", Value)
        Value = CStr(lblColor10.BackColor.R) & "," & CStr(lblColor10.BackColor.G) & "," & CStr(lblColor10.BackColor.B)
        INI.INIWrite(fclsMain.SetupFileName, "LowLevel", "Color10", Value)
        Value = CStr(lblColor11.BackColor.R) & "," & CStr(lblColor11.BackColor.G) & "," & CStr(lblColor11.BackColor.B)
        INI.INIWrite(fclsMain.SetupFileName, "LowLevel", "Color11", Value)
        Value = CStr(lblColor12.BackColor.R) & "," & CStr(lblColor12.BackColor.G) & "," & CStr(lblColor12.BackColor.B)
        INI.INIWrite(fclsMain.SetupFileName, "LowLevel", "Color12", Value)
        Value = CStr(lblColor13.BackColor.R) & "," & CStr(lblColor13.BackColor.G) & "," & CStr(lblColor13.BackColor.B)
        INI.INIWrite(fclsMain.SetupFileName, "LowLevel", "Color13", Value)
        Value = CStr(lblColor14.BackColor.R) & "," & CStr(lblColor14.BackColor.G) & "," & CStr(lblColor14.BackColor.B)
        INI.INIWrite(fclsMain.SetupFileName, "LowLevel", "Color14", Value)
        Value = CStr(lblColor15.BackColor.R) & "," & CStr(lblColor15.BackColor.G) & "," & CStr(lblColor15.BackColor.B)
        INI.INIWrite(fclsMain.SetupFileName, "LowLevel", "Color15", Value)
        Value = CStr(lblColor16.BackColor.R) & "," & CStr(lblColor16.BackColor.G) & "," & CStr(lblColor16.BackColor.B)
        INI.INIWrite(fclsMain.SetupFileName, "LowLevel", "Color16", Value)
    End Sub

    ''' <summary>
    ''' Reads Height1 to Height16 and Color1 to Color16 from the TerrainMap section of the given
    ''' file into ElvData. Every key is independent, so a missing or unparsable entry keeps its
    ''' current value and a partial file overrides only what it contains. The parameter shadows the
    ''' public fName field.
    ''' </summary>
    Private Sub LoadBackup(ByVal fName As String)
        Dim INI As New clsIni
        Dim TmpStr As String

        ' CInt throws on non-numeric text, and the empty catch leaves the existing height.
        Try
            ElvData.Height1 = CInt(INI.INIRead(fName, "TerrainMap", "Height1"))
        Catch ex As Exception
        End Try
        Try
            ElvData.Height2 = CInt(INI.INIRead(fName, "TerrainMap", "Height2"))
        Catch ex As Exception
        End Try
        Try
            ElvData.Height3 = CInt(INI.INIRead(fName, "TerrainMap", "Height3"))
        Catch ex As Exception
        End Try
        Try
            ElvData.Height4 = CInt(INI.INIRead(fName, "TerrainMap", "Height4"))
        Catch ex As Exception
        End Try
        Try
            ElvData.Height5 = CInt(INI.INIRead(fName, "TerrainMap", "Height5"))
        Catch ex As Exception
        End Try
        Try
            ElvData.Height6 = CInt(INI.INIRead(fName, "TerrainMap", "Height6"))
        Catch ex As Exception
        End Try
        Try
            ElvData.Height7 = CInt(INI.INIRead(fName, "TerrainMap", "Height7"))
        Catch ex As Exception
        End Try
        Try
            ElvData.Height8 = CInt(INI.INIRead(fName, "TerrainMap", "Height8"))
        Catch ex As Exception
        End Try
        Try
            ElvData.Height9 = CInt(INI.INIRead(fName, "TerrainMap", "Height9"))
        Catch ex As Exception
        End Try
        Try
            ElvData.Height10 = CInt(INI.INIRead(fName, "TerrainMap", "Height10"))
        Catch ex As Exception
        End Try
        Try
            ElvData.Height11 = CInt(INI.INIRead(fName, "TerrainMap", "Height11"))
        Catch ex As Exception
        End Try
        Try
            ElvData.Height12 = CInt(INI.INIRead(fName, "TerrainMap", "Height12"))
        Catch ex As Exception
        End Try
        Try
            ElvData.Height13 = CInt(INI.INIRead(fName, "TerrainMap", "Height13"))
        Catch ex As Exception
        End Try
        Try
            ElvData.Height14 = CInt(INI.INIRead(fName, "TerrainMap", "Height14"))
        Catch ex As Exception
        End Try
        Try
            ElvData.Height15 = CInt(INI.INIRead(fName, "TerrainMap", "Height15"))
        Catch ex As Exception
        End Try
        Try
            ElvData.Height16 = CInt(INI.INIRead(fName, "TerrainMap", "Height16"))
        Catch ex As Exception
        End Try

        ' Colors use the same R,G,B parsing and failure handling as LoadSetup.
        Try
            TmpStr = INI.INIRead(fName, "TerrainMap", "Color1")
            ElvData.Color1 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fName, "TerrainMap", "Color2")
            ElvData.Color2 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fName, "TerrainMap", "Color3")
            ElvData.Color3 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fName, "TerrainMap", "Color4")
            ElvData.Color4 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fName, "TerrainMap", "Color5")
            ElvData.Color5 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fName, "TerrainMap", "Color6")
            ElvData.Color6 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fName, "TerrainMap", "Color7")
            ElvData.Color7 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fName, "TerrainMap", "Color8")
            ElvData.Color8 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fName, "TerrainMap", "Color9")
            ElvData.Color9 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fName, "TerrainMap", "Color10")
            ElvData.Color10 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fName, "TerrainMap", "Color11")
            ElvData.Color11 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fName, "TerrainMap", "Color12")
            ElvData.Color12 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fName, "TerrainMap", "Color13")
            ElvData.Color13 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fName, "TerrainMap", "Color14")
            ElvData.Color14 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fName, "TerrainMap", "Color15")
            ElvData.Color15 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
        Try
            TmpStr = INI.INIRead(fName, "TerrainMap", "Color16")
            ElvData.Color16 = Color.FromArgb(GetR(TmpStr), GetG(TmpStr), GetB(TmpStr))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes spinner heights and label colors to the TerrainMap section under the key names
    ''' LoadBackup reads. The parameter shadows the public fName field, so the extension change
    ''' below affects only this write.
    ''' </summary>
    Private Sub SaveBackup(ByVal fName As String)
        Dim INI As New clsIni
        Dim Value As String

        ' Forces the .ini extension: map.txt and a bare map both become map.ini. The comparison is
        ' case sensitive, so map.INI is also rewritten as map.ini.
        If Path.GetExtension(fName) <> ".ini" Then
            fName = Path.ChangeExtension(fName, ".ini")
        End If

        ' Heights come from the spinners, not ElvData, so edits not yet applied are included in
        ' the backup.
        INI.INIWrite(fName, "TerrainMap", "Height1", CStr(numHeight1.Value))
        INI.INIWrite(fName, "TerrainMap", "Height2", CStr(numHeight2.Value))
        INI.INIWrite(fName, "TerrainMap", "Height3", CStr(numHeight3.Value))
        INI.INIWrite(fName, "TerrainMap", "Height4", CStr(numHeight4.Value))
        INI.INIWrite(fName, "TerrainMap", "Height5", CStr(numHeight5.Value))
        INI.INIWrite(fName, "TerrainMap", "Height6", CStr(numHeight6.Value))
        INI.INIWrite(fName, "TerrainMap", "Height7", CStr(numHeight7.Value))
        INI.INIWrite(fName, "TerrainMap", "Height8", CStr(numHeight8.Value))
        INI.INIWrite(fName, "TerrainMap", "Height9", CStr(numHeight9.Value))
        INI.INIWrite(fName, "TerrainMap", "Height10", CStr(numHeight10.Value))
        INI.INIWrite(fName, "TerrainMap", "Height11", CStr(numHeight11.Value))
        INI.INIWrite(fName, "TerrainMap", "Height12", CStr(numHeight12.Value))
        INI.INIWrite(fName, "TerrainMap", "Height13", CStr(numHeight13.Value))
        INI.INIWrite(fName, "TerrainMap", "Height14", CStr(numHeight14.Value))
        INI.INIWrite(fName, "TerrainMap", "Height15", CStr(numHeight15.Value))

        ' Same R,G,B text format as StoreData.
        Value = CStr(lblColor1.BackColor.R) & "," & CStr(lblColor1.BackColor.G) & "," & CStr(lblColor1.BackColor.B)
        INI.INIWrite(fName, "TerrainMap", "Color1", Value)
        Value = CStr(lblColor2.BackColor.R) & "," & CStr(lblColor2.BackColor.G) & "," & CStr(lblColor2.BackColor.B)
        INI.INIWrite(fName, "TerrainMap", "Color2", Value)
        Value = CStr(lblColor3.BackColor.R) & "," & CStr(lblColor3.BackColor.G) & "," & CStr(lblColor3.BackColor.B)
        INI.INIWrite(fName, "TerrainMap", "Color3", Value)
        Value = CStr(lblColor4.BackColor.R) & "," & CStr(lblColor4.BackColor.G) & "," & CStr(lblColor4.BackColor.B)
        INI.INIWrite(fName, "TerrainMap", "Color4", Value)
        Value = CStr(lblColor5.BackColor.R) & "," & CStr(lblColor5.BackColor.G) & "," & CStr(lblColor5.BackColor.B)
        INI.INIWrite(fName, "TerrainMap", "Color5", Value)
        Value = CStr(lblColor6.BackColor.R) & "," & CStr(lblColor6.BackColor.G) & "," & CStr(lblColor6.BackColor.B)
        INI.INIWrite(fName, "TerrainMap", "Color6", Value)
        Value = CStr(lblColor7.BackColor.R) & "," & CStr(lblColor7.BackColor.G) & "," & CStr(lblColor7.BackColor.B)
        INI.INIWrite(fName, "TerrainMap", "Color7", Value)
        Value = CStr(lblColor8.BackColor.R) & "," & CStr(lblColor8.BackColor.G) & "," & CStr(lblColor8.BackColor.B)
        INI.INIWrite(fName, "TerrainMap", "Color8", Value)
        Value = CStr(lblColor9.BackColor.R) & "," & CStr(lblColor9.BackColor.G) & "," & CStr(lblColor9.BackColor.B)
        INI.INIWrite(fName, "TerrainMap", "Color9", Value)
        Value = CStr(lblColor10.BackColor.R) & "," & CStr(lblColor10.BackColor.G) & "," & CStr(lblColor10.BackColor.B)
        INI.INIWrite(fName, "TerrainMap", "Color10", Value)
        Value = CStr(lblColor11.BackColor.R) & "," & CStr(lblColor11.BackColor.G) & "," & CStr(lblColor11.BackColor.B)
        INI.INIWrite(fName, "TerrainMap", "Color11", Value)
        Value = CStr(lblColor12.BackColor.R) & "," & CStr(lblColor12.BackColor.G) & "," & CStr(lblColor12.BackColor.B)
        INI.INIWrite(fName, "TerrainMap", "Color12", Value)
        Value = CStr(lblColor13.BackColor.R) & "," & CStr(lblColor13.BackColor.G) & "," & CStr(lblColor13.BackColor.B)
        INI.INIWrite(fName, "TerrainMap", "Color13", Value)
        Value = CStr(lblColor14.BackColor.R) & "," & CStr(lblColor14.BackColor.G) & "," & CStr(lblColor14.BackColor.B)
        INI.INIWrite(fName, "TerrainMap", "Color14", Value)
        Value = CStr(lblColor15.BackColor.R) & "," & CStr(lblColor15.BackColor.G) & "," & CStr(lblColor15.BackColor.B)
        INI.INIWrite(fName, "TerrainMap", "Color15", Value)
        Value = CStr(lblColor16.BackColor.R) & "," & CStr(lblColor16.BackColor.G) & "," & CStr(lblColor16.BackColor.B)
        INI.INIWrite(fName, "TerrainMap", "Color16", Value)
    End Sub

    ''' <summary>
    ''' The parameter shadows the HeightPath field; the Load handler passes that field.
    ''' </summary>
    Private Sub CheckForDir(ByVal HeightPath As String)
        If Not Directory.Exists(HeightPath) Then
            Directory.CreateDirectory(HeightPath)
        End If
    End Sub

    ''' <summary>
    ''' Builds the default ladder in ElvData only, touching no controls. Height1 is TgtElv rounded
    ''' to hundreds, the bands step 100 ft up to Height12, then 500, 500, 1000 and 1000. It also
    ''' resets the water, band and urban colors. Callers must run SetColors and SetHeights
    ''' afterwards to show the result.
    ''' </summary>
    Private Sub SetDefaults()
        Dim Start As Integer

        Ignore = True
        ' TgtElv / 100 is a Double, and CInt rounds to the nearest integer with ties to even. So
        ' 2345 gives 23 and a start of 2300, 2350 gives 24, and 2450 also gives 24.
        Start = CInt(TgtElv / 100)
        ' Keeps the lowest band at 100 ft or more, so a TgtElv of 149 or less, including 0 and
        ' negative values, starts at 100. With a start of 2300 the ladder reaches Height12 3400,
        ' Height13 3900, Height14 4400, Height15 5400 and Height16 6400.
        If Start <= 1 Then Start = 1
        Start = Start * 100

        ElvData.Height1 = Start          'Base height -100ft
        Start = Start + 100
        ElvData.Height2 = Start          'Height1
        Start = Start + 100
        ElvData.Height3 = Start          'Height2
        Start = Start + 100
        ElvData.Height4 = Start          'Height3
        Start = Start + 100
        ElvData.Height5 = Start          'Height4
        Start = Start + 100
        ElvData.Height6 = Start          'Height5
        Start = Start + 100
        ElvData.Height7 = Start          'Height6
        Start = Start + 100
        ElvData.Height8 = Start          'Height7
        Start = Start + 100
        ElvData.Height9 = Start          'Height8
        Start = Start + 100
        ElvData.Height10 = Start         'Height9
        Start = Start + 100
        ElvData.Height11 = Start         'Height10
        Start = Start + 100
        ElvData.Height12 = Start         'Height11
        Start = Start + 500
        ElvData.Height13 = Start         'Height12
        Start = Start + 500
        ElvData.Height14 = Start         'Height13
        Start = Start + 1000
        ElvData.Height15 = Start         'Height14
        Start = Start + 1000
        ElvData.Height16 = Start        'Height15  -> 1000 above!

        ' The water color is reset here, and lblWater shows it, but StoreData and SaveBackup do
        ' not write it.
        ElvData.ColorWater = Color.FromArgb(205, 225, 235)
        ElvData.Color1 = Color.FromArgb(234, 255, 234)
        ElvData.Color2 = Color.FromArgb(191, 255, 191)
        ElvData.Color3 = Color.FromArgb(151, 255, 151)
        ElvData.Color4 = Color.FromArgb(113, 255, 113)
        ElvData.Color5 = Color.FromArgb(70, 255, 70)
        ElvData.Color6 = Color.FromArgb(6, 255, 6)
        ElvData.Color7 = Color.FromArgb(0, 236, 0)
        ElvData.Color8 = Color.FromArgb(0, 217, 0)
        ElvData.Color9 = Color.FromArgb(255, 245, 200)
        ElvData.Color10 = Color.FromArgb(255, 237, 151)
        ElvData.Color11 = Color.FromArgb(233, 182, 143)
        ElvData.Color12 = Color.FromArgb(228, 164, 116)
        ElvData.Color13 = Color.FromArgb(223, 143, 85)
        ElvData.Color14 = Color.FromArgb(128, 128, 128)
        ElvData.Color15 = Color.FromArgb(192, 192, 192)
        ElvData.Color16 = Color.FromArgb(255, 255, 255)

        ' The urban shades are reset here but not referenced anywhere else in this file.
        ElvData.ColorUrban = Color.FromArgb(220, 220, 220)
        ElvData.ColorUrbanShade1 = Color.FromArgb(217, 212, 206)
        ElvData.ColorUrbanShade2 = Color.FromArgb(217, 210, 192)
        ElvData.ColorUrbanShade3 = Color.FromArgb(214, 200, 180)
        ElvData.ColorUrbanShade4 = Color.FromArgb(214, 200, 178)
        ElvData.ColorUrbanShade5 = Color.FromArgb(214, 200, 176)
        ElvData.ColorUrbanShade6 = Color.FromArgb(214, 200, 174)
        ElvData.ColorUrbanShade7 = Color.FromArgb(214, 200, 172)
        ElvData.ColorUrbanShade8 = Color.FromArgb(214, 200, 170)
        ElvData.ColorUrbanShade9 = Color.FromArgb(214, 200, 168)
        ElvData.ColorUrbanShade10 = Color.FromArgb(214, 200, 166)
        ElvData.ColorUrbanShade11 = Color.FromArgb(214, 200, 164)
        ElvData.ColorUrbanShade12 = Color.FromArgb(214, 200, 162)
        ElvData.ColorUrbanShade13 = Color.FromArgb(214, 200, 160)
        ElvData.ColorUrbanShade14 = Color.FromArgb(214, 200, 158)
        ElvData.ColorUrbanShade15 = Color.FromArgb(214, 200, 156)
        ElvData.ColorUrbanShade16 = Color.FromArgb(214, 200, 154)

        ' Cleared only after ElvData is complete. SetDefaults itself changes no controls, so no
        ' handler fires during it.
        Ignore = False
    End Sub

    ''' <summary>
    ''' Copies the ElvData colors onto the labels. Saves read the labels, so this must follow any
    ''' change to ElvData colors before StoreData or SaveBackup runs.
    ''' </summary>
    Private Sub SetColors()
        lblWater.BackColor = ElvData.ColorWater

        lblColor1.BackColor = ElvData.Color1
        lblColor2.BackColor = ElvData.Color2
        lblColor3.BackColor = ElvData.Color3
        lblColor4.BackColor = ElvData.Color4
        lblColor5.BackColor = ElvData.Color5
        lblColor6.BackColor = ElvData.Color6
        lblColor7.BackColor = ElvData.Color7
        lblColor8.BackColor = ElvData.Color8
        lblColor9.BackColor = ElvData.Color9
        lblColor10.BackColor = ElvData.Color10
        lblColor11.BackColor = ElvData.Color11
        lblColor12.BackColor = ElvData.Color12
        lblColor13.BackColor = ElvData.Color13
        lblColor14.BackColor = ElvData.Color14
        lblColor15.BackColor = ElvData.Color15
        lblColor16.BackColor = ElvData.Color16
    End Sub

    ''' <summary>
    ''' Returns the text before the first comma as an integer, or -1 when it is not numeric. With
    ''' 234,255,234, IndexOf gives 3 and Mid(Col, 1, 3) yields 234. A leading comma yields an empty
    ''' slice and so -1.
    ''' </summary>
    Private Function GetR(ByVal Col As String) As Integer
        Dim Pos, Value As Integer
        Dim TmpStr As String

        Value = -1
        ' Without any comma IndexOf returns -1, Mid throws on the negative length, and the
        ' caller's Try catches it.
        Pos = Col.IndexOf(",")
        TmpStr = Mid(Col, 1, Pos)
        TmpStr = Trim(TmpStr)

        If IsNumeric(TmpStr) Then Value = CInt(TmpStr)
        Return Value
    End Function

    ''' <summary>
    ''' Returns the text between the first and last commas as an integer, or -1 when it is not
    ''' numeric. Spaces after the commas fall inside the slice and are trimmed, so 234, 255, 234
    ''' also parses.
    ''' </summary>
    Private Function GetG(ByVal Col As String) As Integer
        Dim Pos, Len, Value As Integer
        Dim TmpStr As String

        Value = -1
        ' Mid is 1-based while IndexOf is 0-based, so +2 lands on the first character after the
        ' first comma. For 234,255,234 the commas sit at 3 and 7, giving Pos 5.
        Pos = Col.IndexOf(",") + 2
        ' For that example Len is 7 + 1 - 5 = 3 and Mid returns 255. With a single comma, as in
        ' 1,2, Len is -1 and Mid throws.
        Len = Col.LastIndexOf(",") + 1 - Pos
        TmpStr = Mid(Col, Pos, Len)
        TmpStr = Trim(TmpStr)

        If IsNumeric(TmpStr) Then Value = CInt(TmpStr)
        Return Value
    End Function

    ''' <summary>
    ''' Returns the text after the last comma as an integer, or -1 when it is not numeric.
    ''' </summary>
    Private Function GetB(ByVal Col As String) As Integer
        Dim Pos, Value As Integer
        Dim TmpStr As String

        Value = -1
        ' For 234,255,234 the last comma is at 7, so Pos is 9 and Mid returns 234.
        Pos = Col.LastIndexOf(",") + 2
        ' Passing Col.Length as the length simply runs to the end of the string. A trailing comma
        ' leaves an empty slice, which is not numeric and yields -1.
        TmpStr = Mid(Col, Pos, Col.Length)
        TmpStr = Trim(TmpStr)

        If IsNumeric(TmpStr) Then Value = CInt(TmpStr)
        Return Value
    End Function

    ''' <summary>
    ''' Pushes the ElvData heights into the spinners. Ignore is False here, so each Value change
    ''' fires ChangeBase or CheckHeights and the limits shift during the run; callers finish with
    ''' CheckHeights to set the final 10-foot chain. Height16 has no spinner, and lblColor16 shows
    ''' the range above Height15.
    ''' </summary>
    Private Sub SetHeights()
        ' The base spinner sits 100 ft below Height1, and its Minimum pins it there, so the base
        ' cannot be lowered until SetHeights runs again.
        numBase.Minimum = ElvData.Height1 - 100
        numBase.Value = ElvData.Height1 - 100
        ' Every Minimum is set before any Value, because assigning a Value below a spinner's
        ' current Minimum throws. Lowering the limits first lets a backup with lower heights load.
        numHeight1.Minimum = ElvData.Height1
        numHeight2.Minimum = ElvData.Height2
        numHeight3.Minimum = ElvData.Height3
        numHeight4.Minimum = ElvData.Height4
        numHeight5.Minimum = ElvData.Height5
        numHeight6.Minimum = ElvData.Height6
        numHeight7.Minimum = ElvData.Height7
        numHeight8.Minimum = ElvData.Height8
        numHeight9.Minimum = ElvData.Height9
        numHeight10.Minimum = ElvData.Height10
        numHeight11.Minimum = ElvData.Height11
        numHeight12.Minimum = ElvData.Height12
        numHeight13.Minimum = ElvData.Height13
        numHeight14.Minimum = ElvData.Height14
        numHeight15.Minimum = ElvData.Height15

        ' Each assignment that changes a value raises ValueChanged, so CheckHeights runs once per
        ' changed spinner.
        numHeight1.Value = ElvData.Height1
        numHeight2.Value = ElvData.Height2
        numHeight3.Value = ElvData.Height3
        numHeight4.Value = ElvData.Height4
        numHeight5.Value = ElvData.Height5
        numHeight6.Value = ElvData.Height6
        numHeight7.Value = ElvData.Height7
        numHeight8.Value = ElvData.Height8
        numHeight9.Value = ElvData.Height9
        numHeight10.Value = ElvData.Height10
        numHeight11.Value = ElvData.Height11
        numHeight12.Value = ElvData.Height12
        numHeight13.Value = ElvData.Height13
        numHeight14.Value = ElvData.Height14
        numHeight15.Value = ElvData.Height15
    End Sub

    ''' <summary>
    ''' Keeps each band spinner at least 10 ft above the one below by setting its Minimum; raising a
    ''' Minimum above a spinner's value lifts the value to it. Example: numHeight1 at 2300 sets
    ''' numHeight2.Minimum to 2310, so a numHeight2 of 2305 becomes 2310, fires its ValueChanged and
    ''' re-enters this method. Lowering a spinner only loosens the next Minimum and moves nothing.
    ''' </summary>
    Private Sub CheckHeights()
        Dim Min As Decimal

        ' Returns while SetDefaults runs.
        If Ignore Then Exit Sub

        ' The chain starts at numHeight1. Its own link to the base spinner is kept only by
        ' ChangeBase.
        Min = numHeight1.Value + 10
        numHeight2.Minimum = Min
        Min = numHeight2.Value + 10
        numHeight3.Minimum = Min
        Min = numHeight3.Value + 10
        numHeight4.Minimum = Min
        Min = numHeight4.Value + 10
        numHeight5.Minimum = Min
        Min = numHeight5.Value + 10
        numHeight6.Minimum = Min
        Min = numHeight6.Value + 10
        numHeight7.Minimum = Min
        Min = numHeight7.Value + 10
        numHeight8.Minimum = Min
        Min = numHeight8.Value + 10
        numHeight9.Minimum = Min
        Min = numHeight9.Value + 10
        numHeight10.Minimum = Min
        Min = numHeight10.Value + 10
        numHeight11.Minimum = Min
        Min = numHeight11.Value + 10
        numHeight12.Minimum = Min
        Min = numHeight12.Value + 10
        numHeight13.Minimum = Min
        Min = numHeight13.Value + 10
        numHeight14.Minimum = Min
        Min = numHeight14.Value + 10
        numHeight15.Minimum = Min

        ' Label n shows the span from the spinner below up to spinner n, with the base spinner as
        ' the floor of band 1; with defaults from 2300, lblColor1 reads 2200' - 2300'.
        lblColor1.Text = CStr(numBase.Value) & "' - " & CStr(numHeight1.Value) & "'"
        lblColor2.Text = CStr(numHeight1.Value) & "' - " & CStr(numHeight2.Value) & "'"
        lblColor3.Text = CStr(numHeight2.Value) & "' - " & CStr(numHeight3.Value) & "'"
        lblColor4.Text = CStr(numHeight3.Value) & "' - " & CStr(numHeight4.Value) & "'"
        lblColor5.Text = CStr(numHeight4.Value) & "' - " & CStr(numHeight5.Value) & "'"
        lblColor6.Text = CStr(numHeight5.Value) & "' - " & CStr(numHeight6.Value) & "'"
        lblColor7.Text = CStr(numHeight6.Value) & "' - " & CStr(numHeight7.Value) & "'"
        lblColor8.Text = CStr(numHeight7.Value) & "' - " & CStr(numHeight8.Value) & "'"
        lblColor9.Text = CStr(numHeight8.Value) & "' - " & CStr(numHeight9.Value) & "'"
        lblColor10.Text = CStr(numHeight9.Value) & "' - " & CStr(numHeight10.Value) & "'"
        lblColor11.Text = CStr(numHeight10.Value) & "' - " & CStr(numHeight11.Value) & "'"
        lblColor12.Text = CStr(numHeight11.Value) & "' - " & CStr(numHeight12.Value) & "'"
        lblColor13.Text = CStr(numHeight12.Value) & "' - " & CStr(numHeight13.Value) & "'"
        lblColor14.Text = CStr(numHeight13.Value) & "' - " & CStr(numHeight14.Value) & "'"
        lblColor15.Text = CStr(numHeight14.Value) & "' - " & CStr(numHeight15.Value) & "'"
        ' The top band is open-ended, shown as the Height15 value followed by ---.
        lblColor16.Text = CStr(numHeight15.Value) & "' ---"
    End Sub

    ''' <summary>
    ''' Runs when the base spinner changes. It ties numHeight1 to 100 ft above the base, spaces the
    ''' remaining spinners by raising their Minimum, and then rewrites the labels in the same format
    ''' as CheckHeights.
    ''' </summary>
    Private Sub ChangeBase()
        Dim Min As Decimal

        ' Returns while SetDefaults runs.
        If Ignore Then Exit Sub

        ' These gaps match SetDefaults and differ from CheckHeights: 100 ft up to band 12, then
        ' 500, 500 and 1000. With the 2345 defaults, raising the base by 10 lifts band 10
        ' to 3210 and band 11 from 3300 to 3310.
        Min = numBase.Value + 100
        ' When this lifts a value, that spinner's ValueChanged runs CheckHeights in the middle of
        ' this method. CheckHeights briefly applies the 10-foot gaps before the later lines here
        ' set the wider ones.
        numHeight1.Minimum = Min
        Min = numHeight1.Value + 100
        numHeight2.Minimum = Min
        Min = numHeight2.Value + 100
        numHeight3.Minimum = Min
        Min = numHeight3.Value + 100
        numHeight4.Minimum = Min
        Min = numHeight4.Value + 100
        numHeight5.Minimum = Min
        Min = numHeight5.Value + 100
        numHeight6.Minimum = Min
        Min = numHeight6.Value + 100
        numHeight7.Minimum = Min
        Min = numHeight7.Value + 100
        numHeight8.Minimum = Min
        Min = numHeight8.Value + 100
        numHeight9.Minimum = Min
        Min = numHeight9.Value + 100
        numHeight10.Minimum = Min
        Min = numHeight10.Value + 100
        numHeight11.Minimum = Min
        Min = numHeight11.Value + 100
        numHeight12.Minimum = Min
        Min = numHeight12.Value + 500
        numHeight13.Minimum = Min
        Min = numHeight13.Value + 500
        numHeight14.Minimum = Min
        Min = numHeight14.Value + 1000
        numHeight15.Minimum = Min

        ' The labels are rewritten after the Minimum chain so they show the lifted values.
        lblColor1.Text = CStr(numBase.Value) & "' - " & CStr(numHeight1.Value) & "'"
        lblColor2.Text = CStr(numHeight1.Value) & "' - " & CStr(numHeight2.Value) & "'"
        lblColor3.Text = CStr(numHeight2.Value) & "' - " & CStr(numHeight3.Value) & "'"
        lblColor4.Text = CStr(numHeight3.Value) & "' - " & CStr(numHeight4.Value) & "'"
        lblColor5.Text = CStr(numHeight4.Value) & "' - " & CStr(numHeight5.Value) & "'"
        lblColor6.Text = CStr(numHeight5.Value) & "' - " & CStr(numHeight6.Value) & "'"
        lblColor7.Text = CStr(numHeight6.Value) & "' - " & CStr(numHeight7.Value) & "'"
        lblColor8.Text = CStr(numHeight7.Value) & "' - " & CStr(numHeight8.Value) & "'"
        lblColor9.Text = CStr(numHeight8.Value) & "' - " & CStr(numHeight9.Value) & "'"
        lblColor10.Text = CStr(numHeight9.Value) & "' - " & CStr(numHeight10.Value) & "'"
        lblColor11.Text = CStr(numHeight10.Value) & "' - " & CStr(numHeight11.Value) & "'"
        lblColor12.Text = CStr(numHeight11.Value) & "' - " & CStr(numHeight12.Value) & "'"
        lblColor13.Text = CStr(numHeight12.Value) & "' - " & CStr(numHeight13.Value) & "'"
        lblColor14.Text = CStr(numHeight13.Value) & "' - " & CStr(numHeight14.Value) & "'"
        lblColor15.Text = CStr(numHeight14.Value) & "' - " & CStr(numHeight15.Value) & "'"
        lblColor16.Text = CStr(numHeight15.Value) & "' ---"
    End Sub

    ''' <summary>
    ''' Rebuilds Options from the two checkboxes. While Ignore is True the old value stays.
    ''' </summary>
    Private Sub SetOptions()
        If Ignore Then Exit Sub

        ' Starts from zero, so any bit other than 2 and 32 read from the setup file is dropped
        ' here.
        Options = 0
        If chbRiver.Checked Then Options = Options Or 2
        If chbLines.Checked Then Options = Options Or 32
    End Sub

    ''' <summary>
    ''' Opens a ColorDialog for Nr, where 0 is water and 1 to 16 are the bands. Only on OK is the
    ''' pick stored in ElvData and the labels refreshed; Cancel leaves everything unchanged.
    ''' </summary>
    Private Sub ChangeColor(ByVal Nr As Integer)
        Dim CD As New ColorDialog
        Dim NewColor As Color

        ' Seeds the dialog with the current color. An Nr outside 0 to 16 matches no case, so the
        ' dialog opens with its own default and OK stores nothing.
        Select Case Nr
            Case 0
                CD.Color = ElvData.ColorWater
            Case 1
                CD.Color = ElvData.Color1
            Case 2
                CD.Color = ElvData.Color2
            Case 3
                CD.Color = ElvData.Color3
            Case 4
                CD.Color = ElvData.Color4
            Case 5
                CD.Color = ElvData.Color5
            Case 6
                CD.Color = ElvData.Color6
            Case 7
                CD.Color = ElvData.Color7
            Case 8
                CD.Color = ElvData.Color8
            Case 9
                CD.Color = ElvData.Color9
            Case 10
                CD.Color = ElvData.Color10
            Case 11
                CD.Color = ElvData.Color11
            Case 12
                CD.Color = ElvData.Color12
            Case 13
                CD.Color = ElvData.Color13
            Case 14
                CD.Color = ElvData.Color14
            Case 15
                CD.Color = ElvData.Color15
            Case 16
                CD.Color = ElvData.Color16
        End Select

        If CD.ShowDialog = Windows.Forms.DialogResult.OK Then
            NewColor = CD.Color

            ' Uses the same Nr mapping as the seeding Select Case, so the pick replaces the color
            ' that was shown.
            Select Case Nr
                Case 0
                    ElvData.ColorWater = NewColor
                Case 1
                    ElvData.Color1 = NewColor
                Case 2
                    ElvData.Color2 = NewColor
                Case 3
                    ElvData.Color3 = NewColor
                Case 4
                    ElvData.Color4 = NewColor
                Case 5
                    ElvData.Color5 = NewColor
                Case 6
                    ElvData.Color6 = NewColor
                Case 7
                    ElvData.Color7 = NewColor
                Case 8
                    ElvData.Color8 = NewColor
                Case 9
                    ElvData.Color9 = NewColor
                Case 10
                    ElvData.Color10 = NewColor
                Case 11
                    ElvData.Color11 = NewColor
                Case 12
                    ElvData.Color12 = NewColor
                Case 13
                    ElvData.Color13 = NewColor
                Case 14
                    ElvData.Color14 = NewColor
                Case 15
                    ElvData.Color15 = NewColor
                Case 16
                    ElvData.Color16 = NewColor
            End Select
            ' Refreshes every label, including the water label, so the label colors that saves
            ' read match ElvData.
            SetColors()
        End If
    End Sub

    ''' <summary>
    ''' Copies the band spinner values into the ElvData heights, which is how Apply commits the
    ''' edited heights.
    ''' </summary>
    Private Sub ApplyHeights()
        ' Convert.ToInt32 on a Decimal rounds to the nearest integer with ties to even rather than
        ' truncating, so 2300.5 would become 2300 and 2301.5 would become 2302.
        ElvData.Height1 = Convert.ToInt32(numHeight1.Value)
        ElvData.Height2 = Convert.ToInt32(numHeight2.Value)
        ElvData.Height3 = Convert.ToInt32(numHeight3.Value)
        ElvData.Height4 = Convert.ToInt32(numHeight4.Value)
        ElvData.Height5 = Convert.ToInt32(numHeight5.Value)
        ElvData.Height6 = Convert.ToInt32(numHeight6.Value)
        ElvData.Height7 = Convert.ToInt32(numHeight7.Value)
        ElvData.Height8 = Convert.ToInt32(numHeight8.Value)
        ElvData.Height9 = Convert.ToInt32(numHeight9.Value)
        ElvData.Height10 = Convert.ToInt32(numHeight10.Value)
        ElvData.Height11 = Convert.ToInt32(numHeight11.Value)
        ElvData.Height12 = Convert.ToInt32(numHeight12.Value)
        ElvData.Height13 = Convert.ToInt32(numHeight13.Value)
        ElvData.Height14 = Convert.ToInt32(numHeight14.Value)
        ElvData.Height15 = Convert.ToInt32(numHeight15.Value)
    End Sub
End Class
End Namespace
