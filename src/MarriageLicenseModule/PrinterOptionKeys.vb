Imports MarriageLicenseModule.Domain.TypeDefinition

Namespace MarriageLicenseModule
    ''' <summary>
    ''' The workstation option that names the printer of each kind of marriage report.
    ''' </summary>
    Public NotInheritable Class PrinterOptionKeys

        Private Sub New()
        End Sub

        Public Shared Function Keys(ByVal type As ReportType) As String
            Select Case type
                Case ReportType.Marriage_License
                    Return "license_printer"
                Case ReportType.Marriage_Optional
                    Return "license_optional_printer"
                Case ReportType.Marriage_Application
                    Return "license_app_printer"
                Case ReportType.Marriage_Errors
                    Return "license_error_printer"
                Case Else
                    Return "license_custom_printer"
            End Select
        End Function

    End Class
End Namespace
