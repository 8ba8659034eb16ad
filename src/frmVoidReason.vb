' Asks for the reason a receipt or POA is being voided, using public fields for input and output.
' The caller sets sVoidReason (prefilled text) and sVoidType, then reads sResult, DialogResult and
' bCancelVoid.
Namespace BrateNo
Public Class frmVoidReason
    'Add textbox to pass in voiding reason
    Public sVoidReason As String
    Public sVoidType As String
    Public sResult As String
    Public bCancelVoid As Boolean = False

    Private Sub frmVoidReason_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'when user presses the close button, we flag a cancel for it.
        If e.CloseReason = CloseReason.UserClosing AndAlso Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            bCancelVoid = True
            Me.Hide()
        End If
    End Sub

    Private Sub frmVoidReason_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtReason.Text = sVoidReason
        ' The caret goes to the end so the user can add to the prefilled reason.
        txtReason.SelectionStart = txtReason.Text.Length
    End Sub

    Private Sub btnVoid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVoid.Click
        sResult = txtReason.Text
        ' For Receipt and POA, a blank or unchanged reason is rejected, and DialogResult None
        ' keeps the dialog open.
        If sResult = "" Or (sResult = sVoidReason) Then
            If sVoidType = "Receipt" Then
                MessageBox.Show("You must complete the reason for voiding the receipt")
                txtReason.Focus()
                txtReason.SelectionStart = txtReason.Text.Length
                Me.DialogResult = Windows.Forms.DialogResult.None
            ElseIf sVoidType = "POA" Then
                MessageBox.Show("You must complete the reason for voiding the POA")
                txtReason.Focus()
                txtReason.SelectionStart = txtReason.Text.Length
                Me.DialogResult = Windows.Forms.DialogResult.None
            End If
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
End Class
End Namespace
