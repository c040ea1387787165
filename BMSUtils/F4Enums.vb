''' <summary>
''' Enumerations of the game's values that the editor compares class bytes, unit data and
''' waypoint flags with. A module, so that the enums are reached with Imports BMSUtils too.
''' </summary>
Public Module F4Enums

    ''' <summary>Domains, the class byte classInfo_(VU_DOMAIN) of a class table entry.</summary>
    Public Enum UnitDomain As Byte
        Abstract = 0
        Air = 1
        Land = 2
        Sea = 3
        Space = 4
        Underground = 5
        Undersea = 6
    End Enum

    ''' <summary>Ground unit roles, the Role byte of a unit class record.</summary>
    Public Enum ENUM_Role As Byte
        None = 0
        Attack = 1
        Defense = 2
        Reserve = 3
        AD = 4
        FireSupport = 5
        Engineer = 6
        Recon = 7
    End Enum

    ''' <summary>
    ''' Objective classes by the first class byte of their class table entry: urbanPoint is the land
    ''' domain that holds the places (cities, towns, bases) of the map.
    ''' </summary>
    Public Enum ENUM_ObjClass As Byte
        urbanPoint = 2
    End Enum

    ''' <summary>Flags of a waypoint (the Flags of a waypoint record).</summary>
    <Flags>
    Public Enum WptFlags As UInteger
        Target = &H1UI
        Assemble = &H2UI
        BreakPoint = &H4UI
        IP = &H8UI
        TurnPoint = &H10UI
        CP = &H20UI
        Repeat = &H40UI
        TakeOff = &H80UI
        Land = &H100UI
        Divert = &H200UI
        Alternate = &H400UI
        HoldCurrent = &H800UI
        RepeatContinuous = &H1000UI
        InPackage = &H2000UI
        Locked = &H4000UI
        SpeedLocked = &H8000UI
        RefuelInformation = &H10000UI
        RequestHelp = &H20000UI
        FuelTiming = &H40000UI
        Timing = &H80000UI
    End Enum

End Module
