Namespace MissionCommander
''' <summary>
''' used to get a decission if a referenced template should replace all unit data or be added to the data
''' </summary>
''' <remarks></remarks>
Public Class fclsImportQuestion

    ''' <summary>
    ''' Add returns Yes, Replace All returns No, Cancel returns Cancel.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
