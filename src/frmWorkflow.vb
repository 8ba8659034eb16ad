' Sets up workflows in one form that fills a single tree with three groups read from the database
' (tasks, schemas and workflow-enabled users) and loads stored options into the check boxes, the
' checkout text box and two focus combo boxes. Double-clicking a child node opens the editor
' dialog chosen by its parent's caption, and the toolbar buttons create tasks or schemas or add
' users, then update the tree to match. OK writes the options back through SetOption and closes
' the form.
Namespace BrateNo
Public Class frmWorkflow

    ''' <summary>
    ''' The call order fixes the order of the top-level groups in the tree. LoadFocus fills the
    ''' combo items before LoadOptions assigns their Text.
    ''' </summary>
    Private Sub frmWorkflow_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadTasks()
        LoadSchemas()
        LoadUsers()
        LoadFocus()
        LoadOptions()
    End Sub

    ''' <summary>
    ''' Adds a root keyed "tasks" with one child per WorkflowTasks row: the name as text, the ID as
    ''' a string tag. Unlike LoadUsers it does not remove an earlier group, and in this form it runs
    ''' only from Load.
    ''' </summary>
    Sub LoadTasks()
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim n As TreeNode
        Dim sql As String

        ' BeginUpdate holds back repainting until EndUpdate, so the tree draws once after all rows
        ' are added.
        tvwMain.BeginUpdate()

        tvwMain.Nodes.Add("tasks", "Tasks")

        cn.ConnectionString = DBConStr
        cn.Open()
        cm.Connection = cn

        sql = "SELECT * FROM WorkflowTasks"
        cm.CommandText = sql
        dr = cm.ExecuteReader
        Do While dr.Read

            n = New TreeNode
            ' Appending "" turns a DBNull into an empty string, so a null name or ID gives empty
            ' text or tag instead of an error.
            n.Text = dr("TaskName") & ""
            n.Tag = dr("TaskID") & ""
            n.ImageKey = "task"
            n.SelectedImageKey = "task"
            tvwMain.Nodes("tasks").Nodes.Add(n)

        Loop
        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()

        tvwMain.Nodes("tasks").Expand()

        tvwMain.EndUpdate()
    End Sub

    ''' <summary>
    ''' Follows the same pattern as LoadTasks, building the "schemas" group from WorkflowSchemas.
    ''' </summary>
    Sub LoadSchemas()
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim n As TreeNode
        Dim sql As String

        tvwMain.BeginUpdate()

        tvwMain.Nodes.Add("schemas", "Schemas")

        cn.ConnectionString = DBConStr
        cn.Open()
        cm.Connection = cn

        sql = "SELECT * FROM WorkflowSchemas"
        cm.CommandText = sql
        dr = cm.ExecuteReader
        Do While dr.Read

            n = New TreeNode
            n.Text = dr("SchemaName") & ""
            n.Tag = dr("SchemaID") & ""
            n.ImageKey = "schema"
            n.SelectedImageKey = "schema"
            Me.tvwMain.Nodes("schemas").Nodes.Add(n)

        Loop
        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()

        tvwMain.Nodes("schemas").Expand()

        tvwMain.EndUpdate()
    End Sub

    ''' <summary>
    ''' Removing the old group first lets this run again after a user is added without duplicating
    ''' the group. The rebuilt group is appended after the other roots.
    ''' </summary>
    Sub LoadUsers()
        Dim cn As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim n As TreeNode
        Dim sql As String

        tvwMain.BeginUpdate()

        If tvwMain.Nodes("users") IsNot Nothing Then
            tvwMain.Nodes("users").Remove()
        End If

        tvwMain.Nodes.Add("users", "Users")

        cn.ConnectionString = DBConStr
        cn.Open()
        cm.Connection = cn

        ' Only rows with WorkflowEnabled equal to 1 become nodes.
        sql = "SELECT * FROM Users WHERE WorkflowEnabled = 1"
        cm.CommandText = sql
        dr = cm.ExecuteReader
        Do While dr.Read

            n = New TreeNode
            n.Text = dr("UserName") & ""
            n.Tag = dr("UserID") & ""
            n.ImageKey = "user"
            n.SelectedImageKey = "user"
            Me.tvwMain.Nodes("users").Nodes.Add(n)

        Loop

        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()

        tvwMain.Nodes("users").Expand()

        tvwMain.EndUpdate()
    End Sub

    ''' <summary>
    ''' Both combos get the same four choices.
    ''' </summary>
    Sub LoadFocus()
        cboIndexFocus.Items.Add("Document Date")
        cboIndexFocus.Items.Add("Document Number")
        cboIndexFocus.Items.Add("Instrument Type")
        cboIndexFocus.Items.Add("Grantor")
        cboValidateFocus.Items.Add("Document Date")
        cboValidateFocus.Items.Add("Document Number")
        cboValidateFocus.Items.Add("Instrument Type")
        cboValidateFocus.Items.Add("Grantor")
    End Sub

    Private Sub tsbNewTask_Click(sender As Object, e As EventArgs) Handles tsbNewTask.Click
        NewTask()
    End Sub

    Private Sub tsbNewSchema_Click(sender As Object, e As EventArgs) Handles tsbNewSchema.Click
        NewSchema()
    End Sub

    ''' <summary>
    ''' On OK, adds a task node using the dialog's name box and TaskID, then selects the node. The
    ''' dialog is disposed in both outcomes.
    ''' </summary>
    Sub NewTask()
        Dim d As New frmWorkflowTask
        Dim n As TreeNode

        If d.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then

            n = New TreeNode
            n.Text = d.txtTaskName.Text
            n.Tag = d.TaskID
            n.ImageKey = "task"
            n.SelectedImageKey = "task"
            tvwMain.Nodes("tasks").Nodes.Add(n)
            tvwMain.SelectedNode = n

        End If
        d.Dispose()
    End Sub

    ''' <summary>
    ''' Mirrors NewTask for schemas, adding the node under the "schemas" group.
    ''' </summary>
    Sub NewSchema()
        Dim d As New frmWorkflowSchema
        Dim n As TreeNode

        If d.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then

            n = New TreeNode
            n.Text = d.txtSchemaName.Text
            n.Tag = d.SchemaID
            n.ImageKey = "schema"
            n.SelectedImageKey = "schema"
            tvwMain.Nodes("schemas").Nodes.Add(n)
            tvwMain.SelectedNode = n

        End If
        d.Dispose()
    End Sub

    ''' <summary>
    ''' Only the exact string "yes" checks a box. Any other value, including blank, leaves it
    ''' unchecked.
    ''' </summary>
    Sub LoadOptions()
        chkUseDueDates.Checked = IIf(GetOption("wf_useduedates") = "yes", True, False)
        chkAllowValidateOwnWork.Checked = IIf(GetOption("wf_valownwork") = "yes", True, False)
        txtCheckoutDuration.Text = GetOption("wf_checkouttime")
        cboIndexFocus.Text = GetOption("wf_indexfocus")
        cboValidateFocus.Text = GetOption("wf_validatefocus")
    End Sub

    Sub SaveOptions()
        SetOption("wf_useduedates", IIf(chkUseDueDates.Checked, "yes", "no"))
        SetOption("wf_valownwork", IIf(chkAllowValidateOwnWork.Checked, "yes", "no"))
        SetOption("wf_checkouttime", txtCheckoutDuration.Text)
        ' A blank focus is stored as "Document Date".
        SetOption("wf_indexfocus", IIf(cboIndexFocus.Text = "", "Document Date", cboIndexFocus.Text))
        SetOption("wf_validatefocus", IIf(cboValidateFocus.Text = "", "Document Date", cboValidateFocus.Text))
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        SaveOptions()

        Me.Close()
    End Sub

    Private Sub tvwMain_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvwMain.NodeMouseDoubleClick
        ' Only level 1 nodes, the children of a group, open an editor. The parent captions tested
        ' here must match the captions added in the Load methods.
        If e.Node.Level = 1 Then
            If e.Node.Parent.Text = "Tasks" Then
                OpenTask(Val(e.Node.Tag))
            ElseIf e.Node.Parent.Text = "Schemas" Then
                ' The string tag is converted implicitly to the Integer parameter, so a tag of
                ' "12" opens ID 12.
                OpenSchema(e.Node.Tag)
            ElseIf e.Node.Parent.Text = "Users" Then
                OpenUser(e.Node.Tag)
            End If
        End If
    End Sub

    Sub OpenTask(TaskID As Integer)
        Dim d As New frmWorkflowTask

        d.TaskID = TaskID
        If d.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            ' Renames SelectedNode, so this relies on it being the node that was double-clicked.
            tvwMain.SelectedNode.Text = d.txtTaskName.Text
        End If
        d.Dispose()
    End Sub

    Sub OpenSchema(SchemaID As Integer)
        Dim d As New frmWorkflowSchema

        ' The wait cursor covers the dialog's construction and display and is reset after the
        ' dialog closes.
        Me.Cursor = Cursors.WaitCursor

        d.SchemaID = SchemaID
        If d.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            tvwMain.SelectedNode.Text = d.txtSchemaName.Text
        End If
        d.Dispose()

        Me.Cursor = Cursors.Default
    End Sub

    Sub OpenUser(UserID As Integer)
        Dim d As New frmWorkflowUser

        Me.Cursor = Cursors.WaitCursor

        d.UserID = UserID
        ' On OK nothing in the tree changes.
        If d.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then

        End If
        d.Dispose()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub txtCheckoutDuration_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCheckoutDuration.Validating
        Dim hours As Integer

        ' Val reads only the leading number, so "48h" gives 48 and "abc" gives 0. Assigning the
        ' Double to an Integer rounds it: 7.6 becomes 8, and 2.5 becomes 2 because VB rounds
        ' halves to even.
        ' Caps the value at 120 hours, so 500 is shown as 120.
        hours = Math.Max(Math.Min(Val(txtCheckoutDuration.Text), 120), -1)

        ' Only positive hours are kept. For example, "-5" clamps to -1 and "abc" gives 0, and both
        ' clear the box, so SaveOptions stores either a whole number from 1 to 120 or blank.
        If hours > 0 Then
            txtCheckoutDuration.Text = hours
        Else
            txtCheckoutDuration.Text = ""
        End If
    End Sub

    Private Sub tsbAddUser_Click(sender As Object, e As EventArgs) Handles tsbAddUser.Click
        Dim d As New frmWorkflowAddUser
        Dim SelectedUserID As Integer

        If d.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            'locate the added user in the tree
            LoadUsers()
            SelectedUserID = d.SelectedUserID
            For Each n As TreeNode In tvwMain.Nodes("users").Nodes
                ' The string tag is compared with the Integer ID after conversion. If no node
                ' matches, the selection is left unchanged.
                If n.Tag = SelectedUserID Then
                    tvwMain.SelectedNode = n
                    Exit For
                End If
            Next

            ' The user's editor opens whether or not a matching node was found.
            OpenUser(SelectedUserID)

        End If
        d.Dispose()
    End Sub
End Class
End Namespace
