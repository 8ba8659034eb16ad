Imports System.Data.OleDb

Namespace BrateNo
''' <summary>
''' Changes the signed-in user's password. The stored value is the MD5 hash that
''' cUser.LoginValid compares with, or "" for a blank password, as frmUser stores it.
''' </summary>
Public Class frmChangePassword

    Private Sub frmChangePassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblUserName.Text = CurrentUser.UserName
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not CurrentPasswordMatches(txtOldPassword.Text) Then
            MessageBox.Show("The current password is not correct.", "Change Password", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtOldPassword.SelectAll()
            txtOldPassword.Focus()
        ElseIf txtNewPassword.Text <> txtConfirmPassword.Text Then
            MessageBox.Show("The new passwords entered do not match.", "Change Password", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtConfirmPassword.SelectAll()
            txtConfirmPassword.Focus()
        Else
            SavePassword(txtNewPassword.Text)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The same test as cUser.LoginValid: the hash matches, or both are blank.
    ''' </summary>
    Private Function CurrentPasswordMatches(ByVal password As String) As Boolean
        Dim cmd As New OleDbCommand("SELECT [Password] FROM Users WHERE UserID = ?", conMain)
        cmd.Parameters.AddWithValue("@UserID", CurrentUser.UserID)
        Dim stored As String = cmd.ExecuteScalar & ""
        cmd.Dispose()

        Return stored = GetMD5Hash(password) Or (password = "" And stored = "")
    End Function

    Private Sub SavePassword(ByVal password As String)
        Dim hash As String = ""
        If password <> "" Then hash = GetMD5Hash(password)

        Dim cmd As New OleDbCommand("UPDATE Users SET [Password] = ? WHERE UserID = ?", conMain)
        cmd.Parameters.AddWithValue("@Password", hash)
        cmd.Parameters.AddWithValue("@UserID", CurrentUser.UserID)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
    End Sub
End Class
End Namespace
