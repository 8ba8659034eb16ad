Namespace BrateNo
''' <summary>
''' The signed-in user's mail settings, kept as user options that frmEmailImage reads when it
''' sends: email_name, email_address, email_server, email_port, email_ssl, email_auth, email_user
''' and email_pass (encrypted with the key frmEmailImage decrypts it with).
''' </summary>
Public Class frmMailSettings

    Private Sub frmMailSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim userID As Long = CurrentUser.UserID

        txtName.Text = GetOptionByUser("email_name", userID)
        txtAddress.Text = GetOptionByUser("email_address", userID)
        txtServer.Text = GetOptionByUser("email_server", userID)
        txtPort.Text = GetOptionByUser("email_port", userID)
        chkSSL.Checked = (GetOptionByUser("email_ssl", userID) = "yes")
        chkAuth.Checked = (GetOptionByUser("email_auth", userID) = "yes")
        txtUser.Text = GetOptionByUser("email_user", userID)

        Dim encpwd As String = GetOptionByUser("email_pass", userID)
        If encpwd <> "" Then
            ' A stored value that does not decrypt is shown blank and replaced on OK.
            Try
                txtPassword.Text = New BrateNoSecUtil.Security().Decrypt(encpwd, "<decryption-key>")
            Catch ex As Exception
                txtPassword.Text = ""
            End Try
        End If

        UpdateEnabledState()
    End Sub

    Private Sub chkAuth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAuth.CheckedChanged
        UpdateEnabledState()
    End Sub

    Private Sub UpdateEnabledState()
        txtUser.Enabled = chkAuth.Checked
        txtPassword.Enabled = chkAuth.Checked
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim userID As Long = CurrentUser.UserID

        If txtPort.Text.Trim <> "" And Not IsNumeric(txtPort.Text) Then
            MessageBox.Show("Please enter a numeric port, or leave it blank for the default.", "E-mail Settings", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtPort.Focus()
            Exit Sub
        End If

        SetOptionByUser("email_name", userID, txtName.Text)
        SetOptionByUser("email_address", userID, txtAddress.Text)
        SetOptionByUser("email_server", userID, txtServer.Text)
        SetOptionByUser("email_port", userID, txtPort.Text.Trim)
        SetOptionByUser("email_ssl", userID, If(chkSSL.Checked, "yes", "no"))
        SetOptionByUser("email_auth", userID, If(chkAuth.Checked, "yes", "no"))
        SetOptionByUser("email_user", userID, txtUser.Text)
        If txtPassword.Text = "" Then
            SetOptionByUser("email_pass", userID, "")
        Else
            SetOptionByUser("email_pass", userID, New BrateNoSecUtil.Security().Encrypt(txtPassword.Text, "<decryption-key>"))
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
End Namespace
