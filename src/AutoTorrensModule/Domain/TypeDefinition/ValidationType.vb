Namespace AutoTorrensModule.Domain.TypeDefinition
    ''' <summary>
    ''' The Torrens lookup lists a clerk edits.
    ''' </summary>
    Public Enum ValidationType
        Consideration = 0
    End Enum
End Namespace
