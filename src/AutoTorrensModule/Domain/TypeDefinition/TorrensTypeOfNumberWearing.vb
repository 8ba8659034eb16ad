Namespace AutoTorrensModule.Domain.TypeDefinition
    ''' <summary>
    ''' Which records carry the certificate number. With BothWearNumber the certificate and the
    ''' document recorded for it have the same number.
    ''' </summary>
    Public Enum TorrensTypeOfNumberWearing
        BothWearNumber = 0
    End Enum
End Namespace
