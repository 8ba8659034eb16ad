' Builds a customer account balance report from receipts and transactions read over OleDb, then
' shows it through an ActiveReports report in a preview window. On load the form fills the group,
' customer and department lists, then syncs the customer check marks with the all-or-selected
' radio choice. GetSelectedList turns the checked customers into a comma-separated ID list that
' the report and selection queries splice into an IN clause. DoReport computes every balance in
' one grouped query, while DoReportByDept runs GetCustomerBalanceByDept once per customer to limit
' balances to the ticked departments. The preview button locks the form while the report runs and
' hides it afterwards; activating the form unlocks it again.
#Region "Imports"

Imports System.Data.OleDb
Imports System.Math

Imports ActiveReports
Imports ActiveReports.Document

Imports System.Drawing.Printing

#End Region

Namespace BrateNo
''' <summary>
''' Form holding the report options and building the customer balance report from them.
''' </summary>
Public Class frmCustomerBalancesReport
    ''' <summary>
    ''' Maps department name (the key) to its DeptID (the item); LoadDepartments fills it and
    ''' GetCustomerBalanceByDept looks IDs up by the checked item's name.
    ''' </summary>
    Dim _departments As New Collection
    Dim _criteria As String


    ''' <summary>
    ''' Every activation unlocks the controls, so a form hidden after a preview comes back usable.
    ''' </summary>
    Private Sub frmCustomerBalancesReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Call SetFormLockState(False)
    End Sub

    ''' <summary>
    ''' Groups load first because LoadCustomers reads the group combo through getGroupSelection;
    ''' CustomerListStatus runs last so check marks match the radio buttons.
    ''' </summary>
    Private Sub frmAccountsReceivableReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call loadGroups()
        Call LoadCustomers()
        Call LoadDepartments()
        Call CustomerListStatus()
        dtEffectiveDate.DateTime = Now.Date
    End Sub

    ''' <summary>
    ''' Passing True disables the inputs and buttons. DoEvents lets the form repaint before the long
    ''' report work that follows on the same thread.
    ''' </summary>
    Public Sub SetFormLockState(ByVal Locked As Boolean)
        Dim State As Boolean = Not Locked

        gbCustomers.Enabled = State
        lvCustomers.Enabled = State
        linkSelectAll.Enabled = State
        linkSelectOutstanding.Enabled = State
        linkSelectNone.Enabled = State
        dtEffectiveDate.Enabled = State
        gbSort.Enabled = State
        chkZeroBalance.Enabled = State
        btnPreview.Enabled = State
        btnClose.Enabled = State

        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' In all-customers mode the list is disabled and every item checked, so GetSelectedList
    ''' returns every loaded ID. Switching to select mode clears every check so the user starts from
    ''' none.
    ''' </summary>
    Public Sub CustomerListStatus()
        Dim Selected As Boolean = Not radAllCustomers.Checked

        lvCustomers.Enabled = Selected
        linkSelectAll.Enabled = Selected
        linkSelectOutstanding.Enabled = Selected
        linkSelectNone.Enabled = Selected
        For Each objItem As ListViewItem In lvCustomers.Items
            If Not Selected Then
                objItem.Checked = True
            Else
                objItem.Checked = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds and previews the report with all balances computed in a single SQL query grouped by
    ''' customer.
    ''' </summary>
    Public Sub DoReport()
        Dim cnDB As New OleDbConnection
        Dim cmdDB As OleDbCommand
        Dim strSQLQuery As String

        Dim whereClause As String = ""
        Dim whereClause2 As String = ""
        Dim SortOrder As String = ""
        Dim Query As String = ""
        Dim CheckListString As String = ""

        cmdDB = New OleDbCommand
        Dim dba As New OleDbDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim recArpt As New rptCustomerBalances
        Dim preview As New frmPreview(Me)
        Dim _sqlReport As String
        Dim strCriteria As String

        'Open database connection
        cnDB.ConnectionString = DBConStr
        ' The Finally block releases the command and connection even when the query or report
        ' fails; the exception still reaches btnPreview_Click.
        Try
        cnDB.Open()

        cmdDB.Connection = cnDB

        ' Moves to the last second of the chosen day: midnight plus one day minus one second gives
        ' 23:59:59, so the <= test keeps receipts from anywhere in that day.
        Dim effectiveDate As Date = dtEffectiveDate.DateTime.Date.AddDays(1).AddSeconds(-1)

        Dim orderBy As String

        ' Sort by customer name or by computed balance, ascending unless the descending option is
        ' set.
        If radCustSort.Checked Then
            orderBy = "Order By Name"
        Else
            orderBy = "Order By Balance"
        End If

        If radDesc.Checked Then
            orderBy += " Desc"
        End If

        'Set the SQL statement
        _sqlReport = "SELECT * FROM Customers LEFT OUTER JOIN " & _
                        "(SELECT Receipts.CustomerID AS CustID, " & _
                        "SUM(CASE WHEN TransactionType = 'ROA' THEN Transactions.Amount ELSE -(Transactions.Amount) END) AS Balance " & _
                        "FROM Receipts LEFT OUTER " & _
                        "JOIN Transactions ON Receipts.ReceiptID = Transactions.ReceiptID WHERE Transactions.Void = <FALSE /> " & _
                        "AND Receipts.Type <> 'Suspended' AND Transactions.PaymentType <> 'On Account' " & _
                        "AND Receipts.ReceiptDateTime <= <DT>" & effectiveDate.ToString & _
                        "</DT> GROUP BY Receipts.CustomerID) AS CustomerTransactions ON Customers.CustomerID = CustomerTransactions.CustID " & _
                    "WHERE CustomerID IN(" & GetSelectedList() & ") " & _
                    orderBy

        ' The query left-joins each customer to a derived table that sums non-void, non-suspended,
        ' non-on-account transactions up to the effective date. ROA amounts count as positive and
        ' all others as negative, so an ROA of 50 and a sale of 80 give -30. The <FALSE /> and
        ' <DT> tokens are not SQL; the text goes through SQLCompat before it runs.
        cmdDB.CommandText = SQLCompat(_sqlReport)

        dba.SelectCommand = cmdDB
        dba.Fill(dt)
        Application.DoEvents()

        ' The table is named before being added to the DataSet and then wrapped in a view that the
        ' report binds to.
        dt.TableName = "AcctsRec"
        ds.Tables.Add(dt)

        Dim view As New DataView(dt)

        ' With the zero-balance option cleared, the view hides customers whose balance is exactly
        ' zero.
        If Not chkZeroBalance.Checked Then
            view.RowFilter = "Balance <> 0"
        End If

        ' The report receives the filtered view, so hidden zero-balance rows are not printed.
        recArpt.DataSource = view
        recArpt.bAllCustomers = radAllCustomers.Checked
        recArpt.sEffDate = dtEffectiveDate.DateTime
        recArpt.CriteriaString = strCriteria

        recArpt.Run()
        Application.DoEvents()

        ' view.Count applies the row filter, so a selection where every balance is zero and zero
        ' balances are hidden shows "No items found" instead of a preview.
        If view.Count > 0 Then
            'preview report
            preview.arView.Document = recArpt.Document
            preview.Text = "Customer Account Balance Report"
            ' The preview joins the MDI parent that owns this form.
            preview.MdiParent = Owner
            preview.Show()
        Else
            MessageBox.Show("No items found")
        End If
        Finally
        cmdDB.Dispose()
        cnDB.Close()
        cnDB.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns one customer's balance up to AsOf, counting only receipts that contain at least one
    ''' item in a checked department. Here ROA amounts are subtracted and other amounts added, so an
    ''' ROA of 50 and a sale of 80 give 30.
    ''' </summary>
    Public Function GetCustomerBalanceByDept(ByVal CustomerID As Integer, ByVal AsOf As Date) As Decimal
        Dim cnDB As New OleDbConnection
        Dim cmdDB As New OleDbCommand
        Dim Balance As Decimal
        Dim Criteria As String = ""
        Dim i As DevExpress.XtraEditors.Controls.CheckedListBoxItem
        Dim checkString As String = ""

        ' Two checked departments with IDs 3 and 7 produce "DeptRec.DepartmentID = 3 OR
        ' DeptRec.DepartmentID = 7". With none checked, Criteria stays empty and EXISTS only
        ' requires the receipt to have some item.
        If clbDepts.CheckedItems.Count > 0 Then
            For Each i In clbDepts.CheckedItems
                If checkString <> "" Then
                    checkString &= " OR "
                End If
                ' The checked item's value is the department name, which is the key under which
                ' LoadDepartments stored the ID.
                checkString &= "DeptRec.DepartmentID = " & _departments(i.Value)

            Next
        End If

        If checkString <> "" Then
            Criteria &= " AND (" & checkString & ")"
        End If
        cnDB.ConnectionString = DBConStr
        cnDB.Open()
        cmdDB.Connection = cnDB
        Dim _sqlString As String = "SELECT SUM(CASE WHEN TransactionType = 'ROA' THEN -(Transactions.Amount) ELSE " & _
                                    "Transactions.Amount END) AS Balance FROM Receipts " & _
                                      "INNER JOIN Transactions ON Receipts.ReceiptID = Transactions.ReceiptID " & _
                                      "WHERE (Receipts.CustomerID = " & _
                                      CustomerID & " AND Receipts.Type <> 'Suspended' " & _
                                      "AND Transactions.Void = <FALSE /> AND Transactions.PaymentType <> 'On Account' " & _
                                      "AND Receipts.ReceiptDateTime <= <DT>" & AsOf.ToString & "</DT> " & _
                                      "AND EXISTS (SELECT DeptRec.ReceiptID FROM ReceiptItems AS DeptRec " & _
                                      "WHERE DeptRec.ReceiptID = Transactions.ReceiptID" & Criteria & "))"
        cmdDB.CommandText = SQLCompat(_sqlString)

        Dim balString As String = ""

        Try
            ' Appending "" turns a Nothing or DBNull result, when no transaction matches, into an
            ' empty string, and Val then yields 0.
            balString = cmdDB.ExecuteScalar & ""
        Finally
            cmdDB.Dispose()
            cnDB.Close()
            cnDB.Dispose()
        End Try
        Balance = Val(balString)

        Return Balance
    End Function
    ''' <summary>
    ''' Department variant: it reads the selected customers, adds a Balance column and fills it with
    ''' one GetCustomerBalanceByDept query per customer, then sorts and filters in memory.
    ''' </summary>
    Public Sub DoReportByDept()
        Dim cnDB As New OleDbConnection
        Dim cmdDB As OleDbCommand
        Dim strSQLQuery As String

        Dim whereClause As String = ""
        Dim whereClause2 As String = ""
        Dim SortOrder As String = ""
        Dim Query As String = ""
        Dim CheckListString As String = ""

        cmdDB = New OleDbCommand
        Dim dba As New OleDbDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim recArpt As New rptCustomerBalances
        Dim preview As New frmPreview
        Dim _sqlReport As String
        Dim strCriteria As String

        'Open database connection
        cnDB.ConnectionString = DBConStr
        cnDB.Open()

        cmdDB.Connection = cnDB

        ' The caption comes from the department text that clbDepts_ItemCheck builds. A comma means
        ' several names were joined, so the plural label is used.
        If popDepartments.Text = "" Then
            strCriteria = "All Departments"
        Else
            If popDepartments.Text Like "*,*" Then
                strCriteria = "Departments: " & popDepartments.Text
            Else
                strCriteria = "Department: " & popDepartments.Text
            End If
        End If


        Dim effectiveDate As Date = dtEffectiveDate.DateTime.Date.AddDays(1).AddSeconds(-1)

        Dim orderBy As String

        If radCustSort.Checked Then
            orderBy = "Order By Name"
        Else
            orderBy = "Order By Balance"
        End If

        If radDesc.Checked Then
            orderBy += " Desc"
        End If

        'Set the SQL statement
        _sqlReport = "SELECT * FROM Customers " & _
                    "WHERE CustomerID IN(" & GetSelectedList() & ") "

        cmdDB.CommandText = SQLCompat(_sqlReport)

        Debug.WriteLine(SQLCompat(_sqlReport))

        dba.SelectCommand = cmdDB
        dba.Fill(dt)
        Application.DoEvents()

        dt.TableName = "dtAcctsRec"
        ds.Tables.Add(dt)

        ' Balance is not a database column here; it is added as Decimal so the view can sort and
        ' filter it numerically.
        dt.Columns.Add("Balance", GetType(Decimal))

        ' Each row opens its own connection through GetCustomerBalanceByDept, so the time grows
        ' with the number of selected customers.
        For Each row As DataRow In dt.Rows
            row("Balance") = GetCustomerBalanceByDept(row("CustomerID"), effectiveDate)
        Next

        Dim view As New DataView(dt)
        ' Removing the SQL prefix leaves a DataView sort expression, for example "Order By Name
        ' Desc" becomes "Name Desc".
        view.Sort = orderBy.Replace("Order By ", "")

        If Not chkZeroBalance.Checked Then
            view.RowFilter = "Balance <> 0"
        End If

        recArpt.DataSource = view
        recArpt.bAllCustomers = radAllCustomers.Checked
        recArpt.sEffDate = dtEffectiveDate.DateTime
        recArpt.CriteriaString = strCriteria
        recArpt.Run()
        Application.DoEvents()

        If view.Count > 0 Then
            'preview report
            preview.arView.Document = recArpt.Document
            preview.Text = "Customer Account Balance Report"
            preview.MdiParent = Owner
            preview.Show()
        Else
            MessageBox.Show("No items found")
        End If
        cmdDB.Dispose()
        cnDB.Close()
        cnDB.Dispose()
    End Sub

    Private Function CheckStartDate()
        Return "(Receipts.ReceiptDateTime >= '" & dtEffectiveDate.DateTime.Date.AddDays(1).AddSeconds(-1) & "')"
    End Function

    ''' <summary>
    ''' Clears the list and the name map before reloading so repeated calls add no duplicate keys.
    ''' Collection.Add throws if two departments share a name.
    ''' </summary>
    Public Sub LoadDepartments()
        Dim cnDB As New OleDbConnection
        Dim cmdDB As New OleDbCommand

        Dim strSQLQuery As String
        Dim dbReader As OleDbDataReader
        Dim strDepartmentName As String
        Dim intDepartmentID As Integer

        clbDepts.Items.Clear()
        _departments.Clear()

        'Open database connection
        cnDB.ConnectionString = DBConStr
        cnDB.Open()

        cmdDB.Connection = cnDB

        ' This query has no compatibility tokens, so it runs without SQLCompat.
        strSQLQuery = "SELECT * FROM Departments ORDER BY DeptName"

        cmdDB.CommandText = strSQLQuery

        dbReader = cmdDB.ExecuteReader

        'Add each entry to the listbox
        While dbReader.Read

            strDepartmentName = dbReader("DeptName") & ""
            intDepartmentID = Val(dbReader("DeptID") & "")
            _departments.Add(intDepartmentID, strDepartmentName)
            clbDepts.Items.Add(strDepartmentName, CheckState.Unchecked)
        End While

        dbReader.Close()
        cmdDB.Dispose()
        cnDB.Close()
        cnDB.Dispose()
    End Sub

    ''' <summary>
    ''' Lists active customers flagged for credit or debit, narrowed by the selected group, with the
    ''' customer ID kept as text in each item's Tag.
    ''' </summary>
    Public Sub LoadCustomers()

        Dim objItem As ListViewItem
        Dim cnDB As New OleDbConnection
        Dim cmdDB As New OleDbCommand
        Dim strSQLQuery As String
        Dim dbReader As OleDbDataReader
        Dim blnChecked As Boolean

        ' BeginUpdate and EndUpdate stop the list from redrawing for each added item.
        lvCustomers.BeginUpdate()
        lvCustomers.Items.Clear()

        'Open database connection
        cnDB.ConnectionString = DBConStr
        cnDB.Open()

        cmdDB.Connection = cnDB

        Dim criteria As String
        criteria = getGroupSelection()

        strSQLQuery = "SELECT CustomerID, Name FROM Customers WHERE (Credit = <TRUE /> OR Debit = <TRUE />)" & _
                        " AND Active = <TRUE />" & criteria & " ORDER BY Name"

        cmdDB.CommandText = SQLCompat(strSQLQuery)

        dbReader = cmdDB.ExecuteReader


        While dbReader.Read

            objItem = New ListViewItem

            objItem.Text = dbReader("Name") & ""
            objItem.Tag = dbReader("CustomerID") & ""

            lvCustomers.Items.Add(objItem)

        End While

        ' After a reload, check marks follow the radio mode, so earlier manual checks are lost.
        blnChecked = radAllCustomers.Checked

        For Each objItem In lvCustomers.Items
            objItem.Checked = blnChecked
        Next

        lvCustomers.EndUpdate()

        dbReader.Close()
        cmdDB.Dispose()
        cnDB.Close()
        cnDB.Dispose()

    End Sub

    ''' <summary>
    ''' Returns an extra AND clause limiting customers to the selected group's members. With no
    ''' selection or the first entry (index 0), it returns an empty string and no group filter
    ''' applies.
    ''' </summary>
    Private Function getGroupSelection() As String
        If comboGroups.SelectedValue IsNot Nothing And comboGroups.SelectedIndex > 0 Then
            Dim groupCriteria As String = " AND CustomerID in (SELECT Customers.CustomerID" & _
                        " FROM Customers INNER JOIN CustomerGroups ON Customers.CustomerID = CustomerGroups.CustomerID INNER JOIN Groups ON CustomerGroups.GroupID = Groups.GroupID" & _
                        " WHERE(CustomerGroups.GroupID = " & comboGroups.SelectedValue.ToString & "))"
            Return groupCriteria
        Else
            Return String.Empty
        End If


    End Function

    Private Sub loadGroups()
        ' Groups reach the combo through the binding source; this must run before LoadCustomers
        ' reads the selection.
        GroupBindingSource.DataSource = Group.GetGroups(True)
    End Sub
    ''' <summary>
    ''' Needs at least one checked customer. On failure the form is unlocked and the error rethrown;
    ''' on success the form hides and the Activated handler unlocks it later.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        If lvCustomers.CheckedItems.Count = 0 Then
            MessageBox.Show("Please select one or more customers from the list.", "Print Preview", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Application.DoEvents()
            SetFormLockState(True)
            Cursor = Cursors.WaitCursor
            Try
                Call DoReport()
            Catch
                SetFormLockState(False)
                Throw
            Finally
                Cursor = Cursors.Default
            End Try

            Hide()
        End If
    End Sub

    ''' <summary>
    ''' Choosing another group reloads the customer list with that group's members.
    ''' </summary>
    Private Sub comboGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboGroups.SelectedIndexChanged
        LoadCustomers()
    End Sub

    ''' <summary>
    ''' Joins the names of the checked departments with ", " into popDepartments, which
    ''' DoReportByDept reads for the report caption.
    ''' </summary>
    Private Sub clbDepts_ItemCheck(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles clbDepts.ItemCheck
        Dim str As String
        Dim i As DevExpress.XtraEditors.Controls.CheckedListBoxItem

        For Each i In clbDepts.CheckedItems
            If str = "" Then
                str = i.Value
            Else
                str &= ", " & i.Value
            End If
        Next
        popDepartments.Text = str
    End Sub
    Private Sub clbDepartments_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clbDepartments.SelectedIndexChanged

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears every customer check and returns focus to the list.
    ''' </summary>
    Private Sub linkSelectNone_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkSelectNone.LinkClicked
        For Each objItem As ListViewItem In lvCustomers.Items
            objItem.Checked = False
        Next
        Call lvCustomers.Focus()
    End Sub

    ''' <summary>
    ''' Checks every listed customer and returns focus to the list.
    ''' </summary>
    Private Sub linkSelectAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkSelectAll.LinkClicked
        For Each objItem As ListViewItem In lvCustomers.Items
            objItem.Checked = True
        Next
        Call lvCustomers.Focus()
    End Sub

    Private Sub linkSelectOutstanding_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkSelectOutstanding.LinkClicked
        SelectAllWithOutstanding()
        lvCustomers.Focus()
    End Sub

    ''' <summary>
    ''' Both radio handlers rerun CustomerListStatus. One switch fires both, giving the same result
    ''' twice.
    ''' </summary>
    Private Sub radAllCustomers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAllCustomers.CheckedChanged
        CustomerListStatus()
    End Sub

    Private Sub radSelectCustomers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSelectCustomers.CheckedChanged
        CustomerListStatus()
    End Sub

    ''' <summary>
    ''' Copies the IDs of the checked customers into a single-column table; the column is untyped,
    ''' so the IDs are stored from the Tag strings.
    ''' </summary>
    Public Function GetAllCustomers() As DataTable
        Dim dt As New DataTable
        Dim dr As DataRow

        dt.Columns.Add("CustomerID")

        For Each objItem As ListViewItem In lvCustomers.CheckedItems
            dr = dt.NewRow
            dr("CustomerID") = objItem.Tag
            dt.Rows.Add(dr)
        Next

        Return dt
    End Function

    ''' <summary>
    ''' Among the checked customers, returns those with at least one receipt item whose non-refund,
    ''' non-void, non-suspended amounts sum below zero. For example, amounts of -100 and 60 on one
    ''' item give -40 and include the customer. DISTINCT removes repeats when several items qualify.
    ''' </summary>
    Public Function GetOutstandingCustomers() As DataTable
        Dim cnDB As New OleDbConnection
        Dim cmdDB As New OleDbCommand
        Dim da As New OleDbDataAdapter

        Dim _newtable As New DataTable

        _newtable.Columns.Add("CustomerID")
        Dim _custIDs As String = GetSelectedList()
        ' An empty selection returns the empty table without querying, because the IN list would
        ' be empty.
        If _custIDs = "" Then
            Return _newtable
        End If
        cnDB.ConnectionString = DBConStr

        cnDB.Open()
        cmdDB.Connection = cnDB
        Dim _sql As String = "SELECT DISTINCT Customers.CustomerID " & _
                                "FROM Customers INNER JOIN " & _
                                "Receipts ON Customers.CustomerID = Receipts.CustomerID " & _
                                "INNER JOIN Transactions " & _
                                "ON Receipts.ReceiptID = Transactions.ReceiptID " & _
                                "WHERE Customers.CustomerID IN (" & _custIDs & ") " & _
                                "AND Receipts.Type <> 'Suspended' " & _
                                "AND Transactions.TransactionType <> 'Refund' " & _
                                "AND Transactions.Void = <FALSE /> " & _
                                "GROUP BY Transactions.ReceiptItemID, Customers.CustomerID " & _
                                "HAVING SUM(Transactions.Amount) < 0"
        cmdDB.CommandText = SQLCompat(_sql)
        da.SelectCommand = cmdDB
        da.Fill(_newtable)

        da.Dispose()
        cmdDB.Dispose()
        cnDB.Close()
        cnDB.Dispose()

        Return _newtable

    End Function
    ''' <summary>
    ''' Returns every customer, not only the listed ones, whose whole transaction history nets to a
    ''' nonzero balance, with no date limit. ROA amounts are subtracted, so a sale of 80 fully paid
    ''' by an ROA of 80 nets to 0 and is left out.
    ''' </summary>
    Public Function GetCustomersWithBalance() As DataTable
        Dim cnDB As New OleDbConnection
        Dim cmdDB As New OleDbCommand
        Dim da As New OleDbDataAdapter

        Dim _newtable As New DataTable

        _newtable.Columns.Add("CustomerID")

        cnDB.ConnectionString = DBConStr

        cnDB.Open()
        cmdDB.Connection = cnDB
        Dim _sql As String = "SELECT DISTINCT Customers.CustomerID " & _
                                "FROM Customers INNER JOIN " & _
                                "Receipts ON Customers.CustomerID = Receipts.CustomerID " & _
                                "INNER JOIN Transactions " & _
                                "ON Receipts.ReceiptID = Transactions.ReceiptID " & _
                                "WHERE " & _
                                "Transactions.PaymentType <> 'On Account' AND " & _
                                "Receipts.Type <> 'Suspended' " & _
                                "AND Transactions.Void = <FALSE /> " & _
                                "GROUP BY Customers.CustomerID " & _
                                "HAVING SUM(CASE WHEN Transactions.TransactionType = 'ROA' THEN -(Transactions.Amount) ELSE Transactions.Amount END) <> 0"
        cmdDB.CommandText = SQLCompat(_sql)

        Debug.WriteLine(SQLCompat(_sql))

        da.SelectCommand = cmdDB
        da.Fill(_newtable)

        da.Dispose()
        cmdDB.Dispose()
        cnDB.Close()
        cnDB.Dispose()

        Return _newtable

    End Function
    ''' <summary>
    ''' Joins the Tag IDs of the checked items in list order. Checked tags 12 and 15 give "12, 15",
    ''' and no checked items give an empty string.
    ''' </summary>
    Public Function GetSelectedList() As String
        Dim Result As String = String.Empty

        For Each objItem As ListViewItem In lvCustomers.Items
            If objItem.Checked Then
                If Result = String.Empty Then
                    Result = objItem.Tag
                Else
                    Result &= ", " & objItem.Tag
                End If
            End If
        Next

        Return Result
    End Function

    ''' <summary>
    ''' Unchecks the list, then checks each listed customer found in GetCustomersWithBalance, so
    ''' customers with a zero or no balance stay unchecked.
    ''' </summary>
    Public Sub SelectAllWithOutstanding()
        Dim _customersWithCurrentBalance As DataTable

        For Each objItem As ListViewItem In lvCustomers.CheckedItems
            'deselect all customers first
            objItem.Checked = False
        Next

        _customersWithCurrentBalance = GetCustomersWithBalance()

        ' Each balance row is matched against the list by numeric ID. The inner loop stops at the
        ' first match, and IDs with no list entry are ignored.
        For Each row As DataRow In _customersWithCurrentBalance.Rows
            For Each objItem As ListViewItem In lvCustomers.Items
                'select only customers who have current ar amounts
                If Val(objItem.Tag) = row("CustomerID") Then
                    'current balance
                    objItem.Checked = True
                    Exit For
                End If
            Next
        Next

    End Sub

End Class
End Namespace
