' Handler signature that matches IPackageObserver.PackageReceived, carrying an INotification
' inside BrateNoEventArgs.
Imports BrateNoNotificationModule

Namespace BrateNo
Public Delegate Sub PackageReceivedEvent(ByVal sender As Object, ByVal e As BrateNoEventArgs(Of INotification))
End Namespace
