Imports System.ComponentModel
Imports BrateNo

Namespace Core
    ''' <summary>
    ''' One day of receipts, as the receipt and POA forms write them (charges negative per fee item, payments
    ''' positive per item's account, a payment on account taken from a POA, a voided receipt), for the builders
    ''' of frmReceiptReports.
    ''' </summary>
    Public NotInheritable Class ReceiptDay
        Implements IDisposable

        Public ReadOnly Db As TestDatabase

        Public Sub New()
            Db = TestDatabase.Create("Core_receipt_builders")
            If Not Db.LogIn() Then Throw New InvalidOperationException("admin could not log in")
            Db.Execute("INSERT INTO CashDrawers (Name, Active) VALUES (?, ?)", "Front Counter", True)
            Dim drawer = NewID(Db, "CashDrawers", "CashDrawerID")
            Db.Execute("INSERT INTO Accounts (AccountNumber, Name, Active, SortOrder, AccountType) VALUES (?, ?, ?, ?, ?)", "100-1", "Recording Fees", True, 1, 1)
            Dim rec = NewID(Db, "Accounts", "AccountID")
            Db.Execute("INSERT INTO Accounts (AccountNumber, Name, Active, SortOrder, AccountType) VALUES (?, ?, ?, ?, ?)", "200-1", "Technology Surcharge", True, 2, 1)
            Dim sur = NewID(Db, "Accounts", "AccountID")
            Db.Execute("INSERT INTO FeeStructures (Name, Active) VALUES (?, ?)", "Recording", True)
            Dim fees = NewID(Db, "FeeStructures", "FeeStructureID")
            Db.Execute("INSERT INTO FeeItems (FeeStructureID, AccountID, Name, Formula, Active) VALUES (?, ?, ?, ?, ?)", fees, rec, "Recording", "10", True)
            Dim recFee = NewID(Db, "FeeItems", "FeeItemID")
            Db.Execute("INSERT INTO FeeItems (FeeStructureID, AccountID, Name, Formula, Active) VALUES (?, ?, ?, ?, ?)", fees, sur, "Surcharge", "2", True)
            Dim surFee = NewID(Db, "FeeItems", "FeeItemID")
            Db.Execute("INSERT INTO Customers (Name, Credit, Debit, Active) VALUES (?, ?, ?, ?)", "Acme Title", True, False, True)
            Dim acme = NewID(Db, "Customers", "CustomerID")
            Db.Execute("INSERT INTO Customers (Name, Credit, Debit, Active) VALUES (?, ?, ?, ?)", "Baker Abstract", False, False, True)
            Dim baker = NewID(Db, "Customers", "CustomerID")
            Db.Execute("INSERT INTO Instruments (Code, Name, IsDocumentType, Active) VALUES (?, ?, ?, ?)", "WD", "Warranty Deed", True, True)
            Db.Execute("INSERT INTO Documents (DocNumber, DepartmentID, RecordDateTime, Pages) VALUES (?, ?, ?, ?)", "2024-000101", 1, #3/4/2024 2:00:00 PM#, 2)
            Dim doc = NewID(Db, "Documents", "DocID")
            Db.Execute("INSERT INTO DocInstruments (DocID, InstrumentID, IsPrimary) VALUES (?, ?, ?)", doc, NewID(Db, "Instruments", "InstrumentID"), True)

            ' 1001: copies, paid by check 555 on both accounts.
            Dim r = AddReceipt(Db, "1001", "Receipt", #3/4/2024 10:00:00 AM#, acme, drawer)
            Dim i = AddItem(Db, r, DBNull.Value, "Copies", 12D)
            Money(r, i, DBNull.Value, rec, recFee, -10D, "Charge", "Copies")
            Money(r, i, DBNull.Value, sur, surFee, -2D, "Charge", "Copies")
            Money(r, i, DBNull.Value, rec, 0, 10D, "Check", "Copies", "555")
            Money(r, i, DBNull.Value, sur, 0, 2D, "Check", "Copies", "555")
            ' 1003: a payment on account by check 777, from which 1002's search is paid.
            Dim poa = AddReceipt(Db, "1003", "POA", #3/4/2024 9:00:00 AM#, acme, drawer)
            Money(poa, DBNull.Value, DBNull.Value, DBNull.Value, 0, 100D, "Check", "POA", "777", poa)
            r = AddReceipt(Db, "1002", "Receipt", #3/4/2024 11:00:00 AM#, acme, drawer)
            i = AddItem(Db, r, DBNull.Value, "Search", 20D)
            Money(r, i, DBNull.Value, rec, recFee, -20D, "Charge", "Search")
            Money(r, i, DBNull.Value, rec, 0, 20D, "On Account", "Search", "", poa)
            ' 1006: Baker's deed, 5 of its 15 paid in cash.
            r = AddReceipt(Db, "1006", "Receipt", #3/4/2024 2:00:00 PM#, baker, drawer, "Baker Abstract")
            i = AddItem(Db, r, doc, "Document", 15D)
            Money(r, i, doc, rec, recFee, -15D, "Charge", "Document")
            Money(r, i, doc, rec, 0, 5D, "Cash", "Document")
            ' Left out of everything: 1004 is voided, 1005 is of another day.
            r = AddReceipt(Db, "1004", "Receipt", #3/4/2024 12:00:00 PM#, acme, drawer, voided:=True)
            i = AddItem(Db, r, DBNull.Value, "Copies", 50D)
            Money(r, i, DBNull.Value, rec, recFee, -50D, "Charge", "Copies", "", 0, True)
            Money(r, i, DBNull.Value, rec, 0, 50D, "Check", "Copies", "999", 0, True)
            r = AddReceipt(Db, "1005", "Receipt", #3/9/2024 10:00:00 AM#, acme, drawer)
            i = AddItem(Db, r, DBNull.Value, "Copies", 7D)
            Money(r, i, DBNull.Value, rec, recFee, -7D, "Charge", "Copies")
            Money(r, i, DBNull.Value, rec, 0, 7D, "Check", "Copies", "888")
        End Sub

        Private Sub Money(ByVal receipt As Integer, ByVal item As Object, ByVal doc As Object, ByVal account As Object, ByVal feeItem As Integer, ByVal amount As Decimal,
                          ByVal paymentType As String, ByVal transactionType As String, Optional ByVal reference As String = "", Optional ByVal poa As Integer = 0, Optional ByVal voided As Boolean = False)
            Db.Execute("INSERT INTO Transactions (ReceiptID, ReceiptItemID, DocumentID, AccountID, FeeItemID, Amount, PaymentType, TransactionType, PaymentReference, RefTransID, POAReceiptID, Void) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                       receipt, item, doc, account, feeItem, amount, paymentType, transactionType, reference, 0, poa, voided)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Db.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' The builders behind frmReceiptReports' Revenue Account Breakdown, Customer Charge Summary, Check Summary and
    ''' Receipt Item Summary, given the criteria the form's Check* functions give for 3/4/2024, all departments of
    ''' the user (department 1), no receipt numbers, drawer or user; run as the preview's ProcessIndicatorControl
    ''' runs them (Start) and read from what they hand the report.
    ''' </summary>
    <Collection("Database")>
    Public Class ReceiptBuilderTests
        Implements IClassFixture(Of ReceiptDay)

        Private Const StartDate As String = "(Receipts.ReceiptDateTime >= '3/4/2024 12:00 AM')"
        Private Const EndDate As String = "(Receipts.ReceiptDateTime <= '3/4/2024 11:59 PM')"
        Private Const Departments As String = "(ReceiptItems.DepartmentID IN (1) OR Receipts.Type IN ('POA','ROA'))"

        Private ReadOnly failures As New List(Of Exception)

        Public Sub New(ByVal day As ReceiptDay)
        End Sub

        Private Sub Failed(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
            failures.Add(e.Error)
        End Sub

        Private Shared Sub AddCriteria(ByVal builder As IBuilder, ByVal withDepartments As Boolean)
            For Each op In {StartDate, EndDate, "", "", "", ""}
                builder.AddOperator(op)
            Next
            If withDepartments Then builder.AddOperator(Departments)
        End Sub

        <Fact>
        Public Sub RevenueAccountBreakdownSumsTheChargesByAccountAndFee()
            Dim rpt As New rptRevenueAcctBreakdown
            Dim builder As New RevenueAccountBuilder
            AddHandler builder.ProcessFailed, AddressOf Failed
            AddCriteria(builder, True)
            builder.Report = rpt
            builder.Start()

            Assert.Empty(failures)
            Dim items = CType(rpt.DataSource, List(Of RevenueAccountItem))
            ' One row per fee, however many different amounts it was charged in.
            Assert.Equal(2, items.Count)
            Dim sums = items.GroupBy(Function(x) x.Number & " " & x.Name & " / " & x.FeeName).
                ToDictionary(Function(g) g.Key, Function(g) g.Sum(Function(x) x.SubTotal))
            Assert.Equal(2, sums.Count)
            Assert.Equal(45D, sums("100-1 Recording Fees / Recording"))
            Assert.Equal(2D, sums("200-1 Technology Surcharge / Surcharge"))
        End Sub

        <Fact>
        Public Sub ChargeSummaryGivesEachCustomersChargesDebitsAndPostings()
            Dim rpt As New rptReceiptCharges
            Dim builder As New ChargeSummaryBuilder
            AddHandler builder.ProcessFailed, AddressOf Failed
            AddCriteria(builder, False)
            builder.Report = rpt
            builder.Start()

            Assert.Empty(failures)
            Dim rows = CType(rpt.DataSource, List(Of DataAccess.ReceiptSummary)).
                Select(Function(s) String.Format("{0}: {1:0.00} {2:0.00} {3:0.00}", s.CustomerName, s.Charged, s.TotalDebited, s.TotalPosted))
            ' Acme: all paid, 20 from its account, 100 put on it. Baker: 10 of 15 unpaid.
            Assert.Equal({"Acme Title: 0.00 20.00 100.00", "Baker Abstract: 10.00 0.00 0.00"}, rows)
        End Sub

        <Fact>
        Public Sub CheckSummaryListsEachChecksReceiptAndAmount()
            Dim rpt As New rptCheckSummary
            Dim builder As New CheckSummaryBuilder
            AddHandler builder.ProcessFailed, AddressOf Failed
            AddCriteria(builder, False)
            builder.Report = rpt
            builder.Start()

            Assert.Empty(failures)
            Dim rows = CType(rpt.DataSource, List(Of CheckSummaryBuilder)).
                Select(Function(c) String.Format("{0} {1} {2} {3} {4} {5:0.00}", c.ReceiptNumber, c.CustomerName, c.DrawerName, c.UserName, c.PaymentReference, c.Amount))
            Assert.Equal({"1001 Acme Title Front Counter admin 555 12.00", "1003 Acme Title Front Counter admin 777 100.00"}, rows)
        End Sub

        <Fact>
        Public Sub ItemSummaryCountsItemsByDescriptionAndDocumentsByInstrument()
            Dim rpt As New rptFNRItemSummary
            Dim subQuery As New ReceiptSubQueryBuilder
            AddCriteria(subQuery, True)
            Dim builder As New ReceiptBuilder("Receipt Item Summary")
            AddHandler builder.ProcessFailed, AddressOf Failed
            builder.DetailsOption = ""
            builder.ReceiptSubQuery = subQuery.BuildStatement()
            builder.Report = rpt
            builder.Start()

            Assert.Empty(failures)
            Dim instruments = CType(rpt.DataSource, DataSet).Tables("Instruments").Rows.Cast(Of DataRow).
                Select(Function(r) String.Format("{0} {1} {2:0.00}", r("Instrument"), r("InstrumentCount"), CDec(r("TotalFees"))))
            Assert.Equal({"Copies 1 12.00", "Search 1 20.00", "Warranty Deed 1 15.00"}, instruments)
        End Sub

    End Class
End Namespace
