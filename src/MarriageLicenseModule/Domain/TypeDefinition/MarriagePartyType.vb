Namespace MarriageLicenseModule.Domain.TypeDefinition
    ''' <summary>
    ''' Stored in MarriageParties.Type.
    ''' </summary>
    Public Enum MarriagePartyType
        Groom = 1
        Bride = 2
    End Enum
End Namespace
