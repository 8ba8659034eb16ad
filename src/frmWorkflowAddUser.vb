Imports System.Data.OleDb

Namespace BrateNo
''' <summary>
''' Lists the active users not yet in the workflow; Add puts the chosen one in it (WorkflowEnabled)
''' and leaves its ID in SelectedUserID.
''' </summary>
Public Class frmWorkflowAddUser

    Private _selectedUserID As Integer

    Public ReadOnly Property SelectedUserID() As Integer
        Get
            Return _selectedUserID
        End Get
    End Property

    Private Sub frmWorkflowAddUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cmd As New OleDbCommand("SELECT UserID, UserName, FullName FROM Users WHERE Active = 1 AND (WorkflowEnabled = 0 OR WorkflowEnabled IS NULL) ORDER BY UserName", conMain)
        Dim dr As OleDbDataReader = cmd.ExecuteReader
        Dim itm As ListViewItem

        lvwUsers.BeginUpdate()
        lvwUsers.Items.Clear()
        While dr.Read
            itm = New ListViewItem(CStr(dr("UserName") & ""))
            itm.SubItems.Add(dr("FullName") & "")
            itm.Tag = CInt(dr("UserID"))
            lvwUsers.Items.Add(itm)
        End While
        lvwUsers.EndUpdate()

        dr.Close()
        cmd.Dispose()
    End Sub

    Private Sub lvwUsers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwUsers.SelectedIndexChanged
        btnOK.Enabled = (lvwUsers.SelectedItems.Count = 1)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        AddSelectedUser()
    End Sub

    Private Sub lvwUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwUsers.DoubleClick
        AddSelectedUser()
    End Sub

    Private Sub AddSelectedUser()
        If lvwUsers.SelectedItems.Count <> 1 Then Exit Sub

        _selectedUserID = CInt(lvwUsers.SelectedItems(0).Tag)

        Dim cmd As New OleDbCommand("UPDATE Users SET WorkflowEnabled = 1 WHERE UserID = ?", conMain)
        cmd.Parameters.AddWithValue("@UserID", _selectedUserID)
        cmd.ExecuteNonQuery()
        cmd.Dispose()

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
End Namespace
