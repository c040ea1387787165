' Saves the form's settings to an INI file, sets up tooltips, help text and a tray icon with its
' menu, and finds the Falcon installation folder and the registry key that goes with it. SaveSetup
' turns fields, window geometry and checkbox states into strings and writes them through clsIni
' into the Main, Terrain, Previous, Map and Objectives sections of SetupFileName. SelFalconLoc
' asks the user for an executable, takes its folder, guesses FalconVer from the files present,
' looks up the installation through clsBmsLocation, and opens the fclsRegistryKey dialog when that
' lookup does not match. FalconLoc reads the folder from the registry, calls FalconKey when no key
' is known, and calls SelFalconLoc when Launcher.exe is missing. These routines share
' strFalconDir, strFalconLoc, FoundKeyName, FalconVer and blnFalconFound.
#Region " Option and Imports "

Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D

#End Region

Namespace MissionCommander
Partial Public Class fclsMain
	Inherits System.Windows.Forms.Form

#Region "Setup Files"

    ''' <summary>
    ''' Each INIWrite call stores one key under one section of SetupFileName. The only branches are
    ''' the Terrain flag and the map tab choice; everything else is written on every call.
    ''' </summary>
    Public Sub SaveSetup()

        Dim objIniFile As New clsIni
        Dim fileNow As String
        Dim filePrev As String

        ' Only the file name is stored, so "D:\Camp\save1.cam" is written as "save1.cam". Whatever
        ' reads LastFile back must join it to a folder again.
        fileNow = System.IO.Path.GetFileName(strLastFile)
        filePrev = System.IO.Path.GetFileName(prevSaveFile)

        'Main
        objIniFile.INIWrite(SetupFileName, "Main", "FalconDir", strFalconDir)
        ' FoundKeyName is the key name that SelFalconLoc builds or that FalconKey and the key
        ' dialog choose. Writing an empty string here keeps the "no key known" state for the next
        ' run.
        objIniFile.INIWrite(SetupFileName, "Main", "FalconKey", FoundKeyName)
        objIniFile.INIWrite(SetupFileName, "Main", "Database", objectdir)
        objIniFile.INIWrite(SetupFileName, "Main", "DisableTerrain", CStr(DisableTerrain))
        objIniFile.INIWrite(SetupFileName, "Main", "ObjectiveColors", CStr(objColors))
        objIniFile.INIWrite(SetupFileName, "Main", "LastFile", fileNow)
        objIniFile.INIWrite(SetupFileName, "Main", "LastTheatre", strLastTheatre)
        objIniFile.INIWrite(SetupFileName, "Main", "StartLocX", Me.Location.X.ToString)
        objIniFile.INIWrite(SetupFileName, "Main", "StartLocY", Me.Location.Y.ToString)
        objIniFile.INIWrite(SetupFileName, "Main", "StartWidth", Me.Width.ToString)
        objIniFile.INIWrite(SetupFileName, "Main", "StartHeight", Me.Height.ToString)
        ' CStr of a CheckState enum gives its underlying number, so every checkbox key in this
        ' method holds "0" for Unchecked, "1" for Checked or "2" for Indeterminate.
        objIniFile.INIWrite(SetupFileName, "Main", "TacEditNaming", CStr(chbTacEditNaming.CheckState))
        ' Recent0 to Recent6 come from arrRecentTeList indices 0 to 6. Recent7 to Recent16 come
        ' from arrRecentCampList indices 0 to 9, so a campaign entry's key number is its index
        ' plus 7, for example index 3 goes to Recent10. Both arrays must be at least that long, or
        ' an IndexOutOfRangeException stops the save partway through.
        objIniFile.INIWrite(SetupFileName, "Main", "Recent0", arrRecentTeList(0))
        objIniFile.INIWrite(SetupFileName, "Main", "Recent1", arrRecentTeList(1))
        objIniFile.INIWrite(SetupFileName, "Main", "Recent2", arrRecentTeList(2))
        objIniFile.INIWrite(SetupFileName, "Main", "Recent3", arrRecentTeList(3))
        objIniFile.INIWrite(SetupFileName, "Main", "Recent4", arrRecentTeList(4))
        objIniFile.INIWrite(SetupFileName, "Main", "Recent5", arrRecentTeList(5))
        objIniFile.INIWrite(SetupFileName, "Main", "Recent6", arrRecentTeList(6))
        objIniFile.INIWrite(SetupFileName, "Main", "Recent7", arrRecentCampList(0))
        objIniFile.INIWrite(SetupFileName, "Main", "Recent8", arrRecentCampList(1))
        objIniFile.INIWrite(SetupFileName, "Main", "Recent9", arrRecentCampList(2))
        objIniFile.INIWrite(SetupFileName, "Main", "Recent10", arrRecentCampList(3))
        objIniFile.INIWrite(SetupFileName, "Main", "Recent11", arrRecentCampList(4))
        objIniFile.INIWrite(SetupFileName, "Main", "Recent12", arrRecentCampList(5))
        objIniFile.INIWrite(SetupFileName, "Main", "Recent13", arrRecentCampList(6))
        objIniFile.INIWrite(SetupFileName, "Main", "Recent14", arrRecentCampList(7))
        objIniFile.INIWrite(SetupFileName, "Main", "Recent15", arrRecentCampList(8))
        objIniFile.INIWrite(SetupFileName, "Main", "Recent16", arrRecentCampList(9))
        objIniFile.INIWrite(SetupFileName, "Main", "ForceDenyFile", ForceDenyFile)
        objIniFile.INIWrite(SetupFileName, "Main", "ImpExpDir", ImpExpPath)
        ' Boolean.ToString writes "True" or "False".
        objIniFile.INIWrite(SetupFileName, "Main", "ScaleMessage", blnScale.ToString)
        objIniFile.INIWrite(SetupFileName, "Main", "UnitExportFile", LastUnitExportFile)
        objIniFile.INIWrite(SetupFileName, "Main", "BrigadeSaveFile", LastBrigadeSaveFile)
        objIniFile.INIWrite(SetupFileName, "Main", "YearOn", blnYearOn.ToString)
        objIniFile.INIWrite(SetupFileName, "Main", "YearSelected", CStr(YearSelected))

        'Terrain
        If g_bEnableNewTerrain = True Then
            objIniFile.INIWrite(SetupFileName, "Terrain", "ShiftListFile", ShiftListFile)
            objIniFile.INIWrite(SetupFileName, "Terrain", "TerrainFlatFile", TerrainFlatFile)
            objIniFile.INIWrite(SetupFileName, "Terrain", "TerrainGrid", CStr(TerrGrid))
            objIniFile.INIWrite(SetupFileName, "Terrain", "ShowForest", CStr(TerrShowForest))
            objIniFile.INIWrite(SetupFileName, "Terrain", "ShowWater", CStr(TerrShowWater))
        End If

        'Previous
        objIniFile.INIWrite(SetupFileName, "Previous", "FalconDir", prevFalconDir)
        objIniFile.INIWrite(SetupFileName, "Previous", "FalconKey", prevFoundKeyName)
        objIniFile.INIWrite(SetupFileName, "Previous", "MissionDir", prevMissionPath)
        objIniFile.INIWrite(SetupFileName, "Previous", "LastFile", filePrev)

        'Map
        Dim strMapLoc As String

        ' The selected map tab is saved as a code: "1" for tabMapObj, "2" for tabMapUni, and "0"
        ' for any other tab.
        If tabMapSelection.SelectedTab Is tabMapObj Then
            strMapLoc = "1"
        ElseIf tabMapSelection.SelectedTab Is tabMapUni Then
            strMapLoc = "2"
        Else
            strMapLoc = "0"
        End If
        objIniFile.INIWrite(SetupFileName, "Map", "LastUsedOwnMap", LastUsedOwnMap)
        objIniFile.INIWrite(SetupFileName, "Map", "Selection", strMapLoc)
        objIniFile.INIWrite(SetupFileName, "Map", "MissionZoom", CStr(MapZoom))
        objIniFile.INIWrite(SetupFileName, "Map", "MissionX", CStr(MapPoint.X))
        objIniFile.INIWrite(SetupFileName, "Map", "MissionY", CStr(MapPoint.Y))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowNames", CStr(chbNames.CheckState))
        Dim strMapTextColor As String
        ' The colour is saved as decimal "R, G, B" with a comma and a space between parts, and
        ' alpha is left out. For example, R=255, G=128, B=0 gives "255, 128, 0".
        strMapTextColor = CStr(MapTextColor.R) & ", " & CStr(MapTextColor.G) & ", " & CStr(MapTextColor.B)
        objIniFile.INIWrite(SetupFileName, "Map", "MapTextColor", strMapTextColor)


        ' From here on, each map filter checkbox is saved under its own Show key, using the same
        ' 0/1/2 CheckState numbers.
        objIniFile.INIWrite(SetupFileName, "Map", "ShowAllObj", CStr(chbAllObjectives.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowAirports", CStr(chbAirports.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowHighwayStrips", CStr(chbHighwayStrips.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowArmyBase", CStr(chbArmyBase.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowArmyBaseSubType", CStr(chbArmyBaseSubType.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowBorder", CStr(chbBorder.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowHarts", CStr(chbHarts.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowFort", CStr(chbFortification.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowDepot", CStr(chbDepot.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowDepotSubType", CStr(chbDepotSubType.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowAirDefLoc", CStr(chbAirDefence.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowAirDefSubType", CStr(chbAirDefenceSubType.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowRadar", CStr(chbRadar.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowChemical", CStr(chbChemical.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowFactory", CStr(chbFactory.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowRefinery", CStr(chbRefinery.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowBridge", CStr(chbBridge.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowPowerPlant", CStr(chbPowerPlant.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowNuclearPlant", CStr(chbNuclearPlant.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowCity", CStr(chbCity.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowTown", CStr(chbTown.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowVillage", CStr(chbVillage.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowIntersection", CStr(chbIntersection.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowHilltop", CStr(chbHilltop.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowCCC", CStr(chbCCC.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowRadioTower", CStr(chbRadioTower.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowPort", CStr(chbPort.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowMaritimePatrol", CStr(chbMaritimePatrol.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowBeach", CStr(chbBeach.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowVorTac", CStr(chbVorTac.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowAllAir", CStr(chbAllAir.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowAllLand", CStr(chbAllLand.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowAllSea", CStr(chbAllSea.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowSquadron", CStr(chbSquadrons.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowFlight", CStr(chbFlights.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowFighter", CStr(chbFighter.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowAttack", CStr(chbAttack.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowBomber", CStr(chbBomber.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowAwacs", CStr(chbAwacsJstarEcm.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowTanker", CStr(chbTanker.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowTransport", CStr(chbTransport.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowRecon", CStr(chbRecon.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowAsw", CStr(chbAsw.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowAttackHeli", CStr(chbAttackHeli.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowHeli", CStr(chbHeli.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowAirDefence", CStr(chbLandAirdefence.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowSam", CStr(chbLandSam.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowAaa", CStr(chbLandAAA.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowAirMobile", CStr(chbLandAirMobile.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowArmor", CStr(chbLandArmor.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowArmoredCav", CStr(chbLandArmoredCav.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowHq", CStr(chbLandHq.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowInfantry", CStr(chbLandInfantry.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowMarine", CStr(chbLandMarine.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowMech", CStr(chbLandMech.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowMissile", CStr(chbLandMissile.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowSpArt", CStr(chbLandSpArt.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowTowedArt", CStr(chbLandTowedArt.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowRockets", CStr(chbLandRockets.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowSupport", CStr(chbLandSupport.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowEngineer", CStr(chbLandEngineer.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowAmphibious", CStr(chbSeaAmphibious.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowCarrier", CStr(chbSeaCarrier.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowCruiser", CStr(chbSeaCruiser.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowDestroyer", CStr(chbSeaDestroyer.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowFrigate", CStr(chbSeaFrigate.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowPatrol", CStr(chbSeaPatrol.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowSupply", CStr(chbSeaSupply.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowSeaTanker", CStr(chbSeaTanker.CheckState))
        objIniFile.INIWrite(SetupFileName, "Map", "ShowSeaTransport", CStr(chbSeaTransport.CheckState))

        Dim strRulerColor As String
        ' The ruler colour uses the same "R, G, B" text format as MapTextColor.
        strRulerColor = CStr(RulerColor.R) & ", " & CStr(RulerColor.G) & ", " & CStr(RulerColor.B)
        objIniFile.INIWrite(SetupFileName, "Map", "RulerColor", strRulerColor)

        'Objectives
        objIniFile.INIWrite(SetupFileName, "Objectives", "Details", CStr(chbDetails.CheckState))

    End Sub

#End Region

#Region "Setup Form Stuff"

#Region "Form Stuff"

    ''' <summary>
    ''' Each warning icon shares its tooltip text word for word with its colour legend label: red
    ''' with the double-ID icon, orange with the DF conflict icon, yellow with the DF_FLGHT icon,
    ''' green with the dogfight icon, white with the unused-ID icon. A change to one message must be
    ''' made on both lines.
    ''' </summary>
    Private Sub SetToolTips()

        'Main MessageIcons
        ttpInfo.SetToolTip(lblTfCarrierNotReady, "The Carrier is not correctly linked to the Objective")
        ttpInfo.SetToolTip(btnRuler, "Right mouse click to select 2 points")

        'Main Map Info
        ttpInfo.SetToolTip(lblLinkInfo, "Hold CTL And Left click both OBJ to Add a New Link" & vbNewLine & "Hold ALT and left click both OBJ to Delete a Link" & vbNewLine & "Hold SHIFT and left click one OBJ to Delete all Links")

        'TePlanes Warning Icons
        ttpInfo.SetToolTip(lblColorRed, "This ID number is found multiple times." & vbNewLine & "Fix here and save the TePlanes")
        ttpInfo.SetToolTip(lblTePlanesDoubleID, "This ID number is found multiple times." & vbNewLine & "Fix here and save the TePlanes")
        ttpInfo.SetToolTip(lblColorOrange, "Not the same in ""Main\TextIds.id"" and ""DGFT\userids.id""" & vbNewLine & "Fix here and save the TePlanes.lst")
        ttpInfo.SetToolTip(lblTePlanesDfConflict, "Not the same in ""Main\TextIds.id"" and ""DGFT\userids.id""" & vbNewLine & "Fix here and save the TePlanes.lst")
        ttpInfo.SetToolTip(lblColorYellow, "This ID number IS found in the ""Dgft\userids.id""" & vbNewLine & "But NOT in the ""Dgft\Play\DF_FLGHT.scf""" & vbNewLine & "If the Aircraft  should NOT be used if DF this is fine.")
        ttpInfo.SetToolTip(lblNotFoundInDfFlght, "This ID number IS found in the ""Dgft\userids.id""" & vbNewLine & "But NOT in the ""Dgft\Play\DF_FLGHT.scf""" & vbNewLine & "If the Aircraft  should NOT be used if DF this is fine.")
        ttpInfo.SetToolTip(lblColorGreen, "Should be active in DoghFight" & vbNewLine & "If not, check other files in Dgft\Play\Menu")
        ttpInfo.SetToolTip(lblInDogFight, "Should be active in DoghFight" & vbNewLine & "If not, check other files in Dgft\Play\Menu")
        ttpInfo.SetToolTip(lblColorWhite, "This ID number NOT found in the ""Dgft\userids.id""" & vbNewLine & "If the Aircraft  should NOT be used if DF this is fine.")
        ttpInfo.SetToolTip(lblIdNotUsed, "This ID number NOT found in the ""Dgft\userids.id""" & vbNewLine & "If the Aircraft  should NOT be used if DF this is fine.")


    End Sub

    ''' <summary>
    ''' Builds the squadron tool's help text one line at a time. Appending vbNewLine and then ""
    ''' leaves an empty line between the two paragraphs.
    ''' </summary>
    Private Sub SetInfo()
        'New Squadron Tool

        Dim Msg As String
        Msg = "Use right mouse click to view the squadron or the airbase."
        Msg = Msg & vbNewLine & "You can also delete the squadron here."
        Msg = Msg & vbNewLine & ""
        Msg = Msg & vbNewLine & "The function ""Rebuild Squadrons"" in TacEdit is not needed. MC will take care of this automatically."
        lblAirportInfo.Text = Msg
    End Sub

    ''' <summary>
    ''' The handlers below use Handles on these fields, so the fields must be WithEvents. Assigning
    ''' the new items here is what hooks Show_Click, Loc_Click and Exit_Click to them.
    ''' </summary>
    Private Sub MakeTrayIcon()
        mnuTrayDisplayForm = New System.Windows.Forms.ToolStripMenuItem("Show")
        mnuTrayLoc = New System.Windows.Forms.ToolStripMenuItem("Reset Location")
        mnuTraySep1 = New System.Windows.Forms.ToolStripSeparator
        mnuTrayExit = New System.Windows.Forms.ToolStripMenuItem("Exit")

        ' The order of this array is the order of the menu: Show, Reset Location, a separator,
        ' then Exit.
        m_TrayMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {mnuTrayDisplayForm, mnuTrayLoc, mnuTraySep1, mnuTrayExit})

        trayicon.ContextMenuStrip = m_TrayMenu
        trayicon.Visible = True
    End Sub

    ''' <summary>
    ''' Only the Normal state counts as visible here. A Normal window is hidden and minimized. A
    ''' Minimized or Maximized window is shown and set to Normal, so double-clicking while maximized
    ''' restores the window instead of hiding it.
    ''' </summary>
    Private Sub trayIcon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles trayicon.DoubleClick
        If WindowState = FormWindowState.Normal Then
            Me.Hide()
            WindowState = FormWindowState.Minimized
        Else
            MyBase.Show()
            WindowState = FormWindowState.Normal
            Me.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Close goes through the form's normal closing events, the same as closing the main window.
    ''' </summary>
    Protected Sub Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTrayExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Unlike the double-click handler, this item always maximizes the form before showing it.
    ''' </summary>
    Protected Sub Show_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTrayDisplayForm.Click
        WindowState = FormWindowState.Maximized
        MyBase.Show()
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Does the same as Show, then moves the form's Location to the screen origin (0, 0).
    ''' </summary>
    Protected Sub Loc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTrayLoc.Click
        WindowState = FormWindowState.Maximized
        MyBase.Show()
        Location = New Point(0, 0)
        Me.BringToFront()
    End Sub

#End Region

#Region "Falcon Stuff"

    ''' <summary>
    ''' Any file ending in .exe can be chosen. The folder of the chosen file becomes strFalconDir,
    ''' and the installation type comes from which known executables sit in that folder.
    ''' </summary>
    Private Sub SelFalconLoc()
        Dim objLoc As New BMSLocation.clsBmsLocation
        Dim FalconOpenFileDialog As OpenFileDialog = New OpenFileDialog
        Dim LocLane As String = ""

        'request location of Falcon itself:
        With FalconOpenFileDialog
            'get the filename and folder for the executable
            .Title = "Point to Falcon Location"

            .DefaultExt = ".exe"
            .Filter = "*.exe|*.exe"
            .Multiselect = False
            .ValidateNames = True
            'Set the initial directory
            If System.IO.File.Exists(strFalconDir & "\Launcher.exe") Then
                'if we have a value for the previous location then set that as initial directory
                .InitialDirectory = strFalconDir
                .FileName = "Launcher.exe"
            Else
                .InitialDirectory = "C:\"
                .FileName = "Launcher.exe"
            End If
        End With
        ' When the dialog is cancelled, this block is skipped, but the database lookup below still
        ' runs with the existing strFalconDir and FoundKeyName.
        If FalconOpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' The folder is cut at the last backslash below; a dialog that answers with slashes (Mono)
            ' gets backslashes, as every path the program holds has.
            strFalconLoc = FalconOpenFileDialog.FileName.Replace("/", "\")
            lblFalconLoc.Text = ""
            lblDatabase.Text = ""
            lblNewDatabase.Text = ""
            lblDatabase.Refresh()
            lblNewDatabase.Refresh()
            Me.Cursor = Cursors.WaitCursor
            ' If the chosen path does not exist, strFalconDir keeps its old value and only the
            ' label is cleared.
            If System.IO.File.Exists(strFalconLoc) = True Then
                'Location is OK; Find the location of the exe
                Dim j As Integer

                'Remove the exe name from the FalconLoc
                j = strFalconLoc.LastIndexOf("\")
                'get directory

                Try
                    strFalconDir = Mid(strFalconLoc, 1, j)
                    Call Mid(strFalconLoc, j + 1, strFalconLoc.Length)
                Catch
                    strFalconDir = ""
                End Try
                lblFalconLoc.Text = strFalconDir

                ' The folder is checked for Launcher.exe, then FalconAf.exe, then FFViper.exe, and
                ' the first match sets FalconVer. If none is found, BMS is assumed.
                If System.IO.File.Exists(strFalconDir & "\Launcher.exe") = True Then
                    FalconVer = FalconType.BMS
                ElseIf System.IO.File.Exists(strFalconDir & "\FalconAf.exe") = True Then
                    FalconVer = FalconType.AF
                ElseIf System.IO.File.Exists(strFalconDir & "\FFViper.exe") = True Then
                    FalconVer = FalconType.FreeFalcon
                Else
                    FalconVer = FalconType.BMS
                End If

            Else
                'Empty the location if not found
                lblFalconLoc.Text = ""
            End If
            lblFalconLoc.Refresh()

            GetFalconVer()
            GetEditorVer()
            ' The key name is rebuilt from the version parts, so MajorPart "4" and MinorPart "37"
            ' give "4.37".
            FoundKeyName = MajorPart & "." & MinorPart

        End If

        'Find the location of the database
        Me.Cursor = Cursors.WaitCursor
        ' AF installations are looked up without a key. BMS and FreeFalcon pass both the folder
        ' and the key to FalconDirectory. Any other FalconVer leaves LocLane as "", which leads
        ' into the key dialog below.
        If FalconVer = FalconType.BMS Then
            LocLane = objLoc.FalconDirectory(strFalconDir, FoundKeyName)
        ElseIf FalconVer = FalconType.AF Then
            LocLane = objLoc.FalconAFLoc()
        ElseIf FalconVer = FalconType.FreeFalcon Then
            LocLane = objLoc.FalconDirectory(strFalconDir, FoundKeyName)
        End If

        'If that didn't work do it the way we always did it
        If LocLane = "" Or LocLane <> strFalconDir Then
            'Select the falcon key
            Dim objNewKey As fclsRegistryKey
            objNewKey = New fclsRegistryKey
            objNewKey.RegKey = FoundKeyName
            objNewKey.FalconLoc = strFalconDir
            ' The dialog receives this form's current position and size, plus the key and folder
            ' it should start with.
            objNewKey.ParentX = Me.Location.X
            objNewKey.ParentY = Me.Location.Y
            objNewKey.ParentWidth = Me.Width
            objNewKey.ParentHeight = Me.Height
            If objNewKey.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.Cursor = Cursors.WaitCursor
                ' The key chosen in the dialog replaces FoundKeyName, which SaveSetup later writes
                ' to disk.
                FoundKeyName = objNewKey.RegKey
                LocLane = objLoc.FalconLoc(FoundKeyName)
            Else
                ' Cancelling here keeps the strFalconDir and FoundKeyName set above and skips the
                ' whole reload that follows.
                Exit Sub
            End If
        End If

        ' Once a folder and key are settled, defaults, versions and theater are refreshed, the
        ' theater data is reloaded, and the mission data, statistics and file label are cleared.
        ' This keeps data from the previous installation from staying on screen.
        SetDefaultDir()

        GetFalconVer()
        GetEditorVer()
        FalconCurTheater()
        SetTheater(False)
        LoadTheaterData()
        ClearMissionData()
        ClearStats()
        PrevSetNewLabels()
        lblFileName.Text = ""
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Looks up the key for FalconDir through clsBmsLocation. When that returns nothing, the user
    ''' picks a key in the dialog, and the choice is kept only if FalconDirectory for that key
    ''' returns exactly FalconDir. A mismatch or a cancel clears FoundKeyName and exits at once.
    ''' </summary>
    Private Sub FalconKey(ByVal FalconDir As String)

        Dim objLoc As New BMSLocation.clsBmsLocation
        Dim strKey As String
        Dim strFoundKey As String

        ' strKey keeps the key that was in use before this call, so it can be put back at the end.
        strKey = FoundKeyName
        strFoundKey = objLoc.FalconKey(FalconDir)
        If strFoundKey = "" Then
            Dim objNewKey As fclsRegistryKey
            objNewKey = New fclsRegistryKey
            objNewKey.RegKey = FoundKeyName
            objNewKey.FalconLoc = FalconDir
            objNewKey.ParentX = Me.Location.X
            objNewKey.ParentY = Me.Location.Y
            objNewKey.ParentWidth = Me.Width
            objNewKey.ParentHeight = Me.Height
            If objNewKey.ShowDialog = Windows.Forms.DialogResult.OK Then
                strFoundKey = objNewKey.RegKey
                If objLoc.FalconDirectory(FalconDir, strFoundKey) = FalconDir Then
                    FoundKeyName = strFoundKey
                Else
                    FoundKeyName = ""
                    Exit Sub
                End If
            Else
                FoundKeyName = ""
                Exit Sub
            End If
        Else
            ' A key found directly by the lookup is accepted without asking the user.
            FoundKeyName = strFoundKey
        End If
        ' This is reached with an empty name only when the dialog returned an empty key that still
        ' passed the folder check. In that case the earlier key is put back, while the two Exit
        ' Sub paths above leave FoundKeyName cleared.
        If FoundKeyName = "" Then
            If strKey <> "" Then
                FoundKeyName = strKey
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the installation folder stored under the current key. When no key is known, FalconKey
    ''' tries to find one for that folder first; note that strFalconDir was already set from a
    ''' lookup made with the empty key.
    ''' </summary>
    Private Sub FalconLoc()
        Dim strLoc As String = New BMSLocation.clsBmsLocation().FalconLoc(FoundKeyName)

        strFalconDir = strLoc
        If FoundKeyName = "" Then
            FalconKey(strFalconDir)
        End If

        ' A missing Launcher.exe sends the user to SelFalconLoc, which can change strFalconDir,
        ' FoundKeyName and FalconVer. When Launcher.exe is present, the installation is taken as
        ' BMS.
        If Not System.IO.File.Exists(strFalconDir & "\Launcher.exe") Then
            SelFalconLoc()
        ElseIf System.IO.File.Exists(strFalconDir & "\Launcher.exe") Then
            FalconVer = FalconType.BMS
        ElseIf System.IO.File.Exists(strFalconDir & "\FalconAf.exe") Then
            FalconVer = FalconType.AF
        ElseIf System.IO.File.Exists(strFalconDir & "\FFViper.exe") Then
            FalconVer = FalconType.FreeFalcon
        Else
            FalconVer = FalconType.BMS
        End If

        ' Launcher.exe is preferred, then F4-BMS.exe. If neither exists, strFalconLoc falls back
        ' to the registry value (the folder itself, which strFalconDir then keeps), blnFalconFound is
        ' False and the key is cleared.
        Dim strExe As String
        ' strFalconDir may have been changed by SelFalconLoc above, so the executables are
        ' searched for in the folder as it is now.
        strExe = strFalconDir & "\Launcher.exe"
        If System.IO.File.Exists(strExe) Then
            strFalconLoc = strExe
            blnFalconFound = True
        Else
            strExe = strFalconDir & "\F4-BMS.exe"
            If System.IO.File.Exists(strExe) Then
                strFalconLoc = strExe
                blnFalconFound = True
            Else
                strFalconLoc = strLoc
                blnFalconFound = False
                FoundKeyName = ""
            End If
        End If

        ' When an executable was found, strFalconDir becomes its folder, so "C:\Falcon
        ' BMS\F4-BMS.exe" gives "C:\Falcon BMS". When none was found, strFalconDir takes strLoc.
        ' An empty strLoc leaves strFalconDir unchanged.
        If strFalconLoc <> "" Then
            strFalconDir = If(blnFalconFound, System.IO.Path.GetDirectoryName(strFalconLoc), strFalconLoc)
        End If

        ' Refreshes defaults, versions and theater for the folder that was settled. Unlike
        ' SelFalconLoc, it does not reload theater data or clear the mission and statistics.
        SetDefaultDir()
        GetFalconVer()
        GetEditorVer()
        SetTheater(False)
    End Sub

#End Region

#End Region

End Class
End Namespace
