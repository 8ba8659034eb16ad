Imports DataDynamics.ActiveReports
Imports BrateNo.ActionSetProcessor
Imports System.ComponentModel

Namespace BrateNo

    ''' <summary>
    ''' Produces a SELECT DISTINCT of receipt ids that joins receipt items, cash drawers, users and
    ''' departments, so the converted operator strings can filter on columns from any of those
    ''' tables. A fixed exclusion of suspended receipts is appended after the operators.
    ''' </summary>
    Public Class ReceiptSubQueryBuilder
        Inherits ABuilder

        ''' <summary>
        ''' The delegate overload ignores its argument, so only string operators ever reach the
        ''' generated SQL.
        ''' </summary>
        Public Overrides Sub AddOperator(ByVal operatorMethod As ABuilder.CreateDelegateOperator)
            ' This section intentionally left blank.
        End Sub

        Public Overrides Sub AddOperator(ByVal operatorMethod As String)
            ' Operators are kept in the order they were added and are not de-duplicated, so adding
            ' the same string twice emits its condition twice.
            _operators.Add(operatorMethod)
        End Sub

        Public Overrides Function BuildStatement() As String
            Dim op As String

            _isFirstOperator = True

            sqlStatement.Append("SELECT DISTINCT ")
            sqlStatement.Append("Receipts.ReceiptID ")
            sqlStatement.Append("FROM Receipts  ")
            sqlStatement.Append("LEFT JOIN ReceiptItems ON Receipts.ReceiptID = ReceiptItems.ReceiptID ")
            sqlStatement.Append("LEFT JOIN CashDrawers On Receipts.CashDrawerID = CashDrawers.CashDrawerID ")
            sqlStatement.Append("LEFT JOIN Users on Receipts.UserID = Users.UserID ")
            sqlStatement.Append("LEFT JOIN Departments ON ReceiptItems.DepartmentID = Departments.DeptID ")

            _isFirstOperator = True
            For Each op In _operators
                sqlStatement.Append(sqlConversion(op))
            Next
            ' The suspended-receipt exclusion begins with AND, so it depends on the converted
            ' operators before it having opened the WHERE clause.
            sqlStatement.Append(" AND Receipts.Type <> 'Suspended'")

            Return sqlStatement.ToString()
        End Function

    End Class

    ''' <summary>
    ''' Builds a revenue-by-account query and runs it against modMain.conMain. Each result row
    ''' becomes a RevenueAccountItem, and the list is bound to a rptRevenueAcctBreakdown report,
    ''' with progress reported through the IProgressable events. Report must be assigned before
    ''' Start, because the Finally block in LoadRecords writes to it.
    ''' </summary>
    Public Class RevenueAccountBuilder
        Inherits ABuilder
        Implements IProgressable

        ''' <summary>
        ''' AccountSummaries exposes this list, and loadTestData replaces it with sample rows;
        ''' LoadRecords binds a separate list to the report.
        ''' </summary>
        Private _revenueAccounts As New List(Of RevenueAccountItem)
        Private _report As rptRevenueAcctBreakdown
        ''' <summary>
        ''' When True, BuildStatement adds a second UNION ALL branch with totals from POA receipts.
        ''' </summary>
        Private _showCash As Boolean

#Region "IProgressable"

        Public Event ProcessComplete As EventHandler(Of RunWorkerCompletedEventArgs) Implements IProgressable.ProcessComplete

        Public Event ProcessFailed As EventHandler(Of RunWorkerCompletedEventArgs) Implements IProgressable.ProcessFailed

        Public Event ProcessProgressed As EventHandler(Of ProgressChangedEventArgs) Implements IProgressable.ProcessProgressed

        Public Event ProcessStarting As EventHandler(Of DoWorkEventArgs) Implements IProgressable.ProcessStarting

        Public Event StepFailed As EventHandler(Of RunWorkerCompletedEventArgs) Implements IProgressable.StepFailed

