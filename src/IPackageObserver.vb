' Contract for subscribing to a BrateNoNotifier and handling each received notification package.
Namespace BrateNo
Public Interface IPackageObserver
    Sub AttachEvent(ByVal subject As BrateNoNotifier)
    Sub PackageReceived(ByVal sender As Object, ByVal e As BrateNoEventArgs(Of BrateNoNotificationModule.INotification))
End Interface
End Namespace
