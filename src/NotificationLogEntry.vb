' Holds a message and the local time of its creation, set by the constructor.
Namespace BrateNo
Public Class NotificationLogEntry
    Public Property Message As String
    Public Property EntryDateTime As DateTime

    Public Sub New()
        Me.EntryDateTime = System.DateTime.Now()
    End Sub
End Class

End Namespace