#End Region

        Public ReadOnly Property AccountSummaries() As List(Of RevenueAccountItem)
            Get
                Return _revenueAccounts
            End Get
        End Property

        Public Property Report() As ActiveReport
            Get
                Return _report
            End Get
            Set(ByVal value As ActiveReport)
                ' The setter casts, so assigning any ActiveReport that is not a
                ' rptRevenueAcctBreakdown throws InvalidCastException.
                _report = CType(value, rptRevenueAcctBreakdown)
            End Set
        End Property

        Public Property ShowCash() As Boolean
            Get
                Return _showCash
            End Get
            Set(ByVal value As Boolean)
                _showCash = value
            End Set
        End Property

        Public Overrides Sub AddOperator(ByVal operatorMethod As ABuilder.CreateDelegateOperator)
            ' This section intentionally left blank.
        End Sub

        Public Overrides Sub AddOperator(ByVal operatorMethod As String)
            _operators.Add(operatorMethod)
        End Sub

        Public Overrides Function BuildStatement() As String

            Dim op As String
            Dim op2 As String

            _isFirstOperator = True

            ' The first branch totals charge transactions per account and fee item, and the sum is
            ' negated. For example, amounts -20 and -5 for one fee give a SubTotal of 25.
            sqlStatement.Append("SELECT ")
            sqlStatement.Append("Transactions.AccountID, Accounts.AccountNumber, Accounts.Name AS AccountName, ")
            sqlStatement.Append("FeeItems.Name AS FeeName, SUM(Transactions.Amount) * - 1 AS SubTotal, Accounts.SortOrder ")
            sqlStatement.Append("FROM Receipts ")
            sqlStatement.Append("INNER JOIN Transactions ON Receipts.ReceiptID = Transactions.ReceiptID ")
            sqlStatement.Append("INNER JOIN FeeItems ON Transactions.FeeItemID = FeeItems.FeeItemID ")
            sqlStatement.Append("LEFT JOIN Accounts ON Transactions.AccountID = Accounts.AccountID ")
            sqlStatement.Append("INNER JOIN  Users ON Receipts.UserID = Users.UserID ")
            sqlStatement.Append("INNER JOIN CashDrawers ON Receipts.CashDrawerID = CashDrawers.CashDrawerID ")

            sqlStatement.Append("WHERE ")

            ' Receipts are chosen by an IN subquery. The fixed conditions below, including those
            ' on Transactions, are appended inside it, and the ")" at the end of the last one
            ' closes the subquery before GROUP BY.
            sqlStatement.Append("Transactions.ReceiptID IN ")
            sqlStatement.Append("(SELECT DISTINCT Receipts.ReceiptID ")
            sqlStatement.Append("FROM Receipts ")
            sqlStatement.Append("LEFT JOIN ReceiptItems ON Receipts.ReceiptID = ReceiptItems.ReceiptID ")

            ' Operators are converted into the subquery text directly after its join, so the first
            ' converted operator must supply the WHERE that the following AND conditions extend.
            For Each op In _operators
                sqlStatement.Append(sqlConversion(op))
            Next

            sqlStatement.Append("AND (Transactions.PaymentType = 'Charge') ")
            sqlStatement.Append("AND (Transactions.Void = 0) ")
            sqlStatement.Append("AND (Transactions.TransactionType <> 'Change') ")
            sqlStatement.Append("AND (Transactions.TransactionType <> 'Refund') ")
            sqlStatement.Append("AND (Transactions.Amount <> 0) ")
            sqlStatement.Append("AND (Receipts.Type = 'Receipt') ")
            sqlStatement.Append("AND Receipts.Type <> 'Suspended')")
            ' Grouping by fee item name gives one row per account and fee, which LoadRecords reads
            ' back as FeeName.
            sqlStatement.Append(" GROUP BY Transactions.AccountID, Accounts.Name, Accounts.AccountNumber, Accounts.SortOrder, Accounts.AccountType, FeeItems.Name ")

            If _showCash Then

                sqlStatement.Append(" UNION ALL ")
                ' UNION ALL takes its column names from the first branch, so Receipts.Type lands
                ' in the FeeName column and these rows show the receipt type as their fee name.
                sqlStatement.Append("SELECT Transactions.AccountID, Accounts.AccountNumber, Accounts.Name AS AccountName, Receipts.Type,")
                ' Unlike the charge branch, this sum is not negated.
                sqlStatement.Append("SUM(Transactions.Amount) AS SubTotal, Accounts.SortOrder ")
                sqlStatement.Append("FROM Transactions ")
                sqlStatement.Append("INNER JOIN Receipts ON Transactions.ReceiptID = Receipts.ReceiptID ")
                sqlStatement.Append("LEFT OUTER JOIN Accounts ON Transactions.AccountID = Accounts.AccountID ")
                sqlStatement.Append("WHERE (Transactions.PaymentType <> 'Charge') ")
                sqlStatement.Append("AND (Transactions.Void = 0) ")
                sqlStatement.Append("AND (Transactions.TransactionType <> 'POA') ")
                ' Only accounts with AccountType 1 contribute cash rows.
                sqlStatement.Append("AND (Accounts.AccountType = 1) ")

                '--- Query in Sub Query format
                sqlStatement.Append("AND (Transactions.ReceiptID IN(SELECT DISTINCT Receipts.ReceiptID FROM Receipts ")
                sqlStatement.Append("LEFT JOIN ReceiptItems ON Receipts.ReceiptID = ReceiptItems.ReceiptID ")
                sqlStatement.Append("INNER JOIN CashDrawers On Receipts.CashDrawerID = CashDrawers.CashDrawerID ")
                sqlStatement.Append("INNER JOIN Users on Receipts.UserID = Users.UserID LEFT JOIN Departments ON ReceiptItems.DepartmentID = Departments.DeptID ")

                ' add operators here
                _isFirstOperator = True
                ' The same operator list is converted a second time, so both branches filter
                ' receipts by the same criteria.
                For Each op2 In _operators
                    sqlStatement.Append(sqlConversion(op2))
                Next

                ' The subquery admits POA and ROA receipts, but the HAVING below keeps only groups
                ' whose type is POA and whose sum is non-zero. For example, a POA group summing to
                ' 0 is dropped.
                sqlStatement.Append("AND Receipts.Type IN ('POA','ROA') ")

                ' The doubled ")" closes both the IN subquery and the parenthesised condition
                ' opened before it.
                sqlStatement.Append("AND Receipts.Type <> 'Suspended'))")

                sqlStatement.Append("GROUP BY Transactions.AccountID, Accounts.Name, Accounts.AccountNumber, Receipts.Type, Accounts.SortOrder  ")
                sqlStatement.Append("HAVING (Receipts.Type = 'POA') AND (SUM(Transactions.Amount) <> 0) ")

            End If

            ' Rows are ordered by account sort order, then number, name and fee, so each account's
            ' fees appear together for the report.
            sqlStatement.Append("ORDER BY Accounts.SortOrder, Accounts.AccountNumber, Accounts.Name, FeeItems.Name")

            Return sqlStatement.ToString()

        End Function

        ''' <summary>
        ''' Runs synchronously on the caller's thread: builds the SQL, fills a DataTable, then
        ''' converts rows one at a time. A row that cannot be converted raises ProcessFailed and is
        ''' skipped, and the loop continues with the next row.
        ''' </summary>
        Private Sub LoadRecords()
            Dim daReports As OleDb.OleDbDataAdapter
            Dim dtReports As DataTable
            Dim row As DataRow
            Dim cnt As Int32
            Dim cntError As Int32
            Dim s As String

            RaiseEvent ProcessStarting(Me, New DoWorkEventArgs(100)) ' Starting Event Call

            s = BuildStatement()
            daReports = New OleDb.OleDbDataAdapter(s, modMain.conMain) ' Fill the table
            dtReports = New DataTable
            ' Fill runs before the Try, so a failing query propagates to the caller without the
            ' report being bound or ProcessComplete being raised.
            daReports.Fill(dtReports)

            cnt = 0
            cntError = 0 '' add an error count

            Dim lst As New List(Of RevenueAccountItem)

            Try
                For Each row In dtReports.Rows
                    Try
                        ' A DBNull in any of these columns, such as AccountNumber from the LEFT
                        ' JOIN when no account matches, fails the conversion and lands in the
                        ' Catch. Each successful construction also adds SubTotal to the shared
                        ' per-account grand total read later through
                        ' RevenueAccountItem.DistinctList.
                        lst.Add(New RevenueAccountItem(row("AccountID"),
                                                       row("AccountNumber"),
                                                       row("AccountName"),
                                                       row("FeeName"),
                                                       row("SubTotal")))
                        RaiseEvent ProcessProgressed(Me, New ProgressChangedEventArgs(0, "Processing Revenue Account Breakdown " & cnt + 1))
                    Catch ex As Exception

                        ' cnt counts every row, failed or not, so error messages give the
                        ' zero-based row position while progress messages show cnt + 1. For
                        ' example, the third row is reported as "Processing ... 3" or as "error
                        ' occurred on item 2".
                        RaiseEvent ProcessFailed(Me, New RunWorkerCompletedEventArgs(String.Format("An Error occured with {0}", cnt.ToString),
                                                                                     ex, False))
                        cntError += 1
                        RaiseEvent ProcessProgressed(Me, New ProgressChangedEventArgs(0, String.Format("An Error occurred on item {0}", cnt)))

                    End Try

                    cnt += 1

                Next
            Finally
                ' The Finally binds whatever rows were collected and raises ProcessComplete even
                ' when the loop ends on an exception, so once the query has run the report always
                ' receives a data source.
                _report.DataSource = lst
                _report.DataMember = "RevenueAccountItem"
                RaiseEvent ProcessComplete(Me, New RunWorkerCompletedEventArgs(Nothing, Nothing, False))
            End Try
        End Sub

#Region "IBuilderProgress"

        Public ReadOnly Property Span() As Integer Implements IProgressable.Span
            Get
                Return 0
            End Get
        End Property

        ''' <summary>
        ''' Basically the start
        ''' </summary>
        Public Sub Start() Implements IProgressable.Start
            ' Start just runs LoadRecords, so every event is raised before Start returns.
            LoadRecords()
        End Sub

        Public ReadOnly Property Title() As String Implements IProgressable.Title
            Get
                Return "Revenue Account Breakdown"
            End Get
        End Property

