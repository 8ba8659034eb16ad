' Shows the rows of the Accounts table in a list view and lets the user add, edit or delete them.
' Each row keeps its AccountID in its Tag. Add and edit open frmAccountDetails as a dialog and
' reload the list only when it returns OK. Edit and Delete are enabled only while exactly one row
' is selected. Delete is refused if fee items or transactions use the account; otherwise it asks
' for confirmation, deletes the row from the database and removes the list item without reloading.
Imports System.Data.OleDb

Namespace BrateNo
Public Class frmAccounts

	Private Sub frmAccounts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		LoadAccounts()
		' After loading, no row is selected yet, so this starts Edit and Delete disabled.
		UpdateSelectedStatus()
	End Sub

	Public Sub LoadAccounts()
		Dim dbcon As New OleDbConnection
		Dim dbcmd As New OleDbCommand
		Dim rstemp As OleDbDataReader
		Dim strSQL As String
		Dim lviItem As ListViewItem

		' Cleared first so each reload after an add or edit rebuilds the list instead of appending
		' duplicates.
		lvwAccounts.Items.Clear()

		dbcon.ConnectionString = DBConStr
		dbcon.Open()
		dbcmd.Connection = dbcon

		strSQL = "SELECT * FROM Accounts ORDER BY SortOrder, AccountNumber, Name"
		dbcmd.CommandText = strSQL
		rstemp = dbcmd.ExecuteReader

		Do While rstemp.Read
			lviItem = New ListViewItem
			' Appending an empty string turns a null AccountNumber or Name into blank text.
			lviItem.Text = rstemp.Item("AccountNumber") & ""    '*** this is a listview ***
			lviItem.SubItems.Add(rstemp.Item("Name") & "")
			' A null SortOrder becomes "" and Val gives 0, so the row shows 0.
			lviItem.SubItems.Add(Val(rstemp.Item("SortOrder") & ""))
			' EditSelected and DeleteSelected read the account's ID back from here.
			lviItem.Tag = rstemp.Item("AccountID")
			lvwAccounts.Items.Add(lviItem)
		Loop

		rstemp.Close()
		dbcmd.Dispose()

		dbcon.Close()
		dbcon.Dispose()

	End Sub

	Private Sub lvwAccounts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwAccounts.DoubleClick
		EditSelected()
	End Sub

	Public Sub EditSelected()
		Dim frmDetails As frmAccountDetails

		' Double-click bypasses the disabled button, so the single-selection check is repeated
		' here.
		If lvwAccounts.SelectedItems.Count <> 1 Then Return

		frmDetails = New frmAccountDetails
		frmDetails.AccountID = lvwAccounts.SelectedItems.Item(0).Tag

		If frmDetails.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

			LoadAccounts()

		End If
	End Sub

	Private Sub lvwAccounts_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwAccounts.SelectedIndexChanged
		UpdateSelectedStatus()
	End Sub

	Public Sub UpdateSelectedStatus()
		Dim blnEnabled As Boolean

		blnEnabled = False

		If lvwAccounts.SelectedItems.Count = 1 Then
			blnEnabled = True
		End If

		btnEdit.Enabled = blnEnabled
		btnDelete.Enabled = blnEnabled
	End Sub

	Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
		Dim frmDetails As New frmAccountDetails

		If frmDetails.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

			LoadAccounts()

		End If
	End Sub

	Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
		EditSelected()
	End Sub

	Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
		DeleteSelected()
	End Sub

	Public Sub DeleteSelected()
		Dim lngID As Integer
		lngID = Val(lvwAccounts.SelectedItems.Item(0).Tag)

		If IsAccountAssociated(lngID) = True Then
			MessageBox.Show("This account is associated with one or more fee structures/transactions and cannot be deleted.", "Delete Account", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Return
		End If

		If MessageBox.Show("Are you sure you want to permanently delete this Account?", "Delete Account", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
			DeleteAccount(lngID)
			' Only the list item is removed, with no reload, so the list stays in its current
			' order.
			lvwAccounts.SelectedItems.Item(0).Remove()
		End If
	End Sub

	Public Sub DeleteAccount(ByVal AccountID As Integer)
		Dim dbcon As New OleDbConnection
		Dim dbcmd As New OleDbCommand
		Dim lngID As Integer
		Dim strSQL As String

		' The ID is read from the selected row, so the row must still be selected when this runs.
		' DeleteSelected calls it before removing the item.
		lngID = Val(lvwAccounts.SelectedItems.Item(0).Tag)

		dbcon.ConnectionString = DBConStr
		dbcon.Open()
		dbcmd.Connection = dbcon

		' OleDb binds parameters to ? placeholders by position, so the parameter name is not used.
		strSQL = "DELETE FROM Accounts WHERE AccountID = ?"

		dbcmd.CommandText = strSQL
		dbcmd.Parameters.AddWithValue("@AccountID", lngID)
		dbcmd.ExecuteNonQuery()

		dbcmd.Dispose()

		dbcon.Close()
		dbcon.Dispose()
	End Sub

	Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
		Me.Close()
	End Sub

	Public Function IsAccountAssociated(ByVal AccountID As Integer) As Boolean
		Dim dbcon As New OleDbConnection
		Dim dbcmd As New OleDbCommand
		Dim lngCount As Integer
		Dim strSQL As String

		dbcon.ConnectionString = DBConStr
		dbcon.Open()
		dbcmd.Connection = dbcon
		' The one parameter fills the single ? in both queries, because only CommandText changes
		' between them.
		dbcmd.Parameters.AddWithValue("@AccountID", AccountID)

		strSQL = "SELECT COUNT(*) AS Fees FROM FeeItems WHERE AccountID = ?"

		dbcmd.CommandText = strSQL
		' The counts from the two tables are added together. For example, 2 fee items and 0
		' transactions give 2, which marks the account as associated.
		lngCount = lngCount + Val(dbcmd.ExecuteScalar & "")

		strSQL = "SELECT COUNT(*) AS TransCount FROM Transactions WHERE AccountID = ?"

		dbcmd.CommandText = strSQL
		lngCount = lngCount + Val(dbcmd.ExecuteScalar & "")

		dbcmd.Dispose()

		dbcon.Close()
		dbcon.Dispose()

		If lngCount > 0 Then
			Return True
		Else
			Return False
		End If
	End Function

End Class
End Namespace
