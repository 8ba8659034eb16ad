Namespace AutoTorrensModule.Domain.TypeDefinition
    ''' <summary>
    ''' SaveAndProcess also gives the certificate its number and cancels the certificates it was
    ''' transferred from.
    ''' </summary>
    Public Enum TorrensSaveType
        SaveOnly = 0
        SaveAndProcess = 1
    End Enum
End Namespace