#End Region

        ''' <summary>
        ''' Replaces the summaries list with fixed sample rows across four account numbers, and each
        ''' construction also feeds the shared totals. For example, "1000-0202-341040" accumulates
        ''' 100 + 20.75 + 87 + 15 + 14 + 3250 = 3486.75. Every sample uses id 1, so at most one of
        ''' them enters the distinct list.
        ''' </summary>
        Private Sub loadTestData()

            _revenueAccounts = New List(Of RevenueAccountItem)

            _revenueAccounts.Add(New RevenueAccountItem(1, "1000-0202-341040", "Clerk & Recorders Fees", "Birth Certiifcate", 100))
            _revenueAccounts.Add(New RevenueAccountItem(1, "1000-0202-341040", "Clerk & Recorders Fees", "Copies", 20.75D))
            _revenueAccounts.Add(New RevenueAccountItem(1, "1000-0202-341040", "Clerk & Recorders Fees", "Death Certificate", 87))
            _revenueAccounts.Add(New RevenueAccountItem(1, "1000-0202-341040", "Clerk & Recorders Fees", "Filed Documents", 15))
            _revenueAccounts.Add(New RevenueAccountItem(1, "1000-0202-341040", "Clerk & Recorders Fees", "Finance Statement", 14))
            _revenueAccounts.Add(New RevenueAccountItem(1, "1000-0202-341040", "Clerk & Recorders Fees", "General Recording", 3250))
            _revenueAccounts.Add(New RevenueAccountItem(1, "11000-0207-341010", "General - Plat", "Copies", 11.25D))
            _revenueAccounts.Add(New RevenueAccountItem(1, "11000-0207-341010", "General - Plat", "COS", 12))
            _revenueAccounts.Add(New RevenueAccountItem(1, "11000-0207-341010", "General - Plat", "Fax Fee", 8))
            _revenueAccounts.Add(New RevenueAccountItem(1, "11000-0207-341010", "General - Plat", "Plat", 45))
            _revenueAccounts.Add(New RevenueAccountItem(1, "11000-0207-341010", "General - Plat", "Section Map", 12))
            _revenueAccounts.Add(New RevenueAccountItem(1, "11000-0207-341010", "General - Plat", "Subdivision Search", 35))
            _revenueAccounts.Add(New RevenueAccountItem(1, "2395-0202341047", "C&R Non Std Doc Fees", "NonStandard", 316))
            _revenueAccounts.Add(New RevenueAccountItem(1, "2395-0202341040", "Record Preservation", "Preservation", 650))

        End Sub
    End Class

    ''' <summary>
    ''' Besides holding one account/fee row, each item built with the five-argument constructor adds
    ''' into shared totals keyed by account number and into a shared list holding one item per Id.
    ''' DistinctList reads both and then clears them, so the shared state covers every item built
    ''' since the last read.
    ''' </summary>
    Public Class RevenueAccountItem

