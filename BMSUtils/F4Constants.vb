''' <summary>
''' Constants of the game's data: the indices of the class bytes (classInfo_) of a class table
''' entry and the offset between an entity's type and its class table index. A module, so that
''' the constants are reached with Imports BMSUtils too.
''' </summary>
Public Module F4Constants

    ''' <summary>Index of the domain byte in classInfo_.</summary>
    Public Const VU_DOMAIN As Integer = 0
    ''' <summary>Index of the class byte in classInfo_.</summary>
    Public Const VU_CLASS As Integer = 1
    ''' <summary>Index of the type byte in classInfo_.</summary>
    Public Const VU_TYPE As Integer = 2
    ''' <summary>Index of the sub type byte in classInfo_.</summary>
    Public Const VU_STYPE As Integer = 3
    ''' <summary>Index of the specific type byte in classInfo_.</summary>
    Public Const VU_SPTYPE As Integer = 4

    ''' <summary>An entity's entityType is its class table index plus this offset.</summary>
    Public Const ENTITY_TYPE_OFFSET As Integer = 100

End Module
