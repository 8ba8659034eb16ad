Imports BrateNoNotificationModule

Namespace BrateNo.Notifications.Service
Public Class NotificationEventArgs
    Inherits EventArgs

    Private _notification As INotification

    Public Sub New(ByVal notification As INotification)
        _notification = notification
    End Sub

    Public ReadOnly Property Notification As INotification
        Get
            Return _notification
        End Get
    End Property

End Class
End Namespace
