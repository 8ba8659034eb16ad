Namespace MarriageLicenseModule.Domain.TypeDefinition
    ''' <summary>
    ''' The marriage lookup lists ("validation items") a clerk picks from and edits.
    ''' </summary>
    Public Enum ValidationType
        Race = 0
        EndReason = 1
        Proof = 2
        State = 3
    End Enum
End Namespace
