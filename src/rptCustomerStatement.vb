Imports System.Data.OleDb

Namespace BrateNo
''' <summary>
''' The statement of one customer for a period: the balance forward and current balance, the receipted
''' items (with what was paid, debited and charged, or with the parties), the payments received and the
''' payments on account. Set the options, call LoadData, then Run.
''' </summary>
Public Class rptCustomerStatement

    ''' <summary>
    ''' Lists only the items still owing something.
    ''' </summary>
    Public bOutstanding As Boolean
    ''' <summary>
    ''' Lists the items with their grantor and grantee instead of the paid, debited and charged amounts.
    ''' </summary>
    Public bShowParties As Boolean
    ''' <summary>
    ''' Set by the payments-on-account sub-report when it ends.
    ''' </summary>
    Public dTotalApplied As Decimal
    Public dTotalUnposted As Decimal
    ''' <summary>
    ''' A cash drawer to limit the receipts to, or 0 for all.
    ''' </summary>
    Public iCashDrawer As Integer
    Public sCriteriaString As String
    ''' <summary>
    ''' An ORDER BY clause on Documents or Receipts for the item list, or empty.
    ''' </summary>
    Public sDocSort As String
    ''' <summary>
    ''' Shows the receipt item's description instead of the instrument name.
    ''' </summary>
    Public ShowDescription As Boolean
    ''' <summary>
    ''' False for the summary statement, which lists no items unless bShowParties is set.
    ''' </summary>
    Public ShowDetail As Boolean = True
    ''' <summary>
    ''' Shows the receipt memos and the statement memo from the options.
    ''' </summary>
    Public ShowMemo As Boolean

    Private dtStart As Date
    Private dtEnd As Date
    Private dTotalFees As Decimal
    Private dTotalOutstanding As Decimal

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Loads the customer's statement from the start of StartDate to the end of EndDate. bOutstanding,
    ''' iCashDrawer, sDocSort and ShowDescription must be set first.
    ''' </summary>
    Public Sub LoadData(ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim cn As New OleDbConnection
        Dim ds As New DataSet
        Dim dt As DataTable
        Dim dr As DataRow

        dtStart = StartDate.Date
        dtEnd = EndDate.Date.AddDays(1)

        cn.ConnectionString = DBConStr
        cn.Open()

        dt = GetCustomerTable(cn, CustomerID)
        ' The balance forward is the balance at the last second before the period starts.
        dt.Rows(0)("PreviousBalance") = GetCustomerBalance(CustomerID, dtStart.AddSeconds(-1))
        dt.Rows(0)("CurrentBalance") = GetCustomerBalance(CustomerID, dtEnd.AddSeconds(-1))
        ds.Tables.Add(dt)

        dt = GetItemTable(cn, CustomerID, dtStart, dtEnd, iCashDrawer, sDocSort, ShowDescription, bOutstanding)
        ds.Tables.Add(dt)
        dTotalFees = 0
        dTotalOutstanding = 0
        For Each dr In dt.Rows
            dTotalFees += CDec(dr("Total"))
            dTotalOutstanding += CDec(dr("Outstanding"))
        Next

        ds.Tables.Add(GetPaymentTable(cn, CustomerID, dtStart, dtEnd, iCashDrawer))
        AddPOATables(ds, "POAs", cn, CustomerID, dtStart, dtEnd, iCashDrawer, False)

        cn.Close()
        cn.Dispose()

        Me.DataSource = ds
        Me.DataMember = "Customer"
    End Sub

    Private Sub rptCustomerStatement_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim ds As DataSet = CType(DataSource, DataSet)

        lblOffice.Text = GetOption("county_name") & " " & GetOption("office_name")
        lblAdd1.Text = GetOption("office_add1")
        lblAdd2.Text = GetOption("office_add2")
        lblCityStateZip.Text = GetOption("office_city") & ", " & GetOption("office_state") & "  " & GetOption("office_zip")
        lblPeriod.Text = "Statement Period: " & dtStart.ToShortDateString & " - " & dtEnd.AddDays(-1).ToShortDateString
        lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
        ' The criteria text comes as "; Cash drawer: ..." to be appended; it stands alone here.
        lblCriteria.Text = (sCriteriaString & "").TrimStart(";"c, " "c)

        If bShowParties Then
            subItems.Report = New rptSubCustReceiptItems
            subItems.Report.DataSource = ds
            subItems.Report.DataMember = "Receipted"
            For Each c As DataDynamics.ActiveReports.ARControl In New DataDynamics.ActiveReports.ARControl() {lblPaid, lblDebited, lblCharged, lblOutstanding}
                c.Visible = False
            Next
            lblGrantor.Visible = True
            lblGrantee.Visible = True
            lblTotal.Visible = True
        ElseIf ShowDetail Then
            subItems.Report = New rptSubCustStmtReceiptItems
            subItems.Report.DataSource = ds
            subItems.Report.DataMember = "Receipted"
        Else
            For Each c As DataDynamics.ActiveReports.ARControl In New DataDynamics.ActiveReports.ARControl() {lblItems, lblReceiptNumber, lblDocNumber, lblRecordDate, lblInstrument, lblPaid, lblDebited, lblCharged, lblOutstanding, Line1, subItems}
                c.Visible = False
            Next
        End If

        If ds.Tables("Payments").Rows.Count > 0 Then
            subPayments.Report = New rptSubCustPayments
            subPayments.Report.DataSource = ds
            subPayments.Report.DataMember = "Payments"
        Else
            lblPayments.Visible = False
            subPayments.Visible = False
        End If

        If ds.Tables("POAs").Rows.Count > 0 Then
            Dim oPOAs As New rptSubCustOpenPOAs
            oPOAs.HeaderText = "Payments on Account"
            oPOAs.IsStatement = True
            oPOAs.ShowPayments = True
            oPOAs.ReturnTotals = True
            oPOAs.DataSource = ds
            oPOAs.DataMember = "POAs"
            subPOAs.Report = oPOAs
        Else
            subPOAs.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' The parts are stacked, so that a part left out leaves no gap.
        Dim y As Single = lblItems.Top
        If subItems.Visible Then y = subItems.Top + subItems.Height
        lblPayments.Top = y
        subPayments.Top = y + lblPayments.Height
        If subPayments.Visible Then y = subPayments.Top + subPayments.Height
        subPOAs.Top = y
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        txtTotalFees.Value = dTotalFees
        txtTotalOutstanding.Value = dTotalOutstanding
        txtTotalUnposted.Value = dTotalUnposted
        If ShowMemo Then
            txtMemo.Text = GetOption("cust_statement_memo")
            txtMemo.Visible = txtMemo.Text <> ""
        End If
    End Sub

    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text
    End Sub

#Region " Data shared with rptCustOpenItems "

    ''' <summary>
    ''' The "Customer" table: one row with the customer's name and address as one text.
    ''' </summary>
    Friend Shared Function GetCustomerTable(ByVal cn As OleDbConnection, ByVal CustomerID As Integer) As DataTable
        Dim cm As New OleDbCommand("SELECT CustomerID, Name, Address1, Address2, City, State, Zip FROM Customers WHERE CustomerID = ?", cn)
        Dim da As New OleDbDataAdapter(cm)
        Dim dt As New DataTable("Customer")
        Dim info As New CustomerInfo

        cm.Parameters.AddWithValue("?", CustomerID)
        da.Fill(dt)
        dt.Columns.Add("CustomerInfo")
        dt.Columns.Add("PreviousBalance", GetType(Decimal))
        dt.Columns.Add("CurrentBalance", GetType(Decimal))
        If dt.Rows.Count = 0 Then dt.Rows.Add(dt.NewRow)
        With dt.Rows(0)
            info.Name = .Item("Name") & ""
            info.Address1 = .Item("Address1") & ""
            info.Address2 = .Item("Address2") & ""
            info.City = .Item("City") & ""
            info.State = .Item("State") & ""
            info.Zip = .Item("Zip") & ""
            .Item("CustomerInfo") = FormatAddress(info)
        End With
        da.Dispose()
        cm.Dispose()
        Return dt
    End Function

    ''' <summary>
    ''' The "Receipted" table: the customer's receipt items on receipts from FromDate up to (not
    ''' including) ToDate, with the fees (Total) and what was paid, debited on account, charged and is
    ''' still outstanding. Outstanding counts every payment made on the item up to ToDate, including
    ''' later payments from a POA.
    ''' </summary>
    Friend Shared Function GetItemTable(ByVal cn As OleDbConnection, ByVal CustomerID As Integer, ByVal FromDate As Date, ByVal ToDate As Date, ByVal CashDrawer As Integer, ByVal Sort As String, ByVal ShowDescription As Boolean, ByVal OutstandingOnly As Boolean) As DataTable
        Dim cm As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim dt As New DataTable("Receipted")
        Dim SQL As String

        SQL = "SELECT Receipts.ReceiptID, Receipts.ReceiptNumber, Receipts.ReceiptDateTime, ReceiptItems.ReceiptItemID, ReceiptItems.Description, " & _
            "ReceiptItems.ChargeTotal, Documents.DocNumber, Documents.RecordDateTime, Instruments.Name AS InstrumentName, " & _
            "Grantors.PartyName AS Grantor, Grantees.PartyName AS Grantee " & _
            "FROM ReceiptItems INNER JOIN Receipts ON ReceiptItems.ReceiptID = Receipts.ReceiptID " & _
            "LEFT JOIN Documents ON ReceiptItems.DocID = Documents.DocID " & _
            "LEFT JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE /> " & _
            "LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID " & _
            "LEFT JOIN Parties AS Grantors ON Documents.DocID = Grantors.DocID AND Grantors.PartyType = 1 AND Grantors.SortOrder = 1 " & _
            "LEFT JOIN Parties AS Grantees ON Documents.DocID = Grantees.DocID AND Grantees.PartyType = 2 AND Grantees.SortOrder = 1 " & _
            "WHERE Receipts.CustomerID = ? AND Receipts.Type <> 'Suspended' AND Receipts.Void = <FALSE /> " & _
            "AND Receipts.ReceiptDateTime >= ? AND Receipts.ReceiptDateTime < ? "
        cm.Parameters.AddWithValue("?", CustomerID)
        cm.Parameters.AddWithValue("?", FromDate)
        cm.Parameters.AddWithValue("?", ToDate)
        If CashDrawer > 0 Then
            SQL = SQL & "AND Receipts.CashDrawerID = ? "
            cm.Parameters.AddWithValue("?", CashDrawer)
        End If
        SQL = SQL & Sort

        cm.Connection = cn
        cm.CommandText = SQLCompat(SQL)
        da.SelectCommand = cm
        da.Fill(dt)
        da.Dispose()
        cm.Dispose()

        dt.Columns.Add("Instrument")
        dt.Columns.Add("RecordDate")
        dt.Columns.Add("Total", GetType(Decimal))
        dt.Columns.Add("Paid", GetType(Decimal))
        dt.Columns.Add("Debited", GetType(Decimal))
        dt.Columns.Add("Charged", GetType(Decimal))
        dt.Columns.Add("Outstanding", GetType(Decimal))

        For Each dr As DataRow In dt.Select()
            If ShowDescription Or (dr("InstrumentName") & "") = "" Then
                dr("Instrument") = dr("Description")
            Else
                dr("Instrument") = dr("InstrumentName")
            End If
            ' An item with no document takes the receipt's date.
            If IsDBNull(dr("RecordDateTime")) Then
                dr("RecordDate") = Format(dr("ReceiptDateTime"), "M/d/yyyy")
            Else
                dr("RecordDate") = Format(dr("RecordDateTime"), "M/d/yyyy")
            End If
            dr("Total") = Math.Abs(Val(dr("ChargeTotal") & ""))
            ' Paid and debited are taken from the item's own receipt, as on the receipt reports.
            dr("Paid") = ItemSum(cn, dr, "AND Transactions.ReceiptID = ? AND Transactions.PaymentType <> 'Charge' AND Transactions.PaymentType <> 'On Account' AND Transactions.TransactionType <> 'Change' AND Transactions.TransactionType <> 'Refund'", ToDate)
            dr("Debited") = ItemSum(cn, dr, "AND Transactions.ReceiptID = ? AND Transactions.PaymentType = 'On Account' AND Transactions.TransactionType <> 'Change' AND Transactions.TransactionType <> 'Refund'", ToDate)
            dr("Charged") = dr("Total") - dr("Paid") - dr("Debited")
            ' Charges are stored negative and payments positive, so an item owes the negated sum of
            ' all its transactions. For example, a -50.00 charge with 20.00 paid owes 30.00.
            dr("Outstanding") = Math.Max(0, -ItemSum(cn, dr, "AND Transactions.TransactionType <> 'Refund'", ToDate))
            If OutstandingOnly And dr("Outstanding") <= 0 Then dr.Delete()
        Next
        dt.AcceptChanges()
        Return dt
    End Function

    ''' <summary>
    ''' The sum of the item's transactions that are not void, on receipts dated before ToDate, that
    ''' meet the extra condition; a "?" in the condition takes the item's ReceiptID.
    ''' </summary>
    Private Shared Function ItemSum(ByVal cn As OleDbConnection, ByVal Item As DataRow, ByVal Condition As String, ByVal ToDate As Date) As Decimal
        Dim cm As New OleDbCommand
        cm.Connection = cn
        cm.CommandText = SQLCompat("SELECT SUM(Transactions.Amount) FROM Transactions INNER JOIN Receipts ON Transactions.ReceiptID = Receipts.ReceiptID " & _
            "WHERE Transactions.ReceiptItemID = ? AND Transactions.Void = <FALSE /> AND Receipts.ReceiptDateTime < ? " & Condition)
        cm.Parameters.AddWithValue("?", Item("ReceiptItemID"))
        cm.Parameters.AddWithValue("?", ToDate)
        If Condition.Contains("?") Then cm.Parameters.AddWithValue("?", Item("ReceiptID"))
        ItemSum = Val(cm.ExecuteScalar & "")
        cm.Dispose()
    End Function

    ''' <summary>
    ''' The "Payments" table: what the customer paid on receipts in the period, by payment type.
    ''' </summary>
    Private Shared Function GetPaymentTable(ByVal cn As OleDbConnection, ByVal CustomerID As Integer, ByVal FromDate As Date, ByVal ToDate As Date, ByVal CashDrawer As Integer) As DataTable
        Dim cm As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim dt As New DataTable("Payments")
        Dim SQL As String

        SQL = "SELECT Transactions.PaymentType, SUM(Transactions.Amount) AS Amount FROM Transactions " & _
            "INNER JOIN Receipts ON Transactions.ReceiptID = Receipts.ReceiptID " & _
            "WHERE Receipts.CustomerID = ? AND Receipts.Type <> 'Suspended' AND Receipts.Void = <FALSE /> AND Transactions.Void = <FALSE /> " & _
            "AND Transactions.PaymentType <> 'Charge' AND Transactions.PaymentType <> 'On Account' " & _
            "AND Transactions.TransactionType <> 'Change' AND Transactions.TransactionType <> 'Refund' AND Transactions.TransactionType <> 'ROA' " & _
            "AND Receipts.ReceiptDateTime >= ? AND Receipts.ReceiptDateTime < ? "
        cm.Parameters.AddWithValue("?", CustomerID)
        cm.Parameters.AddWithValue("?", FromDate)
        cm.Parameters.AddWithValue("?", ToDate)
        If CashDrawer > 0 Then
            SQL = SQL & "AND Receipts.CashDrawerID = ? "
            cm.Parameters.AddWithValue("?", CashDrawer)
        End If
        SQL = SQL & "GROUP BY Transactions.PaymentType ORDER BY Transactions.PaymentType"

        cm.Connection = cn
        cm.CommandText = SQLCompat(SQL)
        da.SelectCommand = cm
        da.Fill(dt)
        da.Dispose()
        cm.Dispose()
        Return dt
    End Function

    ''' <summary>
    ''' Adds the table named TableName with the customer's POA receipts, each with the amounts posted,
    ''' applied, refunded and still unposted (to ToDate), and the "POAPayments" table of their
    ''' payments under the "POAPayments" relation. FromDate limits the POAs to those made since then;
    ''' UnpostedOnly keeps those with money left.
    ''' </summary>
    Friend Shared Sub AddPOATables(ByVal ds As DataSet, ByVal TableName As String, ByVal cn As OleDbConnection, ByVal CustomerID As Integer, ByVal FromDate As Date, ByVal ToDate As Date, ByVal CashDrawer As Integer, ByVal UnpostedOnly As Boolean)
        Dim cm As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim dt As New DataTable(TableName)
        Dim dtPayments As New DataTable("POAPayments")
        Dim SQL As String

        SQL = "SELECT ReceiptID, ReceiptNumber, ReceiptDateTime, Memo FROM Receipts " & _
            "WHERE CustomerID = ? AND Type = 'POA' AND Void = <FALSE /> AND ReceiptDateTime >= ? AND ReceiptDateTime < ? "
        cm.Parameters.AddWithValue("?", CustomerID)
        cm.Parameters.AddWithValue("?", FromDate)
        cm.Parameters.AddWithValue("?", ToDate)
        If CashDrawer > 0 Then
            SQL = SQL & "AND CashDrawerID = ? "
            cm.Parameters.AddWithValue("?", CashDrawer)
        End If
        SQL = SQL & "ORDER BY ReceiptDateTime"
        cm.Connection = cn
        cm.CommandText = SQLCompat(SQL)
        da.SelectCommand = cm
        da.Fill(dt)

        cm.Parameters.Clear()
        cm.CommandText = SQLCompat("SELECT ReceiptID, PaymentType, PaymentReference, Amount FROM Transactions WHERE ReceiptID = ? AND TransactionType = 'POA' AND Void = <FALSE />")
        cm.Parameters.AddWithValue("?", 0)
        ' The POAPayments relation below needs the payments' columns, also when no POA was found.
        da.FillSchema(dtPayments, SchemaType.Source)

        dt.Columns.Add("Date")
        dt.Columns.Add("PaymentType")
        dt.Columns.Add("Posted", GetType(Decimal))
        dt.Columns.Add("Applied", GetType(Decimal))
        dt.Columns.Add("Refunded", GetType(Decimal))
        dt.Columns.Add("Unposted", GetType(Decimal))
        For Each dr As DataRow In dt.Select()
            Dim sTypes As String = ""
            Dim dPosted As Decimal = 0
            Dim iFirst As Integer = dtPayments.Rows.Count

            cm.Parameters(0).Value = dr("ReceiptID")
            da.Fill(dtPayments)
            For i As Integer = iFirst To dtPayments.Rows.Count - 1
                With dtPayments.Rows(i)
                    dPosted += Val(.Item("Amount") & "")
                    If sTypes <> "" Then sTypes = sTypes & ", "
                    sTypes = sTypes & Trim(.Item("PaymentType") & " " & .Item("PaymentReference"))
                End With
            Next
            ' The sub-report compares Memo with "", which needs text rather than a null.
            dr("Memo") = dr("Memo") & ""
            dr("Date") = Format(dr("ReceiptDateTime"), "M/d/yyyy")
            dr("PaymentType") = sTypes
            dr("Posted") = dPosted
            ' Money is applied or refunded from a POA by transactions that name it in POAReceiptID.
            dr("Applied") = POASum(cn, dr("ReceiptID"), "AND Transactions.TransactionType <> 'POA' AND Transactions.TransactionType <> 'ROA'", ToDate)
            dr("Refunded") = POASum(cn, dr("ReceiptID"), "AND Transactions.TransactionType = 'ROA'", ToDate)
            dr("Unposted") = dr("Posted") - dr("Applied") - dr("Refunded")
            If UnpostedOnly And dr("Unposted") <= 0 Then dr.Delete()
        Next
        dt.AcceptChanges()
        da.Dispose()
        cm.Dispose()

        ds.Tables.Add(dt)
        ds.Tables.Add(dtPayments)
        ds.Relations.Add("POAPayments", dt.Columns("ReceiptID"), dtPayments.Columns("ReceiptID"), False)
    End Sub

    Private Shared Function POASum(ByVal cn As OleDbConnection, ByVal POAReceiptID As Object, ByVal Condition As String, ByVal ToDate As Date) As Decimal
        Dim cm As New OleDbCommand
        cm.Connection = cn
        cm.CommandText = SQLCompat("SELECT SUM(Transactions.Amount) FROM Transactions INNER JOIN Receipts ON Transactions.ReceiptID = Receipts.ReceiptID " & _
            "WHERE Transactions.POAReceiptID = ? AND Transactions.Void = <FALSE /> AND Receipts.Void = <FALSE /> AND Receipts.ReceiptDateTime < ? " & Condition)
        cm.Parameters.AddWithValue("?", POAReceiptID)
        cm.Parameters.AddWithValue("?", ToDate)
        POASum = Val(cm.ExecuteScalar & "")
        cm.Dispose()
    End Function

#End Region

End Class
End Namespace
