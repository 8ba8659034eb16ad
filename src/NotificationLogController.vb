' Turns notification events into text and appends each message as a new entry to the shared Log
' collection on NotificationServiceLogViewModel. The typed overloads build the text through
' getMessage, which picks a fixed template by log type, while the format overload writes
' caller-supplied text directly.
Imports BrateNoNotificationModule
Imports BrateNo.ViewModel

Namespace BrateNo
Public Class NotificationLogController

    Public Shared Sub LogEvent(logType As NotificationLogType, notification As INotification)
        Dim message = getMessage(logType, notification)
        NotificationServiceLogViewModel.Log.Add(New NotificationLogEntry With {.Message = message})
    End Sub
    Public Shared Sub LogEvent(logType As NotificationLogType)
        LogEvent(logType, Nothing)
    End Sub
    Public Shared Sub LogEvent(format As String, ParamArray args() As Object)
        ' String.Format throws FormatException if the format refers to more arguments than were
        ' passed, for example "{1}" with a single argument.
        NotificationServiceLogViewModel.Log.Add(New NotificationLogEntry With {.Message = String.Format(format, args)})
    End Sub
    Private Shared Function getMessage(type As NotificationLogType, notification As INotification) As String
        ' A missing notification logs as "Unknown"; only the Callback text uses it, so the
        ' parameterless overload suits the other types.
        Dim notificationText = If(notification Is Nothing, "Unknown", notification.Type.ToString())
        Select Case type
            Case NotificationLogType.Callback
                Return String.Format("BrateNo server sent a message of type {0} @{1}", notificationText, DateTime.Now)
            Case NotificationLogType.Registered
                Return String.Format("Registered with BrateNo server @{0}", DateTime.Now)
            Case NotificationLogType.Errored
                Return String.Format("An error occurred while attempting to communicate with BrateNo server @{0}", DateTime.Now)
            ' Any other log type value gets fixed text with no timestamp.
            Case Else
                Return "An unknown type of notification event occurred"
        End Select
    End Function

End Class
End Namespace
