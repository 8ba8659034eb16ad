Imports MarriageLicenseModule.Data

Namespace MarriageLicenseModule.Domain
    ''' <summary>
    ''' Fills a list report (the applications report) with the licences that meet the criteria,
    ''' sorted by licence number; sort "DESC" reverses the order.
    ''' </summary>
    Public Class MarriageReportCreator

        Private _adapter As MarriageReportAdapter
        Private _data As DataTable

        Public Sub New(ByVal adapter As MarriageReportAdapter, ByVal parameters As List(Of MarriageSearchParameter), ByVal sort As String)
            _adapter = adapter
            _data = MarriageDataFactory.GetReportTable(parameters, sort = "DESC")
        End Sub

        Public ReadOnly Property HasLicenses As Boolean
            Get
                Return _data.Rows.Count > 0
            End Get
        End Property

        Public ReadOnly Property BuildReport As DataDynamics.ActiveReports.ActiveReport
            Get
                Dim report As DataDynamics.ActiveReports.ActiveReport = CType(_adapter.IReport, DataDynamics.ActiveReports.ActiveReport)
                report.DataSource = _data
                Return report
            End Get
        End Property

    End Class
End Namespace
