Namespace BrateNoNotificationModule
''' <summary>
''' A notification from the notification server: what happened (Type) and about what (Data; for a
''' received package, its ePackageID).
''' </summary>
Public Interface INotification
    ReadOnly Property Type As NotificationType
    ReadOnly Property Data As Object
End Interface

Public Enum NotificationType
    Broadcast
    PackageReceived
End Enum

''' <summary>
''' The notification as the server sends it: its text is "Type:Data", e.g. "PackageReceived:42".
''' </summary>
Public Class Notification
    Implements INotification

    Private _type As NotificationType
    Private _data As Object

    Public Sub New(ByVal type As NotificationType, ByVal data As Object)
        _type = type
        _data = data
    End Sub

    Public ReadOnly Property Type As NotificationType Implements INotification.Type
        Get
            Return _type
        End Get
    End Property

    Public ReadOnly Property Data As Object Implements INotification.Data
        Get
            Return _data
        End Get
    End Property

    ''' <summary>
    ''' Text whose part before the first colon names no NotificationType is a Broadcast carrying
    ''' the whole text.
    ''' </summary>
    Public Shared Function Parse(ByVal text As String) As Notification
        Dim parsedType As NotificationType
        Dim colon As Integer = If(text, "").IndexOf(":"c)

        If colon > 0 AndAlso [Enum].TryParse(text.Substring(0, colon).Trim(), True, parsedType) AndAlso [Enum].IsDefined(GetType(NotificationType), parsedType) Then
            Return New Notification(parsedType, text.Substring(colon + 1).Trim())
        End If
        Return New Notification(NotificationType.Broadcast, text)
    End Function

    Public Overrides Function ToString() As String
        Return _type.ToString() & ":" & CStr(_data)
    End Function

End Class
End Namespace
