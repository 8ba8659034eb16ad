' Save writes through the embedded management control and then closes the form; Cancel closes it
' without saving.
Namespace BrateNo
Public Class frmTorrensManagement

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        TorrensManagementControl1.Save()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
End Namespace
