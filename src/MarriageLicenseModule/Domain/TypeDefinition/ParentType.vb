Namespace MarriageLicenseModule.Domain.TypeDefinition
    ''' <summary>
    ''' Stored in MarriagePartyParents.Type. None and Unknown are parents entered without saying
    ''' which one they are.
    ''' </summary>
    Public Enum ParentType
        None = 0
        Father = 1
        Mother = 2
        Unknown = 3
    End Enum
End Namespace
