''' <summary>
''' The data structures of the game's database (class table and the data files beside it), of the
''' model header and of the mission archive's records. Each structure that is a record of a game
''' file says which file in its summary and lists its fields in the file's order with their sizes;
''' the byte offset of a field inside the record is given as "@n". Records are little-endian and
''' laid out as the game writes its C structures (natural alignment, padding named where it falls).
''' Fields the editor keeps beside a record (not stored in the file) come after the record's fields.
''' </summary>
Public Class F4Structs

#Region "Identifiers"

    ''' <summary>
    ''' Entity id of an objective, unit, package, flight... (8 bytes in every campaign record:
    ''' num_ UInt32 @0, creator_ UInt32 @4). Two ids are the same entity when both parts match;
    ''' ids sort by creator_ first, then num_.
    ''' </summary>
    Public Structure VU_ID
        Implements IEquatable(Of VU_ID), IComparable(Of VU_ID)

        Public num_ As UInteger
        Public creator_ As UInteger

        Public Overloads Function Equals(ByVal other As VU_ID) As Boolean Implements IEquatable(Of VU_ID).Equals
            Return num_ = other.num_ AndAlso creator_ = other.creator_
        End Function

        Public Overrides Function Equals(ByVal obj As Object) As Boolean
            Return TypeOf obj Is VU_ID AndAlso Equals(DirectCast(obj, VU_ID))
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return (num_ Xor (creator_ << 16) Xor (creator_ >> 16)).GetHashCode()
        End Function

        Public Function CompareTo(ByVal other As VU_ID) As Integer Implements IComparable(Of VU_ID).CompareTo
            If creator_ <> other.creator_ Then Return creator_.CompareTo(other.creator_)
            Return num_.CompareTo(other.num_)
        End Function

        Public Shared Operator =(ByVal a As VU_ID, ByVal b As VU_ID) As Boolean
            Return a.Equals(b)
        End Operator

        Public Shared Operator <>(ByVal a As VU_ID, ByVal b As VU_ID) As Boolean
            Return Not a.Equals(b)
        End Operator
    End Structure

    ''' <summary>A point of three floats (x, y, z; 12 bytes), as stored in the game's records.</summary>
    Public Structure Tpoint
        Public x As Single
        Public y As Single
        Public z As Single
    End Structure

#End Region

#Region "Class table (Falcon4.ct)"

    ''' <summary>
    ''' The entity type part of a class table entry (60 bytes, @0 of the .ct entry):
    ''' id_ UInt16 @0, collisionType_ UInt16 @2, collisionRadius_ Single @4, classInfo_ 8 bytes @8
    ''' (indexed by VU_DOMAIN, VU_CLASS, VU_TYPE, VU_STYPE, VU_SPTYPE, VU_OWNER, 6, 7),
    ''' updateRate_ UInt32 @16, updateTolerance_ UInt32 @20, fineUpdateRange_ Single @24,
    ''' fineUpdateForceRange_ Single @28, fineUpdateMultiplier_ Single @32, damageSeed_ UInt32 @36,
    ''' hitpoints_ Int32 @40, majorRevisionNumber_ UInt16 @44, minorRevisionNumber_ UInt16 @46,
    ''' createPriority_ UInt16 @48, managementDomain_ @50, transferable_ @51, private_ @52,
    ''' tangible_ @53, collidable_ @54, global_ @55, persistent_ @56 (bytes), 3 bytes padding @57.
    ''' </summary>
    Public Structure VuEntityType
        Public id_ As UShort
        Public collisionType_ As UShort
        Public collisionRadius_ As Single
        Public classInfo_ As Byte()
        Public updateRate_ As UInteger
        Public updateTolerance_ As UInteger
        Public fineUpdateRange_ As Single
        Public fineUpdateForceRange_ As Single
        Public fineUpdateMultiplier_ As Single
        Public damageSeed_ As UInteger
        Public hitpoints_ As Integer
        Public majorRevisionNumber_ As UShort
        Public minorRevisionNumber_ As UShort
        Public createPriority_ As UShort
        Public managementDomain_ As Byte
        Public transferable_ As Byte
        Public private_ As Byte
        Public tangible_ As Byte
        Public collidable_ As Byte
        Public global_ As Byte
        Public persistent_ As Byte
    End Structure

    ''' <summary>
    ''' An entry of the class table Falcon4.ct (the file starts with an Int16 entry count; each entry
    ''' is 81 bytes): vuClassData (VuEntityType, 60 bytes) @0, visType 7 x Int16 @60,
    ''' vehicleDataIndex Int16 @74, then the entry's data reference: the kind of data Byte @76 (which
    ''' data file holds the entry's record; kept in dataFile) and the record's index Int32 @77 (kept
    ''' in dataType, the index the editor looks the entry's unit, vehicle, weapon, objective or
    ''' feature record up by).
    ''' </summary>
    Public Structure Falcon4EntityClassType
        Public vuClassData As VuEntityType
        Public visType As Short()
        Public vehicleDataIndex As Short
        ''' <summary>Kind of data of the entry (Byte @76): which data file holds its record.</summary>
        Public dataFile As Byte
        ''' <summary>Index of the entry's record in its data file (Int32 @77).</summary>
        Public dataType As Integer
    End Structure

#End Region

#Region "Database records (unit, vehicle, weapon, objective, feature, points, lists)"

    ''' <summary>
    ''' A unit class record of the unit data file (Falcon4.ucd; Int16 count, then the records):
    ''' Index Int16 @0, 2 pad, NumElements 16 x Int32 @4, VehicleType 16 x Int16 @68,
    ''' VehicleClass 16 x 8 bytes @100, Flags UInt16 @228, Name 20 chars @230, MoveType Int16 @250,
    ''' MovementSpeed Int16 @252, MaxRange Int16 @254, Fuel Int32 @256, Rate Int16 @260,
    ''' PtDataIndex Int16 @262, Scores 16 bytes @264, Role Byte @280, HitChance 8 @281, Strength 8 @289,
    ''' Range 8 @297, Detection 8 @305, DamageMod 11 @313, RadarVehicle Byte @324, 1 pad,
    ''' SpecialIndex Int16 @326, IconIndex Int16 @328, ElementFlags 16 bytes @330, 2 pad: 348 bytes.
    ''' Description, InServiceStart and InServiceEnd are kept beside the record.
    ''' </summary>
    Public Structure UnitClassDataType
        Public Index As Short
        Public NumElements As Integer()
        Public VehicleType As Short()
        Public VehicleClass As Byte()()
        Public Flags As UShort
        Public Name As Char()
        Public MoveType As Short
        Public MovementSpeed As Short
        Public MaxRange As Short
        Public Fuel As Integer
        Public Rate As Short
        Public PtDataIndex As Short
        Public Scores As Byte()
        Public Role As Byte
        Public HitChance As Byte()
        Public Strength As Byte()
        Public Range As Byte()
        Public Detection As Byte()
        Public DamageMod As Byte()
        Public RadarVehicle As Byte
        Public SpecialIndex As Short
        Public IconIndex As Short
        Public ElementFlags As Byte()
        ''' <summary>Description text of the unit (not in the file record).</summary>
        Public Description As String
        ''' <summary>First year in service (not in the file record).</summary>
        Public InServiceStart As UShort
        ''' <summary>Last year in service, 0 when open-ended (not in the file record).</summary>
        Public InServiceEnd As UShort
    End Structure

    ''' <summary>
    ''' A vehicle class record of the vehicle data file (Falcon4.vcd; Int16 count, then the records):
    ''' Index Int16 @0, 2 pad, HitPoints Int32 @4, Flags UInt32 @8, Name 15 chars @12, NCTR 5 chars @27,
    ''' RCSfactor Single @32, MaxWt Int32 @36, EmptyWt Int32 @40, FuelWt Int32 @44, FuelEcon Int16 @48,
    ''' EngineSound Int16 @50, HighAlt Int16 @52, LowAlt Int16 @54, CruiseAlt Int16 @56,
    ''' MaxSpeed Int16 @58, RadarType Int16 @60, NumberOfPilots Int16 @62, RackFlags UInt16 @64,
    ''' VisibleFlags UInt16 @66, CallsignIndex Byte @68, CallsignSlots Byte @69, HitChance 8 @70,
    ''' Strength 8 @78, Range 8 @86, Detection 8 @94, Weapon 16 x Int16 @102, Weapons 16 bytes @134,
    ''' DamageMod 11 @150, 3 pad: 164 bytes. InServiceStart/InServiceEnd are kept beside the record.
    ''' </summary>
    Public Structure VehicleClassDataType
        Public Index As Short
        Public HitPoints As Integer
        Public Flags As UInteger
        Public Name As Char()
        Public NCTR As Char()
        Public RCSfactor As Single
        Public MaxWt As Integer
        Public EmptyWt As Integer
        Public FuelWt As Integer
        Public FuelEcon As Short
        Public EngineSound As Short
        Public HighAlt As Short
        Public LowAlt As Short
        Public CruiseAlt As Short
        Public MaxSpeed As Short
        Public RadarType As Short
        Public NumberOfPilots As Short
        Public RackFlags As UShort
        Public VisibleFlags As UShort
        Public CallsignIndex As Byte
        Public CallsignSlots As Byte
        Public HitChance As Byte()
        Public Strength As Byte()
        Public Range As Byte()
        Public Detection As Byte()
        Public Weapon As Short()
        Public Weapons As Byte()
        Public DamageMod As Byte()
        ''' <summary>First year in service (not in the file record).</summary>
        Public InServiceStart As UShort
        ''' <summary>Last year in service, 0 when open-ended (not in the file record).</summary>
        Public InServiceEnd As UShort
    End Structure

    ''' <summary>
    ''' A weapon class record of the weapon data file (Falcon4.wcd; Int16 count, then the records):
    ''' Index Int16 @0, Strength Int16 @2, DamageType Int16 @4, Range Int16 @6, Flags UInt16 @8,
    ''' Name 16 chars @10, HitChance 8 @26, FireRate Byte @34, Rariety Byte @35, GuidanceFlags UInt16 @36,
    ''' Collective Byte @38, 1 pad, SimweapIndex Int16 @40, Weight Int16 @42, DragIndex Int16 @44,
    ''' BlastRadius UInt16 @46, RadarType Int16 @48, SimDataIdx Int16 @50, MaxAlt SByte @52,
    ''' 1 pad: 54 bytes. Rackgroup is kept beside the record.
    ''' </summary>
    Public Structure WeaponClassDataType
        Public Index As Short
        Public Strength As Short
        Public DamageType As Short
        Public Range As Short
        Public Flags As UShort
        Public Name As Char()
        Public HitChance As Byte()
        Public FireRate As Byte
        Public Rariety As Byte
        Public GuidanceFlags As UShort
        Public Collective As Byte
        Public SimweapIndex As Short
        Public Weight As Short
        Public DragIndex As Short
        Public BlastRadius As UShort
        Public RadarType As Short
        Public SimDataIdx As Short
        Public MaxAlt As SByte
        ''' <summary>Rack group of the weapon (not in the file record).</summary>
        Public Rackgroup As Integer
    End Structure

    ''' <summary>
    ''' An objective class record of the objective data file (Falcon4.ocd; Int16 count, then the
    ''' records): Index Int16 @0, Name 20 chars @2, DataRate Int16 @22, DeaggDistance Int16 @24,
    ''' PtDataIndex Int16 @26, Detection 8 @28, DamageMod 11 @36, 1 pad, IconIndex Int16 @48,
    ''' Features Byte @50, RadarFeature Byte @51, FirstFeature Int16 @52: 54 bytes.
    ''' </summary>
    Public Structure ObjClassDataType
        Public Index As Short
        Public Name As Char()
        Public DataRate As Short
        Public DeaggDistance As Short
        Public PtDataIndex As Short
        Public Detection As Byte()
        Public DamageMod As Byte()
        Public IconIndex As Short
        Public Features As Byte
        Public RadarFeature As Byte
        Public FirstFeature As Short
    End Structure

    ''' <summary>
    ''' A feature class record of the feature data file (Falcon4.fcd; Int16 count, then the records):
    ''' Index Int16 @0, RepairTime Int16 @2, Priority Byte @4, 1 pad, Flags UInt16 @6, Name 20 chars @8,
    ''' HitPoints Int16 @28, Height Int16 @30, Angle Single @32, RadarType Int16 @36, Detection 8 @38,
    ''' DamageMod 11 @46, 3 pad: 60 bytes.
    ''' </summary>
    Public Structure FeatureClassDataType
        Public Index As Short
        Public RepairTime As Short
        Public Priority As Byte
        Public Flags As UShort
        Public Name As Char()
        Public HitPoints As Short
        Public Height As Short
        Public Angle As Single
        Public RadarType As Short
        Public Detection As Byte()
        Public DamageMod As Byte()
    End Structure

    ''' <summary>
    ''' A feature entry of the feature entry file (Falcon4.fed; Int16 count, then the records): the
    ''' placement of one feature of an objective. Index Int16 @0 (class table index), Flags UInt16 @2,
    ''' eClass 8 bytes @4, Value Byte @12, 3 pad, Offset Tpoint @16 (feet from the objective),
    ''' Facing Int16 @28, 2 pad: 32 bytes.
    ''' </summary>
    Public Structure FeatureEntry
        Public Index As Short
        Public Flags As UShort
        Public eClass As Byte()
        Public Value As Byte
        Public Offset As Tpoint
        Public Facing As Short
    End Structure

    ''' <summary>
    ''' A weapon list record of the weapon list file (Falcon4.wld; Int16 count, then the records):
    ''' Name 16 chars @0, WeaponID 64 x Int16 @16, Quantity 64 bytes @144: 208 bytes.
    ''' </summary>
    Public Structure WeaponListDataType
        Public Name As Char()
        Public WeaponID As Short()
        Public Quantity As Byte()
    End Structure

    ''' <summary>
    ''' A sim weapon record of the sim weapon data file (Falcon4.swd; Int16 count, then the records):
    ''' flags Int32 @0, cd Single @4, weight Single @8, area Single @12, xEjection @16, yEjection @20,
    ''' zEjection @24 (Single), mnemonic 8 chars @28, weaponClass Int32 @36, domain Int32 @40,
    ''' weaponType Int32 @44, dataIdx Int32 @48: 52 bytes.
    ''' </summary>
    Public Structure SimWeaponDataType
        Public flags As Integer
        Public cd As Single
        Public weight As Single
        Public area As Single
        Public xEjection As Single
        Public yEjection As Single
        Public zEjection As Single
        Public mnemonic As Char()
        Public weaponClass As Integer
        Public domain As Integer
        Public weaponType As Integer
        Public dataIdx As Integer
    End Structure

    ''' <summary>
    ''' A point header record of the point header file (Falcon4.phd; Int16 count, then the records):
    ''' objID Int16 @0, type Byte @2, count Byte @3, features 5 bytes @4, 1 pad, data Int16 @10
    ''' (runway heading for runway headers), sinHeading Single @12, cosHeading Single @16,
    ''' first Int16 @20 (first point in the point data file), texIdx Int16 @22, runwayNum SByte @24,
    ''' ltrt SByte @25, nextHeader Int16 @26 (0 ends the chain): 28 bytes.
    ''' </summary>
    Public Structure PtHeaderDataType
        Public objID As Short
        Public type As Byte
        Public count As Byte
        Public features As Byte()
        Public data As Short
        Public sinHeading As Single
        Public cosHeading As Single
        Public first As Short
        Public texIdx As Short
        Public runwayNum As SByte
        Public ltrt As SByte
        Public nextHeader As Short
    End Structure

    ''' <summary>
    ''' A point record of the point data file (Falcon4.pd; Int16 count, then the records):
    ''' xOffset Single @0, yOffset Single @4, type Byte @8, flags Byte @9, 2 pad: 12 bytes.
    ''' </summary>
    Public Structure PtDataType
        Public xOffset As Single
        Public yOffset As Single
        Public type As Byte
        Public flags As Byte
    End Structure

    ''' <summary>
    ''' A point record of the extended point data file (Falcon4.pdx; Int16 count, then the records):
    ''' xOffset Single @0, yOffset Single @4, zOffset Single @8, maxHeight Single @12,
    ''' maxWidth Single @16, maxLength Single @20, type Int32 @24, flags Int32 @28, rootIdx Int32 @32,
    ''' branchIdx Int32 @36: 40 bytes.
    ''' </summary>
    Public Structure PtDataTypeExtended
        Public xOffset As Single
        Public yOffset As Single
        Public zOffset As Single
        Public maxHeight As Single
        Public maxWidth As Single
        Public maxLength As Single
        Public type As Integer
        Public flags As Integer
        Public rootIdx As Integer
        Public branchIdx As Integer
    End Structure

#End Region

#Region "Model header (KoreaObj.hdr)"

    ''' <summary>
    ''' A LOD record of KoreaObj.hdr (20 bytes): 3 unused Int32 @0, fileoffset Int32 @12 and
    ''' filesize Int32 @16 (where the LOD lies in KoreaObj.lod).
    ''' </summary>
    Public Structure HdrLod
        Public fileoffset As Integer
        Public filesize As Integer
    End Structure

    ''' <summary>
    ''' A LOD reference of a parent in KoreaObj.hdr (8 bytes): Nr Int32 @0 (index into HDR.Lods),
    ''' MaxRange Single @4.
    ''' </summary>
    Public Structure HdrLodRef
        Public Nr As Integer
        Public MaxRange As Single
    End Structure

    ''' <summary>
    ''' A parent (model) record of KoreaObj.hdr (48 bytes): radius, maxX, maxY, maxZ, minX, minY, minZ
    ''' Single @0..@24, 2 unused Int32 @28, nTextureSets Int16 @36, nDynamicCoords Int16 @38,
    ''' nLODs Byte @40, nSwitches Byte @41, nDOFs Byte @42, nSlots Byte @43, 1 unused Int32 @44.
    ''' After all parent records, each parent in turn has nSlots x 3 Single (slot positions),
    ''' nDynamicCoords x 3 Single and nLODs LOD references (HdrLodRef), kept here in Lods.
    ''' </summary>
    Public Structure HdrParent
        Public radius As Single
        Public maxX As Single
        Public maxY As Single
        Public maxZ As Single
        Public minX As Single
        Public minY As Single
        Public minZ As Single
        Public nTextureSets As Short
        Public nDynamicCoords As Short
        Public nLODs As Byte
        Public nSwitches As Byte
        Public nDOFs As Byte
        Public nSlots As Byte
        Public Lods As HdrLodRef()
    End Structure

    ''' <summary>
    ''' The model header KoreaObj.hdr: Version Int32; nColors Int32 and nColors x 4 Single;
    ''' nDarkColors Int32; nPalettes Int32 and nPalettes x 256 UInt32; nTextures Int32,
    ''' maxCompressedSize Int32 and nTextures x 40-byte texture records; nLODs Int32, an unused Int32
    ''' and nLODs LOD records (HdrLod); nParents Int32, an unused Int32 and nParents parent records
    ''' (HdrParent) followed by each parent's slots, dynamic coordinates and LOD references.
    ''' </summary>
    Public Structure HDR
        Public Version As Integer
        Public nColors As Integer
        Public nDarkColors As Integer
        Public nPalettes As Integer
        Public nTextures As Integer
        Public Lods As HdrLod()
        Public Parents As HdrParent()
    End Structure

#End Region

#Region "Campaign records (.cmp, .pol, .pst, flight loadout, archive index)"

    ''' <summary>
    ''' A team's basic info as stored in the campaign settings (.cmp) for each of the 8 teams
    ''' (222 bytes): teamFlag Byte @0, teamColor Byte @1, teamName 20 chars @2, teamMotto 200 chars @22
    ''' (zero-padded text).
    ''' </summary>
    Public Structure TeamBasicInfo
        Public teamFlag As Byte
        Public teamColor As Byte
        Public teamName As String
        Public teamMotto As String
    End Structure

    ''' <summary>
    ''' A squadron entry of the campaign settings' squadron list (.cmp, after LastIndexNum and the
    ''' Int16 NumAvailableSquadrons): x Single, y Single, id VU_ID, dataIndex Int16, nameId Int16,
    ''' airbaseIcon Int16, airbaseName 40 chars, specialty Byte, currentStrength Byte, country Byte,
    ''' descriptionIndex Int16 (class table index of the squadron's unit type, entityType - 100).
    ''' </summary>
    Public Structure SquadUIInfo
        Public x As Single
        Public y As Single
        Public id As VU_ID
        Public dataIndex As Short
        Public nameId As Short
        Public airbaseIcon As Short
        Public airbaseName As String
        Public specialty As Byte
        Public currentStrength As Byte
        Public country As Byte
        Public descriptionIndex As Short
    End Structure

    ''' <summary>
    ''' The campaign settings record, the embedded .cmp file (written in this order):
    ''' CurrentTime UInt32, StartTime UInt32, TimeLimit UInt32, TE_VictoryPoints Int32, TE_Type Int32,
    ''' TE_number_teams Int32, TE_number_aircraft 8 x Int32, TE_number_f16s 8 x Int32, TE_team Int32,
    ''' TE_team_pts 8 x Int32, TE_flags Int32, TeamBasicInfo 8 x 222 bytes (held in the separate
    ''' TeamBasicInfo table), lastMajorEvent, lastResupply, lastRepair, lastReinforcement (UInt32),
    ''' TimeStamp, Group, GroundRatio, AirRatio, AirDefenseRatio, NavalRatio, Brief, TheaterSizeX,
    ''' TheaterSizeY (Int16), CurrentDay, ActiveTeams, DayZero, EndgameResult, Situation, EnemyAirExp,
    ''' EnemyADExp, BullseyeName (Byte), BullseyeX Int16, BullseyeY Int16, TheaterName, Scenario,
    ''' SaveFile, UIName (40 chars each), PlayerSquadronID VU_ID, Int16 count + RecentEvents,
    ''' Int16 count + PriorityEvents, CampMapSize UInt16 + CampMap bytes, LastIndexNum Int16,
    ''' Int16 count + SquadInfo, Tempo Byte, CreatorIP, CreationTime, CreationRand (Int32).
    ''' The event lists are kept as their raw bytes (RecentEvents, PriorityEvents: the entries
    ''' without the count).
    ''' </summary>
    Public Structure CampaignClassDataType
        Public CurrentTime As UInteger
        Public StartTime As UInteger
        Public TimeLimit As UInteger
        Public TE_VictoryPoints As Integer
        Public TE_Type As Integer
        Public TE_number_teams As Integer
        Public TE_number_aircraft As Integer()
        Public TE_number_f16s As Integer()
        Public TE_team As Integer
        Public TE_team_pts As Integer()
        Public TE_flags As Integer
        Public lastMajorEvent As UInteger
        Public lastResupply As UInteger
        Public lastRepair As UInteger
        Public lastReinforcement As UInteger
        Public TimeStamp As Short
        Public Group As Short
        Public GroundRatio As Short
        Public AirRatio As Short
        Public AirDefenseRatio As Short
        Public NavalRatio As Short
        Public Brief As Short
        Public TheaterSizeX As Short
        Public TheaterSizeY As Short
        Public CurrentDay As Byte
        Public ActiveTeams As Byte
        Public DayZero As Byte
        Public EndgameResult As Byte
        Public Situation As Byte
        Public EnemyAirExp As Byte
        Public EnemyADExp As Byte
        Public BullseyeName As Byte
        Public BullseyeX As Short
        Public BullseyeY As Short
        Public TheaterName As String
        Public Scenario As String
        Public SaveFile As String
        Public UIName As String
        Public PlayerSquadronID As VU_ID
        Public NumRecentEventEntries As Short
        Public RecentEvents As Byte()
        Public NumPriorityEventEntries As Short
        Public PriorityEvents As Byte()
        Public CampMapSize As UShort
        Public CampMap As Byte()
        Public LastIndexNum As Short
        Public SquadInfo As SquadUIInfo()
        Public Tempo As Byte
        Public CreatorIP As Integer
        Public CreationTime As Integer
        Public CreationRand As Integer
    End Structure

    ''' <summary>
    ''' A primary objective of the political file (.pol; Int16 count, then the records):
    ''' id VU_ID (8 bytes), then one signed priority byte per team (-1 unset; priority.Length = number of teams).
    ''' </summary>
    Public Structure PrimaryObjective
        Public id As VU_ID
        Public priority As Short()
    End Structure

    ''' <summary>
    ''' A persistent object of the persistent objects file (.pst; Int32 count, then the records,
    ''' 24 bytes each): x Single @0, y Single @4, campObject VU_ID @8 (an objective's id, or for a
    ''' timed object removeTime UInt32 in num_ and an unused creator_), visType Int16 @16,
    ''' campIdx Int16 @18, flags Byte @20, 3 pad.
    ''' </summary>
    Public Structure PersistantObject
        Public x As Single
        Public y As Single
        Public campObject As VU_ID
        Public visType As Short
        Public campIdx As Short
        Public flags As Byte
    End Structure

    ''' <summary>
    ''' An aircraft's stores in a flight record (48 bytes): WeaponID 16 x UInt16 @0 (weapon class
    ''' index per hardpoint), WeaponCount 16 bytes @32.
    ''' </summary>
    Public Structure LoadoutStruct
        Public WeaponID As UShort()
        Public WeaponCount As Byte()
    End Structure

    ''' <summary>
    ''' An entry of the mission archive's index (.cam/.tac/.trn: the file starts with the Int32
    ''' offset of the index; per embedded file the index holds its name length, the name with its
    ''' extension, FileOffset UInt32 and FileSizeBytes UInt32).
    ''' </summary>
    Public Structure EmbeddedFileInfo
        Public fileName As String
        Public Ext As String
        Public FileOffset As UInteger
        Public FileSizeBytes As UInteger
    End Structure

