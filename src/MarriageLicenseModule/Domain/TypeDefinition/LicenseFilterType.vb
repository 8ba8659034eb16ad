Namespace MarriageLicenseModule.Domain.TypeDefinition
    ''' <summary>
    ''' Which licences the list shows. The date filters work on the application date.
    ''' </summary>
    Public Enum LicenseFilterType
        ThisMonth = 0
        Today = 1
        ThisWeek = 2
        All = 3
        SearchByLicense = 4
        SearchByName = 5
    End Enum
End Namespace