#Region "Fields"

        Protected _number As String
        Protected _name As String
        Protected _feeName As String
        Protected _subTotal As Decimal
        Protected _id As Int32

        ''' <summary>
        ''' Keys are account numbers; values are boxed Decimal running totals.
        ''' </summary>
        Protected Shared _grandTotal As New Hashtable
        ''' <summary>
        ''' Holds the first item constructed for each Id.
        ''' </summary>
        Private Shared _distinctList As New List(Of RevenueAccountItem)

#End Region

#Region "Properties"

        Public ReadOnly Property Id() As Int32
            Get
                Return _id
            End Get
        End Property

        Public ReadOnly Property Number() As String
            Get
                Return _number
            End Get
        End Property

        Public ReadOnly Property Name() As String
            Get
                Return _name
            End Get
        End Property

        Public ReadOnly Property FeeName() As String
            Get
                Return _feeName
            End Get
        End Property

        Public ReadOnly Property SubTotal() As Decimal
            Get
                Return _subTotal
            End Get
        End Property

#End Region

#Region "Ctor"

        Public Sub New(ByVal id As Int32, ByVal number As String, ByVal name As String, ByVal feeName As String, ByVal subTotal As Decimal)
            _id = id
            _number = number
            _name = name
            _feeName = feeName
            _subTotal = subTotal

            If _grandTotal.Contains(number) Then
                ' The Hashtable value is an Object, so += uses late-bound addition. For example,
                ' items for one number with 100 and 20.75 leave 120.75.
                _grandTotal(number) += subTotal
            Else
                _grandTotal.Add(number, subTotal)
            End If

            ' This check runs after _id is assigned, because the lookup compares list entries
            ' against this instance's _id.
            If Not ItemExistsInDistinctList(CStr(_id)) Then _distinctList.Add(Me)
        End Sub

        ''' <summary>
        ''' This constructor leaves the shared totals and the distinct list untouched, and
        ''' SummaryRevenueAccountItem relies on it implicitly.
        ''' </summary>
        Public Sub New()
        End Sub

        Private Function ItemExistsInDistinctList(ByVal acctId As String) As Boolean
            Return _distinctList.Exists(Function(item As RevenueAccountItem) item.Id = _id)
        End Function

