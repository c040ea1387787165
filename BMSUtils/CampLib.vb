''' <summary>
''' Campaign helper library: name clean-up, campaign time split and join, the game's numbered
''' values and their texts (each String/Integer pair is the inverse of the other), distances and
''' unit constants. All members are Shared, so they are reached both through an instance field
''' (L.FixName) and unqualified through an Imports of the class.
''' </summary>
Public Class CampLib

#Region "Constants"
    ''' <summary>
    ''' Feet in one kilometre of the campaign grid, as the game counts it.
    ''' </summary>
    Public Const FEET_PER_KM As Single = 3279.98F
    Public Const KM_TO_FT As Single = FEET_PER_KM
    Public Const KM_TO_NM As Single = 0.539957F
    Public Const FT_TO_METERS As Single = 0.3048F
    ''' <summary>
    ''' Weapon hardpoints of a vehicle record (slot 0 is the gun).
    ''' </summary>
    Public Const HARDPOINT_MAX As Integer = 16
    ''' <summary>
    ''' Campaign time value that means "never" (all bits set).
    ''' </summary>
    Public Const INFINITE_TIME As UInteger = &HFFFFFFFFUI

    ''' <summary>
    ''' Campaign time is counted in milliseconds.
    ''' </summary>
    Public Const CampaignSeconds As Integer = 1000
    Public Const CampaignMinutes As Integer = 60 * CampaignSeconds
    Public Const CampaignHours As Integer = 60 * CampaignMinutes
    Public Const CampaignDay As Integer = 24 * CampaignHours
#End Region

#Region "Names"
    ''' <summary>
    ''' Cuts a fixed-length name from the game's files at its first NUL and trims it.
    ''' </summary>
    Public Shared Function FixName(ByVal strName As String) As String
        If strName Is Nothing Then Return ""
        Dim intNul As Integer = strName.IndexOf(ChrW(0))
        If intNul >= 0 Then strName = strName.Substring(0, intNul)
        Return strName.Trim()
    End Function

    ''' <summary>
    ''' Ordinal ending of a unit number: 1 gives "st", 2 "nd", 3 "rd", 11 to 13 and the rest "th".
    ''' </summary>
    Public Shared Function GetNumExt(ByVal intNumber As Integer) As String
        Dim intLast2 As Integer = Math.Abs(intNumber) Mod 100
        If intLast2 >= 11 And intLast2 <= 13 Then Return "th"
        Select Case intLast2 Mod 10
            Case 1
                Return "st"
            Case 2
                Return "nd"
            Case 3
                Return "rd"
            Case Else
                Return "th"
        End Select
    End Function
#End Region

