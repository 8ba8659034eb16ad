Namespace BrateNo
Public Interface IProgressable
    ''' <summary>
    ''' Failures reuse RunWorkerCompletedEventArgs, so Error and Cancelled pass straight through.
    ''' </summary>
    Event StepFailed As System.EventHandler(Of System.ComponentModel.RunWorkerCompletedEventArgs)
    ''' <summary>
    ''' Handlers receive DoWorkEventArgs, whose Argument, Cancel and Result properties come from the
    ''' BackgroundWorker library type.
    ''' </summary>
    Event ProcessStarting As System.EventHandler(Of System.ComponentModel.DoWorkEventArgs)
    Event ProcessProgressed As System.EventHandler(Of System.ComponentModel.ProgressChangedEventArgs)
    ''' <summary>
    ''' Completion, failure and StepFailed share one argument type, so a single handler signature
    ''' can serve all three.
    ''' </summary>
    Event ProcessComplete As System.EventHandler(Of System.ComponentModel.RunWorkerCompletedEventArgs)
    Event ProcessFailed As System.EventHandler(Of System.ComponentModel.RunWorkerCompletedEventArgs)

    ReadOnly Property Span As Integer
    ReadOnly Property Title As String

    ''' <summary>
    ''' Start takes no arguments and returns nothing, so callers learn outcomes only through the
    ''' events above.
    ''' </summary>
    Sub Start()
End Interface
End Namespace
