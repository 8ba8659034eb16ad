' Lists customers from the database in a list view, filtered by active status and by the group
' chosen in a combo box, and lets the user add, edit, delete and sort them. LoadCustomers rebuilds
' the whole list from a SELECT built from the inactive checkbox and getGroupSelection. It reruns
' on form load, when either filter changes, and after an add or edit dialog returns OK. Each list
' item keeps its CustomerID in Tag, which edit, delete and UpdateCustomerEntry read back with Val.
' LoadCustomers, DeleteCustomer, IsCustomerAssociated and UpdateCustomerEntry each open their own
' connection from modMain.DBConStr and close it at the end.
Imports System.Data.OleDb

Namespace BrateNo
Public Class frmCustomers

#Region "Windows Form Designer generated code "

	Public Sub New()
		MyBase.New()
		
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	
#End Region

	''' <summary>
	''' Customers are loaded before groups, so the first list is built before the group combo is
	''' bound.
	''' </summary>
	Private Sub frmCustomers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		LoadCustomers()
		LoadGroups()
	End Sub
	
	''' <summary>
	''' Clears and refills lvwCustomers from the Customers table ordered by Name; the Finally block
	''' ends the list update, restores the cursor and releases the reader, command and connection
	''' even if the query throws.
	''' </summary>
	Public Sub LoadCustomers()
		Dim Conn As New OleDbConnection
		Dim OleCmd As New OleDbCommand
		Dim OleRec As OleDbDataReader
		Dim item As ListViewItem
		Dim strCusType As String
		
		Me.Cursor = Cursors.WaitCursor
		lvwCustomers.BeginUpdate()
		lvwCustomers.Items.Clear()
		Try
        Conn.ConnectionString = modMain.DBConStr
        Conn.Open()
		Dim cmdString As String
		
		' With inactive customers shown there is no other WHERE clause, so the group filter must
		' open one with "WHERE"; otherwise it is joined to "Active = 1" with "AND". Example: group
		' 3 selected and checkbox cleared gives "... WHERE Active = 1 AND CustomerID in (...
		' GroupID = 3)) ORDER BY Name".
		If chkShowInactiveCustomers.Checked Then
			cmdString = "SELECT * FROM Customers " & getGroupSelection("WHERE") & " ORDER BY Name"
		Else
			cmdString = "SELECT * FROM Customers WHERE Active = 1 " & getGroupSelection("AND") & " ORDER BY Name"
		End If
		
		OleCmd.CommandText = cmdString
		OleCmd.Connection = Conn
		OleRec = OleCmd.ExecuteReader
		Do While OleRec.Read
			item = New ListViewItem
			' Credit is tested before Debit, so a row flagged as both shows as Credit; a row with
			' neither shows as Cash.
			If OleRec.Item("Credit") = True Then
				strCusType = "Credit"
			ElseIf OleRec.Item("Debit") = True Then 
				strCusType = "Debit"
			Else
				strCusType = "Cash"
			End If
			' Appending "" turns a DBNull column into an empty string.
			item.Text = OleRec.Item("Name") & ""
			' The ID is stored as a string; other methods convert it back with Val.
			item.Tag = OleRec.Item("CustomerID") & ""
			' The subitem order here must match the SubItems indexes 1 to 7 that
			' UpdateCustomerEntry overwrites.
			item.SubItems.Add(OleRec.Item("Address1") & "")
			item.SubItems.Add(OleRec.Item("Address2") & "")
			item.SubItems.Add(OleRec.Item("City") & "")
			item.SubItems.Add(OleRec.Item("State") & "")
			item.SubItems.Add(OleRec.Item("Zip") & "")
			item.SubItems.Add(OleRec.Item("Phone") & "")
			item.SubItems.Add(strCusType)
			
			' Inactive rows, which are only fetched when the checkbox is ticked, are greyed out
			' and lose their image.
			If OleRec.Item("Active") = False Then
				item.ForeColor = System.Drawing.Color.Silver
				item.ImageKey = ""
			End If
			lvwCustomers.Items.Add(item)
		Loop 
		Finally
		lvwCustomers.EndUpdate()
		Me.Cursor = Cursors.Default
		If OleRec IsNot Nothing Then OleRec.Close()
		OleCmd.Dispose()
		Conn.Close()
		Conn.Dispose()
		End Try
	End Sub

	Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
		Dim dlg As New frmCustomerDetails
		' bAddCustomer makes the dialog create a new record; the list is rebuilt only when it
		' returns OK.
		dlg.bAddCustomer = True
		Dim res As DialogResult = dlg.ShowDialog(Me)
		dlg.Dispose()
		If res = Windows.Forms.DialogResult.OK Then
			LoadCustomers()
		End If
	End Sub

	Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
		EditSelected()
	End Sub
	
	''' <summary>
	''' Works on the first selected item only and does nothing with no selection; the dialog loads
	''' the customer whose ID is parsed from the item's Tag.
	''' </summary>
	Sub EditSelected()
		If lvwCustomers.SelectedItems.Count > 0 Then
			Dim item As ListViewItem
			item = lvwCustomers.SelectedItems(0)
			Dim dlg As New frmCustomerDetails
			dlg.LoadCustomer(Val(item.Tag))
			Dim res As DialogResult = dlg.ShowDialog(Me)
			dlg.Dispose()
			If res = Windows.Forms.DialogResult.OK Then
				LoadCustomers()
			End If
		End If
	End Sub

	''' <summary>
	''' lvwCustomers.Tag remembers the last sorted column; clicking that column again while its
	''' sorter is a ListViewItemComparer sorts descending, and any other click sorts ascending.
	''' </summary>
	Private Sub lvwCustomers_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwCustomers.ColumnClick
		Dim ascending As Boolean = True
		lvwCustomers.SuspendLayout()
		If CInt(Val(lvwCustomers.Tag)) = e.Column Then
			If TypeOf lvwCustomers.ListViewItemSorter Is ListViewItemComparer Then
				ascending = False
			End If
		End If
		
		' Arrows are cleared from every header so only the newly sorted column shows "up" or
		' "down".
		Dim colHdr As ColumnHeader
		For Each colHdr In lvwCustomers.Columns
			colHdr.ImageKey = ""
		Next
		
		Dim Index As Integer = e.Column
		
		If ascending Then
			lvwCustomers.ListViewItemSorter = New ListViewItemComparer(e.Column)
			lvwCustomers.Columns(Index).ImageKey = "up"
		Else
			lvwCustomers.ListViewItemSorter = New ListViewItemComparerDesc(e.Column)
			lvwCustomers.Columns(Index).ImageKey = "down"
		End If
		lvwCustomers.Tag = e.Column
		lvwCustomers.Sort()
		lvwCustomers.ResumeLayout()
	End Sub

	Private Sub lvwCustomers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwCustomers.DoubleClick
		EditSelected()
	End Sub

	Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
		DeleteSelectedCustomer()
	End Sub
	
	''' <summary>
	''' Needs exactly one selected item. Customers referenced elsewhere are refused; otherwise the
	''' user must confirm, with No as the default button, and then the row is deleted and its item
	''' removed without reloading the list.
	''' </summary>
	Sub DeleteSelectedCustomer()
		If lvwCustomers.SelectedItems.Count = 1 Then
			Dim item As ListViewItem
			item = lvwCustomers.SelectedItems(0)
			
			Dim CustomerID As Integer = Val(item.Tag)
			If IsCustomerAssociated(CustomerID) Then
				MessageBox.Show("This customer is associated with previous transactions and cannot be deleted.", _
				                "Delete Customer", _
				                MessageBoxButtons.OK, _
				                MessageBoxIcon.Exclamation)
			Else
				Dim res As DialogResult = MessageBox.Show("Do you want to permanently delete this customer?", "Delete Customer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
				If res = System.Windows.Forms.DialogResult.Yes Then
					DeleteCustomer(CustomerID)
					item.Remove()
				End If
			End If
		End If
	End Sub
	
	Sub DeleteCustomer(ByVal CustomerID As Integer)
		Dim Conn As New OleDbConnection
		Dim OleCmd As New OleDbCommand
		Dim OleRec As OleDbDataReader
		Dim CmdStr As String
        Conn.ConnectionString = modMain.DBConStr
        Conn.Open()
		Dim Count As Integer
		OleCmd.Connection = Conn
		CmdStr = "DELETE FROM Customers WHERE CustomerID = " & CustomerID
		OleCmd.CommandText = CmdStr
		OleCmd.ExecuteNonQuery()
		OleCmd.Dispose()
		Conn.Close()
		Conn.Dispose()
	End Sub
	
	''' <summary>
	''' Adds the COUNT(*) results from Receipts and Documents; Val of the result &amp; "" turns a
	''' null into 0. Example: 2 receipts and 0 documents give Count 2, so the function returns True.
	''' </summary>
	Public Function IsCustomerAssociated(ByVal CustomerID As Integer) As Boolean
		Dim Conn As New OleDbConnection, OleCmd As New OleDbCommand, CmdStr As String
		Conn.ConnectionString = modMain.DBConStr
		Conn.Open()
		OleCmd.Connection = Conn
		Dim Count As Integer
		CmdStr = "SELECT COUNT(*) AS RecCount FROM Receipts WHERE CustomerID = " & CustomerID
		OleCmd.CommandText = CmdStr
		Count = Count + Val(OleCmd.ExecuteScalar & "")
		CmdStr = "SELECT COUNT(*) AS RecCount FROM Documents WHERE CustomerID = " & CustomerID
		OleCmd.CommandText = CmdStr
		Count = Count + Val(OleCmd.ExecuteScalar & "")
		OleCmd.Dispose()
		Conn.Close()
		Conn.Dispose()
		Return Count > 0
	End Function

	''' <summary>
	''' Toggling the checkbox switches between the two query forms in LoadCustomers.
	''' </summary>
	Private Sub chkShowInactiveCustomers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowInactiveCustomers.CheckedChanged
		LoadCustomers()
	End Sub
	
	''' <summary>
	''' Refreshes one existing list item in place from its row instead of reloading the whole list;
	''' the loop leaves item on the entry whose Tag matches CustID.
	''' </summary>
	Public Sub UpdateCustomerEntry(ByVal CustID As Integer)
		Dim item As ListViewItem
		For Each item In lvwCustomers.Items
			If Val(item.Tag) = CustID Then Exit For
		Next
		Dim Conn As New OleDbConnection
		Dim OleCmd As New OleDbCommand
		Dim OleRec As OleDbDataReader
		Conn.ConnectionString = modMain.DBConStr
		Conn.Open()
		OleCmd.Connection = Conn
		Dim txtFind As String = "SELECT * FROM Customers WHERE CustomerID = " & CustID
		OleCmd.CommandText = txtFind
		OleRec = OleCmd.ExecuteReader
		If OleRec.Read() Then
			Dim TypeCustomer As String 
			If OleRec.Item("Credit") = True Then
				TypeCustomer = "Credit"
			ElseIf OleRec.Item("Debit") = True Then
				TypeCustomer = "Debit"
			Else
				TypeCustomer = "Cash"
			End If
			item.Text = OleRec.Item("Name") & ""
			item.SubItems(1).Text = OleRec.Item("Address1") & ""
			item.SubItems(2).Text = OleRec.Item("Address2") & ""
			item.SubItems(3).Text = OleRec.Item("City") & ""
			item.SubItems(4).Text = OleRec.Item("State") & ""
			item.SubItems(5).Text = OleRec.Item("Zip") & ""
			item.SubItems(6).Text = OleRec.Item("Phone") & ""
			item.SubItems(7).Text = TypeCustomer
			
			' An inactive customer stays, greyed, only while inactive customers are shown, and is
			' otherwise removed from the list; an active one gets image 0 and the default colour
			' back.
			If OleRec.Item("Active") = False Then
				If chkShowInactiveCustomers.Checked Then
					item.ForeColor = Color.Silver
					item.ImageKey = ""
				Else
					item.Remove()
				End If
			Else
				item.ImageIndex = 0
				item.ForeColor = Nothing
			End If
		End If
		OleRec.Close()
		OleCmd.Dispose()
		Conn.Close()
		Conn.Dispose()
	End Sub

	''' <summary>
	''' Binds the group combo to Group.GetGroups(True) through GroupBindingSource.
	''' </summary>
	Sub LoadGroups()
		GroupBindingSource.DataSource = Group.GetGroups(True)
	End Sub
	
	''' <summary>
	''' Returns the filter word followed by a subquery limiting customers to members of the selected
	''' group through CustomerGroups; with no selection or a value of 0 or less it returns an empty
	''' string, so no group filter applies.
	''' </summary>
	Private Function getGroupSelection(ByVal filter As String) As String
		If Not comboGroups.SelectedValue Is Nothing And comboGroups.SelectedValue > 0 Then
			Dim str As String = filter & " CustomerID in (SELECT Customers.CustomerID " & _
			"FROM Customers INNER JOIN CustomerGroups " & _
			"ON Customers.CustomerID = CustomerGroups.CustomerID INNER JOIN Groups " & _
			"ON CustomerGroups.GroupID = Groups.GroupID WHERE(CustomerGroups.GroupID = " & comboGroups.SelectedValue.ToString() & "))"
			Return str
		Else
			Return String.Empty
		End If
	End Function

	''' <summary>
	''' Groups are rebound only when the groups dialog returns OK.
	''' </summary>
	Private Sub btnManageGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManageGroups.Click
		Dim frm As New frmGroups
		Dim res As System.Windows.Forms.DialogResult = frm.ShowDialog(Me)
		If res = Windows.Forms.DialogResult.OK Then
			LoadGroups()
		End If
	End Sub

	''' <summary>
	''' A new group selection reruns LoadCustomers with the new filter.
	''' </summary>
	Private Sub comboGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboGroups.SelectedIndexChanged
		LoadCustomers()
	End Sub
End Class
End Namespace
