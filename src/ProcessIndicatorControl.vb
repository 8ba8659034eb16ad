' Shows the progress of an IProgressable run on the threadManager BackgroundWorker, which Load
' starts. On the worker thread, doWork subscribes to the progressable's starting, progress,
' completion and failure events and then calls Start. Each handler marshals its update onto the UI
' thread with BeginInvoke and blocks on EndInvoke, so the worker waits until the control has
' updated. Starting sets the bar's maximum, each progress event advances it one step, failures are
' collected and reveal the error link, and completion is re-raised as FinishedProcess.
Imports System.ComponentModel
Imports System.Text

Namespace BrateNo
Partial Public Class ProcessIndicatorControl

    ''' <summary>
    ''' Raised on the UI thread with the progressable's own completion arguments.
    ''' </summary>
    Public Event FinishedProcess As EventHandler(Of RunWorkerCompletedEventArgs)

    ''' <summary>
    ''' Set only by the constructor that takes an IProgressable; doWork and Title both read it.
    ''' </summary>
    Private _progressable As IProgressable
    Private _handleCreated As Boolean

    Public Sub New(progressable As IProgressable)
        InitializeComponent()

        _progressable = progressable

        AddHandler HandleCreated, AddressOf startWorker
    End Sub

    Private Sub startWorker(ByVal sender As Object, ByVal e As EventArgs)
        _handleCreated = True
    End Sub

    ''' <summary>
    ''' Runs on the worker thread, and the handlers are attached before Start so that the
    ''' ProcessStarting event raised at the start of the work is not missed.
    ''' </summary>
    Public Sub threadManager_doWork(sender As Object, e As DoWorkEventArgs)
        AddHandler _progressable.ProcessStarting, AddressOf progressable_Starting
        AddHandler _progressable.ProcessProgressed, AddressOf progressable_Progressed
        AddHandler _progressable.ProcessComplete, AddressOf progressable_Completed
        AddHandler _progressable.ProcessFailed, AddressOf progressable_Failed

        _progressable.Start()
    End Sub

#Region " Handling UI "

#Region " Handling Progressable Starting "
    Private Delegate Sub ProcessStarting(e As DoWorkEventArgs)

    Public Sub progressable_Starting(sender As Object, e As DoWorkEventArgs)
        Try
            ' EndInvoke blocks the worker until processStarted has run, so Maximum is set before
            ' the first progress step; any exception EndInvoke rethrows is swallowed here.
            Dim results = BeginInvoke(New ProcessStarting(AddressOf processStarted), New Object() {e})
            EndInvoke(results)
        Catch ex As Exception
            'No need to see errors here, they will be shown on the progress screen.
        End Try
    End Sub

    ''' <summary>
    ''' e.Argument carries the item count; for example, Observable passes 1000, so Maximum becomes
    ''' 1000 and its 1000 progress events fill the bar exactly.
    ''' </summary>
    Public Sub processStarted(e As DoWorkEventArgs)
        'Do some logic on a cross-thread call.
        Span = CInt(e.Argument)
    End Sub
#End Region

