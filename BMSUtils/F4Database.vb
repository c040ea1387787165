''' <summary>
''' Reader and writer of the theater database files: the class table (Falcon4.ct) and the data
''' files beside it (.ucd .vcd .wcd .wld .swd .ocd .fcd .fed .phd .pd .pdx .ssd). Every file starts with
''' an Int16 record count followed by the records, each of a fixed size; the layouts are those given
''' in the summaries of the F4Structs structures ("@n" offsets, little-endian). Fields the editor
''' keeps beside a record are neither read nor written.
''' </summary>
Public Class F4Database

    ''' <summary>Size in bytes of one record of each file.</summary>
    Public Const SizeCT As Integer = 81
    ''' <summary>
    ''' The unit fields that ReadUCD reads take 346 bytes: the Int16 index and 2 skipped bytes (4),
    ''' 16 Int32 counts (64), 16 Int16 types (32), 16 eight-byte classes (128), then 118 more. The
    ''' last 2 of the 348 bytes are zeros written by WriteRecords and are never read.
    ''' </summary>
    Public Const SizeUCD As Integer = 348
    ''' <summary>
    ''' ReadVCD takes 161 bytes, ending with the 11 DamageMod bytes at offset 150. The last 3 bytes
    ''' of each vehicle record are zero padding.
    ''' </summary>
    Public Const SizeVCD As Integer = 164
    ''' <summary>
    ''' ReadWCD takes 53 bytes, ending with the one-byte MaxAlt at offset 52. That leaves 1 trailing
    ''' pad byte per weapon record.
    ''' </summary>
    Public Const SizeWCD As Integer = 54
    ''' <summary>
    ''' There is no slack here: 16 name characters, 64 Int16 weapon ids (128 bytes) and 64 quantity
    ''' bytes add up to exactly 208.
    ''' </summary>
    Public Const SizeWLD As Integer = 208
    ''' <summary>
    ''' An Int32 and six Singles (28 bytes), 8 mnemonic characters and four Int32 (16 bytes) fill
    ''' the 52 bytes exactly.
    ''' </summary>
    Public Const SizeSWD As Integer = 52
    ''' <summary>
    ''' The 54 bytes are filled exactly, the skipped byte after DamageMod included. The last field,
    ''' FirstFeature, sits at offset 52.
    ''' </summary>
    Public Const SizeOCD As Integer = 54
    ''' <summary>
    ''' ReadFCD takes 57 bytes, ending with DamageMod at offset 46. The remaining 3 bytes are
    ''' padding.
    ''' </summary>
    Public Const SizeFCD As Integer = 60
    ''' <summary>
    ''' ReadFED takes 30 bytes, with Facing at offset 28. That leaves 2 trailing zero bytes.
    ''' </summary>
    Public Const SizeFED As Integer = 32
    ''' <summary>
    ''' The 28 bytes are filled exactly, nextHeader included at offset 26.
    ''' </summary>
    Public Const SizePHD As Integer = 28
    ''' <summary>
    ''' Two Singles and two Bytes take 10 bytes. WriteRecords pads them with 2 zero bytes.
    ''' </summary>
    Public Const SizePD As Integer = 12
    ''' <summary>
    ''' Six Singles and four Int32 fill the 40 bytes exactly.
    ''' </summary>
    Public Const SizePDX As Integer = 40

#Region "Generic record file"

    ''' <summary>
    ''' Reads the Int16 count and then count records of recSize bytes, each through readRec on a
    ''' reader over that record alone. A file shorter than its count says throws EndOfStreamException.
    ''' </summary>
    Public Shared Function ReadRecords(Of T)(ByVal fileName As String, ByVal recSize As Integer, ByVal readRec As Func(Of BinaryReader, T)) As T()
        ' The Using closes the file even when a record throws partway through the loop.
        Using fs As New FileStream(fileName, FileMode.Open, FileAccess.Read)
            Dim br As New BinaryReader(fs)
            ' The count is signed. A stored value above 32767 reads as negative and is rejected
            ' below. A file shorter than 2 bytes throws EndOfStreamException here.
            Dim count As Integer = br.ReadInt16()
            If count < 0 Then Throw New InvalidDataException(fileName & ": negative record count " & count)
            ' With count 0 this is result(-1), an empty array, so a file holding only a zero count
            ' yields no records.
            Dim result(count - 1) As T
            For i As Integer = 0 To count - 1
                ' The whole record is taken from the file first, so the outer stream always moves
                ' by exactly recSize bytes, whatever readRec does.
                Dim rec() As Byte = br.ReadBytes(recSize)
                If rec.Length < recSize Then Throw New EndOfStreamException(fileName & ": record " & i & " of " & count & " is cut off")
                ' readRec sees only the recSize bytes of its record. If it reads fewer, the rest
                ' (such as trailing padding) is dropped without shifting the next record. If it
                ' reads more, the inner reader throws EndOfStreamException.
                Using rr As New BinaryReader(New MemoryStream(rec))
                    result(i) = readRec(rr)
                End Using
            Next
            Return result
        End Using
    End Function

    ''' <summary>
    ''' Writes the Int16 count and each record through writeRec, padded with zeros to recSize bytes.
    ''' </summary>
    Public Shared Sub WriteRecords(Of T)(ByVal fileName As String, ByVal records() As T, ByVal recSize As Integer, ByVal writeRec As Action(Of BinaryWriter, T))
        Using fs As New FileStream(fileName, FileMode.Create, FileAccess.Write)
            Dim bw As New BinaryWriter(fs)
            ' CShort checks for overflow, so more than 32767 records throws OverflowException
            ' instead of writing a wrapped count.
            bw.Write(CShort(records.Length))
            For Each r As T In records
                ' Each record is written to its own buffer so that its length can be measured and
                ' padded before it reaches the file.
                Dim ms As New MemoryStream(recSize)
                Dim rw As New BinaryWriter(ms)
                writeRec(rw, r)
                ' Flushing puts every byte that writeRec wrote into ms before its Length is
                ' checked.
                rw.Flush()
                ' Too many bytes would shift every later record away from the fixed offsets that
                ' ReadRecords expects.
                If ms.Length > recSize Then Throw New InvalidDataException("record longer than " & recSize & " bytes")
                ' The new array is zero-filled, so copying a shorter record leaves zeros in its
                ' tail. For example, WriteVCD emits 161 bytes, and 3 zeros bring the record to
                ' 164.
                Dim rec(recSize - 1) As Byte
                Array.Copy(ms.ToArray(), rec, CInt(ms.Length))
                bw.Write(rec)
            Next
            bw.Flush()
        End Using
    End Sub

    ''' <summary>
    ''' Returns fewer than n bytes only at the end of the stream; inside ReadRecords that end is the
    ''' end of one record.
    ''' </summary>
    Private Shared Function Bytes(ByVal br As BinaryReader, ByVal n As Integer) As Byte()
        Return br.ReadBytes(n)
    End Function

    Private Shared Function Chars(ByVal br As BinaryReader, ByVal n As Integer) As Char()
        ' Each byte becomes the Char with the same code, 0 to 255, so PutChars writes the same
        ' byte back. Zero bytes stay as ChrW(0) in the array, and no terminator is looked for.
        Dim b() As Byte = br.ReadBytes(n)
        Dim c(n - 1) As Char
        For i As Integer = 0 To n - 1
            c(i) = ChrW(b(i))
        Next
        Return c
    End Function

    Private Shared Function Shorts(ByVal br As BinaryReader, ByVal n As Integer) As Short()
        ' Reads n little-endian Int16 values in file order, taking 2*n bytes.
        Dim s(n - 1) As Short
        For i As Integer = 0 To n - 1
            s(i) = br.ReadInt16()
        Next
        Return s
    End Function

    ''' <summary>Writes exactly n bytes of b (zeros where b is shorter or Nothing).</summary>
    Private Shared Sub PutBytes(ByVal bw As BinaryWriter, ByVal b() As Byte, ByVal n As Integer)
        ' The buffer starts as all zeros. A longer b is cut to n bytes: a 13-byte DamageMod array
        ' written with n = 11 loses its last 2 bytes.
        Dim o(n - 1) As Byte
        If b IsNot Nothing Then Array.Copy(b, o, Math.Min(n, b.Length))
        bw.Write(o)
    End Sub

    ''' <summary>Writes exactly n one-byte characters of c (zeros where c is shorter or Nothing).</summary>
    Private Shared Sub PutChars(ByVal bw As BinaryWriter, ByVal c() As Char, ByVal n As Integer)
        Dim o(n - 1) As Byte
        If c IsNot Nothing Then
            For i As Integer = 0 To Math.Min(n, c.Length) - 1
                ' Only the low 8 bits of each character are kept. ChrW(&HE9) goes back as byte
                ' &HE9, while a character above &HFF loses its high byte.
                o(i) = CByte(AscW(c(i)) And &HFF)
            Next
        End If
        bw.Write(o)
    End Sub

    Private Shared Sub PutShorts(ByVal bw As BinaryWriter, ByVal s() As Short, ByVal n As Integer)
        For i As Integer = 0 To n - 1
            ' Slots past the end of s, or all slots when s is Nothing, are written as zero, so
            ' exactly 2*n bytes always go out.
            If s IsNot Nothing AndAlso i < s.Length Then bw.Write(s(i)) Else bw.Write(CShort(0))
        Next
    End Sub

