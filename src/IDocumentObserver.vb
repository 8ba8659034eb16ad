' Observer that attaches to a BrateNoNotifier and receives Document event callbacks.
Imports BrateNo

Namespace BrateNo
Interface IDocumentObserver
    Sub DocDeleted(ByVal sender As Object, ByVal e As BrateNoEventArgs(Of Document))
    Sub AttachEvent(ByVal subject As BrateNoNotifier)
End Interface
End Namespace
