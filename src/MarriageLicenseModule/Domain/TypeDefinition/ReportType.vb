Namespace MarriageLicenseModule.Domain.TypeDefinition
    ''' <summary>
    ''' Kinds of marriage report. Custom reports keep their printer per workstation on the report
    ''' definition; the others use the workstation option named by PrinterOptionKeys.
    ''' </summary>
    Public Enum ReportType
        Marriage_License = 1
        Marriage_Optional = 2
        Marriage_Application = 3
        Marriage_Errors = 4
        Marriage_Custom = 5
    End Enum
End Namespace
