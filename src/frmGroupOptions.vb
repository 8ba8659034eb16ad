#Region "Imports"
Imports System.Data.SqlClient
#End Region

Namespace BrateNo
Public Class frmGroupOptions

#Region "Fields"
    Private _isNew As Boolean   ' True if this is a new group. False if it is an existing one.
    Private _groupId As Integer ' The ID of the group being created/edited.
#End Region

#Region "Form Event Handlers"
    Private Sub frmGroupOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        updateEnabledState()

        ' Just before we show off the form to the user, we can check to see if we already have
        ' a valid GroupID set. If we don't, this is going to be a new group, and we can just load
        ' in all the customers from the Customers table.
        _isNew = (_groupId <= 0)
        ' _isNew is decided here, so LoadGroup must run before the form is shown for an edit to
        ' count as one. LoadGroup already fills the list, so it is only filled here when there is
        ' no group ID.
        If _isNew Then
            loadAllCustomers()
        End If

        ' Set focus on the Name textbox:
        txtGroupName.Select()
    End Sub

    Private Sub txtGroupName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGroupName.TextChanged
        updateEnabledState()
    End Sub

    Private Sub linkCheckAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkCheckAll.LinkClicked
        For Each item As ListViewItem In lvwCustomers.Items
            item.Checked = True
        Next
    End Sub

    Private Sub linkUncheckAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkUncheckAll.LinkClicked
        For Each item As ListViewItem In lvwCustomers.Items
            item.Checked = False
        Next
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If saveGroup() Then
            ' The Owner must be a GroupParentForm, or this cast fails after the group is already
            ' saved.
            CType(Me.Owner, GroupParentForm).LoadGroups() ' Refresh main window.
            Me.Close()
        Else
            ' Resetting DialogResult keeps the dialog open after a failed save so the user can
            ' change the name.
            Me.DialogResult = DialogResult.None
        End If

    End Sub
#End Region

#Region "Public Subroutines"
    Public Sub LoadGroup(ByVal groupId As Integer)
        Me._groupId = groupId ' In case LoadGroup is called before Form is shown.

        ' Initially load the Customers and let loadCustomersInGroup update the ListView after.
        ' This way we can load all the customers, but then check the ones that we know belong to
        ' the group being edited already.
        loadAllCustomers()

        If groupId > 0 Then
            Dim command As New OleDb.OleDbCommand
            Dim sqlString As String = "SELECT * FROM Groups WHERE GroupID = " & groupId.ToString()
            command.Connection = modMain.conMain
            command.CommandText = sqlString

            Dim reader As OleDb.OleDbDataReader = command.ExecuteReader()
            ' If no row matches, both text boxes keep their current text.
            While reader.Read
                txtGroupName.Text = reader("Name")
                txtGroupDescription.Text = reader("Description").ToString()
            End While

            reader.Close()
            command.Dispose()

            loadCustomersInGroup()
        End If

    End Sub

#End Region

