' Chooses a skin number for a squadron by trying several sources in a fixed order. GetSkin first
' searches the mission's squadron texture sets, then the general set list, then a short hard-coded
' table keyed by the unit's vehicle type, and finally falls back to name_id Mod numSkinSets;
' FoundIn reports which source answered (1, 2, 3 or 0). The array properties must be filled before
' GetSkin is called, because the searches index directly into the class table, unit data and
' texture-set arrays. MinorPart and Build decide whether matching also compares the vehicle's
' subtype and specific type.
Imports BMSUtils

Namespace MissionCommander
Public Class clsSkinSet

    Private m_MinorPart As Integer
    Public Property MinorPart() As Integer
        Get
            Return m_MinorPart
        End Get
        Set(ByVal value As Integer)
            m_MinorPart = value
        End Set
    End Property

    Private m_Build As Integer
    Public Property Build() As Integer
        Get
            Return m_Build
        End Get
        Set(ByVal value As Integer)
            m_Build = value
        End Set
    End Property

    Private m_classTableEntries() As F4Structs.Falcon4EntityClassType
    Public Property classTableEntries() As F4Structs.Falcon4EntityClassType()
        Get
            Return m_classTableEntries
        End Get
        Set(ByVal value As F4Structs.Falcon4EntityClassType())
            m_classTableEntries = value
        End Set
    End Property

    Private m_UnitDataEntries() As F4Structs.UnitClassDataType
    Public Property UnitDataEntries() As F4Structs.UnitClassDataType()
        Get
            Return m_UnitDataEntries
        End Get
        Set(ByVal value As F4Structs.UnitClassDataType())
            m_UnitDataEntries = value
        End Set
    End Property

    Private m_SqTexSets() As F4Structs.SqTexSet
    Public Property SqTexSets() As F4Structs.SqTexSet()
        Get
            Return m_SqTexSets
        End Get
        Set(ByVal value As F4Structs.SqTexSet())
            m_SqTexSets = value
        End Set
    End Property

    Private m_MissionSqTexSets() As F4Structs.SqTexSet
    Public Property MissionSqTexSets() As F4Structs.SqTexSet()
        Get
            Return m_MissionSqTexSets
        End Get
        Set(ByVal value As F4Structs.SqTexSet())
            m_MissionSqTexSets = value
        End Set
    End Property

    ''' <summary>
    ''' Returns 0 without searching when there is at most one skin set. Sources 1 and 2 return the
    ''' tex field of the matching set, while source 3 returns the table value itself. Example of the
    ''' fallback: name_id 7 with numSkinSets 3 gives 7 Mod 3 = 1 and FoundIn 0.
    ''' </summary>
    Public Function GetSkin(ByVal name_id As Integer, ByVal Ct As Integer, ByVal ID As F4Structs.VU_ID, ByVal OwnerNr As Integer, ByVal numSkinSets As Integer, ByRef FoundIn As Integer) As Integer

        If numSkinSets <= 1 Then Return 0
        Dim SkinNr As Integer

        If SkinFoundInSkin(name_id, Ct, OwnerNr, SkinNr) Then
            FoundIn = 1
            Return MissionSqTexSets(SkinNr).tex
        ElseIf SkinFoundInCamo(name_id, Ct, OwnerNr, SkinNr) Then
            FoundIn = 2
            Return fclsMain.SqTexSets(SkinNr).tex
        Else
            ' The hard-coded table is keyed by the unit's position in fclsMain's unit table,
            ' looked up from its VU_ID.
            Dim UnitNr As Integer = fclsMain.GetUnitNrinUnitTable(ID)
            If SkinFoundHardCode(name_id, UnitNr, SkinNr) Then
                FoundIn = 3
                Return SkinNr
            Else
                FoundIn = 0
                Return name_id Mod numSkinSets
            End If


        End If

    End Function

    ''' <summary>
    ''' Searches MissionSqTexSets for an entry with the owner's team and squadron id name_id, and
    ''' stores its index in skinnr. From MinorPart 34 with Build 17716 onward, it first also
    ''' requires the vehicle's subtype and specific type to match. Only if no entry does that does
    ''' it fall back to team and squadron alone. In every pass the first matching entry wins.
    ''' </summary>
    Private Function SkinFoundInSkin(ByVal name_id As Integer, ByVal Ct As Integer, ByVal OwnerNr As Integer, ByRef skinnr As Integer) As Boolean
        Dim SubType, Specific, dataType, VehicleType0 As Integer

        ' And evaluates both comparisons and both must hold, so a higher MinorPart with a Build
        ' below 17716 still takes the older path.
        If (m_MinorPart >= 34 And m_Build >= 17716) Then
            Dim Found As Boolean = False
            ' The vehicle is found by a chain of lookups. Ct gives the class entry's dataType,
            ' which indexes the unit data. That entry's first VehicleType is itself a class table
            ' index, and its class entry holds the subtype and specific values.
            dataType = m_classTableEntries(Ct).dataType
            VehicleType0 = m_UnitDataEntries(dataType).VehicleType(0)
            SubType = m_classTableEntries(VehicleType0).vuClassData.classInfo_(VU_STYPE)
            Specific = m_classTableEntries(VehicleType0).vuClassData.classInfo_(VU_SPTYPE)

            For i As Integer = 0 To m_MissionSqTexSets.Length - 1
                If m_MissionSqTexSets(i).team = OwnerNr And m_MissionSqTexSets(i).sq = name_id And _
                    m_MissionSqTexSets(i).SubType = SubType And m_MissionSqTexSets(i).Specific = Specific Then
                    skinnr = i
                    Found = True
                    Exit For
                End If
            Next
            If Found Then Return True

            For i As Integer = 0 To m_MissionSqTexSets.Length - 1
                If m_MissionSqTexSets(i).team = OwnerNr And m_MissionSqTexSets(i).sq = name_id Then
                    skinnr = i
                    Return True
                End If
            Next
        Else

            For i As Integer = 0 To m_MissionSqTexSets.Length - 1
                If m_MissionSqTexSets(i).team = OwnerNr And m_MissionSqTexSets(i).sq = name_id Then
                    skinnr = i
                    Return True
                End If
            Next
        End If
        Return False
    End Function

    ''' <summary>
    ''' Same search as SkinFoundInSkin, but over SqTexSets. In the type-matching pass the loop does
    ''' not stop at a hit, so the last matching entry is kept, while the team-and-squadron passes
    ''' take the first.
    ''' </summary>
    Private Function SkinFoundInCamo(ByVal name_id As Integer, ByVal Ct As Integer, ByVal OwnerNr As Integer, ByRef skinnr As Integer) As Boolean
        Dim SubType, Specific, dataType, VehicleType0 As Integer


        If (m_MinorPart >= 34 And m_Build >= 17716) Then
            Dim Found As Boolean = False
            dataType = m_classTableEntries(Ct).dataType
            VehicleType0 = m_UnitDataEntries(dataType).VehicleType(0)
            SubType = m_classTableEntries(VehicleType0).vuClassData.classInfo_(VU_STYPE)
            Specific = m_classTableEntries(VehicleType0).vuClassData.classInfo_(VU_SPTYPE)

            For i As Integer = 0 To m_SqTexSets.Length - 1
                If m_SqTexSets(i).team = OwnerNr And m_SqTexSets(i).sq = name_id And _
                    m_SqTexSets(i).SubType = SubType And m_SqTexSets(i).Specific = Specific Then
                    skinnr = i
                    Found = True
                End If
            Next
            If Found Then Return True

            For i As Integer = 0 To m_SqTexSets.Length - 1
                If m_SqTexSets(i).team = OwnerNr And m_SqTexSets(i).sq = name_id Then
                    skinnr = i
                    Return True
                End If
            Next
        Else
            For i As Integer = 0 To m_SqTexSets.Length - 1
                If m_SqTexSets(i).team = OwnerNr And m_SqTexSets(i).sq = name_id Then
                    skinnr = i
                    Return True
                End If
            Next
        End If
        Return False
    End Function

    ''' <summary>
    ''' Returns False when UnitNr lies outside the unit data, so no out-of-range index is read.
    ''' </summary>
    Private Function SkinFoundHardCode(ByVal name_id As Integer, ByVal UnitNr As Integer, ByRef SkinNr As Integer) As Boolean
        If UnitNr < 0 Or UnitNr >= m_UnitDataEntries.Length Then Return False


        Dim VehicleType0 As Integer = m_UnitDataEntries(UnitNr).VehicleType(0)
        Dim subtype As Byte = m_classTableEntries(VehicleType0).vuClassData.classInfo_(VU_STYPE)
        Dim specific As Integer = m_classTableEntries(VehicleType0).vuClassData.classInfo_(VU_SPTYPE)

        ' Only vehicles whose class has subtype 7 and specific 3 use this table. Six squadron ids
        ' map to skins 0 to 5; for example, name_id 80 gives SkinNr 2. Any other id falls through
        ' and returns False.
        If subtype = 7 And specific = 3 Then
            Select Case name_id
                Case 149
                    SkinNr = 0
                    Return True
                Case 35
                    SkinNr = 1
                    Return True
                Case 80
                    SkinNr = 2
                    Return True
                Case 161
                    SkinNr = 3
                    Return True
                Case 36
                    SkinNr = 4
                    Return True
                Case 194
                    SkinNr = 5
                    Return True
            End Select
        End If
        Return False
    End Function

End Class
End Namespace
