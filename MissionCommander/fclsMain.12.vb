Option Strict Off
Option Explicit On

Imports BMSUtils
Imports System.IO

Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

    Public IsAF As Boolean

    Public terraindir As String
    Public moviedir As String
    Public sounddir As String

    Public PrevCurTheater As String
    Public prevFalconLoc As String
    Public prevFalconDir As String
    Public PrevDefaultObjectdir As String
    Public PrevFalconVer As FalconType
    Public prevSaveFile As String
    Private prevFoundKeyName As String
    Public prevCampaigndir As String
    Public PrevVer As String
    Public PrevMajorPart As String
    Public PrevMinorPart As String
    Public PrevBuild As String
    Public prevTheater As String
    Public prevTheaterPath As String

    Public PrevTdfLoc As String
    Public PrevTdfLenght As Integer

    Private Sub PrevSelFalconLoc()
        Dim OFD As New OpenFileDialog

        IsAF = False

        ' We want to point to a previous version
        OFD.Title = "Point to the earlier version Falcon Location"
        OFD.DefaultExt = ".exe"
        OFD.Filter = "*.exe|*.exe"
        OFD.Multiselect = False
        OFD.ValidateNames = True

        ' The dialog preselects the first of the three executables found in the last used
        ' directory.
        If File.Exists(prevFalconDir & "\Launcher.exe") = True Then
            OFD.InitialDirectory = prevFalconDir
            OFD.FileName = "Launcher.exe"
        ElseIf File.Exists(prevFalconDir & "\FalconAf.exe") = True Then
            OFD.InitialDirectory = prevFalconDir
            OFD.FileName = "FalconAf.exe"
        ElseIf File.Exists(prevFalconDir & "\FFViper.exe") = True Then
            OFD.InitialDirectory = prevFalconDir
            OFD.FileName = "FFViper.exe"
        Else
            OFD.InitialDirectory = "C:\"
            OFD.FileName = "Launcher.exe"
        End If

        If OFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' A dialog that answers with slashes (Mono) gets backslashes, as every path the program holds has.
            prevFalconLoc = OFD.FileName.Replace("/", "\")

            ' Check to see if a directory has been chosen.
            ' Directory only?
            If File.Exists(prevFalconLoc) = True Then
                Dim slashpos As Integer
                slashpos = prevFalconLoc.LastIndexOf("\")
                ' the directory

                Try
                    ' LastIndexOf is 0-based and Mid is 1-based, so this keeps everything before
                    ' the last backslash. For "C:\F4\Launcher.exe", slashpos is 5 and the result
                    ' is "C:\F4", without a trailing slash.
                    prevFalconDir = Mid(prevFalconLoc, 1, slashpos)
                    ' The file name part
                    Dim exeName As String = Mid(prevFalconLoc, slashpos + 1, prevFalconLoc.Length)
                Catch
                    ' If the path has no backslash, slashpos is -1 and Mid throws on the negative
                    ' length. The directory is then cleared, so every File.Exists check below
                    ' fails and the variant falls back to BMS.
                    prevFalconDir = ""
                End Try
                lblPrevFalconLoc.Text = prevFalconDir
            Else
                lblPrevFalconLoc.Text = ""
            End If

            ' The order matters: an install holding several of these executables is treated as BMS
            ' first, then AF, then FreeFalcon.
            If File.Exists(prevFalconDir & "\Launcher.exe") = True Then
                PrevFalconVer = FalconType.BMS
            ElseIf File.Exists(prevFalconDir & "\FalconAf.exe") = True Then
                PrevFalconVer = FalconType.AF
            ElseIf File.Exists(prevFalconDir & "\FFViper.exe") = True Then
                PrevFalconVer = FalconType.FreeFalcon
            Else
                ' The user defined directory is set to whatever, so default to BMS
                PrevFalconVer = FalconType.BMS
            End If

            ' This key is built before GetPrevFalconVer runs, so it uses the version parts left
            ' from the previous selection. On the first selection both parts are empty and the key
            ' is ".".
            prevFoundKeyName = PrevMajorPart & "." & PrevMinorPart

            Dim Lbms As New BMSLocation.clsBmsLocation
            Dim RegLoc As String = ""
            If PrevFalconVer = FalconType.BMS Then
                RegLoc = Lbms.FalconDirectory(prevFalconDir, prevFoundKeyName)
            ElseIf PrevFalconVer = FalconType.AF Then
                RegLoc = Lbms.FalconAFLoc()
            ElseIf PrevFalconVer = FalconType.FreeFalcon Then
                RegLoc = Lbms.FalconDirectory(prevFalconDir, prevFoundKeyName)
            End If

            ' AF installs skip the registry check. For other variants, a missing or different
            ' registry location asks the user for a key. Cancelling leaves before anything is
            ' cleared, so the loaded data stays as it was.
            If PrevFalconVer <> FalconType.AF AndAlso (RegLoc = "" Or RegLoc <> prevFalconDir) Then
                Dim frmRegKeys As New fclsRegistryKey
                frmRegKeys.RegKey = prevFoundKeyName
                frmRegKeys.FalconLoc = prevFalconDir
                frmRegKeys.ParentX = Me.Location.X
                frmRegKeys.ParentY = Me.Location.Y
                frmRegKeys.ParentWidth = Me.Width
                frmRegKeys.ParentHeight = Me.Height
                If frmRegKeys.ShowDialog = DialogResult.OK Then
                    Cursor = Cursors.WaitCursor
                    prevFoundKeyName = frmRegKeys.RegKey
                    ' The location is re-read with the key the user chose. An empty result only
                    ' warns, and loading carries on.
                    RegLoc = Lbms.FalconLoc(prevFoundKeyName)
                    If RegLoc = "" Then
                        MessageBox.Show("Falcon install not found in Registry", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    'bomb out
                    Exit Sub
                End If
            End If

            ' Set theater and database to nothing
            Cursor = Cursors.WaitCursor
            lblPrevDatabase.Text = ""

            ' Now read what it can from registry and set directories
            SetPrevDefaultDir()
            GetPrevFalconVer()
            PrevFalconCurTheater()
            ClearMissionData()
            ClearStats()
            PrevSetTheater()
            LoadConvAc()
            LoadConvWpn()
            LoadConvBat()
            LoadConvTF()
            LoadConvObj()
            Cursor = Cursors.Arrow
        End If

    End Sub
    Private Sub GetPrevFalconVer()

        Dim aryFalconVersion As String
        Dim versionPath As String = ""

        aryFalconVersion = ""

        ' Handles Falcon 4 version and AF version
        If PrevFalconVer = FalconType.BMS Then
            ' The 64-bit executable is preferred, and the 32-bit one is used when it is absent.
            versionPath = prevFalconDir & "\Bin\x64\Falcon BMS.exe"
            If Not File.Exists(versionPath) Then
                versionPath = prevFalconDir & "\Bin\x86\Falcon BMS.exe"
            End If
            ' These defaults stay only when the version executable cannot be found.
            PrevVer = "4.32.x"
            PrevMinorPart = "4.32"
        ElseIf PrevFalconVer = FalconType.AF Then
            versionPath = prevFalconDir & "\FalconAF.exe"
        ElseIf PrevFalconVer = FalconType.FreeFalcon Then
            versionPath = prevFalconDir & "\FFViper.exe"
        Else
            versionPath = prevFalconDir & "\Bin\x86\Falcon BMS.exe"
            PrevVer = "4.32.x"
            PrevMinorPart = "4.32"
        End If

        ' An executable without version information keeps the defaults above.
        If File.Exists(versionPath) AndAlso FileVersionInfo.GetVersionInfo(versionPath).ProductMajorPart > 0 Then
            PrevVer = FileVersionInfo.GetVersionInfo(versionPath).ProductVersion
            PrevMajorPart = FileVersionInfo.GetVersionInfo(versionPath).ProductMajorPart
            PrevMinorPart = FileVersionInfo.GetVersionInfo(versionPath).ProductMinorPart

            aryFalconVersion = FileVersionInfo.GetVersionInfo(versionPath).FilePrivatePart

            ' With Option Strict Off, the version parts are kept as strings and turned back into
            ' numbers for this comparison.
            If (PrevMajorPart >= 4 And PrevMinorPart >= 37) Then
                'Pad the version string with leading zeros to 5 chars total
                If aryFalconVersion.Length = 4 Then
                    aryFalconVersion = "0" & aryFalconVersion
                ElseIf aryFalconVersion.Length = 3 Then
                    aryFalconVersion = "00" & aryFalconVersion
                ElseIf aryFalconVersion.Length = 2 Then
                    aryFalconVersion = "000" & aryFalconVersion
                ElseIf aryFalconVersion.Length = 1 Then
                    aryFalconVersion = "0000" & aryFalconVersion
                End If

                'Attach the ProductMajorPart and ProductMinorPart to the front
                aryFalconVersion = PrevMajorPart & PrevMinorPart & aryFalconVersion

                'put in 0 if the version is not numeric
                If (IsNumeric(aryFalconVersion)) Then
                    PrevBuild = aryFalconVersion
                Else
                    PrevBuild = 0
                End If
            Else
                ' Handles AF version
                PrevBuild = FileVersionInfo.GetVersionInfo(versionPath).PrivateBuild
            End If
        End If
        ' or use AF variable
        If PrevBuild = "" And PrevMajorPart = 1 Then
            IsAF = True
            PrevBuild = 0
        End If
        PrevVer = PrevVer.Replace(",", ".")
        ' Show ver#
        lblPrevVersion.Text = PrevVer & "." & PrevBuild

    End Sub
    Private Sub SetPrevDefaultDir()

        PrevDefaultObjectdir = prevFalconDir & "\data\terrdata\objects\"
    End Sub
    Private Sub PrevFalconCurTheater()

        Dim clsF4 As New BMSLocation.clsBmsLocation
        ' Variants other than these three leave PrevCurTheater unchanged.
        If PrevFalconVer = FalconType.BMS Then
            PrevCurTheater = clsF4.FalconCurTheater(prevFoundKeyName)
        ElseIf PrevFalconVer = FalconType.AF Then
            PrevCurTheater = GetAfCurTheatre(prevFalconDir)
        ElseIf PrevFalconVer = FalconType.FreeFalcon Then
            PrevCurTheater = clsF4.FalconCurTheater(prevFoundKeyName)
        End If
        ' An empty theater only warns. PrevSetTheater then falls back on the mission's theater.
        If PrevCurTheater = "" Then
            MessageBox.Show("Previous version theater not found in Registry", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        lblPrevCurTheater.Text = PrevCurTheater
        PrevSetNewLabels()

    End Sub
    Private Function GetAfCurTheatre(ByVal Dir As String) As String

        Dim retstr As String
        Dim str1 As String = Dir & "\config\options.cfg"

        retstr = ""

        If File.Exists(str1) = True Then
            'Open the file.
            Dim line1 As String
            Dim curtPos As Integer
            Dim optfile As New FileStream(str1, FileMode.Open, FileAccess.Read)
            Dim optfilereader As New StreamReader(optfile)

            Do While Not optfilereader.EndOfStream                       ' Search control file for this value

                line1 = optfilereader.ReadLine                          ' read each keyword line
                ' The match ignores case, and only the first matching line is used.
                If InStr(LCase(line1), "gs_curtheater") > 0 Then        ' gs_curtheater = "theater name"
                    ' Find = and save right part
                    curtPos = line1.IndexOf("=") + 2
                    ' Remove leading portion of string
                    retstr = Mid(line1, curtPos, line1.Length)
                    ' Remove surrounding spaces
                    retstr = Trim(retstr)
                    ' Trim removes spaces only, so quotes around the value stay part of the
                    ' theater name.
                    Exit Do                                             ' Exit loop 
                End If
            Loop

            optfile.Close()                                             ' close file
            optfile.Dispose()
        Else
            ' throw this when target not found
            MessageBox.Show("Could not find: " & str1 & vbCrLf & _
                            "Unable to find AF current theater.", _
                            "Message")
        End If

        Return retstr

    End Function
    Private Function GetFFCurTheatre(ByVal Theater As String) As String

        Dim retstr As String
        Dim prefName As String

        retstr = ""

        ' Now we grab the curTheater for FreeFalcon here. We look in:
        '  [HKEY_LOCAL_MACHINE\SOFTWARE\MicroProse\Falcon\4.0]
        prefName = "curTheater"

        Dim key_name As String = "MicroProse"          '  SOFTWARE
        Dim key_name2 As String = "Falcon"
        Dim Ffversion As String = "4.0"
        Try
            Using clsReg As New BMSLocation.clsRegistryHelper

                ' Any failure reading the value shows an error and asks the user instead.
                ' Cancelling returns "".
                retstr = CType(clsReg.GetValue(BMSLocation.clsRegistryHelper.RegistryHive.LocalMachine, key_name, key_name2, Ffversion, prefName), String)

            End Using

        Catch
            MessageBox.Show("Current selected theater in FreeFalcon not found!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' Now we ask user for cur theater
            Dim frmTh As New fclsCurTheater
            ' The passed theater is offered as the dialog's default.
            frmTh.curTheater = Theater
            If frmTh.ShowDialog = DialogResult.OK Then
                retstr = frmTh.curTheater
            End If

        End Try

        Return retstr

    End Function
    Private Sub PrevSetTheater()

        ' Find the campaigndir for the previous version selected
        If PrevCurTheater = "" Then
            ' CampaignTable must hold at least one entry, or indexing element 0 throws.
            If CampaignTable(0).TheaterName Is Nothing Then
                ' If there is no top level reg key, search for what mission file is using and assume those directories
                prevObjectdir = prevFalconDir & "\data\terrdata\objects\"
                prevTheater = "korea"
            Else
                If CampaignTable(0).TheaterName = "" Then
                    If File.Exists(prevObjectdir & "Falcon4.ct") = False Then
                        prevObjectdir = prevFalconDir & "\data\terrdata\objects\"
                        prevTheaterPath = prevFalconDir & "\data\"
                        prevTheater = "korea"
                    End If
                Else
                    If CampaignTable(0).TheaterName = "Korea" Then
                        ' We search for Korea directory now
                        ' Set front-end path to default Theater Directory
                        prevObjectdir = prevFalconDir & "\data\terrdata\objects\"
                        prevTheaterPath = prevFalconDir & "\data\"
                        prevTheater = "Korea"
                    ElseIf CampaignTable(0).TheaterName = "Israel" Then
                        ' Israel missions are split by save file name, matched without regard to
                        ' case.
                        If InStr(LCase(prevSaveFile), "battle for sinai") > 0 Then
                            prevTheater = "The Battle For Sinai"
                        Else
                            prevTheater = CampaignTable(0).TheaterName
                        End If
                    Else
                        prevTheater = CampaignTable(0).TheaterName
                    End If
                End If
            End If
        Else
            ' "Korea KTO" is reduced to "Korea" so it compares equal to the theater name stored in
            ' the mission.
            If PrevCurTheater = "Korea KTO" Then
                PrevCurTheater = "Korea"
            End If
            ' The names are compared without regard to case. A mismatch lets the user choose, and
            ' a mission with no theater name uses the install's theater.
            If LCase(CampaignTable(0).TheaterName) <> LCase(PrevCurTheater) Then
                If CampaignTable(0).TheaterName <> "" Then
                    If MessageBox.Show("Mission file belongs to theater: " & CampaignTable(0).TheaterName & _
                                       vbCrLf & "Your Falcon install is set to theater: " & PrevCurTheater & vbCrLf & vbCrLf & _
                                       "Choose YES for theater: " & CampaignTable(0).TheaterName & _
                                       vbCrLf & "Choose NO for theater: " & PrevCurTheater, "Question", _
                                       MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                        ' Use the theater in the mission file
                        prevTheater = CampaignTable(0).TheaterName
                    Else
                        ' Use current PrevCurTheater
                        prevTheater = PrevCurTheater
                    End If
                Else
                    ' Use current PrevCurTheater
                    prevTheater = PrevCurTheater
                End If
            Else
                prevTheater = PrevCurTheater
            End If
        End If


        ' Use this to find and read TDF
        If PrevFalconVer = FalconType.BMS Then
            ' File location for TDF list is .\Falcon_BMS4\Data\Terrdata\theaterdefinition\theater.lst
            PrevTdfLoc = prevFalconDir & "\Data\Terrdata\theaterdefinition\theater.lst"
        ElseIf PrevFalconVer = FalconType.AF Then
            ' File location for TDF list is .\Falcon4\theater.lst
            PrevTdfLoc = prevFalconDir & "\theater.lst"
        ElseIf PrevFalconVer = FalconType.FreeFalcon Then
            ' File location for TDF list, same as for AF
            PrevTdfLoc = prevFalconDir & "\theater.lst"
        Else
            ' File location for TDF list is .\Falcon_BMS4\Data\Terrdata\theaterdefinition\theater.lst
            PrevTdfLoc = prevFalconDir & "\Data\Terrdata\theaterdefinition\theater.lst"
        End If

        ' Read the TDF (theater.lst)
        PrevReadTdf(PrevTdfLoc)

        Dim j As Integer
        For j = 0 To arrPrevTheaters.Length - 1
            ' Compare the TDF theaterName with the theater read from the reg key and get it's filepath
            If prevTheater = "MiddleEast" Then
                prevTheater = "Middle East"
            End If
            ' This is a case-insensitive substring match, and the first hit wins. An empty
            ' prevTheater matches the first entry, because InStr returns 1 for an empty search
            ' string. With no match, prevObjectdir and prevCampaigndir keep their earlier values.
            If InStr(LCase(arrPrevTheaters(j).Name), LCase(prevTheater)) > 0 Then
                ' Set up for objectdir
                prevObjectdir = arrPrevTheaters(j).objectdir
                prevCampaigndir = arrPrevTheaters(j).campaigndir
                Exit For
            End If
        Next

        ' Load the database of the previous version
        PrevLoadDatabase()

    End Sub

    Private Sub PrevReadTdf(ByVal TDF As String)

        ' PrevTdfLenght ends as the number of lines read from theater.lst.
        PrevTdfLenght = 0

        ' Open the file.
        If File.Exists(TDF) = True Then
            Dim fs As New FileStream(TDF, FileMode.Open, FileAccess.Read)
            Dim strmReader As New StreamReader(fs)

            ' Size the array.
            ReDim Preserve arrPrevTdf(PrevTdfLenght)
            ' Read the file in and size the array accordingly
            Try
                ' The array grows one slot per line and ends with one extra empty slot. Three
                ' lines give length 4 with PrevTdfLenght at 3.
                Do While strmReader.EndOfStream = False
                    arrPrevTdf(PrevTdfLenght) = strmReader.ReadLine
                    PrevTdfLenght += 1
                    ReDim Preserve arrPrevTdf(arrPrevTdf.Length)
                Loop
            Catch ex As Exception
                MessageBox.Show("An error has occurred with reading the TDF file:" & vbCrLf & _
                                TDF & vbCrLf & "Error: " & ex.Message, _
                                "PrevReadTdf", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            fs.Flush()
            fs.Close()
        Else
            ' throw this when target not found
            MessageBox.Show("Could not find file: " & vbCrLf & TDF)
            ' No theater list, so nothing to work on
            ReDim arrPrevTdf(-1)
        End If

        ' Ok, we can now work on the array, it's sized to the actual contents

        Dim i1 As Integer = -1
        Dim i2 As Integer
        Dim space1 As Integer
        Dim tFilePath As String
        Dim tDirPath As String
        Dim line1 As String
        Dim LineParse As String
        Dim RetVal As String = ""

        ' The theater list is rebuilt from empty on every call.
        ReDim arrPrevTheaters(-1)
        ' i1 points arrPrevTheaters() array 
        For i2 = 0 To arrPrevTdf.Length - 1
            If PrevFalconVer = FalconType.BMS Then
                ' File location for TDF list is .\Falcon_BMS4\Data\Terrdata\...
                tFilePath = prevFalconDir & "\data\" & arrPrevTdf(i2)
                tDirPath = prevFalconDir & "\data\"
            ElseIf PrevFalconVer = FalconType.AF Then
                ' File location for TDF list is .\Falcon4\Terrdata\...
                tFilePath = prevFalconDir & "\" & arrPrevTdf(i2)
                tDirPath = prevFalconDir & "\"
            ElseIf PrevFalconVer = FalconType.FreeFalcon Then
                ' File location for TDF list 
                tFilePath = prevFalconDir & "\" & arrPrevTdf(i2)
                tDirPath = prevFalconDir & "\"
            Else
                ' File location for TDF list is .\Falcon_BMS4\Data\Terrdata\...
                tFilePath = prevFalconDir & "\data\" & arrPrevTdf(i2)
                tDirPath = prevFalconDir & "\data\"
            End If

            If File.Exists(tFilePath) = True Then
                ' The entry is added before its file is read. A TDF with no recognised keys still
                ' yields a theater named Korea with these default directories.
                ReDim Preserve arrPrevTheaters(arrPrevTheaters.Length)
                ' this starts null set to current PrevCurTheater theater name
                arrPrevTheaters(arrPrevTheaters.Length - 1).Name = "Korea"
                ' This works for all theater file and campaign map file, not the db or art,theater concats
                arrPrevTheaters(arrPrevTheaters.Length - 1).campaigndir = tDirPath & "Campaign\Save\"
                arrPrevTheaters(arrPrevTheaters.Length - 1).terraindir = tDirPath & "terrdata\korea\"

                arrPrevTheaters(arrPrevTheaters.Length - 1).artdir = tDirPath & "Art\"
                arrPrevTheaters(arrPrevTheaters.Length - 1).moviedir = tDirPath & "moviedir\"
                arrPrevTheaters(arrPrevTheaters.Length - 1).uisoundsdir = tDirPath & "Music\"

                arrPrevTheaters(arrPrevTheaters.Length - 1).objectdir = tDirPath & "terrdata\objects\"
                arrPrevTheaters(arrPrevTheaters.Length - 1).misctexdir = tDirPath & "terrdata\misctex\"
                arrPrevTheaters(arrPrevTheaters.Length - 1).bitmap = tDirPath

                ' sounddir for next call for dirs
                arrPrevTheaters(arrPrevTheaters.Length - 1).sounddir = tDirPath & "Sounds\"
                arrPrevTheaters(arrPrevTheaters.Length - 1).Thrddatadir = tDirPath & "terrdata\objects\"
                arrPrevTheaters(arrPrevTheaters.Length - 1).tacrefdir = tDirPath & "Art\"
                arrPrevTheaters(arrPrevTheaters.Length - 1).splashdir = tDirPath & "Art\splash\"
                arrPrevTheaters(arrPrevTheaters.Length - 1).cockpitdir = tDirPath & "Art\ckptart\"

                arrPrevTheaters(arrPrevTheaters.Length - 1).simdatadir = tDirPath & "Sim\"

                ' i1 always points at the entry just added, which is arrPrevTheaters.Length - 1.
                i1 += 1

                ' Open the file.
                Dim fs As New FileStream(tFilePath, FileMode.Open, FileAccess.Read)
                Dim strmReader As New StreamReader(fs)

                Try
                    ' Build the Theaters array from theater.lst (Theaters name, campaigndir and theaterdir)
                    Do While strmReader.EndOfStream = False
                        line1 = strmReader.ReadLine
                        If line1.Length > 1 Then
                            LineParse = SH.Firstword(line1)
                            space1 = SH.FirstSpace(line1)
                            If space1 <> -1 Then
                                RetVal = Mid(line1, space1 + 1, line1.Length)
                            Else
                                RetVal = ""
                            End If
                        Else
                            LineParse = ""
                        End If 'line1.Length > 1

                        If LineParse = "name" Then
                            ' Gives the theater name
                            arrPrevTheaters(i1).Name = RetVal
                        End If
                        If LineParse = "campaigndir" Then
                            ' This gives the campaign mission file location
                            RetVal = Replace(RetVal, "/", "\")
                            ' Values are normalised to backslashes with a trailing backslash and
                            ' joined to tDirPath. For example, "campaign/save" becomes tDirPath &
                            ' "campaign\save\". A key with no value leaves RetVal empty, Mid then
                            ' throws on start 0, and the Catch below ends reading this TDF.
                            If Mid(RetVal, RetVal.Length, 1) <> "\" Then RetVal += "\"
                            arrPrevTheaters(i1).campaigndir = tDirPath & RetVal
                        End If
                        If LineParse = "objectdir" Then
                            RetVal = Replace(RetVal, "/", "\")
                            If Mid(RetVal, RetVal.Length, 1) <> "\" Then RetVal += "\"
                            arrPrevTheaters(i1).objectdir = tDirPath & RetVal
                        End If
                        If LineParse = "terraindir" Then
                            ' This give the korea dir location
                            RetVal = Replace(RetVal, "/", "\")
                            If Mid(RetVal, RetVal.Length, 1) <> "\" Then RetVal += "\"
                            arrPrevTheaters(i1).terraindir = tDirPath & RetVal
                        End If

                        If LineParse = "artdir" Then
                            ' Fix dirname slashes with backslashes if necessary
                            RetVal = Replace(RetVal, "/", "\")
                            If Mid(RetVal, RetVal.Length, 1) <> "\" Then RetVal += "\"

                            ' This is a kludge fix for bad data in tdf art.lst file
                            If arrPrevTheaters(i1).Name = "Korea" Then
                                RetVal = tDirPath & "art\"
                            Else
                                ' Non-Korea theaters take the raw text after the first space, not
                                ' the slash-normalised RetVal.
                                RetVal = tDirPath & Mid(line1, space1 + 1, line1.Length) & "\"
                            End If
                            arrPrevTheaters(i1).artdir = RetVal
                            Dim artString1 As String
                            Dim artString2 As String = ""
                            artString1 = arrPrevTheaters(i1).artdir & "resource\campmap.idx"
                            ' Get last part of artstring - first guess
                            If arrPrevTheaters(i1).artdir.Length > 4 Then
                                artString2 = Mid(arrPrevTheaters(i1).artdir, arrPrevTheaters(i1).artdir.Length - 3, 4)
                            ElseIf arrPrevTheaters(i1).artdir.Length <= 4 Then
                                artString2 = Mid(arrPrevTheaters(i1).artdir, arrPrevTheaters(i1).artdir.Length - 3, 3)
                            End If
                            ' When campmap.idx is not found under the art directory, "art\" may be
                            ' appended to it.
                            If Not File.Exists(artString1) Then
                                If arrPrevTheaters(i1).artdir.Length > 4 And artString2 <> "art\" Then
                                    ' This should pick up found theaters ending in a ONE directory
                                    arrPrevTheaters(i1).artdir += "art\"
                                End If
                            End If
                        End If

                    Loop
                Catch ex As Exception
                    MessageBox.Show("An error has occurred with reading the TDF file:" & vbCrLf & _
                                    tFilePath & vbCrLf & "Error: " & ex.Message, _
                                    "PrevReadTdf", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                fs.Flush()
                fs.Close()
            End If
        Next 'arrPrevTdf

    End Sub

End Class
End Namespace
