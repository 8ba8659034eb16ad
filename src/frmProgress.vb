' Blocks the user from closing the progress window until the main bar reaches 100.
Namespace BrateNo
Public Class frmProgress

    Private Sub frmProgress_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closes started by code or by a shutdown still go through.
        If e.CloseReason = CloseReason.UserClosing And pbMain.Value < 100 Then
            e.Cancel = True
        End If
    End Sub
End Class
End Namespace
