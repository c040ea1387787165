' Declares an empty public class in the MissionCommander namespace, with no members.
Namespace MissionCommander
Public Class fclsTerrainInfo
End Class
End Namespace