#End Region

#Region "Class table (.ct)"

    Public Shared Function ReadClassTable(ByVal fileName As String) As F4Structs.Falcon4EntityClassType()
        ' Each entry is exactly 81 bytes, so ReadCT consumes the whole record.
        Return ReadRecords(fileName, SizeCT, AddressOf ReadCT)
    End Function

    Public Shared Sub WriteClassTable(ByVal fileName As String, ByVal entries() As F4Structs.Falcon4EntityClassType)
        WriteRecords(fileName, entries, SizeCT, AddressOf WriteCT)
    End Sub

    Private Shared Function ReadCT(ByVal br As BinaryReader) As F4Structs.Falcon4EntityClassType
        Dim e As New F4Structs.Falcon4EntityClassType
        With e.vuClassData
            ' The order of these reads is the file layout. Moving one read shifts every field
            ' after it, and WriteCT must keep the same order.
            .id_ = br.ReadUInt16() : .collisionType_ = br.ReadUInt16() : .collisionRadius_ = br.ReadSingle()
            .classInfo_ = Bytes(br, 8)
            .updateRate_ = br.ReadUInt32() : .updateTolerance_ = br.ReadUInt32()
            .fineUpdateRange_ = br.ReadSingle() : .fineUpdateForceRange_ = br.ReadSingle() : .fineUpdateMultiplier_ = br.ReadSingle()
            .damageSeed_ = br.ReadUInt32() : .hitpoints_ = br.ReadInt32()
            .majorRevisionNumber_ = br.ReadUInt16() : .minorRevisionNumber_ = br.ReadUInt16() : .createPriority_ = br.ReadUInt16()
            .managementDomain_ = br.ReadByte() : .transferable_ = br.ReadByte() : .private_ = br.ReadByte()
            .tangible_ = br.ReadByte() : .collidable_ = br.ReadByte() : .global_ = br.ReadByte() : .persistent_ = br.ReadByte()
            ' The 3 bytes after persistent_ (offsets 57 to 59) are skipped. WriteCT puts zeros
            ' there, so a read and write pass replaces whatever they held.
            br.ReadBytes(3)
        End With
        ' The seven Int16 visual types take offsets 60 to 73.
        e.visType = Shorts(br, 7)
        e.vehicleDataIndex = br.ReadInt16()
        e.dataFile = br.ReadByte()
        ' dataType ends at byte 81. The record is full, so WriteRecords adds no padding to class
        ' table entries.
        e.dataType = br.ReadInt32()
        Return e
    End Function

    Private Shared Sub WriteCT(ByVal bw As BinaryWriter, ByVal e As F4Structs.Falcon4EntityClassType)
        With e.vuClassData
            ' Each bw.Write overload is chosen by the field's declared type (UInt16, Single, Byte,
            ' and so on). That is what gives every field the width ReadCT expects.
            bw.Write(.id_) : bw.Write(.collisionType_) : bw.Write(.collisionRadius_)
            ' Always 8 bytes out, whatever the length of classInfo_; the F4Constants indices
            ' address bytes 0 to 4 within it.
            PutBytes(bw, .classInfo_, 8)
            bw.Write(.updateRate_) : bw.Write(.updateTolerance_)
            bw.Write(.fineUpdateRange_) : bw.Write(.fineUpdateForceRange_) : bw.Write(.fineUpdateMultiplier_)
            bw.Write(.damageSeed_) : bw.Write(.hitpoints_)
            bw.Write(.majorRevisionNumber_) : bw.Write(.minorRevisionNumber_) : bw.Write(.createPriority_)
            bw.Write(.managementDomain_) : bw.Write(.transferable_) : bw.Write(.private_)
            bw.Write(.tangible_) : bw.Write(.collidable_) : bw.Write(.global_) : bw.Write(.persistent_)
            PutBytes(bw, Nothing, 3)
        End With
        PutShorts(bw, e.visType, 7)
        bw.Write(e.vehicleDataIndex)
        bw.Write(e.dataFile)
        bw.Write(e.dataType)
    End Sub

#End Region

#Region "Unit, vehicle and weapon data (.ucd .vcd .wcd .wld .swd)"

    Public Shared Function ReadUnitData(ByVal fileName As String) As F4Structs.UnitClassDataType()
        Return ReadRecords(fileName, SizeUCD, AddressOf ReadUCD)
    End Function

    Public Shared Sub WriteUnitData(ByVal fileName As String, ByVal entries() As F4Structs.UnitClassDataType)
        WriteRecords(fileName, entries, SizeUCD, AddressOf WriteUCD)
    End Sub

    Private Shared Function ReadUCD(ByVal br As BinaryReader) As F4Structs.UnitClassDataType
        Dim u As New F4Structs.UnitClassDataType
        ' The index is followed by 2 unused bytes. They are skipped here and written as zeros by
        ' WriteUCD.
        u.Index = br.ReadInt16() : br.ReadBytes(2)
        ' ReDim with an upper bound of 15 gives 16 elements.
        ReDim u.NumElements(15)
        For i As Integer = 0 To 15 : u.NumElements(i) = br.ReadInt32() : Next
        u.VehicleType = Shorts(br, 16)
        ReDim u.VehicleClass(15)
        ' Each of the 16 VehicleClass slots is its own 8-byte array, the same width as classInfo_
        ' in the class table.
        For i As Integer = 0 To 15 : u.VehicleClass(i) = Bytes(br, 8) : Next
        u.Flags = br.ReadUInt16()
        u.Name = Chars(br, 20)
        u.MoveType = br.ReadInt16() : u.MovementSpeed = br.ReadInt16() : u.MaxRange = br.ReadInt16()
        u.Fuel = br.ReadInt32() : u.Rate = br.ReadInt16() : u.PtDataIndex = br.ReadInt16()
        u.Scores = Bytes(br, 16) : u.Role = br.ReadByte()
        u.HitChance = Bytes(br, 8) : u.Strength = Bytes(br, 8) : u.Range = Bytes(br, 8) : u.Detection = Bytes(br, 8)
        ' The one skipped byte after RadarVehicle puts SpecialIndex at offset 326.
        u.DamageMod = Bytes(br, 11) : u.RadarVehicle = br.ReadByte() : br.ReadByte()
        u.SpecialIndex = br.ReadInt16() : u.IconIndex = br.ReadInt16()
        u.ElementFlags = Bytes(br, 16)
        Return u
    End Function

    Private Shared Sub WriteUCD(ByVal bw As BinaryWriter, ByVal u As F4Structs.UnitClassDataType)
        bw.Write(u.Index) : PutBytes(bw, Nothing, 2)
        For i As Integer = 0 To 15
            ' The literal 0 is an Integer, so a missing count still takes 4 bytes and keeps the
            ' offsets after it in place.
            If u.NumElements IsNot Nothing AndAlso i < u.NumElements.Length Then bw.Write(u.NumElements(i)) Else bw.Write(0)
        Next
        PutShorts(bw, u.VehicleType, 16)
        For i As Integer = 0 To 15
            ' A missing VehicleClass array, or one with fewer than 16 slots, passes Nothing and
            ' writes 8 zero bytes for that slot.
            PutBytes(bw, If(u.VehicleClass IsNot Nothing AndAlso i < u.VehicleClass.Length, u.VehicleClass(i), Nothing), 8)
        Next
        bw.Write(u.Flags)
        ' The name goes out as exactly 20 one-byte characters, cut or zero-padded as needed.
        PutChars(bw, u.Name, 20)
        bw.Write(u.MoveType) : bw.Write(u.MovementSpeed) : bw.Write(u.MaxRange)
        bw.Write(u.Fuel) : bw.Write(u.Rate) : bw.Write(u.PtDataIndex)
        PutBytes(bw, u.Scores, 16) : bw.Write(u.Role)
        PutBytes(bw, u.HitChance, 8) : PutBytes(bw, u.Strength, 8) : PutBytes(bw, u.Range, 8) : PutBytes(bw, u.Detection, 8)
        PutBytes(bw, u.DamageMod, 11) : bw.Write(u.RadarVehicle) : PutBytes(bw, Nothing, 1)
        bw.Write(u.SpecialIndex) : bw.Write(u.IconIndex)
        PutBytes(bw, u.ElementFlags, 16)
    End Sub

    Public Shared Function ReadVehicleData(ByVal fileName As String) As F4Structs.VehicleClassDataType()
        Return ReadRecords(fileName, SizeVCD, AddressOf ReadVCD)
    End Function

    Public Shared Sub WriteVehicleData(ByVal fileName As String, ByVal entries() As F4Structs.VehicleClassDataType)
        WriteRecords(fileName, entries, SizeVCD, AddressOf WriteVCD)
    End Sub

    Private Shared Function ReadVCD(ByVal br As BinaryReader) As F4Structs.VehicleClassDataType
        Dim v As New F4Structs.VehicleClassDataType
        ' This has the same 2-byte gap after Index as the unit record.
        v.Index = br.ReadInt16() : br.ReadBytes(2)
        v.HitPoints = br.ReadInt32() : v.Flags = br.ReadUInt32()
        ' Name and NCTR are two separate fixed fields of 15 and 5 bytes, lying next to each other
        ' at offsets 12 to 31.
        v.Name = Chars(br, 15) : v.NCTR = Chars(br, 5)
        v.RCSfactor = br.ReadSingle() : v.MaxWt = br.ReadInt32() : v.EmptyWt = br.ReadInt32() : v.FuelWt = br.ReadInt32()
        v.FuelEcon = br.ReadInt16() : v.EngineSound = br.ReadInt16() : v.HighAlt = br.ReadInt16() : v.LowAlt = br.ReadInt16()
        v.CruiseAlt = br.ReadInt16() : v.MaxSpeed = br.ReadInt16() : v.RadarType = br.ReadInt16() : v.NumberOfPilots = br.ReadInt16()
        v.RackFlags = br.ReadUInt16() : v.VisibleFlags = br.ReadUInt16()
        v.CallsignIndex = br.ReadByte() : v.CallsignSlots = br.ReadByte()
        v.HitChance = Bytes(br, 8) : v.Strength = Bytes(br, 8) : v.Range = Bytes(br, 8) : v.Detection = Bytes(br, 8)
        ' There are 16 Int16 Weapon entries (32 bytes), then 16 Weapons bytes, then 11 DamageMod
        ' bytes, ending the fields at 161.
        v.Weapon = Shorts(br, 16) : v.Weapons = Bytes(br, 16) : v.DamageMod = Bytes(br, 11)
        Return v
    End Function

    Private Shared Sub WriteVCD(ByVal bw As BinaryWriter, ByVal v As F4Structs.VehicleClassDataType)
        bw.Write(v.Index) : PutBytes(bw, Nothing, 2)
        bw.Write(v.HitPoints) : bw.Write(v.Flags)
        PutChars(bw, v.Name, 15) : PutChars(bw, v.NCTR, 5)
        bw.Write(v.RCSfactor) : bw.Write(v.MaxWt) : bw.Write(v.EmptyWt) : bw.Write(v.FuelWt)
        bw.Write(v.FuelEcon) : bw.Write(v.EngineSound) : bw.Write(v.HighAlt) : bw.Write(v.LowAlt)
        bw.Write(v.CruiseAlt) : bw.Write(v.MaxSpeed) : bw.Write(v.RadarType) : bw.Write(v.NumberOfPilots)
        bw.Write(v.RackFlags) : bw.Write(v.VisibleFlags)
        bw.Write(v.CallsignIndex) : bw.Write(v.CallsignSlots)
        PutBytes(bw, v.HitChance, 8) : PutBytes(bw, v.Strength, 8) : PutBytes(bw, v.Range, 8) : PutBytes(bw, v.Detection, 8)
        PutShorts(bw, v.Weapon, 16) : PutBytes(bw, v.Weapons, 16) : PutBytes(bw, v.DamageMod, 11)
    End Sub

    Public Shared Function ReadWeaponData(ByVal fileName As String) As F4Structs.WeaponClassDataType()
        Return ReadRecords(fileName, SizeWCD, AddressOf ReadWCD)
    End Function

    Public Shared Sub WriteWeaponData(ByVal fileName As String, ByVal entries() As F4Structs.WeaponClassDataType)
        WriteRecords(fileName, entries, SizeWCD, AddressOf WriteWCD)
    End Sub

    Private Shared Function ReadWCD(ByVal br As BinaryReader) As F4Structs.WeaponClassDataType
        Dim w As New F4Structs.WeaponClassDataType
        ' Unlike the unit and vehicle records, no gap follows Index here; four Int16 fields fill
        ' offsets 0 to 7.
        w.Index = br.ReadInt16() : w.Strength = br.ReadInt16() : w.DamageType = br.ReadInt16() : w.Range = br.ReadInt16()
        w.Flags = br.ReadUInt16() : w.Name = Chars(br, 16) : w.HitChance = Bytes(br, 8)
        w.FireRate = br.ReadByte() : w.Rariety = br.ReadByte() : w.GuidanceFlags = br.ReadUInt16()
        ' One byte after Collective is skipped, which puts SimweapIndex at offset 40.
        w.Collective = br.ReadByte() : br.ReadByte()
        w.SimweapIndex = br.ReadInt16() : w.Weight = br.ReadInt16() : w.DragIndex = br.ReadInt16()
        w.BlastRadius = br.ReadUInt16() : w.RadarType = br.ReadInt16() : w.SimDataIdx = br.ReadInt16()
        ' MaxAlt is read as a signed byte, so a stored &HFF comes back as -1.
        w.MaxAlt = br.ReadSByte()
        Return w
    End Function

    Private Shared Sub WriteWCD(ByVal bw As BinaryWriter, ByVal w As F4Structs.WeaponClassDataType)
        bw.Write(w.Index) : bw.Write(w.Strength) : bw.Write(w.DamageType) : bw.Write(w.Range)
        bw.Write(w.Flags) : PutChars(bw, w.Name, 16) : PutBytes(bw, w.HitChance, 8)
        bw.Write(w.FireRate) : bw.Write(w.Rariety) : bw.Write(w.GuidanceFlags)
        bw.Write(w.Collective) : PutBytes(bw, Nothing, 1)
        bw.Write(w.SimweapIndex) : bw.Write(w.Weight) : bw.Write(w.DragIndex)
        bw.Write(w.BlastRadius) : bw.Write(w.RadarType) : bw.Write(w.SimDataIdx)
        ' The SByte overload writes a single byte, so the fields end at 53 and one zero pad byte
        ' follows.
        bw.Write(w.MaxAlt)
    End Sub

    Public Shared Function ReadWeaponListData(ByVal fileName As String) As F4Structs.WeaponListDataType()
        Return ReadRecords(fileName, SizeWLD, AddressOf ReadWLD)
    End Function

    Public Shared Sub WriteWeaponListData(ByVal fileName As String, ByVal entries() As F4Structs.WeaponListDataType)
        WriteRecords(fileName, entries, SizeWLD, AddressOf WriteWLD)
    End Sub

    Private Shared Function ReadWLD(ByVal br As BinaryReader) As F4Structs.WeaponListDataType
        Dim l As New F4Structs.WeaponListDataType
        ' Three fixed-length arrays in a row: offsets 0, 16 and 144.
        l.Name = Chars(br, 16) : l.WeaponID = Shorts(br, 64) : l.Quantity = Bytes(br, 64)
        Return l
    End Function

    Private Shared Sub WriteWLD(ByVal bw As BinaryWriter, ByVal l As F4Structs.WeaponListDataType)
        PutChars(bw, l.Name, 16) : PutShorts(bw, l.WeaponID, 64) : PutBytes(bw, l.Quantity, 64)
    End Sub

    Public Shared Function ReadSimWeaponData(ByVal fileName As String) As F4Structs.SimWeaponDataType()
        Return ReadRecords(fileName, SizeSWD, AddressOf ReadSWD)
    End Function

    Public Shared Sub WriteSimWeaponData(ByVal fileName As String, ByVal entries() As F4Structs.SimWeaponDataType)
        WriteRecords(fileName, entries, SizeSWD, AddressOf WriteSWD)
    End Sub

    Private Shared Function ReadSWD(ByVal br As BinaryReader) As F4Structs.SimWeaponDataType
        Dim s As New F4Structs.SimWeaponDataType
        ' flags is an Int32 and the next six fields are Singles, each 4 bytes.
        s.flags = br.ReadInt32() : s.cd = br.ReadSingle() : s.weight = br.ReadSingle() : s.area = br.ReadSingle()
        s.xEjection = br.ReadSingle() : s.yEjection = br.ReadSingle() : s.zEjection = br.ReadSingle()
        s.mnemonic = Chars(br, 8)
        ' Four Int32 values fill offsets 36 to 51.
        s.weaponClass = br.ReadInt32() : s.domain = br.ReadInt32() : s.weaponType = br.ReadInt32() : s.dataIdx = br.ReadInt32()
        Return s
    End Function

    Private Shared Sub WriteSWD(ByVal bw As BinaryWriter, ByVal s As F4Structs.SimWeaponDataType)
        bw.Write(s.flags) : bw.Write(s.cd) : bw.Write(s.weight) : bw.Write(s.area)
        bw.Write(s.xEjection) : bw.Write(s.yEjection) : bw.Write(s.zEjection)
        PutChars(bw, s.mnemonic, 8)
        bw.Write(s.weaponClass) : bw.Write(s.domain) : bw.Write(s.weaponType) : bw.Write(s.dataIdx)
    End Sub

#End Region

#Region "Objective and feature data (.ocd .fcd .fed), points (.phd .pd .pdx)"

    Public Shared Function ReadObjectData(ByVal fileName As String) As F4Structs.ObjClassDataType()
        Return ReadRecords(fileName, SizeOCD, AddressOf ReadOCD)
    End Function

    Public Shared Sub WriteObjectData(ByVal fileName As String, ByVal entries() As F4Structs.ObjClassDataType)
        WriteRecords(fileName, entries, SizeOCD, AddressOf WriteOCD)
    End Sub

    Private Shared Function ReadOCD(ByVal br As BinaryReader) As F4Structs.ObjClassDataType
        Dim o As New F4Structs.ObjClassDataType
        ' The 20 name characters follow Index directly, with no gap after it.
        o.Index = br.ReadInt16() : o.Name = Chars(br, 20)
        o.DataRate = br.ReadInt16() : o.DeaggDistance = br.ReadInt16() : o.PtDataIndex = br.ReadInt16()
        ' One byte is skipped after the 11 DamageMod bytes, so IconIndex sits at offset 48.
        o.Detection = Bytes(br, 8) : o.DamageMod = Bytes(br, 11) : br.ReadByte()
        o.IconIndex = br.ReadInt16() : o.Features = br.ReadByte() : o.RadarFeature = br.ReadByte()
        o.FirstFeature = br.ReadInt16()
        Return o
    End Function

    Private Shared Sub WriteOCD(ByVal bw As BinaryWriter, ByVal o As F4Structs.ObjClassDataType)
        bw.Write(o.Index) : PutChars(bw, o.Name, 20)
        bw.Write(o.DataRate) : bw.Write(o.DeaggDistance) : bw.Write(o.PtDataIndex)
        PutBytes(bw, o.Detection, 8) : PutBytes(bw, o.DamageMod, 11) : PutBytes(bw, Nothing, 1)
        bw.Write(o.IconIndex) : bw.Write(o.Features) : bw.Write(o.RadarFeature)
        bw.Write(o.FirstFeature)
    End Sub

    Public Shared Function ReadFeatureData(ByVal fileName As String) As F4Structs.FeatureClassDataType()
        Return ReadRecords(fileName, SizeFCD, AddressOf ReadFCD)
    End Function

    Public Shared Sub WriteFeatureData(ByVal fileName As String, ByVal entries() As F4Structs.FeatureClassDataType)
        WriteRecords(fileName, entries, SizeFCD, AddressOf WriteFCD)
    End Sub

    Private Shared Function ReadFCD(ByVal br As BinaryReader) As F4Structs.FeatureClassDataType
        Dim f As New F4Structs.FeatureClassDataType
        ' One byte is skipped after Priority, so Flags sits at offset 6.
        f.Index = br.ReadInt16() : f.RepairTime = br.ReadInt16() : f.Priority = br.ReadByte() : br.ReadByte()
        f.Flags = br.ReadUInt16() : f.Name = Chars(br, 20)
        ' Angle is a 4-byte Single between Int16 fields, at offsets 32 to 35.
        f.HitPoints = br.ReadInt16() : f.Height = br.ReadInt16() : f.Angle = br.ReadSingle() : f.RadarType = br.ReadInt16()
        f.Detection = Bytes(br, 8) : f.DamageMod = Bytes(br, 11)
        Return f
    End Function

    Private Shared Sub WriteFCD(ByVal bw As BinaryWriter, ByVal f As F4Structs.FeatureClassDataType)
        bw.Write(f.Index) : bw.Write(f.RepairTime) : bw.Write(f.Priority) : PutBytes(bw, Nothing, 1)
        bw.Write(f.Flags) : PutChars(bw, f.Name, 20)
        bw.Write(f.HitPoints) : bw.Write(f.Height) : bw.Write(f.Angle) : bw.Write(f.RadarType)
        PutBytes(bw, f.Detection, 8) : PutBytes(bw, f.DamageMod, 11)
    End Sub

    Public Shared Function ReadFeatureEntries(ByVal fileName As String) As F4Structs.FeatureEntry()
        Return ReadRecords(fileName, SizeFED, AddressOf ReadFED)
    End Function

    Public Shared Sub WriteFeatureEntries(ByVal fileName As String, ByVal entries() As F4Structs.FeatureEntry)
        WriteRecords(fileName, entries, SizeFED, AddressOf WriteFED)
    End Sub

    Private Shared Function ReadFED(ByVal br As BinaryReader) As F4Structs.FeatureEntry
        Dim f As New F4Structs.FeatureEntry
        f.Index = br.ReadInt16() : f.Flags = br.ReadUInt16() : f.eClass = Bytes(br, 8)
        ' Three skipped bytes follow Value, so the Offset vector starts at byte 16.
        f.Value = br.ReadByte() : br.ReadBytes(3)
        f.Offset.x = br.ReadSingle() : f.Offset.y = br.ReadSingle() : f.Offset.z = br.ReadSingle()
        ' Facing ends the fields at 30, and 2 zero pad bytes follow.
        f.Facing = br.ReadInt16()
        Return f
    End Function

    Private Shared Sub WriteFED(ByVal bw As BinaryWriter, ByVal f As F4Structs.FeatureEntry)
        bw.Write(f.Index) : bw.Write(f.Flags) : PutBytes(bw, f.eClass, 8)
        bw.Write(f.Value) : PutBytes(bw, Nothing, 3)
        bw.Write(f.Offset.x) : bw.Write(f.Offset.y) : bw.Write(f.Offset.z)
        bw.Write(f.Facing)
    End Sub

    Public Shared Function ReadPtHeaders(ByVal fileName As String) As F4Structs.PtHeaderDataType()
        Return ReadRecords(fileName, SizePHD, AddressOf ReadPHD)
    End Function

    Public Shared Sub WritePtHeaders(ByVal fileName As String, ByVal entries() As F4Structs.PtHeaderDataType)
        WriteRecords(fileName, entries, SizePHD, AddressOf WritePHD)
    End Sub

    Private Shared Function ReadPHD(ByVal br As BinaryReader) As F4Structs.PtHeaderDataType
        Dim h As New F4Structs.PtHeaderDataType
        h.objID = br.ReadInt16() : h.type = br.ReadByte() : h.count = br.ReadByte()
        ' Five feature bytes, then one skipped byte, put data at offset 10.
        h.features = Bytes(br, 5) : br.ReadByte()
        h.data = br.ReadInt16() : h.sinHeading = br.ReadSingle() : h.cosHeading = br.ReadSingle()
        h.first = br.ReadInt16() : h.texIdx = br.ReadInt16()
        ' runwayNum and ltrt are signed bytes, so stored values above 127 read as negative.
        h.runwayNum = br.ReadSByte() : h.ltrt = br.ReadSByte() : h.nextHeader = br.ReadInt16()
        Return h
    End Function

    Private Shared Sub WritePHD(ByVal bw As BinaryWriter, ByVal h As F4Structs.PtHeaderDataType)
        bw.Write(h.objID) : bw.Write(h.type) : bw.Write(h.count)
        PutBytes(bw, h.features, 5) : PutBytes(bw, Nothing, 1)
        bw.Write(h.data) : bw.Write(h.sinHeading) : bw.Write(h.cosHeading)
        bw.Write(h.first) : bw.Write(h.texIdx)
        bw.Write(h.runwayNum) : bw.Write(h.ltrt) : bw.Write(h.nextHeader)
    End Sub

    Public Shared Function ReadPtData(ByVal fileName As String) As F4Structs.PtDataType()
        Return ReadRecords(fileName, SizePD, AddressOf ReadPD)
    End Function

    Public Shared Sub WritePtData(ByVal fileName As String, ByVal entries() As F4Structs.PtDataType)
        WriteRecords(fileName, entries, SizePD, AddressOf WritePD)
    End Sub

    Private Shared Function ReadPD(ByVal br As BinaryReader) As F4Structs.PtDataType
        Dim p As New F4Structs.PtDataType
        ' Two Singles and two single-byte fields take 10 of the 12 bytes.
        p.xOffset = br.ReadSingle() : p.yOffset = br.ReadSingle() : p.type = br.ReadByte() : p.flags = br.ReadByte()
        Return p
    End Function

    Private Shared Sub WritePD(ByVal bw As BinaryWriter, ByVal p As F4Structs.PtDataType)
        bw.Write(p.xOffset) : bw.Write(p.yOffset) : bw.Write(p.type) : bw.Write(p.flags)
    End Sub

    Public Shared Function ReadPtDataExtended(ByVal fileName As String) As F4Structs.PtDataTypeExtended()
        Return ReadRecords(fileName, SizePDX, AddressOf ReadPDX)
    End Function

    Public Shared Sub WritePtDataExtended(ByVal fileName As String, ByVal entries() As F4Structs.PtDataTypeExtended)
        WriteRecords(fileName, entries, SizePDX, AddressOf WritePDX)
    End Sub

    Private Shared Function ReadPDX(ByVal br As BinaryReader) As F4Structs.PtDataTypeExtended
        Dim p As New F4Structs.PtDataTypeExtended
        p.xOffset = br.ReadSingle() : p.yOffset = br.ReadSingle() : p.zOffset = br.ReadSingle()
        p.maxHeight = br.ReadSingle() : p.maxWidth = br.ReadSingle() : p.maxLength = br.ReadSingle()
        ' Four Int32 values follow the six Singles, at offsets 24 to 39.
        p.type = br.ReadInt32() : p.flags = br.ReadInt32() : p.rootIdx = br.ReadInt32() : p.branchIdx = br.ReadInt32()
        Return p
    End Function

    Private Shared Sub WritePDX(ByVal bw As BinaryWriter, ByVal p As F4Structs.PtDataTypeExtended)
        bw.Write(p.xOffset) : bw.Write(p.yOffset) : bw.Write(p.zOffset)
        bw.Write(p.maxHeight) : bw.Write(p.maxWidth) : bw.Write(p.maxLength)
        bw.Write(p.type) : bw.Write(p.flags) : bw.Write(p.rootIdx) : bw.Write(p.branchIdx)
    End Sub

#End Region

#Region "Squadron stores (.ssd)"

    ''' <summary>
    ''' Reads the squadron stores file (Int16 count, then the records): each record is the stores
    ''' of one squadron type, one Byte per weapon type (weapon data index) with how many of that
    ''' weapon it keeps; UnitClassDataType.SpecialIndex of a squadron selects its record. All
    ''' records have one length (600 or 1000 weapon types, as the campaign's squadron records): the
    ''' file's length after the count divided by the count; a length that does not divide evenly
    ''' throws InvalidDataException.
    ''' </summary>
    Public Shared Function ReadSquadronStores(ByVal fileName As String) As Byte()()
        ' The whole file is read only to learn its length. The records themselves are read a
        ' second time through ReadRecords.
        Dim abyt() As Byte = File.ReadAllBytes(fileName)
        ' Fewer than 2 bytes cannot hold the Int16 count.
        If abyt.Length < 2 Then Throw New EndOfStreamException(fileName & ": no record count")
        ' These are the same two leading bytes that ReadRecords later reads as the count.
        Dim count As Integer = BitConverter.ToInt16(abyt, 0)
        ' A zero or negative count returns no records without any length check. This also keeps
        ' the Mod below from dividing by zero.
        If count <= 0 Then Return New Byte()() {}
        ' For example, with count 10, a 6002-byte file leaves 6000 bytes and 6000 Mod 10 = 0. A
        ' 6001-byte file throws.
        If (abyt.Length - 2) Mod count <> 0 Then Throw New InvalidDataException(fileName & ": " & (abyt.Length - 2) & " bytes do not hold " & count & " records of one length")
        ' 6000 \ 10 gives 600-byte records.
        Dim recSize As Integer = (abyt.Length - 2) \ count
        ' readRec takes exactly recSize bytes, so each returned array is its whole record.
        Return ReadRecords(fileName, recSize, Function(br) br.ReadBytes(recSize))
    End Function

    Public Shared Sub WriteSquadronStores(ByVal fileName As String, ByVal entries()() As Byte)
        ' The first record's length sets the size of every record. An empty list writes only a
        ' count of 0.
        Dim recSize As Integer = If(entries.Length = 0, 0, entries(0).Length)
        ' PutBytes cuts or zero-pads each record to that size. If the first record is 600 bytes, a
        ' later 1000-byte record loses its last 400.
        WriteRecords(fileName, entries, recSize, Sub(bw, s) PutBytes(bw, s, recSize))
    End Sub

#End Region

#Region "Model header (KoreaObj.hdr)"

    ''' <summary>
    ''' Reads the model header in the layout of F4Structs.HDR: colours, palettes and textures are
    ''' skipped (only their counts are kept), the LOD records and the parents with their LOD
    ''' references are read.
    ''' </summary>
    Public Shared Function ReadHDR(ByVal fileName As String) As F4Structs.HDR
        Dim h As New F4Structs.HDR
        ' The file is read straight through in sequence. Every skip length here must match what
        ' WriteHDR writes, or all later fields shift.
        Using br As New BinaryReader(New FileStream(fileName, FileMode.Open, FileAccess.Read))
            h.Version = br.ReadInt32()
            ' Colour entries take 16 bytes each and are skipped: 256 colours skip 4096 bytes.
            h.nColors = br.ReadInt32() : br.ReadBytes(h.nColors * 16)
            h.nDarkColors = br.ReadInt32()
            ' Each palette takes 1024 bytes and is skipped.
            h.nPalettes = br.ReadInt32() : br.ReadBytes(h.nPalettes * 1024)
            ' The Int32 after the texture count is read and dropped. Texture entries take 40 bytes
            ' each.
            h.nTextures = br.ReadInt32() : br.ReadInt32() : br.ReadBytes(h.nTextures * 40)
            ' An Int32 after the LOD count is also read and dropped.
            Dim nLods As Integer = br.ReadInt32() : br.ReadInt32()
            ' With nLods 0 the array is empty and the loop does not run.
            ReDim h.Lods(nLods - 1)
            For i As Integer = 0 To nLods - 1
                ' Each LOD record is 20 bytes: 12 skipped, then the Int32 offset and size.
                br.ReadBytes(12)
                h.Lods(i).fileoffset = br.ReadInt32() : h.Lods(i).filesize = br.ReadInt32()
            Next
            ' As with the LODs, an Int32 after the parent count is dropped.
            Dim nParents As Integer = br.ReadInt32() : br.ReadInt32()
            ReDim h.Parents(nParents - 1)
            ' This first pass reads the fixed 48-byte parent headers: 7 Singles (28), 8 skipped,
            ' two Int16 (4), four Bytes (4), and 4 skipped.
            For i As Integer = 0 To nParents - 1
                With h.Parents(i)
                    .radius = br.ReadSingle() : .maxX = br.ReadSingle() : .maxY = br.ReadSingle() : .maxZ = br.ReadSingle()
                    .minX = br.ReadSingle() : .minY = br.ReadSingle() : .minZ = br.ReadSingle()
                    br.ReadBytes(8)
                    .nTextureSets = br.ReadInt16() : .nDynamicCoords = br.ReadInt16()
                    .nLODs = br.ReadByte() : .nSwitches = br.ReadByte() : .nDOFs = br.ReadByte() : .nSlots = br.ReadByte()
                    br.ReadBytes(4)
                End With
            Next
            ' The second pass must follow all the headers, because each parent's variable part is
            ' sized by the nSlots, nDynamicCoords and nLODs read in the first pass.
            For i As Integer = 0 To nParents - 1
                With h.Parents(i)
                    ' CInt makes the sum an Integer before the multiplication. For example, 3
                    ' slots and 2 dynamic coordinates skip (3+2)*12 = 60 bytes.
                    br.ReadBytes((CInt(.nSlots) + .nDynamicCoords) * 12)
                    ' With nLODs 0 this gives an empty array and no references are read.
                    ReDim .Lods(.nLODs - 1)
                    For j As Integer = 0 To .nLODs - 1
                        ' Each LOD reference is 8 bytes: an Int32 number and a Single range.
                        .Lods(j).Nr = br.ReadInt32() : .Lods(j).MaxRange = br.ReadSingle()
                    Next
                End With
            Next
        End Using
        Return h
    End Function

    ''' <summary>
    ''' Writes h in the layout ReadHDR reads; colours, palettes, textures, slots and dynamic
    ''' coordinates are written as zeros in the numbers the counts give.
    ''' </summary>
    Public Shared Sub WriteHDR(ByVal fileName As String, ByVal h As F4Structs.HDR)
        ' Nothing arrays are treated as empty, so their counts are written as 0 and the loops
        ' below do nothing.
        Dim lods() As F4Structs.HdrLod = If(h.Lods, New F4Structs.HdrLod() {})
        Dim parents() As F4Structs.HdrParent = If(h.Parents, New F4Structs.HdrParent() {})
        Using bw As New BinaryWriter(New FileStream(fileName, FileMode.Create, FileAccess.Write))
            bw.Write(h.Version)
            ' With nColors 0 this is New Byte(-1) {}, an empty array, so nothing follows the
            ' count. A count of 10 writes 160 zero bytes.
            bw.Write(h.nColors) : bw.Write(New Byte(h.nColors * 16 - 1) {})
            bw.Write(h.nDarkColors)
            bw.Write(h.nPalettes) : bw.Write(New Byte(h.nPalettes * 1024 - 1) {})
            ' The Int32 zero takes the place of the value that ReadHDR drops after the texture
            ' count.
            bw.Write(h.nTextures) : bw.Write(0) : bw.Write(New Byte(h.nTextures * 40 - 1) {})
            bw.Write(lods.Length) : bw.Write(0)
            For Each l As F4Structs.HdrLod In lods
                ' New Byte(11) {} writes the 12 bytes that ReadHDR skips before each offset.
                bw.Write(New Byte(11) {}) : bw.Write(l.fileoffset) : bw.Write(l.filesize)
            Next
            bw.Write(parents.Length) : bw.Write(0)
            For Each p As F4Structs.HdrParent In parents
                bw.Write(p.radius) : bw.Write(p.maxX) : bw.Write(p.maxY) : bw.Write(p.maxZ)
                bw.Write(p.minX) : bw.Write(p.minY) : bw.Write(p.minZ)
                bw.Write(New Byte(7) {})
                bw.Write(p.nTextureSets) : bw.Write(p.nDynamicCoords)
                ' The LOD count is taken from the length of p.Lods, not from the nLODs field, so
                ' it matches the references written below. CByte throws OverflowException above
                ' 255.
                bw.Write(CByte(If(p.Lods Is Nothing, 0, p.Lods.Length))) : bw.Write(p.nSwitches) : bw.Write(p.nDOFs) : bw.Write(p.nSlots)
                ' The Int32 zero writes the 4 closing bytes of the 48-byte header.
                bw.Write(0)
            Next
            ' The variable parts come after all the headers, in the two-pass order that ReadHDR
            ' reads.
            For Each p As F4Structs.HdrParent In parents
                ' Zero-fills (nSlots + nDynamicCoords) * 12 bytes. A sum of zero gives an empty
                ' array, so nothing is written.
                bw.Write(New Byte((CInt(p.nSlots) + p.nDynamicCoords) * 12 - 1) {})
                If p.Lods IsNot Nothing Then
                    For Each r As F4Structs.HdrLodRef In p.Lods
                        bw.Write(r.Nr) : bw.Write(r.MaxRange)
                    Next
                End If
            Next
        End Using
    End Sub

#End Region

End Class
