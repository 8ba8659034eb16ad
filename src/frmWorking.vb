Namespace BrateNo
''' <summary>
''' Modal "please wait" window shown while work runs in the background. The work may finish before
''' the window has appeared, so a CloseForm that comes early closes it as soon as it is shown.
''' </summary>
Public Class frmWorking

    Private _closeRequested As Boolean

    Public Sub CloseForm()
        _closeRequested = True
        If Me.IsHandleCreated And Me.Visible Then Me.Close()
    End Sub

    Private Sub frmWorking_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If _closeRequested Then Me.Close()
    End Sub
End Class
End Namespace