#Region "Private Subroutines"
    Private Sub loadAllCustomers()
        Dim command As New OleDb.OleDbCommand
        ' Only this query passes through SQLCompat, because of the <TRUE /> token.
        Dim sqlString As String = "SELECT * FROM Customers WHERE Active = <TRUE /> ORDER BY Name"

        command.CommandText = modMain.SQLCompat(sqlString)
        command.Connection = modMain.conMain

        Dim Reader As OleDb.OleDbDataReader = command.ExecuteReader()
        Do While Reader.Read
            Dim Item As New ListViewItem
            Item.Text = Reader("Name")
            Item.Tag = Reader("CustomerId")
            lvwCustomers.Items.Add(Item)
        Loop

        Reader.Close()

        command.Dispose()
    End Sub

    Private Sub loadCustomersInGroup()
        Dim command As New OleDb.OleDbCommand
        Dim sqlString As String = " Select Customers.CustomerID" & _
        " FROM Customers INNER JOIN CustomerGroups ON Customers.CustomerID = " & _
        "CustomerGroups.CustomerID INNER JOIN Groups ON CustomerGroups.GroupID " & _
        "= Groups.GroupID WHERE CustomerGroups.GroupID = " & _groupId

        command.Connection = modMain.conMain
        command.CommandText = sqlString

        Dim reader As OleDb.OleDbDataReader = command.ExecuteReader
        Dim groupCustomerIds As New List(Of String)
        lvwCustomers.BeginUpdate()

        While reader.Read
            ' Only customers already in the list can be checked, and the list holds only active
            ' customers. Because saving replaces the whole membership, saving an edit drops
            ' members who are now inactive.
            Dim currentCustomerId As String = reader("CustomerId").ToString
            ' Does the current customer ID exist in lvwCustomers?
            For Each item As ListViewItem In lvwCustomers.Items
                ' Tag holds the raw CustomerId value, so this relies on a late-bound comparison
                ' against its string form.
                If item.Tag = currentCustomerId Then
                    item.Checked = True
                End If
            Next
        End While

        lvwCustomers.EndUpdate()

        reader.Close()

        command.Dispose()
    End Sub

    Private Function saveGroup()

        ' This check and the insert go through SqlClient on PrimaryConnectionString, while every
        ' other query uses conMain.
        Dim connection As New SqlConnection(My.Settings.PrimaryConnectionString)
        Dim command As New SqlCommand("Select GroupID From Groups where Name = @GroupName AND GroupID <> @GroupID", connection)
        command.Parameters.AddWithValue("@GroupName", txtGroupName.Text)
        command.Parameters.AddWithValue("@GroupID", _groupId)
        Dim GroupIDGet As Boolean
        connection.Open()
        Using connection

            ' ExecuteScalar returns Nothing when no group has this name.
            GroupIDGet = command.ExecuteScalar IsNot Nothing
        End Using
        connection.Close()

        ' The duplicate-name check skips the group's own row, so an edit may keep its own name
        ' but not take another group's name.
        If GroupIDGet Then
            MessageBox.Show("Group name already exists. Please choose a different group Name.", "Group Name Exists", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        If _isNew Then
            ' This is a new group.
            _groupId = insertNewGroup()
        Else
            ' Editing an existing group.
            updateExistingGroup(_groupId)
        End If

        ' Regardless of updating or inserting, we always want to go through all the items in
        ' lvwCustomers and save those that are checked in the database.
        saveSelectedCustomers()

        Return True
    End Function

    Private Function insertNewGroup() As Integer
        Dim groupId As Integer

        Dim connection As New SqlConnection(My.Settings.PrimaryConnectionString)
        Dim command As New SqlCommand("INSERT INTO Groups ([Name], [Description]) VALUES (@GroupName, @GroupDescription)", connection)

        command.Parameters.AddWithValue("@GroupName", txtGroupName.Text)
        command.Parameters.AddWithValue("@GroupDescription", txtGroupDescription.Text)
        Using connection
            connection.Open()
            command.ExecuteNonQuery()
            ' Get the GroupID of our insertion above.
            command.CommandText = "SELECT GroupID FROM Groups WHERE [Name] = @GroupName"

            groupId = Integer.Parse(command.ExecuteScalar())
        End Using

        Return groupId
    End Function

    Private Sub updateExistingGroup(ByVal groupId As Integer)
        Dim command As New OleDb.OleDbCommand("UPDATE Groups SET [Name] = ?, [Description] = ? WHERE GroupID = " & groupId, conMain)
        command.Parameters.AddWithValue("@Name", txtGroupName.Text)
        command.Parameters.AddWithValue("@Description", txtGroupDescription.Text)
        Using command
            command.ExecuteNonQuery()
        End Using
    End Sub

    Private Sub saveSelectedCustomers()

        ' First of all, remove any existing Customers in the CustomerGroups table that
        ' are associated with this group:
        deleteCustomersFromGroup(_groupId)

        Dim command As New OleDb.OleDbCommand
        command.Connection = conMain

        For Each item As ListViewItem In lvwCustomers.CheckedItems
            command.CommandText = "INSERT INTO CustomerGroups (GroupID, CustomerID) VALUES ('" & SQLSafe(CStr(_groupId), False) & _
                                               "', '" & SQLSafe(CStr(item.Tag), False) & "')"
            command.ExecuteNonQuery()
        Next

    End Sub

    Private Sub deleteCustomersFromGroup(ByVal groupId As Integer)
        Dim command As New OleDb.OleDbCommand("DELETE FROM CustomerGroups WHERE GroupID = " & groupId, conMain)
        command.ExecuteNonQuery()
    End Sub

    Private Sub updateEnabledState()
        ' Any non-empty name enables OK, including one made only of spaces. The designer limits
        ' names to 30 characters.
        Dim Valid As Boolean = txtGroupName.Text.Length > 0

        btnOK.Enabled = Valid
    End Sub
#End Region

End Class
End Namespace
