' Shows the departments stored in the database in a list view and lets the user add, edit or
' delete them. LoadDepts fills the list when the form loads and puts each department's DeptID in
' the item's Tag. The edit and delete paths read that Tag to get the ID they pass on. Deleting
' first checks IsDeptAssociated, then asks for confirmation, then calls DeleteDepartment and
' removes the item. Edit and Delete are enabled only while exactly one item is selected.
Imports System.Data.OleDb
Imports BrateNo

Namespace BrateNo
Public Class frmDepartments

    Public Sub LoadDepts()
        Dim conMain As New OleDbConnection
        Dim cmdMain As New OleDbCommand
        Dim drMain As OleDbDataReader = Nothing
        Dim sSQL As String

        ' Clearing first lets LoadDepts be called again to refresh the list without adding
        ' duplicate rows.
        lvwDepartments.Items.Clear()

        ' Sorting by DeptName sets the display order, and each returned row becomes one list item.
        sSQL = "SELECT * FROM Departments ORDER BY DeptName"

        conMain.ConnectionString = DBConStr
        Try
        conMain.Open()

        cmdMain.Connection = conMain
        cmdMain.CommandText = sSQL

        drMain = cmdMain.ExecuteReader()
        While drMain.Read
            Dim itmX As New ListViewItem

            itmX.Text = drMain("DeptName")
            ' The edit and delete paths read this Tag back, so it must keep holding the
            ' department's DeptID.
            itmX.Tag = drMain("DeptID")
            itmX.ImageIndex = 0

            lvwDepartments.Items.Add(itmX)
        End While
        Finally
        ' The reader is still Nothing if Open or ExecuteReader threw, so it is checked before
        ' closing; the Finally block releases the connection even when loading fails.
        If drMain IsNot Nothing Then drMain.Close()

        cmdMain.Dispose()
        conMain.Close()
        conMain.Dispose()
        End Try
    End Sub

    Private Sub frmDepartments_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDepts()
        UpdateEnabledState()

    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        OpenSelectedDept()

    End Sub

    Private Sub lvwDepartments_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwDepartments.DoubleClick

        OpenSelectedDept()

    End Sub

    Public Sub OpenSelectedDept()
        ' Acting only on exactly one selection matches UpdateEnabledState, so a double-click on
        ' several selected items does nothing.
        If lvwDepartments.SelectedItems.Count = 1 Then

            Dim itmX As ListViewItem = lvwDepartments.SelectedItems(0)
            Dim fodOptions As New frmDeptOptions()

            ' LoadDept is called before ShowDialog so the dialog opens for the chosen department;
            ' ShowDialog(Me) blocks until it closes.
            fodOptions.LoadDept(itmX.Tag)

            fodOptions.ShowDialog(Me)

        End If
    End Sub

    Private Sub lvwDepartments_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwDepartments.SelectedIndexChanged

        UpdateEnabledState()

    End Sub

    Public Sub UpdateEnabledState()
        Dim lngCount As Integer = lvwDepartments.SelectedItems.Count

        ' Both actions work on a single department, so zero or several selected items disable
        ' them.
        btnEdit.Enabled = (lngCount = 1)
        btnDelete.Enabled = (lngCount = 1)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim fodOptions As New frmDeptOptions()

        fodOptions.ShowDialog(Me)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteSelectedDept()
    End Sub

    Public Sub DeleteSelectedDept()
        If lvwDepartments.SelectedItems.Count = 1 Then
            Dim itmX As ListViewItem = lvwDepartments.SelectedItems(0)
            Dim lngDeptID As Integer

            ' Val turns the stored Tag back into a number; for example, a Tag of 7 gives 7.
            lngDeptID = Val(itmX.Tag)

            If IsDeptAssociated(lngDeptID) Then
                MessageBox.Show("This department is associated with one or more documents/users/instruments and cannot be deleted.", "Delete Department", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                Dim drgResult As DialogResult
                ' Button2 makes No the default, so pressing Enter does not delete.
                drgResult = MessageBox.Show("Do you want to permanently delete this department?", "Delete Department", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

                If drgResult = Windows.Forms.DialogResult.Yes Then
                    DeleteDepartment(lngDeptID)
                    ' The item is removed directly so the list matches the database without a full
                    ' reload.
                    itmX.Remove()
                End If
            End If


        End If
    End Sub

    Public Function IsDeptAssociated(ByVal DeptID As Integer) As Boolean
        Dim conMain As New OleDbConnection
        Dim cmdMain As New OleDbCommand
        Dim sSQL As String
        Dim lngTotal As Integer

        conMain.ConnectionString = DBConStr
        conMain.Open()

        cmdMain.Connection = conMain
        ' One positional parameter is added once and reused by all three queries, because each
        ' query has a single ? placeholder.
        cmdMain.Parameters.AddWithValue("?", DeptID)

        sSQL = "SELECT COUNT(*) AS RecCount FROM Documents WHERE DepartmentID = ?"
        cmdMain.CommandText = sSQL
        ' Appending "" turns a Nothing result into an empty string, which Val reads as 0. The
        ' counts are summed, so 2 documents, 0 users and 1 instrument give 3.
        lngTotal += Val(cmdMain.ExecuteScalar() & "")

        sSQL = "SELECT COUNT(*) AS RecCount FROM UserDept WHERE DeptID = ?"
        cmdMain.CommandText = sSQL
        lngTotal += Val(cmdMain.ExecuteScalar() & "")

        sSQL = "SELECT COUNT(*) AS RecCount FROM DeptInstruments WHERE DeptID = ?"
        cmdMain.CommandText = sSQL
        lngTotal += Val(cmdMain.ExecuteScalar() & "")

        cmdMain.Dispose()
        conMain.Close()
        conMain.Dispose()

        If lngTotal > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Sub DeleteDepartment(ByVal DeptID As Integer)
        Dim conMain As New OleDbConnection
        Dim cmdMain As New OleDbCommand
        Dim sSQL As String

        conMain.ConnectionString = DBConStr
        Try
        conMain.Open()

        cmdMain.Connection = conMain
        ' The same parameter serves both DELETE statements, which run in order: the Departments
        ' row first, then its Options rows.
        cmdMain.Parameters.AddWithValue("?", DeptID)

        sSQL = "DELETE FROM Departments WHERE DeptID = ?"
        cmdMain.CommandText = sSQL
        cmdMain.ExecuteNonQuery()

        sSQL = "DELETE FROM Options WHERE DeptID = ?"
        cmdMain.CommandText = sSQL
        cmdMain.ExecuteNonQuery()

        Finally
        cmdMain.Dispose()
        conMain.Close()
        conMain.Dispose()
        End Try
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
