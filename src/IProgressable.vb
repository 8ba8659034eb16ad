Namespace BrateNo
Public Interface IProgressable
    ''' <summary>
    ''' Failures reuse RunWorkerCompletedEventArgs, so Error and Cancelled pass straight through.
    ''' </summary>
    Event StepFailed As System.EventHandler(Of System.ComponentModel.RunWorkerCompletedEventArgs)

    Sub Start()
End Interface
End Namespace
