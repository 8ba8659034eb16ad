' Manages the list of cash drawers: LoadCashDrawers fills the list view from the CashDrawers
' table, and the add, edit and delete actions open frmCashDrawerDetails or run SQL, then reload or
' trim the list. Each database routine opens its own OleDb connection from DBConStr and closes it
' before returning, so no connection is shared between calls. Edit and delete act on the single
' selected row, whose CashDrawerID is carried in the item's Tag. UpdateSelectedStatus keeps those
' buttons enabled only while exactly one row is selected, and deletion is gated by checks for
' linked users and receipts.
Imports System.Data.OleDb

Namespace BrateNo
Public Class frmCashDrawers

    ''' <summary>
    ''' Rebuilds the list from scratch each time, so it serves as the refresh after an add, an edit,
    ''' a deactivation or a change of the inactive filter.
    ''' </summary>
    Public Sub LoadCashDrawers()
        Dim cnn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim rdr As OleDbDataReader
        Dim lvi As ListViewItem
        Dim sSQL As String

        lvwCashDrawers.Items.Clear()

        cnn.ConnectionString = DBConStr
        cnn.Open()

        cmd.Connection = cnn
        ' With the box unchecked, only active drawers are read; checked, every drawer is shown.
        ' The query text goes through SQLCompat before it runs.
        If chkShowInactive.Checked Then
            sSQL = "SELECT * FROM CashDrawers ORDER BY Name"
        Else
            sSQL = "SELECT * FROM CashDrawers WHERE Active = <TRUE /> ORDER BY Name"
        End If
        cmd.CommandText = SQLCompat(sSQL)
        rdr = cmd.ExecuteReader()

        Do While rdr.Read()
            lvi = New ListViewItem()

            ' Appending "" turns a null column into an empty string, so the assignment does not
            ' fail.
            lvi.Text = rdr("Name") & ""
            lvi.SubItems.Add(rdr("Workstation") & "")
            lvi.SubItems.Add(rdr("Active") & "")
            ' The Tag holds the key that edit and delete later read back from the selected item.
            lvi.Tag = rdr("CashDrawerID")

            ' Inactive drawers only appear while the inactive filter is on, and they are drawn in
            ' grey to set them apart.
            If rdr("Active") = False Then
                lvi.ForeColor = Drawing.Color.Silver
            End If

            lvwCashDrawers.Items.Add(lvi)
        Loop

        rdr.Close()
        cmd.Dispose()
        cnn.Close()
        cnn.Dispose()
    End Sub

    ''' <summary>
    ''' Example: with two rows selected the count is 2, so Edit and Delete are both disabled.
    ''' DeleteSelected relies on this to find a selected item at index 0.
    ''' </summary>
    Public Sub UpdateSelectedStatus()
        Dim bActive As Boolean
        bActive = False
        If lvwCashDrawers.SelectedItems.Count = 1 Then
            bActive = True
        End If

        btnEdit.Enabled = bActive
        btnDelete.Enabled = bActive
    End Sub

    Private Sub frmCashDrawers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Loading comes first, and no row is selected afterwards, so the buttons start disabled.
        Call LoadCashDrawers()
        Call UpdateSelectedStatus()
    End Sub

    Public Sub EditSelected()
        ' Checked again here because a double-click reaches this method without going through the
        ' enabled Edit button.
        If lvwCashDrawers.SelectedItems.Count = 1 Then
            Dim dlg As New frmCashDrawerDetails
            dlg.CashDrawerID = lvwCashDrawers.SelectedItems(0).Tag
            ' The dialog is told whether users reference this drawer before it opens.
            dlg.UsersAssociated = HasUsersAssociated(dlg.CashDrawerID)

            ' The list is reloaded only when the dialog returns OK; a cancel leaves it untouched.
            If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Call LoadCashDrawers()
            End If
            dlg.Dispose()
        End If
    End Sub


    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Call EditSelected()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub lvwCashDrawers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwCashDrawers.DoubleClick
        Call EditSelected()
    End Sub

    Private Sub lvwCashDrawers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwCashDrawers.SelectedIndexChanged
        Call UpdateSelectedStatus()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' A dialog with no CashDrawerID set is used for adding a drawer.
        Dim dlg As New frmCashDrawerDetails

        If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Call LoadCashDrawers()
        End If
        dlg.Dispose()
    End Sub

    ''' <summary>
    ''' Removes the row permanently. DeleteSelected calls it only after finding no users or receipts
    ''' that reference the drawer.
    ''' </summary>
    Public Sub DeleteCashDrawer(ByVal CashDrawerID As Integer)
        Dim cnn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim sSQL As String
        Dim iSelCashDrawerID As Integer

        iSelCashDrawerID = Val(lvwCashDrawers.SelectedItems(0).Tag)

        cnn.ConnectionString = DBConStr
        cnn.Open()

        cmd.Connection = cnn

        sSQL = "DELETE FROM CashDrawers WHERE CashDrawerID = " & iSelCashDrawerID
        cmd.CommandText = sSQL
        cmd.ExecuteNonQuery()

        cmd.Dispose()
        cnn.Close()
        cnn.Dispose()
    End Sub


    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Call DeleteSelected()
    End Sub

    Public Sub DeleteSelected()
        Dim iCashDrawerID As Integer
        iCashDrawerID = Val(lvwCashDrawers.SelectedItems(0).Tag)

        ' Users block both deletion and deactivation. Receipts block only deletion, so that case
        ' offers deactivation instead. With neither, the drawer is deleted after confirmation.
        ' Both questions default to No.
        If HasUsersAssociated(iCashDrawerID) Then
            MessageBox.Show("This cash drawer is associated with one or more users and cannot be deleted or made inactive.", "Delete Cash Drawer", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf HasReceiptsAssociated(iCashDrawerID) Then
            If MessageBox.Show("This cash drawer is associated with one or more receipts and cannot be deleted. Would you like to make it inactive?", "Deactivate Cash Drawer", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                Call DeactivateCashDrawer(iCashDrawerID)
                Call LoadCashDrawers()
            End If
        Else
            If MessageBox.Show("Are you sure you want to permanently delete this Cash Drawer?", "Delete Cash Drawer", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                Call DeleteCashDrawer(iCashDrawerID)
                ' The item is dropped from the list directly rather than reloading, since only
                ' that one row changed.
                lvwCashDrawers.SelectedItems(0).Remove()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Counts the Users rows that point at the drawer and returns true when the count is above
    ''' zero.
    ''' </summary>
    Public Function HasUsersAssociated(ByVal CashDrawerID As Integer) As Boolean
        Dim cnn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim sSQL As String
        Dim iCount As Integer

        cnn.ConnectionString = DBConStr
        cnn.Open()

        cmd.Connection = cnn

        iCount = 0
        sSQL = "SELECT COUNT(*) AS UserCount FROM Users WHERE CashDrawerID = " & CashDrawerID
        cmd.CommandText = sSQL
        ' Val turns the scalar into a number, so an empty result counts as zero.
        iCount += Val(cmd.ExecuteScalar() & "")

        cmd.Dispose()
        cnn.Close()
        cnn.Dispose()

        If iCount > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Follows the same pattern as HasUsersAssociated, run against the Receipts table.
    ''' </summary>
    Public Function HasReceiptsAssociated(ByVal CashDrawerID As Integer) As Boolean
        Dim cnn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim sSQL As String
        Dim iCount As Integer

        cnn.ConnectionString = DBConStr
        cnn.Open()

        cmd.Connection = cnn

        iCount = 0
        sSQL = "SELECT COUNT(*) AS ReceiptCount FROM Receipts WHERE CashDrawerID = " & CashDrawerID
        cmd.CommandText = sSQL
        iCount += Val(cmd.ExecuteScalar() & "")

        cmd.Dispose()
        cnn.Close()
        cnn.Dispose()

        If iCount > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Sub DeactivateCashDrawer(ByVal CashDrawerID As Integer)
        Dim cnn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim sSQL As String

        cnn.ConnectionString = DBConStr
        cnn.Open()

        cmd.Connection = cnn

        ' Setting Active to 0 drops the drawer out of the default list but keeps its row for the
        ' receipts that reference it.
        sSQL = "UPDATE CashDrawers SET [Active] = 0 WHERE CashDrawerID = " & CashDrawerID
        cmd.CommandText = SQLCompat(sSQL)
        cmd.ExecuteNonQuery()

        cmd.Dispose()
        cnn.Close()
        cnn.Dispose()
    End Sub

    ''' <summary>
    ''' Toggling the filter re-queries at once, so the list always matches the box.
    ''' </summary>
    Private Sub chkShowInactive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowInactive.CheckedChanged
        LoadCashDrawers()
    End Sub
End Class
End Namespace
