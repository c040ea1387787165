Namespace MissionCommander
Partial Public Class fclsMain

    ''' <summary>
    ''' The Win32 message number of WM_COPYDATA (0x4A). The designer parts and the file version check
    ''' use it as the number 74.
    ''' </summary>
    Public Const WM_COPYDATA As Integer = 74

End Class
End Namespace