#Region "Campaign time"
    ''' <summary>
    ''' Day of a campaign time, counted from 1.
    ''' </summary>
    Public Shared Function GetDay(ByVal lngTime As Long) As String
        Return CStr(lngTime \ CampaignDay + 1)
    End Function

    Public Shared Function GetHour(ByVal lngTime As Long) As String
        Return Format((lngTime Mod CampaignDay) \ CampaignHours, "00")
    End Function

    Public Shared Function GetMin(ByVal lngTime As Long) As String
        Return Format((lngTime Mod CampaignHours) \ CampaignMinutes, "00")
    End Function

    Public Shared Function GetSec(ByVal lngTime As Long) As String
        Return Format((lngTime Mod CampaignMinutes) \ CampaignSeconds, "00")
    End Function

    Public Shared Function GetMilSec(ByVal lngTime As Long) As String
        Return Format(lngTime Mod CampaignSeconds, "000")
    End Function

    ''' <summary>
    ''' Joins the texts of day (from 1), hour, minute, second and millisecond into a campaign time.
    ''' Day "0", the initial text of some day labels, counts as the first day.
    ''' </summary>
    Public Shared Function TimesToInteger(ByVal strDay As String, ByVal strHour As String, ByVal strMin As String,
                                          ByVal strSec As String, Optional ByVal strMilSec As String = "0") As UInteger
        Dim lngTime As Long = (Math.Max(CLng(strDay), 1) - 1) * CampaignDay
        lngTime += CLng(strHour) * CampaignHours
        lngTime += CLng(strMin) * CampaignMinutes
        lngTime += CLng(strSec) * CampaignSeconds
        lngTime += CLng(strMilSec)
        Return CUInt(lngTime)
    End Function

    ''' <summary>
    ''' "D HH:MM:SS", e.g. 1 08:30:00 for half past eight on the first day.
    ''' </summary>
    Public Shared Function GetTimeDay(ByVal lngTime As Long) As String
        Return GetDay(lngTime) & " " & GetTime(lngTime Mod CampaignDay)
    End Function

    ''' <summary>
    ''' "D HH:MM:SS.mmm".
    ''' </summary>
    Public Shared Function GetTimeDayMilSec(ByVal lngTime As Long) As String
        Return GetTimeDay(lngTime) & "." & GetMilSec(lngTime)
    End Function

    ''' <summary>
    ''' "HH:MM:SS" of a time or duration; hours go on past 23 for durations of a day or more.
    ''' </summary>
    Public Shared Function GetTime(ByVal lngTime As Long) As String
        Return Format(lngTime \ CampaignHours, "00") & ":" & GetMin(lngTime) & ":" & GetSec(lngTime)
    End Function

    ''' <summary>
    ''' "MM:SS" of a duration under an hour.
    ''' </summary>
    Public Shared Function GetTimeNoHour(ByVal lngTime As Long) As String
        Return GetMin(lngTime) & ":" & GetSec(lngTime)
    End Function
#End Region

#Region "Distances and bits"
    ''' <summary>
    ''' Straight distance between two grid points, in grid units (km).
    ''' </summary>
    Public Shared Function GridDistance(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single) As Single
        Return CSng(Math.Sqrt((x2 - x1) ^ 2 + (y2 - y1) ^ 2))
    End Function

    ''' <summary>
    ''' Straight distance between two points given in feet, in feet.
    ''' </summary>
    Public Shared Function GetDistFeet(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single) As Single
        Return CSng(Math.Sqrt((x2 - x1) ^ 2 + (y2 - y1) ^ 2))
    End Function

    ''' <summary>
    ''' Value 0 to 3 of a two-bit roster field: the first bit is the low one.
    ''' </summary>
    Public Shared Function BitToInt(ByVal blnLow As Boolean, ByVal blnHigh As Boolean) As Integer
        Return If(blnLow, 1, 0) + If(blnHigh, 2, 0)
    End Function
#End Region

