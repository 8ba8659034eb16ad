' Adapts a CheckSummaryBuilder to the IProgressable contract so a progress host such as
' ProcessIndicatorControl can run it. Start passes straight to the builder's GetCheckSummaries,
' and the report and its document are offered through read-only properties.
Imports System.ComponentModel
Imports DataDynamics.ActiveReports

Namespace BrateNo
Public Class ObservableReport
    Implements IProgressable

    Private WithEvents _builder As New CheckSummaryBuilder
    Private _report As DataDynamics.ActiveReports.ActiveReport
    Public ReadOnly Property Report As DataDynamics.ActiveReports.ActiveReport
        Get
            Return _report
        End Get
    End Property

    Public ReadOnly Property Document As DataDynamics.ActiveReports.Document.Document
        Get
            Return _report.Document
        End Get
    End Property

    ''' <summary>
    ''' The passed builder replaces the one created by the field initializer, which runs before this
    ''' body, so Start works on the caller's instance.
    ''' </summary>
    Public Sub New(builder As CheckSummaryBuilder)
        _builder = builder
    End Sub

    Public Event ProcessComplete As EventHandler(Of System.ComponentModel.RunWorkerCompletedEventArgs) Implements IProgressable.ProcessComplete
    Public Event ProcessFailed As EventHandler(Of System.ComponentModel.RunWorkerCompletedEventArgs) Implements IProgressable.ProcessFailed
    Public Event ProcessProgressed As EventHandler(Of System.ComponentModel.ProgressChangedEventArgs) Implements IProgressable.ProcessProgressed
    Public Event ProcessStarting As EventHandler(Of System.ComponentModel.DoWorkEventArgs) Implements IProgressable.ProcessStarting
    Public Event StepFailed As EventHandler(Of RunWorkerCompletedEventArgs) Implements IProgressable.StepFailed

    ''' <summary>
    ''' Returns 0, but ProcessIndicatorControl sizes its bar from the ProcessStarting argument
    ''' rather than from this property.
    ''' </summary>
    Public ReadOnly Property Span As Integer Implements IProgressable.Span
        Get
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Runs synchronously on the caller's thread; when hosted by ProcessIndicatorControl, that is
    ''' the BackgroundWorker thread.
    ''' </summary>
    Public Sub Start() Implements IProgressable.Start
        _builder.GetCheckSummaries()
    End Sub

    Public ReadOnly Property Title As String Implements IProgressable.Title
        Get
            Return String.Empty
        End Get
    End Property
End Class
End Namespace
