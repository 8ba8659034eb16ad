Imports System.Data.OleDb

Namespace BrateNo
Public Class frmUser

    ''' <summary>
    ''' Set to True by EditUser, and read by Load, SaveUser, LoadCashDrawers and ValidateForm to
    ''' tell an edit from a new user. EditUser fills the lists itself, so it must be called before
    ''' the form is shown for Load to skip reloading them.
    ''' </summary>
    Private bEditMode As Boolean = False
    ''' <summary>
    ''' Key of the user row that is being saved. It is set by EditUser, or after the insert in
    ''' SaveUser, and SaveUserRoles and SaveUserDepts depend on it, so SaveUser has to run first.
    ''' </summary>
    Private lUserID As Long

    ''' <summary>
    ''' The stored password value that EditUser places into both password boxes. If the text is
    ''' unchanged on save, SaveUser keeps this value instead of hashing it again.
    ''' </summary>
    Private mPassHash As String
    ''' <summary>
    ''' The name the user had when loaded, so that an edit which keeps its own name does not count
    ''' as a duplicate.
    ''' </summary>
    Private mOrigUserName As String = ""

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' For a new user the roles, departments and cash drawers are loaded here. In edit mode they
    ''' are skipped, because reloading would clear the checks and selections that EditUser already
    ''' set.
    ''' </summary>
    Private Sub frmUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If bEditMode = False Then
            LoadRoles()
            LoadDepartments()
            LoadCashDrawers()
        End If
        ' Keeps the lock checkbox in step with the radio buttons on first display, the same way
        ' the CheckedChanged handler does later.
        chkDeptFilter.Enabled = radFilterAllDepts.Checked
    End Sub

    ''' <summary>
    ''' Runs every check and gathers each failure into one warning dialog. If anything failed, the
    ''' dialog is shown, and choosing OK there lets the save go ahead anyway, so a True result does
    ''' not promise that every check passed.
    ''' </summary>
    Public Function ValidateForm() As Boolean

        Dim result As Boolean
        Dim warnList As frmWarnList = New frmWarnList

        result = True

        ' A duplicate name is flagged for a new user, or for an edit whose name differs from the
        ' loaded one, ignoring case. For example, renaming "bob" to "Bob" is not flagged. Because
        ' And does not short-circuit, UserExists queries the database on every call.
        If UserExists(txtUsername.Text) = True And (bEditMode = False OrElse String.Compare(txtUsername.Text, mOrigUserName, True) <> 0) Then
            warnList.AddWarning("User name already exists.", True)
            result = False
        End If

        If Trim(txtUsername.Text) = "" Then
            warnList.AddWarning("User name must not be blank.", True)
            result = False
        End If

        If txtPassword.Text <> txtConfirmPassword.Text Then
            warnList.AddWarning("Passwords entered do not match.", True)
            result = False
        End If

        If lvwRoles.CheckedItems.Count = 0 Then
            warnList.AddWarning("User has not been assigned any roles.", False)
            result = False
        End If

        If cboPrimaryDept.SelectedItem Is Nothing = True Then
            warnList.AddWarning("No primary department has been selected for this user.", True)
            result = False
        End If

        ' The result becomes True only when the user confirms the warning list with OK.
        If result = False Then
            If warnList.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                result = True
            End If
        End If

        Return result

    End Function

    ''' <summary>
    ''' Loads one user into the form and switches it to edit mode. It then refills the role,
    ''' department and cash drawer lists and marks this user's entries in them.
    ''' </summary>
    Public Sub EditUser(ByVal UserID As Long)

        Dim comm As OleDbCommand = New OleDbCommand
        Dim reader As OleDbDataReader
        Dim strSQL As String

        Dim vDefault As Object
        Dim vWorkflow As Object

        comm.Connection = conMain

        strSQL = "SELECT * FROM Users WHERE UserID = " & UserID

        comm.CommandText = strSQL

        reader = comm.ExecuteReader

        ' Appending "" turns a DBNull text column into an empty string. If no row matches, the
        ' fields keep their current values, but the form still enters edit mode.
        If reader.Read Then
            txtUsername.Text = reader.Item("UserName") & ""
            mOrigUserName = txtUsername.Text
            txtFullname.Text = reader.Item("FullName") & ""
            txtTitle.Text = reader.Item("Title") & ""
            txtPassword.Text = ""
            txtConfirmPassword.Text = txtPassword.Text

            chkActive.Checked = reader.Item("Active")
            chkRequireReceiptLogin.Checked = reader.Item("RequireReceiptLogin")

            ' The workflow and lock-filter columns may be NULL, which is read as unchecked.
            vWorkflow = reader.Item("WorkflowEnabled")
            chkEnableWorkflow.Checked = IIf(IsDBNull(vWorkflow), False, vWorkflow)

            vDefault = reader.Item("LockDeptFilter")
            chkDeptFilter.Checked = IIf(IsDBNull(vDefault), False, vDefault)

            ' Both boxes show the stored hash, so an untouched password compares equal to
            ' mPassHash in SaveUser and is not rehashed.
            mPassHash = reader.Item("Password") & ""
            txtPassword.Text = mPassHash
            txtConfirmPassword.Text = mPassHash
        End If

        reader.Close()

        lUserID = UserID
        bEditMode = True

        LoadRoles()
        LoadUserRoles(UserID)

        LoadDepartments()
        LoadUserDepartments(UserID)

        LoadCashDrawers()
        LoadUserCashDrawers(UserID)

        ' The option "no" means documents are not filtered by department. Any other value,
        ' including no stored option, selects the current-department radio.
        If GetOptionByUser("filter_docs_by_dept", lUserID) = "no" Then
            radFilterAllDepts.Checked = True
        Else
            radFilterCurrentDept.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Inserts or updates the Users row from the form and then stores the per-user department
    ''' filter option. For a new user, it reads back the new key into lUserID.
    ''' </summary>
    Public Sub SaveUser()

        Dim comm As New OleDbCommand
        Dim reader As OleDbDataReader
        Dim strSQL As String
        Dim strPassword As String
        Dim cashDrawer As NameValuePair = cboCashDrawer.SelectedItem

        ' Example: if the text still equals mPassHash, it is stored as it is. If it was changed to
        ' "abc", the MD5 hash of "abc" is stored.
        If bEditMode = True Then
            If txtPassword.Text <> mPassHash Then
                strPassword = GetMD5Hash(txtPassword.Text)
            Else
                strPassword = mPassHash
            End If
        Else
            strPassword = GetMD5Hash(txtPassword.Text)
        End If

        ' An empty password box always stores an empty value, overriding either branch above.
        If txtPassword.Text = "" Then strPassword = ""

        comm.CommandType = CommandType.Text

        If bEditMode = True Then
            strSQL = "UPDATE Users SET " & _
                "[UserName] = ?, " & _
                "[Password] = ?, " & _
                "[FullName] = ?, " & _
                "[Title] = ?, " & _
                "[Active] = ?, " & _
                "[RequireReceiptLogin] = ?, " & _
                "[WorkflowEnabled] = ?, " & _
                "[CashDrawerID] = ?, " & _
                "[LockDeptFilter] = ? " & _
                "WHERE UserID = ?"
        Else
            strSQL = "INSERT INTO Users " & _
                "([UserName], " & _
                "[Password], " & _
                "[FullName], " & _
                "[Title], " & _
                "[Active], " & _
                "[RequireReceiptLogin], " & _
                "[WorkflowEnabled], " & _
                "[CashDrawerID], " & _
                "[LockDeptFilter]) " & _
                "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)"
        End If

        ' OleDb binds ? placeholders by position, so these names do not matter and the order must
        ' match the column order in both statements.
        comm.Parameters.AddWithValue("0", txtUsername.Text)
        comm.Parameters.AddWithValue("1", strPassword)
        comm.Parameters.AddWithValue("2", txtFullname.Text)
        comm.Parameters.AddWithValue("3", txtTitle.Text)
        ' The boolean tokens are passed through SQLCompat before being bound, the same way the
        ' literal SQL elsewhere in this form is.
        comm.Parameters.AddWithValue("4", SQLCompat(IIf(chkActive.Checked = True, "<TRUE />", "<FALSE />")))
        comm.Parameters.AddWithValue("5", SQLCompat(IIf(chkRequireReceiptLogin.Checked = True, "<TRUE />", "<FALSE />")))
        comm.Parameters.AddWithValue("6", SQLCompat(IIf(chkEnableWorkflow.Checked = True, "<TRUE />", "<FALSE />")))
        ' With no drawer selected, 0 is stored. Val also gives 0 for a value that is not numeric.
        If cashDrawer IsNot Nothing Then
            comm.Parameters.AddWithValue("7", Val(cashDrawer.Value & ""))
        Else
            comm.Parameters.AddWithValue("7", 0)
        End If
        comm.Parameters.AddWithValue("8", SQLCompat(IIf(chkDeptFilter.Checked = True, "<TRUE />", "<FALSE />")))
        ' Only the UPDATE has a tenth placeholder, the UserID in its WHERE clause.
        If bEditMode = True Then comm.Parameters.AddWithValue("9", lUserID)
        comm.Connection = conMain

        comm.CommandText = strSQL
        comm.ExecuteNonQuery()

        ' The new key is found again by user name, which depends on names being unique. If no row
        ' is returned, lUserID keeps its previous value.
        If bEditMode = False Then
            strSQL = "SELECT * FROM Users WHERE UserName = ?"
            comm.CommandText = strSQL
            comm.Parameters.Clear()
            comm.Parameters.AddWithValue("0", txtUsername.Text)

            reader = comm.ExecuteReader()

            If reader.Read Then
                lUserID = reader.Item("UserID")
            End If

            reader.Close()
        End If

        SetOptionByUser("filter_docs_by_dept", lUserID, IIf(radFilterCurrentDept.Checked = True, "yes", "no"))

    End Sub

    ''' <summary>
    ''' Makes UserRoles match the checked roles. For each role it reads the existing link and then
    ''' inserts, deletes or does nothing: checked and missing means insert, unchecked and present
    ''' means delete.
    ''' </summary>
    Public Sub SaveUserRoles()

        Dim comm As New OleDbCommand
        Dim reader As OleDbDataReader
        Dim strSQL As String

        Dim lvwItem As ListViewItem
        For Each lvwItem In lvwRoles.Items
            ' Tag holds the RoleID set by LoadRoles.
            strSQL = "SELECT * FROM UserRoles WHERE UserID = " & lUserID & " AND RoleID = " & lvwItem.Tag
            comm.Connection = conMain
            comm.CommandType = CommandType.Text

            comm.CommandText = strSQL
            reader = comm.ExecuteReader
            If reader.Read = True Then
                If lvwItem.Checked = True Then
                    strSQL = ""
                Else
                    strSQL = "DELETE FROM UserRoles WHERE UserID = " & lUserID & " AND RoleID = " & lvwItem.Tag
                End If
            Else
                If lvwItem.Checked = True Then
                    strSQL = "INSERT INTO UserRoles (UserID, RoleID) VALUES (" & lUserID & ", " & lvwItem.Tag & ")"
                Else
                    strSQL = ""
                End If
            End If
            ' The reader is closed before the same command runs the insert or delete on the
            ' connection.
            reader.Close()

            If strSQL <> "" Then
                comm.CommandText = strSQL
                comm.ExecuteNonQuery()
            End If
        Next lvwItem

    End Sub

    ''' <summary>
    ''' Replaces every UserDept row for the user. The checked departments are reinserted, and the
    ''' one matching the primary department is marked as Default.
    ''' </summary>
    Public Sub SaveUserDepts()

        Dim comm As New OleDbCommand
        Dim lvwItem As ListViewItem
        Dim nvpPrimaryDept As NameValuePair
        Dim strSQL As String
        Dim bDefault As Boolean

        strSQL = "DELETE FROM UserDept WHERE UserID = " & lUserID

        comm.Connection = conMain

        comm.CommandText = strSQL
        comm.ExecuteNonQuery()

        For Each lvwItem In lvwSecondaryDepts.CheckedItems
            ' The primary department is read again on every pass. An item whose Tag equals its
            ' Value, such as 4 and 4, gets SQL_TRUE and the others get SQL_FALSE.
            nvpPrimaryDept = cboPrimaryDept.SelectedItem

            If Val(lvwItem.Tag) = Val(nvpPrimaryDept.Value) Then
                bDefault = True
            Else
                bDefault = False
            End If

            strSQL = "INSERT INTO UserDept ([UserID], [DeptID], [Default]) VALUES (" & lUserID & ", " & _
                "" & Val(lvwItem.Tag) & ", " & _
                "" & IIf(bDefault = True, SQL_TRUE, SQL_FALSE) & "" & _
                ")"

            comm.CommandText = SQLCompat(strSQL)
            comm.ExecuteNonQuery()
        Next lvwItem

        comm.Dispose()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validation comes first, and the saves run in the order the key requires. SaveUser sets
    ''' lUserID for a new user before the roles and departments use it.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If ValidateForm() = True Then
            SaveUser()
            SaveUserRoles()
            SaveUserDepts()
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fills the role list unchecked. Each item's Tag keeps the RoleID, which LoadUserRoles and
    ''' SaveUserRoles match against.
    ''' </summary>
    Public Sub LoadRoles()

        Dim comm As New OleDbCommand
        Dim reader As OleDbDataReader
        Dim strSQL As String

        comm.Connection = conMain

        strSQL = "SELECT * FROM Roles ORDER BY RoleName"

        comm.CommandText = strSQL

        reader = comm.ExecuteReader

        lvwRoles.BeginUpdate()
        lvwRoles.Items.Clear()

        Do While reader.Read
            Dim newItem As New ListViewItem
            With newItem
                .Text = reader.Item("RoleName")
                .Tag = reader.Item("RoleID")
                .ImageIndex = 0
            End With
            lvwRoles.Items.Add(newItem)
        Loop

        lvwRoles.EndUpdate()

        reader.Close()

    End Sub

    ''' <summary>
    ''' Checks each role linked to the user. Every database row scans the list until the first item
    ''' whose Tag equals its RoleID.
    ''' </summary>
    Public Sub LoadUserRoles(ByVal UserID As Long)

        Dim comm As New OleDbCommand
        Dim reader As OleDbDataReader
        Dim strSQL As String

        comm.Connection = conMain

        strSQL = "SELECT Roles.RoleName, Roles.RoleID FROM Roles INNER JOIN UserRoles ON Roles.RoleID = UserRoles.RoleID WHERE UserRoles.UserID = " & UserID

        comm.CommandText = strSQL

        reader = comm.ExecuteReader

        lvwRoles.BeginUpdate()

        Do While reader.Read
            Dim lvwItem As ListViewItem
            For Each lvwItem In lvwRoles.Items
                If lvwItem.Tag = reader.Item("RoleID") Then
                    lvwItem.Checked = True
                    Exit For
                End If
            Next lvwItem
        Loop

        lvwRoles.EndUpdate()

        reader.Close()

    End Sub

    ''' <summary>
    ''' Fills the primary combo and the secondary list from the same rows. The combo holds
    ''' NameValuePair items with the numeric DeptID, and the list Tag holds the raw DeptID.
    ''' </summary>
    Public Sub LoadDepartments()

        Dim comm As New OleDbCommand
        Dim reader As OleDbDataReader
        Dim strSQL As String

        comm.Connection = conMain

        strSQL = "SELECT * FROM Departments ORDER BY DeptName"

        comm.CommandText = strSQL

        reader = comm.ExecuteReader

        cboPrimaryDept.BeginUpdate()
        cboPrimaryDept.Items.Clear()
        cboPrimaryDept.DisplayMember = "Name"
        cboPrimaryDept.ValueMember = "Value"

        lvwSecondaryDepts.BeginUpdate()
        lvwSecondaryDepts.Items.Clear()

        Do While reader.Read
            Dim newListItem As New ListViewItem
            Dim newNVP As New NameValuePair(reader.Item("DeptName") & "", Val(reader.Item("DeptID") & ""))
            With newListItem
                .Text = reader.Item("DeptName")
                .Tag = reader.Item("DeptID")
                .ImageIndex = 0
            End With
            lvwSecondaryDepts.Items.Add(newListItem)
            cboPrimaryDept.Items.Add(newNVP)
        Loop

        lvwSecondaryDepts.EndUpdate()
        cboPrimaryDept.EndUpdate()

        reader.Close()

    End Sub

    ''' <summary>
    ''' Lists only active drawers by name. For a new user, it then preselects a default drawer.
    ''' </summary>
    Public Sub LoadCashDrawers()

        Dim comm As New OleDbCommand
        Dim reader As OleDbDataReader
        Dim strSQL As String

        comm.Connection = conMain

        strSQL = "SELECT * FROM CashDrawers WHERE Active = <TRUE /> ORDER BY Name"

        comm.CommandText = SQLCompat(strSQL)

        reader = comm.ExecuteReader

        cboCashDrawer.BeginUpdate()
        cboCashDrawer.Items.Clear()
        cboCashDrawer.DisplayMember = "Name"
        cboCashDrawer.ValueMember = "Value"

        Do While reader.Read
            Dim nvpDrawer As New NameValuePair(reader.Item("Name") & "", Val(reader.Item("CashDrawerID") & ""))
            cboCashDrawer.Items.Add(nvpDrawer)
        Loop

        cboCashDrawer.EndUpdate()

        reader.Close()

        If bEditMode = False Then LoadDefaultCashDrawer()

    End Sub

    ''' <summary>
    ''' The active drawer with the lowest CashDrawerID becomes the default. It is chosen by setting
    ''' the combo text to its name, and nothing changes when there is no active drawer.
    ''' </summary>
    Public Sub LoadDefaultCashDrawer()

        Dim comm As New OleDbCommand
        Dim reader As OleDbDataReader
        Dim strSQL As String
        Dim nvpDefault As NameValuePair

        comm.Connection = conMain

        strSQL = "SELECT TOP 1 * FROM CashDrawers WHERE Active = <TRUE /> ORDER BY CashDrawerID"

        comm.CommandText = SQLCompat(strSQL)

        reader = comm.ExecuteReader

        If reader.Read Then
            nvpDefault = New NameValuePair(reader.Item("Name") & "", Val(reader.Item("CashDrawerID") & ""))
        End If
        If nvpDefault IsNot Nothing Then cboCashDrawer.Text = nvpDefault.Name

        reader.Close()

    End Sub

    ''' <summary>
    ''' Checks the user's departments in the secondary list. The row marked Default sets the primary
    ''' combo by name, which raises SelectedIndexChanged when the selection changes.
    ''' </summary>
    Public Sub LoadUserDepartments(ByVal UserID As Integer)

        Dim comm As New OleDbCommand
        Dim reader As OleDbDataReader
        Dim strSQL As String

        comm.Connection = conMain

        strSQL = "SELECT Departments.DeptName, Departments.DeptID, UserDept.[Default] FROM Departments INNER JOIN UserDept ON Departments.DeptID = UserDept.DeptID WHERE UserDept.UserID = " & UserID

        comm.CommandText = strSQL

        reader = comm.ExecuteReader

        lvwSecondaryDepts.BeginUpdate()

        Do While reader.Read
            Dim lvwItem As ListViewItem
            For Each lvwItem In lvwSecondaryDepts.Items
                If lvwItem.Tag = reader.Item("DeptID") Then
                    lvwItem.Checked = True
                    Exit For
                End If
            Next lvwItem
            If reader.Item("Default") = SQL_TRUE Then
                cboPrimaryDept.Text = reader.Item("DeptName")
            End If
        Loop

        lvwSecondaryDepts.EndUpdate()

        reader.Close()

    End Sub

    ''' <summary>
    ''' ExecuteScalar gives the first column of the first matching row, or Nothing when no row
    ''' matches. Appending "" turns Nothing into an empty string, so any matched row whose first
    ''' column is not empty returns True.
    ''' </summary>
    Public Function UserExists(ByVal UserName As String) As Boolean
        Dim comm As New OleDbCommand
        Dim result As Object
        Dim strSQL As String

        strSQL = "SELECT * FROM Users WHERE UserName = ?"

        comm.Connection = conMain

        comm.CommandText = strSQL
        comm.Parameters.AddWithValue("0", UserName & "")

        result = comm.ExecuteScalar

        If result & "" = "" Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Puts the cursor in the user name box each time the form becomes active.
    ''' </summary>
    Private Sub frmUser_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        txtUsername.Focus()
    End Sub


    ''' <summary>
    ''' Keeps the primary department checked. For example, with primary DeptID 4, unchecking the
    ''' item whose Tag is 4 checks it again at once.
    ''' </summary>
    Private Sub lvwSecondaryDepts_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvwSecondaryDepts.ItemChecked
        Dim nvp As NameValuePair
        Dim lPrimary As Integer
        If cboPrimaryDept.SelectedItem Is Nothing = False Then
            nvp = cboPrimaryDept.SelectedItem
            lPrimary = Val(nvp.Value)
            If Val(e.Item.Tag) = lPrimary Then
                e.Item.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Choosing a primary department also checks it in the secondary list, so that SaveUserDepts
    ''' inserts it with the Default flag.
    ''' </summary>
    Private Sub cboPrimaryDept_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPrimaryDept.SelectedIndexChanged
        Dim lvwItem As ListViewItem
        Dim nvp As NameValuePair
        If cboPrimaryDept.SelectedItem Is Nothing = False Then
            nvp = cboPrimaryDept.SelectedItem
            For Each lvwItem In lvwSecondaryDepts.Items
                If Val(lvwItem.Tag) = Val(nvp.Value) Then
                    lvwItem.Checked = True
                    Exit For
                End If
            Next lvwItem
        End If
    End Sub

    ''' <summary>
    ''' Joins the user's CashDrawerID to the drawer and selects that drawer by name. A drawer that
    ''' is not active is not in the combo list loaded by LoadCashDrawers.
    ''' </summary>
    Public Sub LoadUserCashDrawers(ByVal UserID As Integer)

        Dim comm As New OleDbCommand
        Dim reader As OleDbDataReader
        Dim strSQL As String

        comm.Connection = conMain

        strSQL = "SELECT CashDrawers.CashDrawerID, CashDrawers.Name, Users.UserID FROM CashDrawers LEFT JOIN Users ON Users.CashDrawerID = CashDrawers.CashDrawerID WHERE UserID = " & UserID

        comm.CommandText = strSQL

        reader = comm.ExecuteReader

        If reader.Read Then
            cboCashDrawer.Text = reader.Item("Name")
        End If

        reader.Close()

    End Sub

    ''' <summary>
    ''' The lock checkbox can be changed only while the all-departments filter is chosen.
    ''' </summary>
    Private Sub radFilterAllDepts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radFilterAllDepts.CheckedChanged
        chkDeptFilter.Enabled = radFilterAllDepts.Checked = True
    End Sub

    ''' <summary>
    ''' Choosing the current-department filter also clears the lock. As a result, LockDeptFilter is
    ''' saved as True only together with the all-departments option.
    ''' </summary>
    Private Sub radFilterCurrentDept_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radFilterCurrentDept.CheckedChanged
        If radFilterCurrentDept.Checked = True Then chkDeptFilter.Checked = False
    End Sub

End Class
End Namespace