#Region "Value tables"
    Private Shared ReadOnly m_Domains As String() = {"None", "Abstract", "Air", "Land", "Sea", "Space", "Underground", "Undersea"}
    Private Shared ReadOnly m_Classes As String() = {"Abstract", "Animal", "Feature", "Manager", "Objective", "SFX", "Unit", "Vehicle", "Weapon", "Weather", "Dialog", "Game", "Group", "Session"}

    ''' <summary>
    ''' Objective types (domain 3, class 4), from 1.
    ''' </summary>
    Private Shared ReadOnly m_ObjectiveTypes As String() = {"", "Airbase", "Airstrip", "Army Base", "Beach", "Border",
        "Bridge", "Chemical Plant", "City", "Command Control", "Depot", "Factory", "Ford", "Fortification", "Hill Top",
        "Junction", "Nuclear Plant", "Outpost", "Pass", "Port", "Power Plant", "Radar", "Radio Tower", "Rail Terminal",
        "Railroad", "Refinery", "Road", "Sea", "Town", "Village", "HARTS", "SAM Site"}
    Private Shared ReadOnly m_AirUnitTypes As String() = {"", "Flight", "Package", "Squadron"}
    Private Shared ReadOnly m_LandUnitTypes As String() = {"", "", "Brigade", "Battalion"}
    Private Shared ReadOnly m_SeaUnitTypes As String() = {"", "Taskforce"}
    Private Shared ReadOnly m_AirVehicleTypes As String() = {"", "Airplane", "Helicopter"}
    Private Shared ReadOnly m_LandVehicleTypes As String() = {"", "Foot", "Towed", "Tracked", "Wheeled"}
    Private Shared ReadOnly m_SeaVehicleTypes As String() = {"", "Small Boat", "Ship"}

    ''' <summary>
    ''' Unit sub types (class 6) by domain, written as the game's constants are named.
    ''' </summary>
    Private Shared ReadOnly m_AirUnitSubTypes As String() = {"", "UNIT AWACS", "UNIT ATTACK", "UNIT ATTACK HELO",
        "UNIT BOMBER", "UNIT ECM", "UNIT FIGHTER", "UNIT FIGHTER BOMBER", "UNIT RECON", "UNIT TANKER",
        "UNIT TRANSPORT", "UNIT TRANSPORT HELO", "UNIT RECON HELO", "UNIT ASW"}
    Private Shared ReadOnly m_LandUnitSubTypes As String() = {"", "UNIT AIR DEFENSE", "UNIT AIRMOBILE", "UNIT ARMOR",
        "UNIT ARMORED CAV", "UNIT ENGINEER", "UNIT HQ", "UNIT INFANTRY", "UNIT MARINE", "UNIT MECHANIZED",
        "UNIT ROCKET", "UNIT SP ARTILLERY", "UNIT SS MISSILE", "UNIT TOWED ARTILLERY", "UNIT SUPPLY", "UNIT AIRBORNE"}
    Private Shared ReadOnly m_SeaUnitSubTypes As String() = {"", "UNIT CARRIER", "UNIT BATTLESHIP", "UNIT CRUISER",
        "UNIT DESTROYER", "UNIT FRIGATE", "UNIT SUBMARINE", "UNIT LANDING", "UNIT PATROL", "UNIT TRANSPORT"}
    ''' <summary>
    ''' Air vehicle sub types (domain 2, class 7).
    ''' </summary>
    Private Shared ReadOnly m_AirVehicleSubTypes As String() = {"", "AIR FIGHTER", "AIR FIGHTER BOMBER", "AIR ATTACK",
        "AIR BOMBER", "AIR ECM", "AIR AWACS", "AIR RECON", "AIR TANKER", "AIR TRANSPORT", "AIR JSTAR", "AIR ASW",
        "AIR ATTACK HELO", "AIR TRANSPORT HELO", "AIR RECON HELO"}

    ''' <summary>
    ''' Air flight formations.
    ''' </summary>
    Private Shared ReadOnly m_Formations As String() = {"Spread", "Wedge", "Trail", "Ladder", "Stack", "Res Cell",
        "Box", "Arrowhead", "Fluid Four", "Vic", "Finger Four", "Echelon", "Form 1", "Form 2", "Form 3", "Form 4"}
    ''' <summary>
    ''' Ground unit formations.
    ''' </summary>
    Private Shared ReadOnly m_GroundFormations As String() = {"Dispersed", "Column", "Overwatch", "Wedge", "Echelon",
        "Line", "Box"}
    ''' <summary>
    ''' Ground unit orders, written as the game's constants are named.
    ''' </summary>
    Private Shared ReadOnly m_Orders As String() = {"RESERVE", "CAPTURE", "SECURE", "ASSAULT", "AIRBORNE", "COMMANDO",
        "DEFEND", "SUPPORT", "REPAIR", "AIRDEFENSE", "RECON", "RADAR", "OTHER"}
    ''' <summary>
    ''' Waypoint actions.
    ''' </summary>
    Private Shared ReadOnly m_Actions As String() = {"Nothing", "Takeoff", "Assemble", "Post Assemble", "Refuel",
        "Rearm", "Pickup", "Land", "Timing", "CAS CP", "Escort", "CA", "CAP", "Intercept", "Ground Strike",
        "Naval Strike", "SAD", "Strike", "Bomb", "SEAD", "ELINT", "Recon", "Rescue", "ASW", "Tanker", "Airdrop", "Jam",
        "FAC"}
    ''' <summary>
    ''' Air missions, as element names of the mission data file. The larger list of newer builds
    ''' replaces the last one (Other) by further missions.
    ''' </summary>
    Private Shared ReadOnly m_Amis As String() = {"AMIS_NONE", "AMIS_BARCAP", "AMIS_BARCAP2", "AMIS_HAVCAP",
        "AMIS_TARCAP", "AMIS_RESCAP", "AMIS_AMBUSHCAP", "AMIS_SWEEP", "AMIS_ALERT", "AMIS_INTERCEPT", "AMIS_ESCORT",
        "AMIS_SEADSTRIKE", "AMIS_SEADESCORT", "AMIS_OCASTRIKE", "AMIS_INTSTRIKE", "AMIS_STRIKE", "AMIS_DEEPSTRIKE",
        "AMIS_STSTRIKE", "AMIS_STRATBOMB", "AMIS_FAC", "AMIS_ONCALLCAS", "AMIS_PRPLANCAS", "AMIS_CAS", "AMIS_SAD",
        "AMIS_INT", "AMIS_BAI", "AMIS_AWACS", "AMIS_JSTAR", "AMIS_TANKER", "AMIS_RECON", "AMIS_BDA", "AMIS_ECM",
        "AMIS_AIRCAV", "AMIS_AIRLIFT", "AMIS_SAR", "AMIS_ASW", "AMIS_ASHIP", "AMIS_PATROL", "AMIS_RECONPATROL",
        "AMIS_ABORT", "AMIS_TRAINING", "AMIS_OTHER"}
    Private Shared ReadOnly m_AmisNew As String() = {"AMIS_FAC_AIRBORNE", "AMIS_CSAR", "AMIS_AIRDROP", "AMIS_HELOCAS",
        "AMIS_HELOTRANS", "AMIS_HELOSAR", "AMIS_MARITIME_PATROL", "AMIS_REFUEL", "AMIS_ESCORT_HELO", "AMIS_OTHER"}
    ''' <summary>
    ''' The 16 air roles of a squadron's rating.
    ''' </summary>
    Private Shared ReadOnly m_RolesAir As String() = {"None", "Counter Air", "Tactical Transport", "Strike",
        "Ground Attack", "Strategic Bombing", "FAC", "Recon", "ELINT", "ECM", "SEAD", "ASW", "Anti Ship", "Transport",
        "Tanker", "AWACS"}
    ''' <summary>
    ''' Tactics of the game's tactics table, 0 to 34.
    ''' </summary>
    Private Shared ReadOnly m_Tactics As String() = {"None", "Ground Attack", "Ground Assault", "Ground Defend",
        "Ground Delay", "Ground Withdraw", "Ground Retreat", "Ground Move", "Ground Road March", "Ground Reserve",
        "Ground Air Defense", "Ground Artillery", "Ground Repair", "Ground Secure", "Ground Recon", "Ground Radar",
        "Ground Airborne", "Ground Commando", "Ground Support", "Air Intercept", "Air Sweep", "Air CAP",
        "Air Escort", "Air Strike", "Air Bomb", "Air SEAD", "Air CAS", "Air Recon", "Air Support", "Air Transport",
        "Air Abort", "Naval Move", "Naval Patrol", "Naval Attack", "Naval Withdraw"}

    Private Shared Function TableText(ByVal astrTable As String(), ByVal intValue As Integer) As String
        If astrTable Is Nothing OrElse intValue < 0 OrElse intValue >= astrTable.Length Then Return ""
        Return astrTable(intValue)
    End Function

    ''' <summary>
    ''' Index of a text in a table, -1 when it is not there (or empty).
    ''' </summary>
    Private Shared Function TableValue(ByVal astrTable As String(), ByVal strText As String) As Integer
        If astrTable Is Nothing OrElse String.IsNullOrEmpty(strText) Then Return -1
        Return Array.IndexOf(astrTable, strText)
    End Function

    Private Shared Function TypeTable(ByVal intDomain As Integer, ByVal intClass As Integer) As String()
        Select Case intClass
            Case 4
                If intDomain = 3 Then Return m_ObjectiveTypes
            Case 6
                Select Case intDomain
                    Case 2 : Return m_AirUnitTypes
                    Case 3 : Return m_LandUnitTypes
                    Case 4 : Return m_SeaUnitTypes
                End Select
            Case 7
                Select Case intDomain
                    Case 2 : Return m_AirVehicleTypes
                    Case 3 : Return m_LandVehicleTypes
                    Case 4 : Return m_SeaVehicleTypes
                End Select
        End Select
        Return Nothing
    End Function

    Private Shared Function SubTypeTable(ByVal intDomain As Integer, ByVal intClass As Integer, ByVal intType As Integer) As String()
        Select Case intClass
            Case 6
                Select Case intDomain
                    Case 2 : Return m_AirUnitSubTypes
                    Case 3 : Return m_LandUnitSubTypes
                    Case 4 : Return m_SeaUnitSubTypes
                End Select
            Case 7
                If intDomain = 2 Then Return m_AirVehicleSubTypes
        End Select
        Return Nothing
    End Function
