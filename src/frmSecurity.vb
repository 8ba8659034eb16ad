' Manages users and roles on one form, listing each in a list view read through the shared
' connection conMain and refreshing a list after an add, edit or delete dialog returns OK. Edit,
' double-click and delete actions act on the selected item's Tag, which holds the row's UserID or
' RoleID. Deletes run on their own connection built from DBConStr, inside a transaction that spans
' every related table. Deleting a user is blocked while documents, receipts or event logs refer to
' it. Deleting a role is allowed even while users hold it, and only the confirmation text changes.
Imports System.Data.OleDb
Namespace BrateNo
Public Class frmSecurity

    Private Sub frmSecurity_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both loaders read through conMain, and ExecuteReader needs that connection to be open
        ' when the form loads; each loader closes its reader so the next one can reuse the
        ' connection.
        LoadUsers()
        LoadRoles()
    End Sub

#Region "Users"
    ''' <summary>
    ''' Loads the list of all users
    ''' </summary>
    ''' <remarks>Users are either listed as Active (not deleted), or Inactive (deleted). Inactive users
    ''' are only listed when the Show Inactive Users box is checked.</remarks>
    Public Sub LoadUsers()
        Dim objCmd As New OleDbCommand()
        objCmd.Connection = conMain
        Dim objRdr As OleDbDataReader

        Dim strSQL As String
        ' The unchecked case filters on a TRUE token that is passed through SQLCompat before it
        ' runs, while the checked case lists every user, active or not.
        If chkShowInactiveUsers.Checked Then
            strSQL = "SELECT UserID, UserName, Active From Users ORDER BY UserName"
        Else
            strSQL = "SELECT UserID, UserName, Active From Users WHERE Active = <TRUE /> ORDER BY UserName"
        End If
        objCmd.CommandText = SQLCompat(strSQL)
        objRdr = objCmd.ExecuteReader

        ' BeginUpdate and EndUpdate batch the clear and refill into a single repaint.
        lvwUsers.BeginUpdate()
        lvwUsers.Items.Clear()

        Do While objRdr.Read
            Dim userItem As New ListViewItem
            With userItem
                .Text = CStr(objRdr.Item("UserName"))
                ' The Tag carries the UserID that edit and delete read back from the selected
                ' item.
                .Tag = objRdr.Item("UserID")
                ' Inactive rows only appear when the box is checked, and they are greyed and use
                ' the "deleted" image.
                If objRdr.Item("Active") = False Then
                    .ForeColor = System.Drawing.Color.Gray
                    .ImageKey = "deleted"
                Else
                    .ImageKey = "user"
                End If
            End With
            lvwUsers.Items.Add(userItem)
        Loop

        lvwUsers.EndUpdate()
        objRdr.Close()
    End Sub

    Private Sub btnAddUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddUser.Click
        Dim frmNewUser As New frmUser
        If frmNewUser.ShowDialog = Windows.Forms.DialogResult.OK Then
            LoadUsers()
        End If
    End Sub

    Private Sub lvwUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwUsers.DoubleClick
        ' Routes a double-click through the Edit button, so both paths share the same selection
        ' check.
        btnEditUser.PerformClick()
    End Sub

    Private Sub btnEditUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditUser.Click
        ' Any selection is enough here, and only the first selected item is edited, whereas delete
        ' demands exactly one.
        If lvwUsers.SelectedItems.Count > 0 Then
            Dim frmEditUser As New frmUser
            frmEditUser.EditUser(lvwUsers.SelectedItems(0).Tag)
            If frmEditUser.ShowDialog = Windows.Forms.DialogResult.OK Then
                LoadUsers()
            End If
        End If
    End Sub

    Private Sub btnEditRole_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditRole.Click
        If lvwRoles.SelectedItems.Count > 0 Then
            Dim frmEditRole As New frmRole
            ' The list only reloads on OK, so a cancelled dialog leaves the list as it was.
            frmEditRole.LoadRole(lvwRoles.SelectedItems(0).Tag)
            If frmEditRole.ShowDialog = Windows.Forms.DialogResult.OK Then
                LoadRoles()
            End If
        End If
    End Sub
#End Region

#Region "Roles"
    ''' <summary>
    ''' Loads the roles into the role listview
    ''' </summary>
    Public Sub LoadRoles()
        Dim objCmd As New OleDbCommand()
        objCmd.Connection = conMain
        Dim objRdr As OleDbDataReader

        ' Roles have no active flag, so every row is listed, sorted by name.
        objCmd.CommandText = "SELECT * From Roles ORDER BY RoleName"
        objRdr = objCmd.ExecuteReader

        lvwRoles.BeginUpdate()
        lvwRoles.Items.Clear()

        Do While objRdr.Read
            Dim roleItem As New ListViewItem
            With roleItem
                .Text = CStr(objRdr.Item("RoleName"))
                .ImageKey = "group"
                .Tag = objRdr.Item("RoleID")
            End With
            lvwRoles.Items.Add(roleItem)
        Loop
        lvwRoles.EndUpdate()
        objRdr.Close()
    End Sub

    Private Sub lvwRoles_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwRoles.DoubleClick
        btnEditRole.PerformClick()
    End Sub

    Private Sub btnAddRole_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRole.Click
        Dim frmNewRole As New frmRole
        If frmNewRole.ShowDialog = Windows.Forms.DialogResult.OK Then
            LoadRoles()
        End If
    End Sub
