Imports System.Windows.Forms
Imports BrateNo

Namespace Forms
    ''' <summary>
    ''' Changing the signed-in user's password: the new hash is stored and the login takes the new
    ''' password and no longer the old one.
    ''' </summary>
    <Collection("Database")>
    Public Class ChangePasswordTests

        <Fact>
        Public Sub NewPasswordReplacesTheOldHash()
            Using db = TestDatabase.Create("Forms_change_password")
                db.AddUser("clerk", "old pass")
                Assert.True(db.LogIn("clerk", "old pass"))

                Using f As New frmChangePassword
                    f.Show()
                    Application.DoEvents()
                    f.txtOldPassword.Text = "old pass"
                    f.txtNewPassword.Text = "new pass"
                    f.txtConfirmPassword.Text = "new pass"
                    f.btnOK.PerformClick()
                    Application.DoEvents()
                    Assert.Equal(DialogResult.OK, f.DialogResult)
                End Using

                Assert.Equal(modMain.GetMD5Hash("new pass"), CStr(db.Scalar("SELECT [Password] FROM Users WHERE UserName = ?", "clerk")))
                Assert.False(db.LogIn("clerk", "old pass"))
                Assert.True(db.LogIn("clerk", "new pass"))
            End Using
        End Sub

    End Class
End Namespace