#End Region

#Region "Value to text and back"
    Public Shared Function DomainToString(ByVal intDomain As Integer) As String
        Return TableText(m_Domains, intDomain)
    End Function

    Public Shared Function ClassToString(ByVal intClass As Integer) As String
        Return TableText(m_Classes, intClass)
    End Function

    ''' <summary>
    ''' Type text of a class table entry (domain, class, type); "" when the game names none.
    ''' </summary>
    Public Shared Function TypeToString(ByVal intDomain As Integer, ByVal intClass As Integer, ByVal intType As Integer) As String
        Return TableText(TypeTable(intDomain, intClass), intType)
    End Function

    ''' <summary>
    ''' Type number of a type text under a domain and class; -1 when unknown.
    ''' </summary>
    Public Shared Function TypeToInteger(ByVal intDomain As Integer, ByVal intClass As Integer, ByVal strType As String) As Integer
        Return TableValue(TypeTable(intDomain, intClass), strType)
    End Function

    Public Shared Function SubTypeToString(ByVal intDomain As Integer, ByVal intClass As Integer, ByVal intType As Integer, ByVal intSubType As Integer) As String
        Return TableText(SubTypeTable(intDomain, intClass, intType), intSubType)
    End Function

    ''' <summary>
    ''' Sub type number of a sub type text; -1 when unknown (e.g. "UNIT All" takes every sub type).
    ''' </summary>
    Public Shared Function SubTypeToInteger(ByVal intDomain As Integer, ByVal intClass As Integer, ByVal intType As Integer, ByVal strSubType As String) As Integer
        Return TableValue(SubTypeTable(intDomain, intClass, intType), strSubType)
    End Function

    Public Shared Function FormationString(ByVal intFormation As Integer) As String
        Return TableText(m_Formations, intFormation)
    End Function

    Public Shared Function FormationInteger(ByVal strFormation As String) As Integer
        Return TableValue(m_Formations, strFormation)
    End Function

    Public Shared Function GroundFormationString(ByVal intFormation As Integer) As String
        Return TableText(m_GroundFormations, intFormation)
    End Function

    Public Shared Function GroundFormationInteger(ByVal strFormation As String) As Integer
        Return TableValue(m_GroundFormations, strFormation)
    End Function

    ''' <summary>
    ''' Spacing of a flight's formation, from the signed spacing nibble (-8 to +7).
    ''' </summary>
    Public Shared Function SpacingString(ByVal intSpacing As Integer) As String
        If intSpacing < 0 Then Return "Close"
        If intSpacing > 0 Then Return "Wide"
        Return "Norm"
    End Function

    Public Shared Function OrdersString(ByVal intOrders As Integer) As String
        Return TableText(m_Orders, intOrders)
    End Function

    Public Shared Function OrdersInteger(ByVal strOrders As String) As Integer
        Return TableValue(m_Orders, strOrders)
    End Function

    Public Shared Function ActionString(ByVal intAction As Integer) As String
        Return TableText(m_Actions, intAction)
    End Function

    Public Shared Function ActionInteger(ByVal strAction As String) As Integer
        Return TableValue(m_Actions, strAction)
    End Function

    ''' <summary>
    ''' Waypoint action text of the mission data editor; "" for numbers the game does not use.
    ''' </summary>
    Public Shared Function WpActionString(ByVal intAction As Integer) As String
        Return TableText(m_Actions, intAction)
    End Function

    Public Shared Function WpActionInteger(ByVal strAction As String) As Integer
        Return TableValue(m_Actions, strAction)
    End Function

    Private Shared Function AmisTable(ByVal intMinorPart As Integer, ByVal intBuild As Integer) As String()
        If intMinorPart >= 35 And intBuild >= 20088 Then
            Dim astrLarge(m_Amis.Length - 2 + m_AmisNew.Length) As String
            Array.Copy(m_Amis, astrLarge, m_Amis.Length - 1)
            Array.Copy(m_AmisNew, 0, astrLarge, m_Amis.Length - 1, m_AmisNew.Length)
            Return astrLarge
        End If
        Return m_Amis
    End Function

    ''' <summary>
    ''' Air mission name of a mission number; builds from minor part 35 / build 20088 on have 51.
    ''' </summary>
    Public Shared Function AmisString(ByVal intMission As Integer, ByVal intMinorPart As Integer, ByVal intBuild As Integer) As String
        Return TableText(AmisTable(intMinorPart, intBuild), intMission)
    End Function

    Public Shared Function AmisInteger(ByVal strMission As String, ByVal intMinorPart As Integer, ByVal intBuild As Integer) As Integer
        Return TableValue(AmisTable(intMinorPart, intBuild), strMission)
    End Function

    Public Shared Function RoleAirToString(ByVal intRole As Integer) As String
        Return TableText(m_RolesAir, intRole)
    End Function

    Public Shared Function Tactics(ByVal intTactic As Integer) As String
        Return TableText(m_Tactics, intTactic)
    End Function
#End Region

End Class
