' Edits a workflow task's name and the set of workflow-enabled users assigned to it, using OLE DB
' connections opened from DBConStr. On load the user list is filled first. Only then, if TaskID is
' nonzero, are the task name and its existing assignments read, because assignments are shown by
' checking items already in the list. OK runs validation and then SaveTask, which writes the task
' row and rebuilds its user assignments from the checked items. TaskID is shared state: zero means
' a new task, and after a save it holds the stored task's ID.
Imports System.Data.OleDb

Namespace BrateNo
Public Class frmWorkflowTask
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Zero makes SaveTask insert a new task; a nonzero value makes the form load and update that
    ''' task.
    ''' </summary>
    Friend TaskID As Integer

    Private Sub frmWorkflowTask_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadUsers()
        ' The Integer is converted to Boolean, so any nonzero ID counts as an existing task.
        If Me.TaskID Then
            LoadTask()
        End If
    End Sub

    Sub LoadUsers()
        Dim con As New OleDbConnection
        Dim com As New OleDbCommand
        Dim rs As OleDbDataReader
        Dim itmX As ListViewItem

        Me.lvwUsers.BeginUpdate()

        con.ConnectionString = DBConStr
        con.Open()

        com.Connection = con

        com.CommandText = "SELECT * FROM Users WHERE WorkflowEnabled = 1"

        rs = com.ExecuteReader

        Do While rs.Read
            itmX = New ListViewItem
            itmX.Text = rs("UserName") & ""
            ' SaveTask later reads this UserID from Tag to build the UserWorkflowTasks rows.
            itmX.Tag = rs("UserID")
            Me.lvwUsers.Items.Add(itmX)
        Loop

        rs.Close()
        com.Dispose()
        con.Close()
        con.Dispose()

        Me.lvwUsers.EndUpdate()

    End Sub

    Sub LoadTask()
        Dim con As New OleDbConnection
        Dim com As New OleDbCommand
        Dim rs As OleDbDataReader

        con.ConnectionString = DBConStr
        con.Open()

        com.Connection = con

        com.CommandText = "SELECT * FROM WorkflowTasks WHERE TaskID = " & Me.TaskID

        rs = com.ExecuteReader

        If rs.Read Then
            Me.txtTaskName.Text = rs("TaskName")
        End If
        rs.Close()

        com.CommandText = "SELECT Users.* FROM Users INNER JOIN UserWorkflowTasks ON Users.UserID = UserWorkflowTasks.UserID WHERE UserWorkflowTasks.TaskID = " & Me.TaskID

        rs = com.ExecuteReader

        Do While rs.Read
            ' Assigned users are matched to list items by UserName, not UserID, so every item with
            ' a matching name gets checked. Assigned users that are not workflow-enabled have no
            ' item to check.
            For Each itmX As ListViewItem In Me.lvwUsers.Items
                If itmX.Text = rs("UserName") & "" Then
                    itmX.Checked = True
                End If
            Next
        Loop

        rs.Close()
        com.Dispose()
        con.Close()
        con.Dispose()
    End Sub

    Public Function FormValid() As Boolean
        Dim warnings As New frmWarnList
        ' All checks run before returning, so the warning list shows every problem at once.
        FormValid = True
        If Me.txtTaskName.Text.Trim.Length = 0 Then
            warnings.AddWarning("Please enter a task name.", True)
            FormValid = False
        End If
        If Me.lvwUsers.CheckedItems.Count = 0 Then
            warnings.AddWarning("Task has not been assigned to any users.", False)
            FormValid = False
        End If

        If Not FormValid Then
            ' Closing the warning list with OK accepts the warnings and lets the save go ahead
            ' anyway. Any other result keeps the form open.
            If warnings.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                FormValid = True
            End If
        End If

    End Function

    Sub SaveTask()
        Dim intVal As Integer
        Dim con As New OleDbConnection
        Dim com As New OleDbCommand
        Dim sSQL As String

        con.ConnectionString = DBConStr
        con.Open()

        com.Connection = con

        If Me.TaskID = 0 Then
            sSQL = "INSERT INTO WorkflowTasks (TaskName) VALUES (?)"
            com.CommandText = sSQL
            com.Parameters.AddWithValue("@TaskName", Me.txtTaskName.Text)
            com.ExecuteNonQuery()
            com.Parameters.Clear()

            ' The new task's ID is read as the identity value last generated on this connection.
            sSQL = "SELECT @@IDENTITY"

            com.CommandText = sSQL
            ' Appending an empty string turns a Nothing result into text, and Val then gives 0 for
            ' it.
            intVal = Val(com.ExecuteScalar & "")
            Me.TaskID = intVal
        Else
            sSQL = "UPDATE WorkflowTasks SET TaskName = ? WHERE TaskID = " & Me.TaskID
            com.CommandText = sSQL
            com.Parameters.AddWithValue("@TaskName", Me.txtTaskName.Text)
            com.ExecuteNonQuery()
            com.Parameters.Clear()

            ' All existing assignments are removed and then re-inserted from the checked items
            ' below, so unchecking a user drops their row. A new task skips this step because it
            ' cannot have assignments yet.
            sSQL = "DELETE FROM UserWorkflowTasks WHERE TaskID = " & Me.TaskID
            com.CommandText = sSQL
            com.ExecuteNonQuery()
        End If

        ' Both branches have set TaskID by this point, so each checked user becomes one
        ' UserWorkflowTasks row. With nothing checked, the task ends up with no assignments.
        For Each itmX As ListViewItem In Me.lvwUsers.CheckedItems
            intVal = Val(itmX.Tag)
            sSQL = "INSERT INTO UserWorkflowTasks (UserID, TaskID) VALUES (" & intVal & ", " & Me.TaskID & ")"
            com.CommandText = sSQL
            com.ExecuteNonQuery()
        Next

        com.Dispose()
        con.Close()
        con.Dispose()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If FormValid() Then
            SaveTask()
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub linkSelectAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkSelectAll.LinkClicked
        For Each itmX As ListViewItem In Me.lvwUsers.Items
            itmX.Checked = True
        Next
    End Sub

    Private Sub linkClear_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkClear.LinkClicked
        For Each itmX As ListViewItem In Me.lvwUsers.Items
            itmX.Checked = False
        Next
    End Sub

End Class
End Namespace
