Imports System.ServiceModel
Imports BrateNoNotificationModule
Imports BrateNo.NotificationServiceProxy

Namespace BrateNo.Notifications.Service
''' <summary>
''' Receives the notification server's calls on the duplex channel. Each notification is written to
''' the notification log, then a received package raises ERecordingBroadcast and anything else
''' BroadcastReceived.
''' </summary>
''' <remarks>
''' Calls arrive on the channel's threads, not the UI thread, so the handlers must not touch
''' controls directly.
''' </remarks>
<CallbackBehavior(UseSynchronizationContext:=False, ConcurrencyMode:=ConcurrencyMode.Multiple)>
Public Class NotifcationCallback
    Implements INotifierServiceCallback

    Public Event BroadcastReceived(ByVal sender As Object, ByVal e As NotificationEventArgs)
    Public Event ERecordingBroadcast(ByVal sender As Object, ByVal e As NotificationEventArgs)

    Public Sub NotificationReceived(ByVal notification As String) Implements INotifierServiceCallback.NotificationReceived
        Dim received As INotification = BrateNoNotificationModule.Notification.Parse(notification)

        NotificationLogController.LogEvent(NotificationLogType.Callback, received)

        If received.Type = NotificationType.PackageReceived Then
            RaiseEvent ERecordingBroadcast(Me, New NotificationEventArgs(received))
        Else
            RaiseEvent BroadcastReceived(Me, New NotificationEventArgs(received))
        End If
    End Sub

End Class
End Namespace