#End Region

    Private Sub chkShowInactiveUsers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowInactiveUsers.CheckedChanged
        ' Re-queries rather than hiding rows, so the list always matches the table for the new
        ' filter.
        LoadUsers()
    End Sub

    Public Sub DeleteSelectedUser()
        ' With none or several items selected, the method returns without any message.
        If lvwUsers.SelectedItems.Count = 1 Then
            Dim lvwItem As ListViewItem = lvwUsers.SelectedItems(0)
            ' Val turns the stored UserID into a number, e.g. a Tag of 42 gives 42.
            Dim UserID As Integer = Val(lvwItem.Tag)
            ' The association check runs before the prompt, so a blocked user is refused without
            ' ever being asked to confirm.
            If IsUserAssociated(UserID) Then
                MessageBox.Show("This user is associated with documents and/or receipts and cannot be deleted.", "Delete User", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' Button2 makes No the default, so pressing Enter does not delete.
                Dim Result As DialogResult = MessageBox.Show("Do you want to permanently delete this user?", "Delete User", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If Result = Windows.Forms.DialogResult.Yes Then
                    DeleteUser(UserID)
                    LoadUsers()
                End If
            End If
        End If
    End Sub

    Public Sub DeleteUser(ByVal UserID As Integer)
        Dim conDel As New OleDbConnection()
        Dim cmdDel As New OleDbCommand()
        conDel.ConnectionString = DBConStr
        conDel.Open()

        ' All four deletes share this transaction, so either every row for the user goes or none
        ' does. For example, if the UserRoles delete throws, the rollback restores the Users row
        ' already deleted.
        Dim trxDel As OleDbTransaction = conDel.BeginTransaction()
        cmdDel.Connection = conDel
        cmdDel.Transaction = trxDel

        Dim strDel As String
        Try
        strDel = "DELETE FROM Users WHERE UserID = " & UserID
        cmdDel.CommandText = strDel
        cmdDel.ExecuteNonQuery()

        strDel = "DELETE FROM UserDept WHERE UserID = " & UserID
        cmdDel.CommandText = strDel
        cmdDel.ExecuteNonQuery()

        strDel = "DELETE FROM UserRoles WHERE UserID = " & UserID
        cmdDel.CommandText = strDel
        cmdDel.ExecuteNonQuery()

        strDel = "DELETE FROM Options WHERE UserID = " & UserID
        cmdDel.CommandText = strDel
        cmdDel.ExecuteNonQuery()

        trxDel.Commit()
        Catch
            trxDel.Rollback()
            ' Rethrows after rolling back, so the caller sees the failure and the LoadUsers call
            ' after DeleteUser is skipped.
            Throw
        Finally
        ' Runs on both commit and failure, releasing the separate connection opened for this
        ' delete.
        trxDel.Dispose()
        cmdDel.Dispose()
        conDel.Close()
        conDel.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns whether the user is associated with any documents, receipts or event logs
    ''' </summary>
    Public Function IsUserAssociated(ByVal UserID As Integer) As Boolean
        Dim conUserCount As New OleDbConnection()
        Dim cmdUserCount As New OleDbCommand()

        Dim DocCount As Integer = 0
        Dim TotalCount As Integer = 0

        conUserCount.ConnectionString = DBConStr
        conUserCount.Open()
        cmdUserCount.Connection = conUserCount

        ' check user is not the creator or last doc modifier
        Dim strCount As String = "SELECT COUNT(*) AS DocCount FROM Documents WHERE CreatorID = " & UserID & " OR LastModID = " & UserID
        cmdUserCount.CommandText = strCount
        ' Appending "" turns a Nothing result into an empty string, which Val reads as 0 instead
        ' of failing.
        DocCount = Val(cmdUserCount.ExecuteScalar & "")
        TotalCount += DocCount

        ' check user has not created any receipts
        strCount = "SELECT COUNT(*) AS RecCount FROM Receipts WHERE UserID = " & UserID
        cmdUserCount.CommandText = strCount
        DocCount = Val(cmdUserCount.ExecuteScalar & "")
        TotalCount += DocCount

        ' check user has no event logs
        strCount = "SELECT COUNT(*) AS LogCount FROM EventLog WHERE UserID = " & UserID
        cmdUserCount.CommandText = strCount
        DocCount = Val(cmdUserCount.ExecuteScalar & "")
        TotalCount += DocCount

        cmdUserCount.Dispose()
        conUserCount.Close()
        conUserCount.Dispose()
        If TotalCount > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub btnDeleteUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteUser.Click
        DeleteSelectedUser()
    End Sub

    Public Sub DeleteSelectedRole()
        If lvwRoles.SelectedItems.Count = 1 Then
            Dim lvwItem As ListViewItem = lvwRoles.SelectedItems(0)
            ' If the Tag is Nothing, appending "" gives "", so RoleID becomes 0.
            Dim RoleID As Integer = Val(lvwItem.Tag & "")
            Dim Message As String
            ' Unlike users, an associated role is never blocked; the check only selects which
            ' warning the prompt shows.
            If IsRoleAssociated(RoleID) Then
                Message = "This role is associated with one or more users." & Environment.NewLine & Environment.NewLine & "Do you want to permanently delete this role and unassign those users from it?"
            Else
                Message = "Do you want to permanently delete this role?"
            End If

            Dim Result As DialogResult = MessageBox.Show(Message, "Delete Role", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If Result = Windows.Forms.DialogResult.Yes Then
                DeleteRole(RoleID)
                LoadRoles()
            End If
        End If
    End Sub

    Public Sub DeleteRole(ByVal RoleID As Integer)
        Dim conDel As New OleDbConnection()
        Dim cmdDel As New OleDbCommand()
        conDel.ConnectionString = DBConStr
        conDel.Open()

        ' The Roles row, its UserRoles assignments and its RoleKeys are removed together or not at
        ' all, so no user is left pointing at a missing role.
        Dim trxDel As OleDbTransaction = conDel.BeginTransaction()
        cmdDel.Connection = conDel
        cmdDel.Transaction = trxDel

        Dim strDel As String
        Try
        strDel = "DELETE FROM Roles WHERE RoleID = " & RoleID
        cmdDel.CommandText = strDel
        cmdDel.ExecuteNonQuery()

        strDel = "DELETE FROM UserRoles WHERE RoleID = " & RoleID
        cmdDel.CommandText = strDel
        cmdDel.ExecuteNonQuery()

        strDel = "DELETE FROM RoleKeys WHERE RoleID = " & RoleID
        cmdDel.CommandText = strDel
        cmdDel.ExecuteNonQuery()

        trxDel.Commit()
        Catch
            trxDel.Rollback()
            ' Rethrowing skips the LoadRoles call in DeleteSelectedRole, so the list keeps showing
            ' the role whose delete failed.
            Throw
        Finally
        trxDel.Dispose()
        cmdDel.Dispose()
        conDel.Close()
        conDel.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns whether the role is associated with ANY user
    ''' </summary>
    Public Function IsRoleAssociated(ByVal RoleID As Integer) As Boolean
        Dim conRoleCount As New OleDbConnection()
        Dim cmdRoleCount As New OleDbCommand()

        conRoleCount.ConnectionString = DBConStr
        conRoleCount.Open()
        cmdRoleCount.Connection = conRoleCount

        Dim UserCount As Integer
        ' Counts UserRoles rows rather than distinct users, so any one assignment makes the role
        ' count as associated.
        Dim strCount As String = "SELECT COUNT(*) AS UserCount FROM UserRoles WHERE RoleID = " & RoleID
        cmdRoleCount.CommandText = strCount
        UserCount = Val(cmdRoleCount.ExecuteScalar & "")

        cmdRoleCount.Dispose()
        conRoleCount.Close()
        conRoleCount.Dispose()
        ' A count of zero, including a Nothing result read as 0, means no user holds the role.
        If UserCount > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub btnDeleteRoll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteRoll.Click
        ' The delete button hands off to DeleteSelectedRole, which checks the selection and asks
        ' for confirmation before anything is removed.
        DeleteSelectedRole()
    End Sub
End Class
End Namespace
