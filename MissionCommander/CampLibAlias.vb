Namespace MissionCommander
''' <summary>
''' The campaign library under the short name the forms import (Imports MissionCommander.L), so
''' that its Shared members (FixName, OrdersString, SubTypeToString ...) are reachable unqualified.
''' </summary>
Public Class L
    Inherits BMSUtils.CampLib
End Class
End Namespace