#End Region

#Region "Shared Properties"

        Public Shared ReadOnly Property GrandTotal(ByVal accountNumber As String) As Decimal
            Get
                ' An account number that was never added returns 0 rather than throwing.
                Return If(_grandTotal.Contains(accountNumber), CType(_grandTotal(accountNumber), Decimal), 0D)
            End Get
        End Property

        Public Shared ReadOnly Property DistinctList() As List(Of SummaryRevenueAccountItem)
            Get
                ' Each distinct item becomes a summary carrying its account's grand total, and
                ' then both shared collections are cleared. A second read therefore returns an
                ' empty list until new items are constructed.
                Dim localList As New List(Of SummaryRevenueAccountItem)
                For Each item As RevenueAccountItem In _distinctList
                    localList.Add(New SummaryRevenueAccountItem(item.Number, item.Name, GrandTotal(item.Number)))
                Next
                _grandTotal.Clear()
                _distinctList.Clear()
                Return localList
            End Get
        End Property

#End Region

    End Class

    ''' <summary>
    ''' A summary row built from an account number, name and total; its Id stays 0 and its FeeName
    ''' stays Nothing.
    ''' </summary>
    Public Class SummaryRevenueAccountItem
        Inherits RevenueAccountItem

        ''' <summary>
        ''' The base parameterless constructor runs implicitly, so creating summaries adds nothing
        ''' to the shared totals. The grand total is stored in _subTotal.
        ''' </summary>
        Public Sub New(ByVal number As String, ByVal name As String, ByVal grandTotal As Decimal)
            _name = name
            _number = number
            _subTotal = grandTotal
        End Sub

#Region "Properties"

        ''' <summary>
        ''' Shadows hides the base member rather than overriding it, so the declared type decides
        ''' which property runs; here both versions read the same fields.
        ''' </summary>
        Public Shadows ReadOnly Property Number() As String
            Get
                Return _number
            End Get
        End Property

        Public Shadows ReadOnly Property Name() As String
            Get
                Return _name
            End Get
        End Property

        Public Shadows ReadOnly Property SubTotal() As Decimal
            Get
                Return _subTotal
            End Get
        End Property

#End Region

    End Class
End Namespace
