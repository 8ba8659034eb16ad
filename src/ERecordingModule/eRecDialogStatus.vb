Namespace BrateNo
''' <summary>
''' How an eRecording dialog (IeRecDialog) was closed, and the dialog itself (Tag).
''' </summary>
Public Class eRecDialogStatus

    Public Property Cancelled As Boolean
    Public Property Tag As Object

End Class
End Namespace
