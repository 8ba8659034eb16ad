Namespace MarriageLicenseModule.Domain.TypeDefinition
    ''' <summary>
    ''' The values a licence search or report can be given.
    ''' </summary>
    Public Enum ParameterType
        ApplicationDateRangeStart = 0
        ApplicationDateRangeEnd = 1
        MLicNumberStart = 2
        MLicNumberEnd = 3
        SingleMarriageLicense = 4
        SearchValue = 5
    End Enum
End Namespace