#Region " Handling Progressable Progressing "
    Private Delegate Sub ProcessProgressing(e As ProgressChangedEventArgs)

    ''' <summary>
    ''' The message in e.UserState and the percentage are ignored; every event counts as one step.
    ''' </summary>
    Public Sub progressable_Progressed(sender As Object, e As ProgressChangedEventArgs)
        Try
            Dim results = BeginInvoke(New ProcessProgressing(AddressOf processProgression), New Object() {e})
            EndInvoke(results)
        Catch ex As Exception
            'No need to see errors here, they will be shown on the progress screen.
        End Try
    End Sub

    Public Sub processProgression(e As ProgressChangedEventArgs)
        'Do some logic on a cross-thread call.
        IncrementProgress()
    End Sub
#End Region

#Region " Handling Progreesable Completion "
    Private Delegate Sub ProcessCompleting(e As RunWorkerCompletedEventArgs)

    Public Sub progressable_Completed(sender As Object, e As RunWorkerCompletedEventArgs)
        Try
            ' If marshalling completion throws, the exception is queued to processFailed without
            ' waiting, so it still ends up in the error list.
            Dim results = BeginInvoke(New ProcessCompleting(AddressOf processCompleted), New Object() {e})
            EndInvoke(results)
        Catch ex As Exception
            'No need to see errors here, they will be shown on the progress screen.
            BeginInvoke(New ProcessFailing(AddressOf processFailed), New Object() {New RunWorkerCompletedEventArgs(Nothing, ex, False)})
        End Try
    End Sub

    Public Sub processCompleted(e As RunWorkerCompletedEventArgs)
        'Do some logic on a cross-thread call.
        RaiseEvent FinishedProcess(Me, e)
    End Sub
#End Region

#Region " Handling Progressable Failure "
    Private Delegate Sub ProcessFailing(e As RunWorkerCompletedEventArgs)

    Public Sub progressable_Failed(sender As Object, e As RunWorkerCompletedEventArgs)
        ' With no Try here, an exception from EndInvoke propagates back into the code that raised
        ' ProcessFailed.
        Dim results = BeginInvoke(New ProcessFailing(AddressOf processFailed), New Object() {e})
        EndInvoke(results)
    End Sub

    ''' <summary>
    ''' Only arguments carrying an Error are recorded; a clean run leaves the list empty and the
    ''' link hidden.
    ''' </summary>
    Public Sub processFailed(e As RunWorkerCompletedEventArgs)
        'Do some logic on a cross-thread call.
        If e.Error IsNot Nothing Then
            AddError(e.Error)
            lnkErrors.Visible = True
        End If
    End Sub
#End Region

#End Region

#Region " Properties "

    Public Property Span As Integer
        Get
            Return progressBarIndicator.Maximum
        End Get
        Set(value As Integer)
            progressBarIndicator.Maximum = value
        End Set
    End Property

    Public Property Information As String
        Get
            Return lblStatus.Text
        End Get
        Set(value As String)
            lblStatus.Text = value
        End Set
    End Property

    Public ReadOnly Property Title As String
        Get
            Return _progressable.Title
        End Get
    End Property

    ''' <summary>
    ''' Errors hands out this same list instance that AddError fills, not a copy.
    ''' </summary>
    Private _errors As New List(Of Exception)
    Public ReadOnly Property Errors As List(Of Exception)
        Get
            Return _errors
        End Get
    End Property

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Leaves _progressable unset, so Title and a worker run need the other constructor.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Step is forced to 1 so each progress event is one unit of Span; in Marquee style the bar has
    ''' no position to advance.
    ''' </summary>
    Public Sub IncrementProgress()
        progressBarIndicator.Step = 1

        If progressBarIndicator.Style <> ProgressBarStyle.Marquee Then progressBarIndicator.PerformStep()
    End Sub

    Public Sub AddError(ex As Exception)
        _errors.Add(ex)
    End Sub

#End Region

#Region " Private methods "

    ''' <summary>
    ''' Builds one message line per error and shows the dialog only when at least one error exists.
    ''' </summary>
    Private Sub lnkErrors_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkErrors.LinkClicked
        Dim stringBuffer As New StringBuilder()

        For Each err As Exception In Errors
            stringBuffer.AppendFormat("{0}{1}", err.Message, Environment.NewLine)
        Next

        If Errors.Count > 0 Then
            MessageBox.Show(stringBuffer.ToString(), "Errors", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub progressBarIndicator_Click(sender As Object, e As EventArgs) Handles progressBarIndicator.Click

    End Sub

#End Region

    ''' <summary>
    ''' The worker is wired and started as soon as the control loads, so the work begins the first
    ''' time it is shown.
    ''' </summary>
    Private Sub ProcessIndicatorControl_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        AddHandler threadManager.DoWork, AddressOf threadManager_doWork
        AddHandler threadManager.RunWorkerCompleted, AddressOf threadManager_RunWorkerCompleted

        threadManager.WorkerReportsProgress = True
        threadManager.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' BackgroundWorker raises this on the UI thread; an exception escaping Start arrives in
    ''' e.Error and is recorded by processFailed.
    ''' </summary>
    Private Sub threadManager_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs)
        processFailed(e)
    End Sub
End Class
End Namespace
