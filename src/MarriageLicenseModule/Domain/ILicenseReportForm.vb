Namespace MarriageLicenseModule.Domain
    ''' <summary>
    ''' A report or layout that prints marriage licences.
    ''' </summary>
    Public Interface ILicenseReportForm
        Sub Load(ByVal license As MarriageLicense)
        Sub Print(ByVal license As MarriageLicense, ByVal preview As Boolean)
        ''' <summary>
        ''' The criteria line printed under the title.
        ''' </summary>
        Property CriteriaSelected As String
        ''' <summary>
        ''' Alternate rows are shaded instead of separated by lines.
        ''' </summary>
        Property DoShading As Boolean
    End Interface
End Namespace