#End Region

#Region "Editor lists (CampObjData.XML, TE lists, off-map bases, texture sets, runways)"

    ''' <summary>An objective's entry of campaigndir\CampObjData.XML.</summary>
    Public Structure CampObjData
        Public CampId As Short
        Public CampName As String
        Public OcdIndex As Short
        Public Heading As Single
        Public PositionX As Single
        Public PositionY As Single
        Public PositionZ As Single
    End Structure

    ''' <summary>A line of the TE ground units list (Side, SubType, Specific, tab separated).</summary>
    Public Structure TeUnits
        Public Side As Integer
        Public SubType As Integer
        Public Specific As Integer
    End Structure

    ''' <summary>A line of the TE naval units list (Side, SubType, Specific) with the unit's name.</summary>
    Public Structure TeNavalUnits
        Public Side As Integer
        Public SubType As Integer
        Public Specific As Integer
        Public Name As String
    End Structure

    ''' <summary>
    ''' An entry of the TE planes list: ID, Name, Type, SubType, Specific (the aircraft's class
    ''' bytes), textId, UnitIcon and UnitSubType (the squadron's icon and class sub type).
    ''' </summary>
    Public Structure TePlanes
        Public ID As Integer
        Public Name As String
        Public Type As Byte
        Public SubType As Byte
        Public Specific As Byte
        Public textId As Integer
        Public UnitIcon As Integer
        Public UnitSubType As Byte
    End Structure

    ''' <summary>
    ''' A squadron type on the valid aircraft list (ValidAc.act): its 8 class bytes (Domain,
    ''' eClass, Type, SubType, Specific and three extra bytes) as the class table keeps them, and
    ''' Name, its aircraft's name, filled in by the program (not in the file).
    ''' </summary>
    Public Structure ValidPlane
        Public Name As String
        Public ClassInfo As Byte()
    End Structure

    ''' <summary>An aircraft type not on the valid aircraft list.</summary>
    Public Structure InValidPlane
        Public Name As String
    End Structure

    ''' <summary>An off-map airbase: name, owning team and position in feet.</summary>
    Public Structure OffMapAb
        Public Name As String
        Public Side As Integer
        Public X As Integer
        Public Y As Integer
    End Structure

    ''' <summary>
    ''' A squadron texture set: the texture set tex used by squadron sq of team team for the
    ''' aircraft of class SubType/Specific.
    ''' </summary>
    Public Structure SqTexSet
        Public team As Integer
        Public sq As Integer
        Public SubType As Integer
        Public Specific As Integer
        Public tex As Integer
    End Structure

    ''' <summary>A point of a runway in feet from the objective, with its point type.</summary>
    Public Structure RunwayPoint
        Public FeetX As Single
        Public FeetY As Single
        Public Type As Integer
    End Structure

    ''' <summary>
    ''' A runway of an airbase, put together from its point header (Prio = runwayNum, Heading =
    ''' data, LtRt, texIdx) and points: touch-down point, take-off point and the four corners.
    ''' </summary>
    Public Structure Runway
        Public Prio As Integer
        Public Heading As Single
        Public LtRt As Integer
        Public texIdx As Integer
        Public RunwayPt As RunwayPoint
        Public TakeoffPt As RunwayPoint
        Public RwyPt As RunwayPoint()
    End Structure

#End Region

End Class
