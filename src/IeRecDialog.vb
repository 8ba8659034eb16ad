' Dialog contract: shown at a given size, reports its status and raises Closing.
Namespace BrateNo
    Public Interface IeRecDialog
        Event Closing(ByVal dlg As IeRecDialog)
        ReadOnly Property DialogStatus() As eRecDialogStatus
        Sub ShowDialog(ByVal width As Integer, ByVal height As Integer)
    End Interface
End Namespace
