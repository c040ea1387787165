''' <summary>
''' Physical unit constants of the campaign (distances in the game's feet, km and nautical miles).
''' </summary>
Public Class clsPhyconst
    ''' <summary>
    ''' Degrees to radians.
    ''' </summary>
    Public Const DTR As Double = Math.PI / 180.0
    Public Const FEET_PER_KM As Single = CampLib.FEET_PER_KM
    Public Const KM_TO_FT As Single = CampLib.FEET_PER_KM
    Public Const KM_TO_NM As Single = CampLib.KM_TO_NM
    Public Const NM_TO_KM As Single = 1.852F
    Public Const NM_TO_FT As Single = 6076.115F
    Public Const FT_TO_NM As Single = 1.0F / NM_TO_FT
    ''' <summary>
    ''' Kilometres per hour to feet per second.
    ''' </summary>
    Public Const KPH_TO_FPS As Single = 0.9113444F
End Class
