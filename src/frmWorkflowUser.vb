' Edits which workflow tasks a user has and which of them is the user's default view. On load it
' lists every workflow task with a checkbox and in a combo, then checks the user's stored tasks
' and selects their default. OK deletes all of the user's stored task rows and inserts one row per
' checked task, and Cancel closes without saving.
Namespace BrateNo
Public Class frmWorkflowUser
    Public UserID As Integer

    Private Sub frmWorkflowUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' LoadTasks must run first, because LoadUser checks list items and selects combo values
        ' that LoadTasks creates.
        LoadTasks()
        LoadUser()
    End Sub
    Sub LoadTasks()
        Dim dx As New ServerDataDC
        Dim q = From t In dx.WorkflowTasks Select t
        Dim i As ListViewItem
        lvwTasks.BeginUpdate()
        lvwTasks.Items.Clear()
        cboDefaultView.BeginUpdate()
        cboDefaultView.Items.Clear()


        For Each item In q

            i = New ListViewItem
            i.Text = item.TaskName
            i.Tag = item.TaskID

            lvwTasks.Items.Add(i)

        Next

        ' The combo's values are task IDs, which SaveSettings compares with the list item tags.
        cboDefaultView.DataSource = q
        cboDefaultView.DisplayMember = "TaskName"
        cboDefaultView.ValueMember = "TaskID"

        lvwTasks.EndUpdate()
        cboDefaultView.EndUpdate()
    End Sub
    Sub LoadUser()
        Dim dx As New ServerDataDC
        Dim qu = From u In dx.Users Where u.UserID = UserID
        Me.txtUserName.Text = qu.FirstOrDefault.UserName

        lvwTasks.BeginUpdate()

        Dim q = From ut In dx.UserWorkflowTasks Where ut.UserID = UserID Select ut
        For Each item In q
            For Each titem As ListViewItem In lvwTasks.Items
                ' The inner loop stops at the first list item whose tag equals the task ID.
                If titem.Tag = item.WorkflowTask.TaskID Then
                    titem.Checked = True
                    Exit For
                End If
            Next


            ' If several stored rows are flagged as default, the last one read stays selected.
            If item.DefaultView Then
                cboDefaultView.SelectedValue = item.TaskID
            End If

        Next

        lvwTasks.EndUpdate()
    End Sub
    Sub SaveSettings()
        Dim dx As New ServerDataDC
        Dim du = From ut In dx.UserWorkflowTasks Where ut.UserID = UserID
        Dim u As UserWorkflowTask
        Dim defview As Integer

        'deletes existing settings
        For Each item In du
            dx.UserWorkflowTasks.DeleteOnSubmit(item)

        Next
        ' With no selection, defview stays 0, so no checked task is marked as default unless its
        ' ID is 0.
        If cboDefaultView.SelectedIndex <> -1 Then
            defview = cboDefaultView.SelectedValue
        End If



        For Each item As ListViewItem In lvwTasks.CheckedItems
            u = New UserWorkflowTask
            u.TaskID = item.Tag
            u.UserID = UserID
            If item.Tag = defview Then
                u.DefaultView = True
            Else
                u.DefaultView = False
            End If
            dx.UserWorkflowTasks.InsertOnSubmit(u)

        Next

        ' The deletes and inserts are only written here, in one call.
        dx.SubmitChanges()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SaveSettings()

        ' If SaveSettings throws, the form stays open.
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
End Namespace
