Imports BrateNoNotificationModule

Namespace BrateNo.Observers
''' <summary>
''' The subject the observers attach to (IDocumentObserver, IPackageObserver): one instance for the
''' whole run, modMain.BrateNoNotifier. Each raiser tells every attached handler, on the caller's
''' thread. It sits in its own namespace, imported by the project, because modMain's property of
''' the same name must win wherever the name stands for a value.
''' </summary>
Public Class BrateNoNotifier

    Public Event DocumentDeleted As DocumentDeletedEvent
    Public Event PackageReceived As PackageReceivedEvent

    ''' <summary>
    ''' Tells the observers that the document in e was deleted.
    ''' </summary>
    Public Sub OnDocumentDeletion(ByVal e As BrateNoEventArgs(Of Document))
        RaiseEvent DocumentDeleted(Me, e)
    End Sub

    ''' <summary>
    ''' Tells the observers that the notification server delivered the package in e.
    ''' </summary>
    Public Sub OnNewPackageArrived(ByVal e As BrateNoEventArgs(Of INotification))
        RaiseEvent PackageReceived(Me, e)
    End Sub

End Class
End Namespace
