Imports MarriageLicenseModule.Domain.TypeDefinition

Namespace MarriageLicenseModule.Domain
    ''' <summary>
    ''' One marriage report definition: its kind, the layout file it prints with, and for custom
    ''' reports the printer chosen on each workstation. The definitions are kept together in the
    ''' option license_reports.
    ''' </summary>
    <Serializable()> _
    Public Class MarriageReportItem

        Private _printers As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Sub New(ByVal id As Integer, ByVal name As String, ByVal typeOfReport As ReportType, ByVal designFile As String)
            Me.Id = id
            Me.Name = name
            Me.TypeOfReport = typeOfReport
            Me.DesignFile = designFile
        End Sub

        Public Property Id As Integer
        Public Property Name As String
        Public Property TypeOfReport As ReportType
        ''' <summary>
        ''' The layout file, a name inside the marriage resource folder or a full path.
        ''' </summary>
        Public Property DesignFile As String

        Public ReadOnly Property Printers As Dictionary(Of String, String)
            Get
                Return _printers
            End Get
        End Property

        ''' <summary>
        ''' The printer setting ("name|source|size") for that workstation, empty when none was
        ''' chosen there.
        ''' </summary>
        Public Function PrinterDefintionByWorkstation(ByVal machineName As String) As String
            If _printers.ContainsKey(machineName) Then Return _printers(machineName)
            Return String.Empty
        End Function

        Public Sub SetPrinterForWorkstation(ByVal machineName As String, ByVal printerSetting As String)
            _printers(machineName) = printerSetting
        End Sub

        Public Overrides Function ToString() As String
            Return Name
        End Function

    End Class
End Namespace
