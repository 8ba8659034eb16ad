' Sends marriage licenses to an outside system. The single-license call wraps its argument in a
' list and reuses the batch call. The batch call reads the configured export type and picks a
' factory and conversion format: FTP exports convert to XML, and service exports go to a
' configured endpoint as a DataSet. Both factories receive the primary connection string.
Namespace BrateNo
    Public Class ExternalExportProxy
        Public Shared Function SendMarriageLicense(ByVal license As MarriageLicenseModule.Domain.MarriageLicense) As BrateNoExternalFactory.AExportResult
            Dim licenses As New List(Of MarriageLicenseModule.Domain.MarriageLicense)
            licenses.Add(license)

            Return SendMarriageLicenses(licenses)
        End Function

        Public Shared Function SendMarriageLicenses(ByVal licenses As List(Of MarriageLicenseModule.Domain.MarriageLicense)) As BrateNoExternalFactory.AExportResult
            ' Holds the primary connection string from settings, not a server name; each factory
            ' receives it.
            Dim ServerName = My.Settings.PrimaryConnectionString
            Dim exportType = MarriageLicenseModule.Data.MarriageDataFactory.GetExportType
            Dim factory As BrateNoExternalFactory.AExternalFactory = Nothing
            Dim conversionType As BrateNoExternalFactory.ConversionType = Nothing
            Select Case exportType
                Case BrateNoExternalFactory.ExportType.FTP
                    factory = New BrateNoExternalFactory.MarriageFTPFactory(ServerName)
                    conversionType = BrateNoExternalFactory.ConversionType.XML
                Case BrateNoExternalFactory.ExportType.Service
                    Dim endpoint = MarriageLicenseModule.Data.MarriageDataFactory.GetExportServiceEndpoint()
                    factory = New BrateNoExternalFactory.MarriageServiceFactory(ServerName, endpoint)
                    conversionType = BrateNoExternalFactory.ConversionType.DataSet
                Case BrateNoExternalFactory.ExportType.None
            End Select

            ' The whole list goes out in one Send call, typed by the list type, using the
            ' conversion chosen above.
            Return factory.Send(Of List(Of MarriageLicenseModule.Domain.MarriageLicense))(licenses, conversionType)
        End Function
    End Class
End Namespace
