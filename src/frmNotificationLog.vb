' A Windows Forms form class with no members of its own.
Namespace BrateNo
Public Class frmNotificationLog
    Inherits System.Windows.Forms.Form

End Class
End Namespace
