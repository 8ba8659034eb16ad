Namespace BrateNoExternalFactory

''' <summary>
''' How licences go to the state; the value of the option license_export_type.
''' </summary>
Public Enum ExportType
    None = 0
    FTP = 1
    Service = 2
End Enum

''' <summary>
''' The form the data is sent in: an XML file, or a DataSet (as XML with its schema).
''' </summary>
Public Enum ConversionType
    XML
    DataSet
End Enum

''' <summary>
''' The outcome of a send.
''' </summary>
Public MustInherit Class AExportResult

    Public Property Successful As Boolean

End Class

Public Class ExportResult
    Inherits AExportResult

    Public Sub New(ByVal successful As Boolean)
        Me.Successful = successful
    End Sub

End Class

End Namespace
