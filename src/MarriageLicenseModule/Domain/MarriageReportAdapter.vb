Imports MarriageLicenseModule.Data
Imports MarriageLicenseModule.Domain.TypeDefinition

Namespace MarriageLicenseModule.Domain
    ''' <summary>
    ''' Puts one report definition to work: where its layout file is and which report prints it.
    ''' </summary>
    Public Class MarriageReportAdapter

        Private _report As MarriageReportItem
        Private _designFilePath As String
        Private _iReport As ILicenseReportForm

        Public Sub New(ByVal reportItem As MarriageReportItem)
            _report = reportItem
        End Sub

        Public ReadOnly Property Report As MarriageReportItem
            Get
                Return _report
            End Get
        End Property

        ''' <summary>
        ''' A bare file name is looked for in the Marriage folder under the program's resource
        ''' path, where the layout designer saves licence layouts.
        ''' </summary>
        Public Property DesignFilePath As String
            Get
                If _designFilePath Is Nothing Then
                    Dim file As String = If(_report.DesignFile, String.Empty)
                    If file = String.Empty OrElse IO.Path.IsPathRooted(file) Then
                        _designFilePath = file
                    Else
                        _designFilePath = MarriageDataFactory.GetOption("resource_path") & "\Marriage\" & file
                    End If
                End If
                Return _designFilePath
            End Get
            Set(ByVal value As String)
                _designFilePath = value
            End Set
        End Property

        ''' <summary>
        ''' The report that prints this definition: the applications list, the error list, or a
        ''' licence layout already opened from DesignFilePath.
        ''' </summary>
        Public ReadOnly Property IReport As ILicenseReportForm
            Get
                If _iReport Is Nothing Then
                    Select Case _report.TypeOfReport
                        Case ReportType.Marriage_Application
                            _iReport = MarriageListReport.ApplicationsReport(_report.Name)
                        Case ReportType.Marriage_Errors
                            _iReport = MarriageListReport.ErrorsReport(_report.Name)
                        Case Else
                            Dim layout As New BrateNo.CustomLayouts.MarriageLayout
                            layout.Load(Me)
                            _iReport = layout
                    End Select
                End If
                Return _iReport
            End Get
        End Property

    End Class
End Namespace
