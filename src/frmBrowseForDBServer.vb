' Lets the user pick a SQL Server instance and one of its databases from a tree. On load, a
' background worker enumerates available servers through SMO, and each server becomes a root node
' with a placeholder child so it can be expanded. Expanding a server starts a second worker that
' appends that server's databases to a shared table; its completion handler then swaps the
' placeholder for database nodes. The chosen pair is exposed through SelectedServer and
' SelectedDatabase.
Imports Microsoft.SqlServer.Management.Common
Imports Microsoft.SqlServer.Management.Smo

Namespace BrateNo
Public Class frmBrowseForDBServer

    Private WithEvents _ServerLoader As New System.ComponentModel.BackgroundWorker
    Private WithEvents _DatabaseLoader As New System.ComponentModel.BackgroundWorker
    Private _Servers As New DataTable
    ''' <summary>
    ''' Rows from every expanded server accumulate here and are never removed, so readers must
    ''' filter by ServerName.
    ''' </summary>
    Private _Databases As New DataTable

    Friend SelectedServer As String
    Friend SelectedDatabase As String

    Private Sub frmBrowseForDBServer_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        _Databases.Columns.Add("ServerName")
        _Databases.Columns.Add("DatabaseName")
        pbLoading.Visible = True
        _ServerLoader.RunWorkerAsync()

    End Sub

    Sub LoadServers()
        ' Sorting the default view and copying it with ToTable yields a table whose row order
        ' follows Name, so server nodes appear alphabetically.
        _Servers = SmoApplication.EnumAvailableSqlServers()
        _Servers.DefaultView.Sort = "Name"
        _Servers = _Servers.DefaultView.ToTable
    End Sub

    Sub LoadDatabases(server As String)
        Dim srv As New Server(server)
        Dim svrConnection As New ServerConnection
        svrConnection.ServerInstance = server
        ' A one-second timeout keeps an unreachable server from holding the worker for long.
        svrConnection.ConnectTimeout = 1

        ' Any failure, including a failed connect, is swallowed, so that server simply ends up
        ' with no database nodes.
        Try
            svrConnection.Connect()

            For Each db As Database In srv.Databases
                Dim dr As Data.DataRow = _Databases.NewRow
                dr("ServerName") = server
                dr("DatabaseName") = db.Name
                _Databases.Rows.Add(dr)
            Next

        Catch ex As Exception

        Finally
            ' Both the explicit connection and the one owned by srv are closed whether or not the
            ' listing succeeded.
            svrConnection.Disconnect()
            srv.ConnectionContext.Disconnect()
        End Try

    End Sub

    Private Sub _ServerLoader_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _ServerLoader.DoWork
        LoadServers()
    End Sub

    Private Sub _ServerLoader_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _ServerLoader.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            pbLoading.Visible = False
            MessageBox.Show(e.Error.Message)
            Exit Sub
        End If

        For Each row As Data.DataRow In _Servers.Rows
            Dim _newNode As New TreeNode(row("Name"))
            _newNode.ImageKey = "computer"
            _newNode.SelectedImageKey = "computer"
            ' The child keyed "-loading-" makes the node expandable and is what BeforeExpand looks
            ' for.
            _newNode.Nodes.Add("-loading-", "loading...", "database", "database")
            tvwServers.Nodes.Add(_newNode)
        Next

        pbLoading.Visible = False
    End Sub

    Private Sub tvwServers_BeforeExpand(sender As Object, e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvwServers.BeforeExpand
        ' Only a node whose sole child is the placeholder starts a load; once the placeholder has
        ' been replaced, later expands just reuse the existing nodes.
        If e.Node.Nodes.Count = 1 Then
            If e.Node.Nodes("-loading-") IsNot Nothing Then
                ' Disabling the tree stops a second expand from calling RunWorkerAsync while the
                ' worker is still busy.
                tvwServers.Enabled = False
                pbLoading.Visible = True
                ' The node goes in as the argument and is returned as Result, so the completion
                ' handler knows which server to fill.
                _DatabaseLoader.RunWorkerAsync(e.Node)
            End If
        End If
    End Sub

    Private Sub _DatabaseLoader_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _DatabaseLoader.DoWork
        LoadDatabases(CType(e.Argument, TreeNode).Text)
        e.Result = e.Argument
    End Sub

    Private Sub _DatabaseLoader_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _DatabaseLoader.RunWorkerCompleted
        Dim _srvnode As TreeNode = e.Result
        ' Removes the placeholder before the real database nodes are added.
        _srvnode.Nodes.Clear()

        For Each row As Data.DataRow In _Databases.Rows
            If row("ServerName") = _srvnode.Text Then
                Dim _newNode As New TreeNode(row("DatabaseName"))
                _newNode.ImageKey = "Database"
                _newNode.SelectedImageKey = "Database"
                _srvnode.Nodes.Add(_newNode)
            End If
        Next

        pbLoading.Visible = False
        tvwServers.Enabled = True

    End Sub

    Private Sub tvwServers_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles tvwServers.AfterSelect
        ' Level 1 nodes are the children of server roots, meaning databases or the placeholder,
        ' which is excluded by its text.
        If e.Node.Level = 1 And e.Node.Text <> "loading..." Then
            btnSelect.Enabled = True
        Else
            btnSelect.Enabled = False
        End If
    End Sub

    Private Sub btnSelect_Click(sender As System.Object, e As System.EventArgs) Handles btnSelect.Click
        ' The button is only enabled for level 1 nodes, so Parent is always the server node.
        SelectedServer = tvwServers.SelectedNode.Parent.Text
        SelectedDatabase = tvwServers.SelectedNode.Text
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub tvwServers_DoubleClick(sender As Object, e As EventArgs) Handles tvwServers.DoubleClick
        ' Double-clicking before anything is selected leaves SelectedNode empty.
        If tvwServers.SelectedNode Is Nothing Then Exit Sub

        If tvwServers.SelectedNode.Level = 1 Then
            SelectedServer = tvwServers.SelectedNode.Parent.Text
            SelectedDatabase = tvwServers.SelectedNode.Text
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

End Class
End Namespace
