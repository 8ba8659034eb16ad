' Names five kinds of notification log entries, including a Custom kind.
Namespace BrateNo
Public Enum NotificationLogType
    Callback
    Registered
    Errored
    Closed
    Custom
End Enum
End Namespace
