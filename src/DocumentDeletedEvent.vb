' Event handler signature whose argument wraps a Document.
Namespace BrateNo
Public Delegate Sub DocumentDeletedEvent(ByVal sender As Object, ByVal e As BrateNoEventArgs(Of Document))
End Namespace
