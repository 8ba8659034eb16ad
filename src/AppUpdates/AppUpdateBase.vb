Namespace BrateNo.AppUpdates
''' <summary>
''' Base class for an application updates.
''' This includes things like version-to-version database updates.
''' </summary>
Public MustInherit Class AppUpdateBase

    ' The version that this update takes the system to
    Public Property Version As Integer

    ' Whether or not this is a critical update (cannot stop it)
    Public Property Critical As Boolean

    ' Performs the update.
    ' Returns True on success, False
    ' on failure.
    Public MustOverride Function Update() As Boolean

End Class
End Namespace
