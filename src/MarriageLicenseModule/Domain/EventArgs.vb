Imports MarriageLicenseModule.Domain.TypeDefinition

Namespace MarriageLicenseModule.Domain

    ''' <summary>
    ''' Carries one value (a licence id, a receipt id, a list of licences ...).
    ''' </summary>
    Public Class MarriageEventArgs(Of T)
        Inherits BrateNo.BrateNoEventArgs(Of T)

        Public Sub New(ByVal value As T)
            MyBase.New(value)
        End Sub
    End Class

    Public Class MarriageApplicationErrorEventArgs
        Inherits EventArgs

        Public Sub New(ByVal message As String, ByVal shouldDisplayMessage As Boolean)
            Me.Message = message
            Me.ShouldDisplayMessage = shouldDisplayMessage
        End Sub

        Public ReadOnly Property Message As String
        Public ReadOnly Property ShouldDisplayMessage As Boolean
    End Class

    ''' <summary>
    ''' Warnings let the work go on; criticals stop it.
    ''' </summary>
    Public Class ValidationErrorEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Nothing for either list means none.
        ''' </summary>
        Public Sub New(ByVal warnings As IEnumerable(Of String), ByVal criticals As IEnumerable(Of String))
            Me.Warnings = If(warnings, New String() {})
            Me.Criticals = If(criticals, New String() {})
        End Sub

        Public ReadOnly Property Warnings As IEnumerable(Of String)
        Public ReadOnly Property Criticals As IEnumerable(Of String)

        Public ReadOnly Property HasCriticals As Boolean
            Get
                Return Criticals.Any
            End Get
        End Property

        Public ReadOnly Property HasMessages As Boolean
            Get
                Return HasCriticals OrElse Warnings.Any
            End Get
        End Property
    End Class

    Public Class LicenseFilterEventArgs
        Inherits EventArgs

        Public Sub New(ByVal parameters As FilterParameters)
            Me.Parameters = parameters
        End Sub

        Public ReadOnly Property Parameters As FilterParameters
    End Class

    ''' <summary>
    ''' A print request. With an ActiveReport it is printed on the workstation's printer for the
    ''' report type; without one, DefaultReport (a licence layout) is loaded from ReportAdapter.
    ''' </summary>
    Public Class LicenseReportEventArgs
        Inherits EventArgs

        Public Sub New(ByVal activeReport As DataDynamics.ActiveReports.ActiveReport, ByVal reportType As ReportType, ByVal copiesToPrint As Integer)
            Me.ActiveReport = activeReport
            Me.ReportType = reportType
            Me.CopiesToPrint = copiesToPrint
        End Sub

        Public Sub New(ByVal defaultReport As ILicenseReportForm, ByVal reportAdapter As MarriageReportAdapter, ByVal printPreview As Boolean)
            Me.DefaultReport = defaultReport
            Me.ReportAdapter = reportAdapter
            Me.ReportType = reportAdapter.Report.TypeOfReport
            Me.PrintPreview = printPreview
            Me.CopiesToPrint = 1
        End Sub

        Public ReadOnly Property ActiveReport As DataDynamics.ActiveReports.ActiveReport
        Public ReadOnly Property ReportType As ReportType
        Public ReadOnly Property CopiesToPrint As Integer
        Public ReadOnly Property DefaultReport As ILicenseReportForm
        Public ReadOnly Property ReportAdapter As MarriageReportAdapter
        Public ReadOnly Property PrintPreview As Boolean
    End Class

    Public Class SelectedLicenseEventArgs
        Inherits EventArgs

        Public Sub New(ByVal licenseId As Integer, ByVal licenseNumber As String, ByVal receiptId As Integer)
            Me.LicenseId = licenseId
            Me.LicenseNumber = licenseNumber
            Me.ReceiptId = receiptId
        End Sub

        Public ReadOnly Property LicenseId As Integer
        Public ReadOnly Property LicenseNumber As String
        Public ReadOnly Property ReceiptId As Integer
    End Class

    Public Class SelectedLookupEventArgs
        Inherits EventArgs

        Public Sub New(ByVal lookupValue As ValidationType)
            Me.LookupValue = lookupValue
        End Sub

        Public ReadOnly Property LookupValue As ValidationType
    End Class

    ''' <summary>
    ''' One lookup value to add (id 0), edit or disable.
    ''' </summary>
    Public Class ValidatorEventArgs
        Inherits EventArgs

        Public Sub New(ByVal validatorId As Integer, ByVal type As ValidationType)
            Me.ValidatorId = validatorId
            Me.Type = type
        End Sub

        Public ReadOnly Property ValidatorId As Integer
        Public ReadOnly Property Type As ValidationType
    End Class

End Namespace
