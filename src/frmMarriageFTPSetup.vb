' Okay saves through the FTP setup control and closes only if the control reports valid after
' saving, while Cancel closes without saving.
Namespace BrateNo
Public Class frmMarriageFTPSetup
    Private Sub btnOkay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOkay.Click
        MarriageFTPSetupControl1.Save()

        If Not MarriageFTPSetupControl1.IsValid Then
            Return
        End If

        Me.Close()


    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
End Namespace
