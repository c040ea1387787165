' Declares the main editor form's shared state: file and folder paths, map geometry and zoom, team
' colours and brushes, unit icon slots, and the theater, campaign, unit and conversion tables that
' other code fills and reads through these public fields. Every field is set by its initializer
' when the form is constructed, in declaration order. Fields computed from others (paths from
' ProgramPath, brushes from colours, the entity ID ranges, the map origin) therefore take the
' values present at that moment and do not follow later changes. Most tables start as zero-length
' arrays rather than Nothing. The constructor builds the designer controls and then the tray menu,
' and the toolbar buttons either pass straight to SaveTE, SaveAs, CreateFileInfo and
' CreateDirectoryInfo or toggle the object strings tab.
Imports System
Imports System.IO
Imports VB = Microsoft.VisualBasic
Imports System.math

Imports BMSUtils
Imports BMSUtils.BMSUtils.Resources
Imports dbwdp
Imports BMSLocation
Imports BMSLocation.FalconNet
Imports BMSUtils.F4Defs
Imports BMSUtils.F4Enums
Imports BMSUtils.F4Structs

Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These four helper objects are created once per form instance, while field initializers run
    ''' and before the constructor body, and they live as long as the form.
    ''' </summary>
    Dim L As New BMSUtils.CampLib
    Dim P As New clsPhyconst
    Dim objC As New clsCoordinates
    Dim SH As New clsStringHelper
    Dim BuildLimit As Integer = 20005

    ''' <summary>
    ''' The tray context menu exists from construction; because the field is WithEvents, any handler
    ''' declared with Handles on it is attached as soon as the field holds the object.
    ''' </summary>
    Private WithEvents m_TrayMenu As New ContextMenuStrip
    ''' <summary>
    ''' These menu entries are not created here and stay Nothing until assigned; handlers bound to
    ''' them with Handles attach only once a real item is stored in the field, and using them before
    ''' that raises a null reference error.
    ''' </summary>
    Private WithEvents mnuTrayDisplayForm As ToolStripMenuItem
    Private WithEvents mnuTrayLoc As ToolStripMenuItem
    Private WithEvents mnuTraySep1 As ToolStripSeparator
    Private WithEvents mnuTrayExit As ToolStripMenuItem

    'FclsMapDisplay
    Public ProgramPath As String = My.Application.Info.DirectoryPath
    ''' <summary>
    ''' Each derived folder ends with a backslash so a bare file name can be appended, e.g. LogPath
    ''' &amp; "run.txt" gives ProgramPath\Log\run.txt; they are built once from ProgramPath, which
    ''' must stay declared above them, and do not follow later changes to it.
    ''' </summary>
    Public LogPath As String = ProgramPath & "\Log\"
    Public ConvPath As String = ProgramPath & "\Conv\"
    Public ImpExpPath As String = ProgramPath & "\ImportExport\"

    Public blnFalconFound As Boolean = False
    ''' <summary>
    ''' objectdir defaults to the BMS folder under the program directory, the same default
    ''' prevObjectdir gets further down.
    ''' </summary>
    Public objectdir As String = ProgramPath & "\BMS\"

    ''' <summary>
    ''' TheaterSizeX and TheaterSizeY default to 1024, half the 2048 used for GameWorldW/H and
    ''' picMapW/H.
    ''' </summary>
    Public TheaterSizeX As Integer = 1024
    Public TheaterSizeY As Integer = 1024
    Public GameWorldW As Integer = 2048
    Public GameWorldH As Integer = 2048
    ''' <summary>
    ''' The defaults agree with each other: 3358699.5 / 2048 = 1639.99, the FeetPerPixel value, so
    ''' one of the 2048 game world pixels spans about 1640 feet; changing one of CampW, GameWorldW
    ''' or FeetPerPixel alone breaks that agreement.
    ''' </summary>
    Public CampW As Double = 3358699.5
    Public CampH As Double = 3358699.5
    Public FeetPerPixel As Double = 1639.989990234375
    Public picMapW As Integer = 2048
    Public picMapH As Integer = 2048
    Public ZoomLimit As Double = 0.29296875
    ''' <summary>
    ''' MapZoom starts at a factor of 1 and MapPoint at the origin.
    ''' </summary>
    Public MapZoom As Double = 1
    Public MapPoint As Point = New Point(0, 0)
    Public MousePos As Point = New Point(0, 0)
    ''' <summary>
    ''' MouseToObj starts as the literal text "None", not an empty string or Nothing.
    ''' </summary>
    Public MouseToObj As String = "None"
    Public blnSelArea As Boolean = False
    ''' <summary>
    ''' Both start at -1, a value no zero-based array index can take.
    ''' </summary>
    Public AddLinkClicked As Integer = -1
    Public DeleteLinkClicked As Integer = -1
    ''' <summary>
    ''' MissionPoint and LastMainMapPoint also start at the origin.
    ''' </summary>
    Public MissionPoint As Point = New Point(0, 0)
    Public LastMainMapPoint As Point = New Point(0, 0)

    'fclsMapDisplay
    Public TH As System.Threading.Thread
    Public blnUnitsOnMap As Boolean = False
    Public MapFontSize As Integer = 12
    ''' <summary>
    ''' The (-1) bound makes a zero-length array rather than Nothing, so For Each runs zero times
    ''' and Length (0) or UBound (-1) can be read before anything is added; the same holds for every
    ''' (-1) table below.
    ''' </summary>
    Public Hover(-1) As strucHover    'Tabel of Objectives that need to be disabled on map moves
    ''' <summary>
    ''' Icons, unlike Hover, starts as Nothing, so reading its Length or looping over it throws
    ''' until an array is assigned.
    ''' </summary>
    Public Icons() As ImageId = Nothing   'Tabel withe ObjectId Enumerators and their loaded icon image

    ''' <summary>
    ''' FlagBlank is allocated here at 53 by 31 pixels with an alpha channel, unlike the flag images
    ''' below, which begin as Nothing.
    ''' </summary>
    Public FlagBlank As Bitmap = New Bitmap(53, 31, Imaging.PixelFormat.Format32bppArgb)
    Public FlagImage0 As Image = Nothing 'new bitmap for flag team 0 - White/Draw
    Public FlagImage1 As Image = Nothing 'new bitmap for flag team 1 - Green
    Public FlagImage2 As Image = Nothing 'new bitmap for flag team 2 - Blue
    Public FlagImage3 As Image = Nothing 'new bitmap for flag team 3 - Brown
    Public FlagImage4 As Image = Nothing 'new bitmap for flag team 4 - Orange
    Public FlagImage5 As Image = Nothing 'new bitmap for flag team 5 - Yellow
    Public FlagImage6 As Image = Nothing 'new bitmap for flag team 6 - Red
    Public FlagImage7 As Image = Nothing 'new bitmap for flag team 7 - Dark Blue
    Public FlagImage8 As Image = Nothing 'new bitmap for flag team 8 - No team, not winning
    ''' <summary>
    ''' Seventeen flag slots exist, FlagImage0 to FlagImage16; only 0 to 8 carry a team note, and
    ''' all of them start as Nothing.
    ''' </summary>
    Public FlagImage9 As Image = Nothing
    Public FlagImage10 As Image = Nothing
    Public FlagImage11 As Image = Nothing
    Public FlagImage12 As Image = Nothing
    Public FlagImage13 As Image = Nothing
    Public FlagImage14 As Image = Nothing
    Public FlagImage15 As Image = Nothing
    Public FlagImage16 As Image = Nothing

    ''' <summary>
    ''' PatchList starts empty, while the resource bundle reader is created with the form.
    ''' </summary>
    Public PatchList(-1) As Patch
    Public PatchresourceBundleReader As New F4ResourceBundleReader

    Public RulerColor As Color = Color.Black
    ''' <summary>
    ''' Assigning Nothing to a Boolean gives False, so these three flags start False.
    ''' </summary>
    Public blnPoint1 As Boolean = Nothing
    Public blnPoint2 As Boolean = Nothing
    Public blnMoveMouse As Boolean = Nothing
    ''' <summary>
    ''' TempMap begins as Nothing.
    ''' </summary>
    Public TempMap As Bitmap = Nothing

    'All Object text Brushes
    Public BrushText As New SolidBrush(MapTextColor)

    'Team Flag Colors
    Public ColorTeam0 As Color = Color.White
    Public ColorTeam1 As Color = Color.Green
    Public ColorTeam2 As Color = Color.Blue
    Public ColorTeam3 As Color = Color.Brown
    Public ColorTeam4 As Color = Color.Orange
    Public ColorTeam5 As Color = Color.Yellow
    Public ColorTeam6 As Color = Color.Red
    Public ColorTeam7 As Color = Color.DarkBlue
    ''' <summary>
    ''' ColorApt through ColorTaskF all default to Lime, so these object kinds share one colour
    ''' until reassigned.
    ''' </summary>
    Public ColorApt As Color = Color.Lime
    Public ColorApt2 As Color = Color.Lime
    Public ColorSam As Color = Color.Lime
    Public ColorArmy As Color = Color.Lime
    Public ColorPowerP As Color = Color.Lime
    Public ColorBridge As Color = Color.Lime
    Public ColorCCC As Color = Color.Lime
    Public ColorTaskF As Color = Color.Lime

    'Team Flag Brushes
    Public BrushTeam0 As New SolidBrush(ColorTeam0)
    Public BrushTeam1 As New SolidBrush(ColorTeam1)
    Public BrushTeam2 As New SolidBrush(ColorTeam2)
    Public BrushTeam3 As New SolidBrush(ColorTeam3)
    Public BrushTeam4 As New SolidBrush(ColorTeam4)
    Public BrushTeam5 As New SolidBrush(ColorTeam5)
    Public BrushTeam6 As New SolidBrush(ColorTeam6)
    Public BrushTeam7 As New SolidBrush(ColorTeam7)
    Public BrushApt As New SolidBrush(ColorApt)
    Public BrushApt2 As New SolidBrush(ColorApt2)
    Public BrushSam As New SolidBrush(ColorSam)
    Public BrushArmy As New SolidBrush(ColorArmy)
    Public BrushPowerP As New SolidBrush(ColorPowerP)
    Public BrushBridge As New SolidBrush(ColorBridge)
    Public BrushCCC As New SolidBrush(ColorCCC)
    Public BrushTaskforce As New SolidBrush(ColorTaskF)

    'Icon Images for the unit info display
    Public IconSquadronBlue As Bitmap = Nothing
    Public IconSquadronBrown As Bitmap = Nothing
    Public IconSquadronGreen As Bitmap = Nothing
    Public IconSquadronGray As Bitmap = Nothing
    Public IconSquadronOrange As Bitmap = Nothing
    Public IconSquadronRed As Bitmap = Nothing
    Public IconSquadronWhite As Bitmap = Nothing
    Public IconSquadronYellow As Bitmap = Nothing

    Public IconPackageBlue As Bitmap = Nothing
    Public IconPackageBrown As Bitmap = Nothing
    Public IconPackageGreen As Bitmap = Nothing
    Public IconPackageGray As Bitmap = Nothing
    Public IconPackageOrange As Bitmap = Nothing
    Public IconPackageRed As Bitmap = Nothing
    Public IconPackageWhite As Bitmap = Nothing
    Public IconPackageYellow As Bitmap = Nothing

    Public IconFlightBlue As Bitmap = Nothing
    Public IconFlightBrown As Bitmap = Nothing
    Public IconFlightGreen As Bitmap = Nothing
    Public IconFlightGray As Bitmap = Nothing
    Public IconFlightOrange As Bitmap = Nothing
    Public IconFlightRed As Bitmap = Nothing
    Public IconFlightWhite As Bitmap = Nothing
    Public IconFlightYellow As Bitmap = Nothing

    ''' <summary>
    ''' The Lite blocks repeat squadrons and packages with the same eight colours as separate
    ''' bitmaps, but there is no Lite block for flights.
    ''' </summary>
    Public IconLiteSquadronBlue As Bitmap = Nothing
    Public IconLiteSquadronBrown As Bitmap = Nothing
    Public IconLiteSquadronGreen As Bitmap = Nothing
    Public IconLiteSquadronGray As Bitmap = Nothing
    Public IconLiteSquadronOrange As Bitmap = Nothing
    Public IconLiteSquadronRed As Bitmap = Nothing
    Public IconLiteSquadronWhite As Bitmap = Nothing
    Public IconLiteSquadronYellow As Bitmap = Nothing

    Public IconLitePackageBlue As Bitmap = Nothing
    Public IconLitePackageBrown As Bitmap = Nothing
    Public IconLitePackageGreen As Bitmap = Nothing
    Public IconLitePackageGray As Bitmap = Nothing
    Public IconLitePackageOrange As Bitmap = Nothing
    Public IconLitePackageRed As Bitmap = Nothing
    Public IconLitePackageWhite As Bitmap = Nothing
    Public IconLitePackageYellow As Bitmap = Nothing

    ''' <summary>
    ''' The ground unit types run from AirDefence to TowedArt, fifteen blocks of eight.
    ''' </summary>
    Public IconAirDefenceBlue As Bitmap = Nothing
    Public IconAirDefenceBrown As Bitmap = Nothing
    Public IconAirDefenceGreen As Bitmap = Nothing
    Public IconAirDefenceGray As Bitmap = Nothing
    Public IconAirDefenceOrange As Bitmap = Nothing
    Public IconAirDefenceRed As Bitmap = Nothing
    Public IconAirDefenceWhite As Bitmap = Nothing
    Public IconAirDefenceYellow As Bitmap = Nothing

    Public IconAirInfantryBlue As Bitmap = Nothing
    Public IconAirInfantryBrown As Bitmap = Nothing
    Public IconAirInfantryGreen As Bitmap = Nothing
    Public IconAirInfantryGray As Bitmap = Nothing
    Public IconAirInfantryOrange As Bitmap = Nothing
    Public IconAirInfantryRed As Bitmap = Nothing
    Public IconAirInfantryWhite As Bitmap = Nothing
    Public IconAirInfantryYellow As Bitmap = Nothing

    Public IconAirMobileBlue As Bitmap = Nothing
    Public IconAirMobileBrown As Bitmap = Nothing
    Public IconAirMobileGreen As Bitmap = Nothing
    Public IconAirMobileGray As Bitmap = Nothing
    Public IconAirMobileOrange As Bitmap = Nothing
    Public IconAirMobileRed As Bitmap = Nothing
    Public IconAirMobileWhite As Bitmap = Nothing
    Public IconAirMobileYellow As Bitmap = Nothing

    Public IconArmAviationBlue As Bitmap = Nothing
    Public IconArmAviationBrown As Bitmap = Nothing
    Public IconArmAviationGreen As Bitmap = Nothing
    Public IconArmAviationGray As Bitmap = Nothing
    Public IconArmAviationOrange As Bitmap = Nothing
    Public IconArmAviationRed As Bitmap = Nothing
    Public IconArmAviationWhite As Bitmap = Nothing
    Public IconArmAviationYellow As Bitmap = Nothing

    Public IconArmorBlue As Bitmap = Nothing
    Public IconArmorBrown As Bitmap = Nothing
    Public IconArmorGreen As Bitmap = Nothing
    Public IconArmorGray As Bitmap = Nothing
    Public IconArmorOrange As Bitmap = Nothing
    Public IconArmorRed As Bitmap = Nothing
    Public IconArmorWhite As Bitmap = Nothing
    Public IconArmorYellow As Bitmap = Nothing

    Public IconArmorCavBlue As Bitmap = Nothing
    Public IconArmorCavBrown As Bitmap = Nothing
    Public IconArmorCavGreen As Bitmap = Nothing
    Public IconArmorCavGray As Bitmap = Nothing
    Public IconArmorCavOrange As Bitmap = Nothing
    Public IconArmorCavRed As Bitmap = Nothing
    Public IconArmorCavWhite As Bitmap = Nothing
    Public IconArmorCavYellow As Bitmap = Nothing

    Public IconEngineerBlue As Bitmap = Nothing
    Public IconEngineerBrown As Bitmap = Nothing
    Public IconEngineerGreen As Bitmap = Nothing
    Public IconEngineerGray As Bitmap = Nothing
    Public IconEngineerOrange As Bitmap = Nothing
    Public IconEngineerRed As Bitmap = Nothing
    Public IconEngineerWhite As Bitmap = Nothing
    Public IconEngineerYellow As Bitmap = Nothing

    Public IconHqBlue As Bitmap = Nothing
    Public IconHqBrown As Bitmap = Nothing
    Public IconHqGreen As Bitmap = Nothing
    Public IconHqGray As Bitmap = Nothing
    Public IconHqOrange As Bitmap = Nothing
    Public IconHqRed As Bitmap = Nothing
    Public IconHqWhite As Bitmap = Nothing
    Public IconHqYellow As Bitmap = Nothing

    Public IconInfantryBlue As Bitmap = Nothing
    Public IconInfantryBrown As Bitmap = Nothing
    Public IconInfantryGreen As Bitmap = Nothing
    Public IconInfantryGray As Bitmap = Nothing
    Public IconInfantryOrange As Bitmap = Nothing
    Public IconInfantryRed As Bitmap = Nothing
    Public IconInfantryWhite As Bitmap = Nothing
    Public IconInfantryYellow As Bitmap = Nothing

    Public IconMechInfantryBlue As Bitmap = Nothing
    Public IconMechInfantryBrown As Bitmap = Nothing
    Public IconMechInfantryGreen As Bitmap = Nothing
    Public IconMechInfantryGray As Bitmap = Nothing
    Public IconMechInfantryOrange As Bitmap = Nothing
    Public IconMechInfantryRed As Bitmap = Nothing
    Public IconMechInfantryWhite As Bitmap = Nothing
    Public IconMechInfantryYellow As Bitmap = Nothing

    Public IconMultiRocketBlue As Bitmap = Nothing
    Public IconMultiRocketBrown As Bitmap = Nothing
    Public IconMultiRocketGreen As Bitmap = Nothing
    Public IconMultiRocketGray As Bitmap = Nothing
    Public IconMultiRocketOrange As Bitmap = Nothing
    Public IconMultiRocketRed As Bitmap = Nothing
    Public IconMultiRocketWhite As Bitmap = Nothing
    Public IconMultiRocketYellow As Bitmap = Nothing

    Public IconMissileBlue As Bitmap = Nothing
    Public IconMissileBrown As Bitmap = Nothing
    Public IconMissileGreen As Bitmap = Nothing
    Public IconMissileGray As Bitmap = Nothing
    Public IconMissileOrange As Bitmap = Nothing
    Public IconMissileRed As Bitmap = Nothing
    Public IconMissileWhite As Bitmap = Nothing
    Public IconMissileYellow As Bitmap = Nothing

    Public IconSpArtBlue As Bitmap = Nothing
    Public IconSpArtBrown As Bitmap = Nothing
    Public IconSpArtGreen As Bitmap = Nothing
    Public IconSpArtGray As Bitmap = Nothing
    Public IconSpArtOrange As Bitmap = Nothing
    Public IconSpArtRed As Bitmap = Nothing
    Public IconSpArtWhite As Bitmap = Nothing
    Public IconSpArtYellow As Bitmap = Nothing

    Public IconSupplyBlue As Bitmap = Nothing
    Public IconSupplyBrown As Bitmap = Nothing
    Public IconSupplyGreen As Bitmap = Nothing
    Public IconSupplyGray As Bitmap = Nothing
    Public IconSupplyOrange As Bitmap = Nothing
    Public IconSupplyRed As Bitmap = Nothing
    Public IconSupplyWhite As Bitmap = Nothing
    Public IconSupplyYellow As Bitmap = Nothing

    Public IconTowedArtBlue As Bitmap = Nothing
    Public IconTowedArtBrown As Bitmap = Nothing
    Public IconTowedArtGreen As Bitmap = Nothing
    Public IconTowedArtGray As Bitmap = Nothing
    Public IconTowedArtOrange As Bitmap = Nothing
    Public IconTowedArtRed As Bitmap = Nothing
    Public IconTowedArtWhite As Bitmap = Nothing
    Public IconTowedArtYellow As Bitmap = Nothing

    ''' <summary>
    ''' The Lite ground blocks match the fifteen ground types above one for one, in the same order.
    ''' </summary>
    Public IconLiteAirDefenceBlue As Bitmap = Nothing
    Public IconLiteAirDefenceBrown As Bitmap = Nothing
    Public IconLiteAirDefenceGreen As Bitmap = Nothing
    Public IconLiteAirDefenceGray As Bitmap = Nothing
    Public IconLiteAirDefenceOrange As Bitmap = Nothing
    Public IconLiteAirDefenceRed As Bitmap = Nothing
    Public IconLiteAirDefenceWhite As Bitmap = Nothing
    Public IconLiteAirDefenceYellow As Bitmap = Nothing

    Public IconLiteAirInfantryBlue As Bitmap = Nothing
    Public IconLiteAirInfantryBrown As Bitmap = Nothing
    Public IconLiteAirInfantryGreen As Bitmap = Nothing
    Public IconLiteAirInfantryGray As Bitmap = Nothing
    Public IconLiteAirInfantryOrange As Bitmap = Nothing
    Public IconLiteAirInfantryRed As Bitmap = Nothing
    Public IconLiteAirInfantryWhite As Bitmap = Nothing
    Public IconLiteAirInfantryYellow As Bitmap = Nothing

    Public IconLiteAirMobileBlue As Bitmap = Nothing
    Public IconLiteAirMobileBrown As Bitmap = Nothing
    Public IconLiteAirMobileGreen As Bitmap = Nothing
    Public IconLiteAirMobileGray As Bitmap = Nothing
    Public IconLiteAirMobileOrange As Bitmap = Nothing
    Public IconLiteAirMobileRed As Bitmap = Nothing
    Public IconLiteAirMobileWhite As Bitmap = Nothing
    Public IconLiteAirMobileYellow As Bitmap = Nothing

    Public IconLiteArmAviationBlue As Bitmap = Nothing
    Public IconLiteArmAviationBrown As Bitmap = Nothing
    Public IconLiteArmAviationGreen As Bitmap = Nothing
    Public IconLiteArmAviationGray As Bitmap = Nothing
    Public IconLiteArmAviationOrange As Bitmap = Nothing
    Public IconLiteArmAviationRed As Bitmap = Nothing
    Public IconLiteArmAviationWhite As Bitmap = Nothing
    Public IconLiteArmAviationYellow As Bitmap = Nothing

    Public IconLiteArmorBlue As Bitmap = Nothing
    Public IconLiteArmorBrown As Bitmap = Nothing
    Public IconLiteArmorGreen As Bitmap = Nothing
    Public IconLiteArmorGray As Bitmap = Nothing
    Public IconLiteArmorOrange As Bitmap = Nothing
    Public IconLiteArmorRed As Bitmap = Nothing
    Public IconLiteArmorWhite As Bitmap = Nothing
    Public IconLiteArmorYellow As Bitmap = Nothing

    Public IconLiteArmorCavBlue As Bitmap = Nothing
    Public IconLiteArmorCavBrown As Bitmap = Nothing
    Public IconLiteArmorCavGreen As Bitmap = Nothing
    Public IconLiteArmorCavGray As Bitmap = Nothing
    Public IconLiteArmorCavOrange As Bitmap = Nothing
    Public IconLiteArmorCavRed As Bitmap = Nothing
    Public IconLiteArmorCavWhite As Bitmap = Nothing
    Public IconLiteArmorCavYellow As Bitmap = Nothing

    Public IconLiteEngineerBlue As Bitmap = Nothing
    Public IconLiteEngineerBrown As Bitmap = Nothing
    Public IconLiteEngineerGreen As Bitmap = Nothing
    Public IconLiteEngineerGray As Bitmap = Nothing
    Public IconLiteEngineerOrange As Bitmap = Nothing
    Public IconLiteEngineerRed As Bitmap = Nothing
    Public IconLiteEngineerWhite As Bitmap = Nothing
    Public IconLiteEngineerYellow As Bitmap = Nothing

    Public IconLiteHqBlue As Bitmap = Nothing
    Public IconLiteHqBrown As Bitmap = Nothing
    Public IconLiteHqGreen As Bitmap = Nothing
    Public IconLiteHqGray As Bitmap = Nothing
    Public IconLiteHqOrange As Bitmap = Nothing
    Public IconLiteHqRed As Bitmap = Nothing
    Public IconLiteHqWhite As Bitmap = Nothing
    Public IconLiteHqYellow As Bitmap = Nothing

    Public IconLiteInfantryBlue As Bitmap = Nothing
    Public IconLiteInfantryBrown As Bitmap = Nothing
    Public IconLiteInfantryGreen As Bitmap = Nothing
    Public IconLiteInfantryGray As Bitmap = Nothing
    Public IconLiteInfantryOrange As Bitmap = Nothing
    Public IconLiteInfantryRed As Bitmap = Nothing
    Public IconLiteInfantryWhite As Bitmap = Nothing
    Public IconLiteInfantryYellow As Bitmap = Nothing

    Public IconLiteMechInfantryBlue As Bitmap = Nothing
    Public IconLiteMechInfantryBrown As Bitmap = Nothing
    Public IconLiteMechInfantryGreen As Bitmap = Nothing
    Public IconLiteMechInfantryGray As Bitmap = Nothing
    Public IconLiteMechInfantryOrange As Bitmap = Nothing
    Public IconLiteMechInfantryRed As Bitmap = Nothing
    Public IconLiteMechInfantryWhite As Bitmap = Nothing
    Public IconLiteMechInfantryYellow As Bitmap = Nothing

    Public IconLiteMultiRocketBlue As Bitmap = Nothing
    Public IconLiteMultiRocketBrown As Bitmap = Nothing
    Public IconLiteMultiRocketGreen As Bitmap = Nothing
    Public IconLiteMultiRocketGray As Bitmap = Nothing
    Public IconLiteMultiRocketOrange As Bitmap = Nothing
    Public IconLiteMultiRocketRed As Bitmap = Nothing
    Public IconLiteMultiRocketWhite As Bitmap = Nothing
    Public IconLiteMultiRocketYellow As Bitmap = Nothing

    Public IconLiteMissileBlue As Bitmap = Nothing
    Public IconLiteMissileBrown As Bitmap = Nothing
    Public IconLiteMissileGreen As Bitmap = Nothing
    Public IconLiteMissileGray As Bitmap = Nothing
    Public IconLiteMissileOrange As Bitmap = Nothing
    Public IconLiteMissileRed As Bitmap = Nothing
    Public IconLiteMissileWhite As Bitmap = Nothing
    Public IconLiteMissileYellow As Bitmap = Nothing

    Public IconLiteSpArtBlue As Bitmap = Nothing
    Public IconLiteSpArtBrown As Bitmap = Nothing
    Public IconLiteSpArtGreen As Bitmap = Nothing
    Public IconLiteSpArtGray As Bitmap = Nothing
    Public IconLiteSpArtOrange As Bitmap = Nothing
    Public IconLiteSpArtRed As Bitmap = Nothing
    Public IconLiteSpArtWhite As Bitmap = Nothing
    Public IconLiteSpArtYellow As Bitmap = Nothing

    Public IconLiteSupplyBlue As Bitmap = Nothing
    Public IconLiteSupplyBrown As Bitmap = Nothing
    Public IconLiteSupplyGreen As Bitmap = Nothing
    Public IconLiteSupplyGray As Bitmap = Nothing
    Public IconLiteSupplyOrange As Bitmap = Nothing
    Public IconLiteSupplyRed As Bitmap = Nothing
    Public IconLiteSupplyWhite As Bitmap = Nothing
    Public IconLiteSupplyYellow As Bitmap = Nothing

    Public IconLiteTowedArtBlue As Bitmap = Nothing
    Public IconLiteTowedArtBrown As Bitmap = Nothing
    Public IconLiteTowedArtGreen As Bitmap = Nothing
    Public IconLiteTowedArtGray As Bitmap = Nothing
    Public IconLiteTowedArtOrange As Bitmap = Nothing
    Public IconLiteTowedArtRed As Bitmap = Nothing
    Public IconLiteTowedArtWhite As Bitmap = Nothing
    Public IconLiteTowedArtYellow As Bitmap = Nothing

    ''' <summary>
    ''' Naval icons cover eight types, Carrier to Tanker, each in the same eight colours.
    ''' </summary>
    Public IconCarrierBlue As Bitmap = Nothing
    Public IconCarrierBrown As Bitmap = Nothing
    Public IconCarrierGreen As Bitmap = Nothing
    Public IconCarrierGray As Bitmap = Nothing
    Public IconCarrierOrange As Bitmap = Nothing
    Public IconCarrierRed As Bitmap = Nothing
    Public IconCarrierWhite As Bitmap = Nothing
    Public IconCarrierYellow As Bitmap = Nothing

    Public IconCruiserBlue As Bitmap = Nothing
    Public IconCruiserBrown As Bitmap = Nothing
    Public IconCruiserGreen As Bitmap = Nothing
    Public IconCruiserGray As Bitmap = Nothing
    Public IconCruiserOrange As Bitmap = Nothing
    Public IconCruiserRed As Bitmap = Nothing
    Public IconCruiserWhite As Bitmap = Nothing
    Public IconCruiserYellow As Bitmap = Nothing

    Public IconDestroyerBlue As Bitmap = Nothing
    Public IconDestroyerBrown As Bitmap = Nothing
    Public IconDestroyerGreen As Bitmap = Nothing
    Public IconDestroyerGray As Bitmap = Nothing
    Public IconDestroyerOrange As Bitmap = Nothing
    Public IconDestroyerRed As Bitmap = Nothing
    Public IconDestroyerWhite As Bitmap = Nothing
    Public IconDestroyerYellow As Bitmap = Nothing

    Public IconFrigateBlue As Bitmap = Nothing
    Public IconFrigateBrown As Bitmap = Nothing
    Public IconFrigateGreen As Bitmap = Nothing
    Public IconFrigateGray As Bitmap = Nothing
    Public IconFrigateOrange As Bitmap = Nothing
    Public IconFrigateRed As Bitmap = Nothing
    Public IconFrigateWhite As Bitmap = Nothing
    Public IconFrigateYellow As Bitmap = Nothing

    Public IconPtBoatBlue As Bitmap = Nothing
    Public IconPtBoatBrown As Bitmap = Nothing
    Public IconPtBoatGreen As Bitmap = Nothing
    Public IconPtBoatGray As Bitmap = Nothing
    Public IconPtBoatOrange As Bitmap = Nothing
    Public IconPtBoatRed As Bitmap = Nothing
    Public IconPtBoatWhite As Bitmap = Nothing
    Public IconPtBoatYellow As Bitmap = Nothing

    Public IconSubMarineBlue As Bitmap = Nothing
    Public IconSubMarineBrown As Bitmap = Nothing
    Public IconSubMarineGreen As Bitmap = Nothing
    Public IconSubMarineGray As Bitmap = Nothing
    Public IconSubMarineOrange As Bitmap = Nothing
    Public IconSubMarineRed As Bitmap = Nothing
    Public IconSubMarineWhite As Bitmap = Nothing
    Public IconSubMarineYellow As Bitmap = Nothing

    Public IconSupplyShipBlue As Bitmap = Nothing
    Public IconSupplyShipBrown As Bitmap = Nothing
    Public IconSupplyShipGreen As Bitmap = Nothing
    Public IconSupplyShipGray As Bitmap = Nothing
    Public IconSupplyShipOrange As Bitmap = Nothing
    Public IconSupplyShipRed As Bitmap = Nothing
    Public IconSupplyShipWhite As Bitmap = Nothing
    Public IconSupplyShipYellow As Bitmap = Nothing

    Public IconTankerBlue As Bitmap = Nothing
    Public IconTankerBrown As Bitmap = Nothing
    Public IconTankerGreen As Bitmap = Nothing
    Public IconTankerGray As Bitmap = Nothing
    Public IconTankerOrange As Bitmap = Nothing
    Public IconTankerRed As Bitmap = Nothing
    Public IconTankerWhite As Bitmap = Nothing
    Public IconTankerYellow As Bitmap = Nothing

    ''' <summary>
    ''' The Lite naval blocks match those eight naval types one for one.
    ''' </summary>
    Public IconLiteCarrierBlue As Bitmap = Nothing
    Public IconLiteCarrierBrown As Bitmap = Nothing
    Public IconLiteCarrierGreen As Bitmap = Nothing
    Public IconLiteCarrierGray As Bitmap = Nothing
    Public IconLiteCarrierOrange As Bitmap = Nothing
    Public IconLiteCarrierRed As Bitmap = Nothing
    Public IconLiteCarrierWhite As Bitmap = Nothing
    Public IconLiteCarrierYellow As Bitmap = Nothing

    Public IconLiteCruiserBlue As Bitmap = Nothing
    Public IconLiteCruiserBrown As Bitmap = Nothing
    Public IconLiteCruiserGreen As Bitmap = Nothing
    Public IconLiteCruiserGray As Bitmap = Nothing
    Public IconLiteCruiserOrange As Bitmap = Nothing
    Public IconLiteCruiserRed As Bitmap = Nothing
    Public IconLiteCruiserWhite As Bitmap = Nothing
    Public IconLiteCruiserYellow As Bitmap = Nothing

    Public IconLiteDestroyerBlue As Bitmap = Nothing
    Public IconLiteDestroyerBrown As Bitmap = Nothing
    Public IconLiteDestroyerGreen As Bitmap = Nothing
    Public IconLiteDestroyerGray As Bitmap = Nothing
    Public IconLiteDestroyerOrange As Bitmap = Nothing
    Public IconLiteDestroyerRed As Bitmap = Nothing
    Public IconLiteDestroyerWhite As Bitmap = Nothing
    Public IconLiteDestroyerYellow As Bitmap = Nothing

    Public IconLiteFrigateBlue As Bitmap = Nothing
    Public IconLiteFrigateBrown As Bitmap = Nothing
    Public IconLiteFrigateGreen As Bitmap = Nothing
    Public IconLiteFrigateGray As Bitmap = Nothing
    Public IconLiteFrigateOrange As Bitmap = Nothing
    Public IconLiteFrigateRed As Bitmap = Nothing
    Public IconLiteFrigateWhite As Bitmap = Nothing
    Public IconLiteFrigateYellow As Bitmap = Nothing

    Public IconLitePtBoatBlue As Bitmap = Nothing
    Public IconLitePtBoatBrown As Bitmap = Nothing
    Public IconLitePtBoatGreen As Bitmap = Nothing
    Public IconLitePtBoatGray As Bitmap = Nothing
    Public IconLitePtBoatOrange As Bitmap = Nothing
    Public IconLitePtBoatRed As Bitmap = Nothing
    Public IconLitePtBoatWhite As Bitmap = Nothing
    Public IconLitePtBoatYellow As Bitmap = Nothing

    Public IconLiteSubMarineBlue As Bitmap = Nothing
    Public IconLiteSubMarineBrown As Bitmap = Nothing
    Public IconLiteSubMarineGreen As Bitmap = Nothing
    Public IconLiteSubMarineGray As Bitmap = Nothing
    Public IconLiteSubMarineOrange As Bitmap = Nothing
    Public IconLiteSubMarineRed As Bitmap = Nothing
    Public IconLiteSubMarineWhite As Bitmap = Nothing
    Public IconLiteSubMarineYellow As Bitmap = Nothing

    Public IconLiteSupplyShipBlue As Bitmap = Nothing
    Public IconLiteSupplyShipBrown As Bitmap = Nothing
    Public IconLiteSupplyShipGreen As Bitmap = Nothing
    Public IconLiteSupplyShipGray As Bitmap = Nothing
    Public IconLiteSupplyShipOrange As Bitmap = Nothing
    Public IconLiteSupplyShipRed As Bitmap = Nothing
    Public IconLiteSupplyShipWhite As Bitmap = Nothing
    Public IconLiteSupplyShipYellow As Bitmap = Nothing

    Public IconLiteTankerBlue As Bitmap = Nothing
    Public IconLiteTankerBrown As Bitmap = Nothing
    Public IconLiteTankerGreen As Bitmap = Nothing
    Public IconLiteTankerGray As Bitmap = Nothing
    Public IconLiteTankerOrange As Bitmap = Nothing
    Public IconLiteTankerRed As Bitmap = Nothing
    Public IconLiteTankerWhite As Bitmap = Nothing
    Public IconLiteTankerYellow As Bitmap = Nothing

    'FclsSelection.vb

    Public arrTdf(100) As String                    'Contains all terrain features types

    ''' <summary>
    ''' SetupFileName and TheaterFile are full file paths, built with a leading backslash on the
    ''' name, unlike the folder paths above, which end in one.
    ''' </summary>
    Public SetupFileName As String = ProgramPath & "\Setup.ini"
    ''' <summary>
    ''' An upper bound of 6 gives seven entries, 0 to 6; arrRecentCampList with bound 10 gives
    ''' eleven, 0 to 10.
    ''' </summary>
    Public arrRecentTeList(6) As String

    Public arrRecentCampList(10) As String

    '*********************************************************
    '   Structures for Faclon4 Theater Engine
    '*********************************************************
    '                            ' Constants
    Public maxFileVer As Integer = 109
    ''' <summary>
    ''' blnMissionLoaded and prevMissionLoaded both start False.
    ''' </summary>
    Public blnMissionLoaded As Boolean = False
    Public EditorMono As Boolean = True  '(false = both, true = Mono editor)

    '*****Data structures for .tdf file *******
    'Theater File Info Structures
    Public TheaterFile As String = ProgramPath & "\Theater.ini"
    Public arrTheaters(0) As Theaters           'String maxsize dimension equals the number of theaters
    ''' <summary>
    ''' A bound of 20 gives 21 EmbeddedFileInfo entries, allocated up front.
    ''' </summary>
    Public EmbeddedFileInfoTabel(20) As BMSUtils.F4Structs.EmbeddedFileInfo
    ''' <summary>
    ''' These index and text tables start empty.
    ''' </summary>
    Public StringIndex(-1) As UInt16
    Public StringText(-1) As String
    Public ObjectsIndex(-1) As UInt16
    Public ObjectsText(-1) As String
    ''' <summary>
    ''' TeUnitsRosterRow starts at -1, below any zero-based row number.
    ''' </summary>
    Public TeUnitsRosterRow As Integer = -1
    ''' <summary>
    ''' ImageIds starts as an empty array, while Icons above starts as Nothing, though both hold
    ''' ImageId.
    ''' </summary>
    Public ImageIds(-1) As ImageId


    '************************************************************
    '   Theater Engine Campain File(*.cam) Data Structures
    '************************************************************
    Public DEF_LAT_KOR As Double = 33.84376099724788
    Public DEF_LONG_KOR As Double = 122.9999772813453
    Public DEF_LAT_BKN As Double = 36.624981784135
    Public DEF_LONG_BKN As Double = 10.999957851866

    ''' <summary>
    ''' The origin copies the DEF_LAT_KOR and DEF_LONG_KOR values when the form is built; Double is
    ''' a value type, so later edits to those fields do not move the origin, and those fields must
    ''' stay declared above these.
    ''' </summary>
    Public FALCON_ORIGIN_LAT As Double = DEF_LAT_KOR
    Public FALCON_ORIGIN_LONG As Double = DEF_LONG_KOR

    ''' <summary>
    ''' Grid(60, 60) holds 61 by 61 = 3721 strings, all Nothing, while GridNew starts as a single 1
    ''' by 1 cell.
    ''' </summary>
    Public Grid(60, 60) As String
    Public GridNew(0, 0) As CoordinateGrid
    Public LoadErrorText As String = ""
    ''' <summary>
    ''' CampaignTable has one element at index 0 from the start, while ObjectiveTable and most
    ''' tables after it are empty.
    ''' </summary>
    Public CampaignTable(0) As BMSUtils.F4Structs.CampaignClassDataType
    Public ObjectiveTable(-1) As Objective
    'Objective DaTa struct
    Public ObjData(-1) As BMSUtils.F4Structs.CampObjData
    Public ObjectiveDeltaTable(-1) As ObjectiveDeltas    'used when loading camp files
    Public TeamBasicInfoTable(-1) As BMSUtils.F4Structs.TeamBasicInfo
    Public PersistantTable(-1) As BMSUtils.F4Structs.PersistantObject
    ''' <summary>
    ''' PowerStationList uses the same Objective type as ObjectiveTable.
    ''' </summary>
    Public PowerStationList(-1) As Objective
    Public OffMapAbList(-1) As OffMapAb
    Public StationIls(-1) As Stations
    Public arrAcList(-1) As String
    ''' <summary>
    ''' ValidPlanes and InvalidAcTypes both start empty.
    ''' </summary>
    Public ValidPlanes(-1) As BMSUtils.F4Structs.ValidPlane
    Public InvalidAcTypes(-1) As BMSUtils.F4Structs.InValidPlane

    'Aircraft Data structures
    Public TePlanes(-1) As BMSUtils.F4Structs.TePlanes
    ''' <summary>
    ''' TeUnits and TeNavalUnits start empty, like TePlanes.
    ''' </summary>
    Public TeUnits(-1) As BMSUtils.F4Structs.TeUnits
    Public TeNavalUnits(-1) As BMSUtils.F4Structs.TeNavalUnits
    Public EquipmentCountryList(-1) As String

    '*****Data structures for .tdb file *******
    'Tfb File Info Structures
    Public MAX_NUM_SQD_TEXTURE_SETS As Integer = 256
    ''' <summary>
    ''' The upper bound is MAX_NUM_SQD_TEXTURE_SETS, so each array has 257 entries (0 to 256); the
    ''' size is fixed when the form is built, and changing the field afterwards does not resize
    ''' either array.
    ''' </summary>
    Public SqTexSets(MAX_NUM_SQD_TEXTURE_SETS) As BMSUtils.F4Structs.SqTexSet
    Public MissionSqTexSets(MAX_NUM_SQD_TEXTURE_SETS) As BMSUtils.F4Structs.SqTexSet
    Public UnitTable(-1) As Unit

    ''' <summary>
    ''' The Brigade, Battalion and TaskForce tables begin with one element each, whereas UnitTable
    ''' and TeamTable begin empty.
    ''' </summary>
    Public BrigadeTable(0) As Brigade
    Public BattalionTable(0) As Battalion
    Public TaskForceTable(0) As TaskForce
    Public TeamTable(-1) As Team

    '***************************************
    ' Structures For Falcon4 Mission File
    '***************************************
    ' Constants
    Public FltRadio(-1) As FLtRad        'Temperary array used in reading and writing.
    Public FltRadioComments(-1) As String  'The radio map's comment lines.
    ''' <summary>
    ''' Each priority table starts as a single 1 by 1 cell.
    ''' </summary>
    Public DefaultObjtypePriority(0, 0) As Byte         'Array holding match factors for units attacking objective (Q)
    Public DefaultUnittypePriority(0, 0) As Byte        'Array holding match factors for units attacking objective (Y)
    Public DefaultMissionPriority(0, 0) As Byte         'Array holding match factors for units attacking objective (A)
    'Select Unit Form
    Public SelOwner As Integer = 9
    Public SelUnit As Integer = 11
    Public blnDenyFill As Boolean = False
    ''' <summary>
    ''' New Integer() {} gives a zero-length array, the same shape the (-1) declarations produce.
    ''' </summary>
    Public AvailColors() As Integer = New Integer() {}

    ''' <summary>
    ''' Multiplying a length in feet by this gives meters, e.g. 10000 ft × 0.3048 ≈ 3048 m.
    ''' </summary>
    Public dblFeettoMeters As Double = 0.30480000376701355  'Conversion constant for feet to meters.
    Public TimeColor As Color = Color.Blue

    Public numFed As Integer = 4000

    ''' <summary>
    ''' The reserved IDs run from 0 to 3; VU_FIRST_ENTITY_ID = 4 is where the objective range
    ''' starts.
    ''' </summary>
    Public VU_NULL_ENTITY_ID As Integer = 0
    Public VU_GLOBAL_GROUP_ENTITY_ID As Integer = 1
    Public VU_PLAYER_POOL_ENTITY_ID As Integer = 2
    Public VU_SESSION_ENTITY_ID As Integer = 3
    Public VU_FIRST_ENTITY_ID As Integer = 4

    Public MAX_NUMBER_OF_OBJECTIVES As Integer = 8000
    Public MAX_NUMBER_OF_UNITS As Integer = 4000
    Public MAX_NUMBER_OF_VOLITILE_UNITS As Integer = 16000
    ''' <summary>
    ''' 8000 + 4000 + 16000 = 28000.
    ''' </summary>
    Public MAX_CAMP_ENTITIES As Integer = MAX_NUMBER_OF_OBJECTIVES + MAX_NUMBER_OF_UNITS + MAX_NUMBER_OF_VOLITILE_UNITS
    ''' <summary>
    ''' The ranges are chained from the fields above when the form is built: objectives 4 to 8004,
    ''' non-volitile 8005 to 12005, low-volitile 12006 to 28006, and volitile from 28007. Each range
    ''' starts one past the end of the previous one, and changing a MAX_ field later leaves them
    ''' unchanged.
    ''' </summary>
    Public FIRST_OBJECTIVE_VU_ID_NUMBER As Integer = VU_FIRST_ENTITY_ID
    Public LAST_OBJECTIVE_VU_ID_NUMBER As Integer = VU_FIRST_ENTITY_ID + MAX_NUMBER_OF_OBJECTIVES
    Public FIRST_NON_VOLITILE_VU_ID_NUMBER As Integer = LAST_OBJECTIVE_VU_ID_NUMBER + 1
    Public LAST_NON_VOLITILE_VU_ID_NUMBER As Integer = FIRST_NON_VOLITILE_VU_ID_NUMBER + MAX_NUMBER_OF_UNITS
    Public FIRST_LOW_VOLITILE_VU_ID_NUMBER As Integer = LAST_NON_VOLITILE_VU_ID_NUMBER + 1
    Public LAST_LOW_VOLITILE_VU_ID_NUMBER As Integer = FIRST_LOW_VOLITILE_VU_ID_NUMBER + MAX_NUMBER_OF_VOLITILE_UNITS
    Public FIRST_VOLITILE_VU_ID_NUMBER As Integer = LAST_LOW_VOLITILE_VU_ID_NUMBER + 1

    ''' <summary>
    ''' NUM_TEAMS = 8 matches the eight ColorTeam and BrushTeam fields, numbered 0 to 7.
    ''' </summary>
    Public NUM_TEAMS As Integer = 8
    Public NUM_COUNS As Integer = 8
    Public MAX_TEAM_NAME_SIZE As Integer = 20
    Public MAX_MOTTO_SIZE As Integer = 200
    Public MAX_BONUSES As Integer = 20
    Public MAX_TGTTYPE As Integer = 36
    Public MAX_UNITTYPE As Integer = 20

    Public MAP_RATIO As Integer = 6           'Ratio of Height Map Width to Icon Display Width
    Public PAK_MAP_RATIO As Integer = 4       'Ratio of Height Map Width to Icon Display Width

    ''' <summary>
    ''' These byte and ID tables all start empty.
    ''' </summary>
    Public TheaterCells(-1) As Byte
    Public arrDoubleBat(-1) As Integer
    Public CampIdError(-1) As Integer
    Public IdError(-1) As Integer

    ''' <summary>
    ''' PakMap starts empty and bitPakMap as Nothing.
    ''' </summary>
    Public PakMap(-1) As Byte
    Public bitPakMap As Bitmap = Nothing

    Public FF As FontFamily = FontFamily.GenericSansSerif

    Public TerrainTdf(-1) As Point

    ''' <summary>
    ''' MagVar starts as a single 1 by 1 cell.
    ''' </summary>
    Public MagVar(0, 0) As Single
    Public arrForceDenyLink(-1) As ForceDenyLink

    'Phoneme classes
    Public PPT(-1) As PPTini
    Public VehToPPT(-1) As VehToPptIni
    ''' <summary>
    ''' blnPPTloaded starts False while PPT and VehToPPT are still empty.
    ''' </summary>
    Public blnPPTloaded As Boolean = False
    Public AirDefList(-1) As TeamAirDef

    'Edit File Data
    'General
    Public prevMissionPath As String = ""      'Full path of currently open file.
    Public prevMissionLoaded As Boolean = False    'True when mission is open for editing
    ''' <summary>
    ''' The prev fields repeat the current data fields with the same types and starting shapes, e.g.
    ''' prevCampaignTable(0) and arrPrevTdf(100) like CampaignTable(0) and arrTdf(100), and
    ''' prevObjectdir has the same default as objectdir.
    ''' </summary>
    Public prevObjectdir As String = ProgramPath & "\BMS\"
    Public prevCampaignTable(0) As BMSUtils.F4Structs.CampaignClassDataType
    Public prevTeamBasicInfoTable(-1) As BMSUtils.F4Structs.TeamBasicInfo
    Public PrevTeamTable(-1) As Team
    Public prevObjectiveTable(-1) As Objective
    Public prevUnitTable(-1) As Unit
    Public PrevObjectsIndex(-1) As UInt16
    Public PrevObjectsText(-1) As String
    Public arrPrevTdf(100) As String

    'Theater Layout File Data
    Public arrPrevTheaters(0) As Theaters

    'Conversion files
    Public arrWpnConv(-1) As ConvWpn
    ''' <summary>
    ''' arrBatConv and arrTfConv reuse the ConvAc type of arrAcConv; only weapons and objectives
    ''' have types of their own.
    ''' </summary>
    Public arrAcConv(-1) As ConvAc
    Public arrBatConv(-1) As ConvAc
    Public arrTfConv(-1) As ConvAc
    Public arrObjConv(-1) As ConvObj

    ''' <summary>
    ''' UsedTacanList starts empty.
    ''' </summary>
    Public UsedTacanList(-1) As Byte

    ''' <summary>
    ''' The field initializers above, including the paths, colours and brushes, run before this
    ''' body. They are set before InitializeComponent creates the controls. MakeTrayIcon then gives
    ''' the tray icon its menu.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        MakeTrayIcon()
    End Sub

    ''' <summary>
    ''' Each button handler is bound by its Handles clause and only forwards the click; the work,
    ''' and any exception it throws, happens in the called method.
    ''' </summary>
    Private Sub btnSaveTE_Click(sender As Object, e As EventArgs) Handles btnSaveTE.Click
        SaveTE()
    End Sub

    Private Sub btnSaveAs_Click(sender As Object, e As EventArgs) Handles btnSaveAs.Click
        SaveAs()
    End Sub

    ''' <summary>
    ''' This is a toggle: a click on a visible tab hides it and returns early. Showing it also calls
    ''' BringToFront, so it is drawn above sibling controls that overlap it.
    ''' </summary>
    Private Sub btnText_Click(sender As Object, e As EventArgs) Handles btnText.Click
        If tabObjStrings.Visible Then
            tabObjStrings.Visible = False
            Exit Sub
        End If
        tabObjStrings.Visible = True
        tabObjStrings.BringToFront()
    End Sub

    Private Sub btnFileInfo_Click(sender As Object, e As EventArgs) Handles btnFileInfo.Click
        CreateFileInfo()
    End Sub

    ''' <summary>
    ''' Passes a fixed file name with a leading backslash, the same path style as SetupFileName and
    ''' TheaterFile.
    ''' </summary>
    Private Sub btnDirInfo_Click(sender As Object, e As EventArgs) Handles btnDirInfo.Click
        CreateDirectoryInfo("\DirFileInfo.txt")
    End Sub
End Class
End Namespace
