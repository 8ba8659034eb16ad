Imports System.ComponentModel

Namespace BrateNo

''' <summary>
''' Demo job that counts 1 to 1000, burning CPU on each number and raising the progress events.
''' </summary>
Public Class Observable
    Implements IProgressable

    Public Event ProcessStarting As EventHandler(Of DoWorkEventArgs) Implements IProgressable.ProcessStarting
    Public Event ProcessProgressed As EventHandler(Of ProgressChangedEventArgs) Implements IProgressable.ProcessProgressed
    Public Event ProcessComplete As EventHandler(Of RunWorkerCompletedEventArgs) Implements IProgressable.ProcessComplete
    Public Event ProcessFailed As EventHandler(Of RunWorkerCompletedEventArgs) Implements IProgressable.ProcessFailed
    Public Event StepFailed As EventHandler(Of RunWorkerCompletedEventArgs) Implements IProgressable.StepFailed

    ''' <summary>
    ''' Fixed value. The bar's maximum comes from the ProcessStarting argument, here 1000, not from
    ''' this property.
    ''' </summary>
    Public ReadOnly Property Span As Integer Implements IProgressable.Span
        Get
            Return 150
        End Get
    End Property

    Public ReadOnly Property Title As String Implements IProgressable.Title
        Get
            Return "Title"
        End Get
    End Property

    Private Sub ProcessObservables()
        Dim number As Integer
        Dim errorCount As Integer = 0

        Dim nums As New List(Of Integer)()

        For num = 1 To 1000
            nums.Add(num)
        Next num

        'This is the begining event. Pass in the length of the list
        'This will set up any Progress Bars that need to be monitored.
        RaiseEvent ProcessStarting(Me, New System.ComponentModel.DoWorkEventArgs(nums.Count))

        ' The Try wraps the whole loop, so the first exception ends the run and errorCount never
        ' exceeds 1.
        Try
            For Each number In nums
                ProcessObservable(number)

                'This is the part where the UI gets to play ;)
                'This is not a requirement, but it leaves the program
                'more user friendly.
                RaiseEvent ProcessProgressed(Me, New System.ComponentModel.ProgressChangedEventArgs(0, "Finsihed iterating a number of: " + number.ToString()))
            Next

        Catch ex As Exception
            'Do not forget to log your errors, because you will need
            'them at some time.  In this case a simple pass through
            'sounds way to logical.
            RaiseEvent ProcessFailed(Me, New RunWorkerCompletedEventArgs(String.Format("An Error occured with {0}", number.ToString()), ex, False))
            errorCount += 1
            RaiseEvent ProcessProgressed(Me, New System.ComponentModel.ProgressChangedEventArgs(0, String.Format("Finsihed iterating a number of: {0}{1}with Errors", number.ToString(), Environment.NewLine)))
        Finally
            'This let's you know the process is finished.  Unlike the Progress failed
            'this will only happen once.
            Dim completionMessage As String = _
                String.Format("Finished counting the numbers 1 through {0}{1}{2} erros occured.", _
                              nums.Count, _
                              Environment.NewLine, _
                              errorCount.ToString())
            ' The Finally block raises ProcessComplete exactly once, whether or not a failure was
            ' raised first.
            RaiseEvent ProcessComplete(Me, New RunWorkerCompletedEventArgs(completionMessage, Nothing, False))
        End Try
    End Sub

    ''' <summary>
    ''' The number is not used. The loop only takes time so that progress can be seen.
    ''' </summary>
    Private Sub ProcessObservable(ByVal number As Integer)

        'This is where your intense process will go, we should just burn up the CPU for a moment
        'so our progress bar will have a chance to report it's progress
        For num = 1 To 10000000

        Next
    End Sub

#Region " ProgressMonitor Members "

    ''' <summary>
    ''' Runs synchronously on the caller's thread, which is the worker thread when hosted by
    ''' ProcessIndicatorControl.
    ''' </summary>
    Public Sub Start() Implements IProgressable.Start

        ProcessObservables()

    End Sub

#End Region
End Class
End Namespace
