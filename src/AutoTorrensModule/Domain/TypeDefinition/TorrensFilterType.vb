Namespace AutoTorrensModule.Domain.TypeDefinition
    ''' <summary>
    ''' Which certificates the list shows.
    ''' </summary>
    Public Enum TorrensFilterType
        ThisMonth = 0
        All = 1
        Active = 2
        Cancelled = 3
        SearchByNumber = 4
        SearchByOwner = 5
    End Enum
End Namespace
