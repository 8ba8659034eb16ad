Imports AutoTorrensModule.Domain.TypeDefinition

Namespace AutoTorrensModule
    ''' <summary>
    ''' Edits one Torrens lookup value; id 0 adds one.
    ''' </summary>
    Public Class TorrensSingleLookupControl
        Inherits MarriageLicenseModule.LookupValueControl

        Public Sub LoadValidator(ByVal validatorId As Integer, ByVal type As ValidationType)
            LoadValue(DataController.Lookup(type), DataController.ConnectionString, validatorId)
        End Sub

        Public Sub SaveValidator()
            Save()
        End Sub

    End Class
End Namespace
