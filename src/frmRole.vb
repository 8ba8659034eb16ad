' Edits one role's name, description and permission keys, with the keys shown as a two-level tree
' of key groups and keys. For a new role, Load builds the tree. For an existing role, the caller
' runs LoadRole before showing the form, which fills the fields, builds the tree and checks the
' role's keys. OK validates the form, writes the Roles row and then brings RoleKeys in line with
' the checked key nodes. Every query runs on the shared connection modMain.conMain.
Namespace BrateNo
Public Class frmRole

    ''' <summary>
    ''' Only LoadRole sets this; it makes Load skip rebuilding the tree and makes SaveRole choose
    ''' UPDATE over INSERT.
    ''' </summary>
    Dim bEditMode As Boolean = False
    Dim lRoleID As Long
    ''' <summary>
    ''' Name as loaded, so ValidateForm can let an unchanged name through the duplicate check.
    ''' </summary>
    Dim sOrigRoleName As String = ""

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmRole_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'load keygroup tree
        If Not bEditMode Then
            ' In edit mode LoadRole has already built the tree and checked its keys, and
            ' rebuilding here would clear those checks.
            LoadKeyGroups()
            LoadKeys()
            tvPermissions.SelectedNode = tvPermissions.Nodes.Item(0)
        End If
        txtRoleName.Focus()
    End Sub

    Public Sub LoadRole(ByVal RoleID As Long)
        Dim cmdRole As New OleDb.OleDbCommand
        cmdRole.Connection = modMain.conMain
        cmdRole.CommandText = "SELECT * FROM Roles WHERE RoleID = " & RoleID
        Dim drRole As OleDb.OleDbDataReader
        drRole = cmdRole.ExecuteReader()

        If drRole.Read() Then
            ' Appending "" turns a DBNull field into an empty string instead of raising an error.
            txtRoleName.Text = drRole("RoleName") & ""
            sOrigRoleName = txtRoleName.Text
            txtDescription.Text = drRole("Description") & ""

        End If
        drRole.Close()

        ' Set before LoadRoleKeys, whose query filters on lRoleID.
        lRoleID = RoleID
        bEditMode = True

        ' The tree must exist before LoadRoleKeys, which only checks nodes already present.
        LoadKeyGroups()
        LoadKeys()
        LoadRoleKeys()
    End Sub

    Public Sub LoadKeyGroups()
        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = modMain.conMain
        cmd.CommandText = "SELECT * FROM KeyGroups ORDER BY GroupName"
        Dim dr As OleDb.OleDbDataReader
        dr = cmd.ExecuteReader
        tvPermissions.BeginUpdate()
        tvPermissions.Nodes.Clear()

        While dr.Read()
            Dim sGroupName As String = dr("GroupName") & ""
            Dim sGroupID As String = dr("KeyGroupID") & ""
            Dim tnGroup As TreeNode

            ' Groups whose license test fails get no node, so LoadKeys skips their keys with its
            ' own matching license tests.
            If sGroupName = "Workflow" And Not modMain.IsLicensedFor("WF") Then Continue While
            If sGroupName = "Auto-Torrens" And Not modMain.IsLicensedFor("AT") Then Continue While
            If sGroupName = "Marriage Licenses" And Not modMain.IsLicensedFor("ML") Then Continue While


            ' The node key and Tag are both the KeyGroupID string, which LoadKeys uses to find
            ' each key's parent.
            tnGroup = tvPermissions.Nodes.Add(sGroupID, sGroupName)
            tnGroup.Tag = sGroupID
        End While

        tvPermissions.EndUpdate()
        dr.Close()
        cmd.Dispose()
    End Sub

    Public Sub LoadKeys()
        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = modMain.conMain
        cmd.CommandText = "SELECT * FROM Keys ORDER BY KeyID"
        Dim dr As OleDb.OleDbDataReader
        dr = cmd.ExecuteReader()

        tvPermissions.BeginUpdate()

        While dr.Read()
            Dim sKeyName As String = dr("KeyName") & ""
            Dim sKeyID As String = dr("KeyID") & ""
            Dim sKeyGroupID As String = dr("KeyGroupID") & ""
            ' Looks up the parent by the node key given in LoadKeyGroups, for example group "3"
            ' for a key whose KeyGroupID is 3.
            Dim tnGroup As TreeNode = tvPermissions.Nodes(sKeyGroupID)
            Dim tnKey As TreeNode

            ' Keys are filtered by ID or by group ID so that keys of groups not shown are never
            ' attached.
            If sKeyID = "doc_export" And Not modMain.IsLicensedFor("DX") Then Continue While
            If sKeyID = "wf_access" And Not modMain.IsLicensedFor("WF") Then Continue While
            If sKeyGroupID = "11" And Not modMain.IsLicensedFor("AT") Then Continue While
            If sKeyGroupID = "10" And Not modMain.IsLicensedFor("ML") Then Continue While


            ' The KeyID string in Tag is what LoadRoleKeys and SaveRoleKeys match against.
            tnKey = tnGroup.Nodes.Add(sKeyID, sKeyName)
            tnKey.Tag = sKeyID

            ' Keys flagged Warning are drawn in red.
            If dr("Warning") Then
                tnKey.ForeColor = Color.Red
            End If


        End While

        tvPermissions.ExpandAll()
        tvPermissions.EndUpdate()
        dr.Close()
        cmd.Dispose()
    End Sub

    Public Sub LoadRoleKeys()
        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = modMain.conMain
        cmd.CommandText = "SELECT * FROM RoleKeys WHERE RoleID = " & lRoleID
        Dim dr As OleDb.OleDbDataReader
        dr = cmd.ExecuteReader()

        tvPermissions.BeginUpdate()

        While dr.Read()
            ' Each RoleKeys row is matched against every key node; Exit For leaves only the inner
            ' loop, so later groups are still scanned.
            For Each tnGroup As TreeNode In tvPermissions.Nodes
                For Each tnKey As TreeNode In tnGroup.Nodes
                    If tnKey.Tag = dr("KeyID") Then
                        ' This fires AfterCheck, but key nodes have no children, so nothing else
                        ' changes.
                        tnKey.Checked = True
                        Exit For
                    End If
                Next
            Next
        End While

        tvPermissions.EndUpdate()

        dr.Close()
    End Sub

    Public Sub SaveRole()
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim sSQL As String

        If bEditMode Then
            ' OleDb binds "?" placeholders by position, so parameters must be added as RoleName
            ' and then Description.
            sSQL = "UPDATE Roles SET [RoleName] = ?, [Description] = ? WHERE RoleID = " & lRoleID
        Else
            sSQL = "INSERT INTO Roles ([RoleName], [Description]) VALUES (?,?)"
        End If

        cmd.Connection = modMain.conMain
        cmd.CommandType = CommandType.Text
        cmd.CommandText = sSQL
        cmd.Parameters.AddWithValue("RoleName", txtRoleName.Text)
        cmd.Parameters.AddWithValue("Description", txtDescription.Text)
        cmd.ExecuteNonQuery()

        'get roleid if new
        If Not bEditMode Then
            ' The new row's ID is found by name, which ValidateForm has kept unique; the same
            ' command is reused with its parameters cleared.
            sSQL = "SELECT * FROM Roles WHERE RoleName = ?"
            cmd.CommandText = sSQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("RoleName", txtRoleName.Text)
            dr = cmd.ExecuteReader()
            If dr.Read() Then
                ' If no row is found, lRoleID keeps its earlier value.
                lRoleID = dr("RoleID")
            End If
            dr.Close()
        End If


        cmd.Dispose()
    End Sub

    Public Sub SaveRoleKeys()
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim sSQL As String

        For Each tnGroup As TreeNode In tvPermissions.Nodes
            For Each tnKey As TreeNode In tnGroup.Nodes
                ' Each key node gets a lookup; a row that exists but is unchecked is deleted, a
                ' checked key with no row is inserted, and anything else is left alone.
                sSQL = "SELECT * FROM RoleKeys WHERE RoleID = " & lRoleID & " AND KeyID = ?"
                cmd.Connection = modMain.conMain
                cmd.CommandType = CommandType.Text
                cmd.CommandText = sSQL
                cmd.Parameters.Clear()
                ' This KeyID parameter stays on the command and also feeds the DELETE or INSERT,
                ' because only CommandText changes afterward.
                cmd.Parameters.AddWithValue("KeyID", tnKey.Tag & "")
                dr = cmd.ExecuteReader()

                If dr.Read() Then
                    'if item exists, if unchecked, then delete
                    If tnKey.Checked Then
                        sSQL = ""
                    Else
                        sSQL = "DELETE FROM RoleKeys WHERE RoleID = " & lRoleID & " AND KeyID = ?"
                    End If
                Else
                    'if item doesn't exist, if checked, then add
                    If tnKey.Checked Then
                        sSQL = "INSERT INTO RoleKeys (RoleID,KeyID) VALUES (" & lRoleID & ", ?)"
                    Else
                        sSQL = ""
                    End If
                End If

                ' The reader is closed before the same command runs again.
                dr.Close()

                If Not sSQL = "" Then
                    cmd.CommandText = sSQL
                    cmd.ExecuteNonQuery()
                End If
            Next
        Next


    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If ValidateForm() Then
            ' SaveRole runs first so that a new role's lRoleID is known before its keys are saved.
            SaveRole()
            SaveRoleKeys()
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Public Function RoleExists(ByVal RoleName As String) As Boolean
        Dim cmd As New OleDb.OleDbCommand
        Dim sSQL As String
        sSQL = "SELECT * FROM Roles WHERE RoleName = ?"
        cmd.Connection = modMain.conMain
        cmd.CommandText = sSQL
        cmd.Parameters.AddWithValue("RoleName", RoleName & "")

        ' ExecuteScalar yields Nothing when no row matches, and appending "" turns that into an
        ' empty string, so no match returns False.
        If cmd.ExecuteScalar() & "" = "" Then
            Return False
        Else
            Return True
        End If
    End Function

    Public Function ValidateForm() As Boolean

        If Trim(txtRoleName.Text) = "" Then
            txtRoleName.Focus()
            MsgBox("Role name is required.  Please enter a valid name.", MsgBoxStyle.Exclamation)
            Return False
        End If

        ' In edit mode an unchanged name matches the role's own row, so only a changed name is checked.
        If RoleExists(txtRoleName.Text) And (Not bEditMode OrElse String.Compare(txtRoleName.Text, sOrigRoleName, True) <> 0) Then
            txtRoleName.Focus()
            MsgBox("Role name already exists.  Please choose another role name.", MsgBoxStyle.Exclamation)
            Return False
        End If

        Return True
    End Function

    Private Sub tvPermissions_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvPermissions.AfterCheck
        ' Checking or clearing a group sets all of its keys the same way, and each change fires
        ' this handler again for that child.
        For Each child As TreeNode In e.Node.Nodes
            child.Checked = e.Node.Checked
        Next
    End Sub

    Private Sub linkSelectAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkSelectAll.LinkClicked
        ' Only the groups are set; AfterCheck passes the state down to their keys.
        For Each group As TreeNode In tvPermissions.Nodes
            group.Checked = True
        Next
    End Sub

    Private Sub linkClear_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkClear.LinkClicked
        For Each group As TreeNode In tvPermissions.Nodes
            group.Checked = False
            ' Keys are also cleared directly, not only through AfterCheck.
            For Each child As TreeNode In group.Nodes
                child.Checked = False
            Next
        Next
    End Sub
End Class
End Namespace
