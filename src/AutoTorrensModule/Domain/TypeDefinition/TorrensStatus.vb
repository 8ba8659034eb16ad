Namespace AutoTorrensModule.Domain.TypeDefinition
    ''' <summary>
    ''' Stored in TorrensCertificates.Status; a certificate is cancelled when it is transferred to
    ''' a new one.
    ''' </summary>
    Public Enum TorrensStatus
        Active = 1
        Cancelled = 2
    End Enum
End Namespace
