Option Strict On
Option Explicit On

Namespace MissionCommander
Partial Public Class fclsObjective
    Inherits System.Windows.Forms.Form

#Region "DESIGNER VARIABLES"
#End Region ' DESIGNER VARIABLES


End Class
End Namespace
