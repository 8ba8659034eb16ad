' Gathers the receipts picked by ReceiptSubQuery into one DataSet of related tables, then hands it
' to the report held in Report. The tables hold the receipts, their items, payments on account,
' refunds, and per-payment-type and per-account totals. A caller sets the properties, assigns
' Report and calls Start, which runs BuildStatement synchronously on one OleDb connection.
' BuildStatement fills each table with a query passed through SQLCompat and adds computed columns
' from per-row scalar queries. It keeps running totals in locals for the Totals and AccountTotals
' tables and links the tables with DataSet relations. Steps wrapped in Try raise ProcessFailed on
' error and the run continues; ProcessStarting opens the run, ProcessComplete closes it, and
' CombineAccountRows merges account rows when ShowCash is set.
Imports System.Data.OleDb
Imports DataDynamics.ActiveReports

Namespace BrateNo
''' <summary>
''' Implements IProgressable through events and Start, but all the work runs inside Start on the
''' caller's thread, so the events are raised synchronously while BuildStatement runs.
''' </summary>
Public Class ReceiptBuilder
    Inherits ABuilder
    Implements IProgressable
#Region "Events"
    ''' <summary>
    ''' Raised once at the end of BuildStatement with no error, even when ProcessFailed was raised
    ''' earlier in the same run, so a listener can receive both for one run.
    ''' </summary>
    Public Event ProcessComplete As EventHandler(Of System.ComponentModel.RunWorkerCompletedEventArgs) Implements IProgressable.ProcessComplete
    ''' <summary>
    ''' Raised by each Try-wrapped step that throws, carrying the exception; the run then continues
    ''' with whatever that step left behind, such as an empty table.
    ''' </summary>
    Public Event ProcessFailed As EventHandler(Of System.ComponentModel.RunWorkerCompletedEventArgs) Implements IProgressable.ProcessFailed
    Public Event ProcessProgressed As EventHandler(Of System.ComponentModel.ProgressChangedEventArgs) Implements IProgressable.ProcessProgressed
    ''' <summary>
    ''' Raised first in BuildStatement, before any query runs, with a DoWorkEventArgs whose argument
    ''' is 100.
    ''' </summary>
    Public Event ProcessStarting As EventHandler(Of System.ComponentModel.DoWorkEventArgs) Implements IProgressable.ProcessStarting
#End Region

#Region "Variable"

    ''' <summary>
    ''' Target of BuildStatement's output; it must be set before Start, because the
    ''' non-rptFNRReceipts branch dereferences it to set DataSource.
    ''' </summary>
    Private _report As ActiveReport
    ''' <summary>
    ''' SQL text spliced verbatim inside every "ReceiptID IN (...)" clause, so it must be a subquery
    ''' or comma list that yields ReceiptID values.
    ''' </summary>
    Private _receiptSubQuery As String
    ''' <summary>
    ''' Compared by exact, case-sensitive text to choose the richer item query; any other value,
    ''' including Nothing, picks the simple one.
    ''' </summary>
    Private _detailOption As String
    ''' <summary>
    ''' Overwritten by BuildStatement with the running total of On Account amounts on the POA/ROA
    ''' receipts, then copied to the report.
    ''' </summary>
    Private _totalApplied As Decimal = 0
    ''' <summary>
    ''' Switches AccountTotals between cash layout (RecPaid, POAApp, Total) and charge layout
    ''' (Total, Paid, Debited, Charged).
    ''' </summary>
    Private _showCash As Boolean
    ''' <summary>
    ''' Only consulted when SortDate is False; SortDate wins when both are set.
    ''' </summary>
    Private _sortNumber As Boolean
    Private _sortDate As Boolean
    ''' <summary>
    ''' When False the Instruments table also gets rows grouped by instrument name; when True it
    ''' keeps only the description rows.
    ''' </summary>
    Private _isNonDocument As Boolean
    Private _title As String
    ''' <summary>
    ''' Values above 0 restrict the POA-application half of the cash account query to items of this
    ''' department; 0 or less applies no filter.
    ''' </summary>
    Private _department As Integer
    ''' <summary>
    ''' In the charge layout, turns on two extra scalar queries per account row that fill Paid and
    ''' Debited and derive Charged.
    ''' </summary>
    Private _accrualAcctDetail As Boolean

#End Region

#Region "Properties"

    Public ReadOnly Property Span As Integer Implements IProgressable.Span
        Get

        End Get
    End Property

    ''' <summary>
    ''' Returns the text given to the one-argument constructor; the parameterless constructor leaves
    ''' it Nothing.
    ''' </summary>
    Public ReadOnly Property Title As String Implements IProgressable.Title
        Get
            Return _title
        End Get
    End Property

    Public Property Report As ActiveReport
        Get
            Return _report
        End Get
        Set(ByVal value As ActiveReport)
            _report = value
        End Set
    End Property
    ''' <summary>
    ''' No checking is done here; an empty or malformed value only surfaces when the first query
    ''' using it fails.
    ''' </summary>
    Public Property ReceiptSubQuery As String
        Get
            Return _receiptSubQuery
        End Get
        Set(ByVal value As String)
            _receiptSubQuery = value
        End Set
    End Property
    ''' <summary>
    ''' Match the text exactly as BuildStatement compares it; a trailing space or different case
    ''' silently falls back to the simple item query.
    ''' </summary>
    Public Property DetailsOption As String
        Get
            Return _detailOption
        End Get
        Set(ByVal value As String)
            _detailOption = value
        End Set
    End Property
    ''' <summary>
    ''' Read after BuildStatement to get the applied total; callers may set it, but the next run
    ''' replaces it whenever the POAs table has any row.
    ''' </summary>
    Public Property TotalApplied As Decimal
        Get
            Return _totalApplied
        End Get
        Set(ByVal value As Decimal)
            _totalApplied = value
        End Set
    End Property
    Public Property ShowCash As Boolean
        Get
            Return _showCash
        End Get
        Set(ByVal value As Boolean)
            _showCash = value
        End Set
    End Property
    Public Property SortNumber As Boolean
        Get
            Return _sortNumber
        End Get
        Set(ByVal value As Boolean)
            _sortNumber = value
        End Set
    End Property
    Public Property SortDate As Boolean
        Get
            Return _sortDate
        End Get
        Set(ByVal value As Boolean)
            _sortDate = value
        End Set
    End Property
    Public Property IsNonDocument As Boolean
        Get
            Return _isNonDocument
        End Get
        Set(ByVal value As Boolean)
            _isNonDocument = value
        End Set
    End Property
    Public Property DeptID As Integer
        Get
            Return _department
        End Get
        Set(ByVal value As Integer)
            _department = value
        End Set
    End Property
    Public Property AccrualAcctDetail As Boolean
        Get
            Return _accrualAcctDetail
        End Get
        Set(ByVal value As Boolean)
            _accrualAcctDetail = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Stores the title that the Title property returns; no other state is set, so properties still
    ''' need assigning before Start.
    ''' </summary>
    Sub New(ByVal title As String)
        _title = title
    End Sub
    Sub New()
    End Sub
    ''' <summary>
    ''' Runs the whole build and discards BuildStatement's return text; progress and outcome are
    ''' reported only through the events.
    ''' </summary>
    Public Sub Start() Implements IProgressable.Start
        BuildStatement()
    End Sub

    Public Overrides Sub AddOperator(ByVal operatorMethod As ABuilder.CreateDelegateOperator)
    End Sub

    Public Overrides Sub AddOperator(ByVal operatorMethod As String)
    End Sub

    ''' <summary>
    ''' Builds every table in a fixed order because later steps read locals filled earlier: item
    ''' totals feed Totals and the Accounts Receivable row, and the POA loop feeds TotalApplied. The
    ''' Receipts table must exist before the relations that name it. Returns "Finished" whenever it
    ''' reaches its end; an uncaught exception leaves through the Finally instead, without
    ''' ProcessComplete.
    ''' </summary>
    Public Overrides Function BuildStatement() As String
        Dim conn As New OleDbConnection, cmd As New OleDbCommand, adapter As New OleDbDataAdapter
        Dim totalDocCharged As Decimal
        Dim totalDocPaid As Decimal
        Dim totalDocDebited As Decimal
        Dim totalNonDocCharged As Decimal
        Dim totalNonDocPaid As Decimal
        Dim totalNonDocDebited As Decimal
        Dim totalPosted As Decimal
        Dim appliedTotal As Decimal
        Dim totalRefunded As Decimal
        Dim totalRefundedPOA As Decimal
        Dim posted As Decimal
        Dim applied As Decimal
        Dim refunded As Decimal
        Dim dCon As New DataSet
        Dim tbl As New DataTable
        Dim row As DataRow
        Dim strNeg As String
        Dim strSQL As String
        Dim decPaid As Decimal
        Dim decCharge As Decimal
        Dim decDebited As Decimal
        Dim decAccrualPaid As Decimal
        Dim decAccrualEMP As Decimal
        Dim lngAcctID As Integer
        Dim asNeg As OleDbDataReader
        ' Default ordering for the Receipts table; the POAs table uses its own fixed ReceiptNumber
        ' order.
        Dim sortsql As String = "ReceiptNumber"
        Dim receipts As String
        Dim where As String = ""
        Dim group As String = ""
        Dim whereStatement As String = ""
        Dim decAmount As Decimal

        ' Raised before the connection opens, so a listener can show progress even if the
        ' connection then fails.
        RaiseEvent ProcessStarting(Me, New System.ComponentModel.DoWorkEventArgs(100))
        ' Kept as an SQL fragment starting with AND, e.g. DeptID 3 gives " AND
        ' ReceiptItems.DepartmentID = 3", and appended only inside the cash account query.
        If Me.DeptID > 0 Then group = " AND ReceiptItems.DepartmentID = " & Me.DeptID

        receipts = Me.ReceiptSubQuery
        ' Only receipts of Type 'Receipt' enter the Receipts table; POA and ROA receipts from the
        ' same list go to the POAs table further on.
        where = "Receipts.ReceiptID IN (" & receipts & ") AND Receipts.Type = 'Receipt'"
        'Build Recipts table
        ' The item summary chooses no sort, so its receipts keep the ReceiptNumber order given above.
        If Me.SortDate Then
            sortsql = "ReceiptDateTime"
        ElseIf Me.SortNumber Then
            ' Left-pads the number to eight characters so text numbers sort numerically, e.g. '42'
            ' becomes '00000042' and sorts before '00000100'; a longer number keeps only its last
            ' eight characters.
            sortsql = "RIGHT('00000000' + ReceiptNumber,8)"
        End If

        ' LEFT JOINs keep a receipt even when its user or cash drawer row is missing; those
        ' columns then come back null.
        strSQL = "SELECT Receipts.ReceiptID, Receipts.ReceiptNumber, Receipts.ReceiptDateTime, Receipts.Type, Receipts.CustomerID, Receipts.CustomerName, Receipts.Void, Receipts.Memo, CashDrawers.Name AS CashDrawer, Users.UserName FROM Receipts LEFT JOIN Users ON Receipts.UserID = Users.UserID LEFT JOIN CashDrawers ON Receipts.CashDrawerID = CashDrawers.CashDrawerID WHERE " & where & " ORDER BY " & sortsql & ""

        ' The Finally below disposes the adapter and command and closes the connection on both
        ' normal and exceptional exit.
        Try
        conn.ConnectionString = DBConStr
        conn.Open()

        cmd.Connection = conn
        ' Every query goes through SQLCompat so the <TRUE /> and <FALSE /> tags become the
        ' database's literal form before execution.
        cmd.CommandText = SQLCompat(strSQL)
        Try
            ' The adapter keeps this same command object, so each later Fill runs whatever text
            ' has just been put into cmd.CommandText.
            adapter.SelectCommand = cmd
            adapter.Fill(tbl)
        Catch ex As Exception
            ' After a failed fill the table may have no rows or schema, so the loop below simply
            ' does nothing for it.
            RaiseEvent ProcessFailed(Me, New System.ComponentModel.RunWorkerCompletedEventArgs(Nothing, ex, False))
        End Try
        ' Columns added without a type are String columns, so the decimals stored below are held
        ' as text and read back with CDec.
        tbl.Columns.Add("TotalFees")
        tbl.Columns.Add("TotalPaid")
        tbl.Columns.Add("TotalDebited")
        tbl.Columns.Add("TotalCharged")



        ' Each receipt costs several scalar round trips; run time grows with the number of
        ' receipts in the subquery.
        For Each row In tbl.Rows
            strSQL = "SELECT Sum(Amount) FROM Transactions WHERE ReceiptID = " & row.Item("ReceiptID") & " " & "AND PaymentType = 'Charge' " & "AND Void = <FALSE />"
            cmd.CommandText = SQLCompat(strSQL)
            ' Concatenating with "" turns a null SUM (no matching transactions) into "", which the
            ' next line maps to 0; this call is outside a Try, so a failure here ends the method.
            strNeg = cmd.ExecuteScalar & ""
            ' Charge amounts are taken as absolute values, so a stored negative charge of -50
            ' shows as 50.
            If strNeg = "" Then decCharge = 0 Else decCharge = Math.Abs(CDec(strNeg))
            row("TotalFees") = decCharge

            ' Paid counts real tenders only: charges, on-account debits, change and refunds are
            ' left out.
            strSQL = "SELECT Sum(Amount) FROM Transactions WHERE ReceiptID = " & row.Item("ReceiptID") & " " & "AND PaymentType <> 'Charge' " & "AND PaymentType <> 'On Account' " & "AND TransactionType <> 'Change' " & "AND TransactionType <> 'Refund' " & "AND Void = <FALSE />"
            cmd.CommandText = SQLCompat(strSQL)

            Try
                strNeg = cmd.ExecuteScalar & ""
            Catch ex As Exception
                RaiseEvent ProcessFailed(Me, New System.ComponentModel.RunWorkerCompletedEventArgs(Nothing, ex, False))
            End Try
            If strNeg = "" Then decPaid = 0 Else decPaid = Math.Abs(CDec(strNeg))
            row("TotalPaid") = decPaid

            ' Debited is the part of the receipt put on account, again without change or refund
            ' lines.
            strSQL = "SELECT Sum(Amount) FROM Transactions WHERE ReceiptID = " & row.Item("ReceiptID") & " " & "AND PaymentType = 'On Account' " & "AND TransactionType <> 'Change' " & "AND TransactionType <> 'Refund' " & "AND Void = <FALSE />"
            cmd.CommandText = SQLCompat(strSQL)

            Try
                strNeg = cmd.ExecuteScalar & ""
            Catch ex As Exception
                RaiseEvent ProcessFailed(Me, New System.ComponentModel.RunWorkerCompletedEventArgs(Nothing, ex, False))
            End Try
            If strNeg = "" Then decDebited = 0 Else decDebited = Math.Abs(CDec(strNeg))
            row("TotalDebited") = decDebited

            ' Whatever fees are neither paid nor debited remain as charged, e.g. fees 50, paid 30,
            ' debited 15 gives 50 - (30 + 15) = 5.
            row("TotalCharged") = CDec(row("TotalFees")) - (CDec(row("TotalPaid")) + CDec(row("TotalDebited")))

            strSQL = "SELECT SUM(Amount) AS Posted " & "FROM Transactions " & "WHERE Transactions.ReceiptID = " & row.Item("ReceiptID") & " " & "AND TransactionType = 'POA' " & "AND Void = <FALSE />"
            cmd.CommandText = SQLCompat(strSQL)

            Try
                strNeg = cmd.ExecuteScalar & ""
            Catch ex As Exception
                RaiseEvent ProcessFailed(Me, New System.ComponentModel.RunWorkerCompletedEventArgs(Nothing, ex, False))
            End Try
            If strNeg = "" Then decPaid = 0 Else decPaid = CDbl(strNeg)

        Next row
        ' The report finds tables by these names and the relations below refer to them too, so
        ' renaming one means changing both.
        tbl.TableName = "Receipts"
        dCon.Tables.Add(tbl)

        'Build Receipts Items Table
        tbl = New DataTable

        ' The document-info variant adds book, page, return-to and one grantor and grantee per
        ' document, taken from the party rows with SortOrder 1.
        If Me.DetailsOption = "Receipt Item with Document Info" Then
            ' DocInfo is joined on both DocID and ReceiptID, so document details appear only when
            ' the document was recorded on the same receipt as the item.
            strSQL = "SELECT ReceiptItems.ReceiptID, ReceiptItems.ReceiptItemID, ReceiptItems.Description, ReceiptItems.ChargeTotal AS TotalFees, " & "ReceiptInputs.Value AS Pages, Instruments.Name as Instrument, Documents.DocNumber, DocInfo.Book, DocInfo.Page, DocInfo.Grantor, DocInfo.Grantee, DocInfo.ReturnTo " &
                "FROM (SELECT Documents_1.DocID, Documents_1.ReturnTo, Grantors.PartyName AS Grantor, Grantees.PartyName AS Grantee, DocInstruments_1.Book, DocInstruments_1.Page, Documents_1.ReceiptID " &
                "FROM Documents AS Documents_1 LEFT OUTER JOIN DocInstruments AS DocInstruments_1 ON Documents_1.DocID = DocInstruments_1.DocID AND DocInstruments_1.IsPrimary = <TRUE /> LEFT OUTER JOIN Parties AS Grantors ON Documents_1.DocID = Grantors.DocID AND Grantors.PartyType = 1 AND Grantors.SortOrder = 1 LEFT OUTER JOIN Parties AS Grantees ON Documents_1.DocID = Grantees.DocID AND Grantees.PartyType = 2 AND Grantees.SortOrder = 1) AS DocInfo INNER JOIN Documents ON DocInfo.DocID = Documents.DocID RIGHT OUTER JOIN ReceiptItems INNER JOIN Receipts ON ReceiptItems.ReceiptID = Receipts.ReceiptID LEFT OUTER JOIN ReceiptInputs ON ReceiptItems.ReceiptItemID = ReceiptInputs.ReceiptItemID AND ReceiptInputs.FeeInputID = 1 LEFT OUTER JOIN " &
                "DocInstruments ON ReceiptItems.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE /> LEFT OUTER JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID ON Documents.DocID = ReceiptItems.DocID AND DocInfo.ReceiptID = ReceiptItems.ReceiptID " &
                "WHERE (ReceiptItems.ReceiptID IN(" & receipts & ")) AND (Receipts.Type <> 'Suspended') AND Receipts.Void = <FALSE />"
        Else
            ' Unlike the Receipts table, items are kept for any non-suspended, non-void receipt
            ' type, not just 'Receipt'.
            strSQL = "SELECT ReceiptItems.ReceiptID, ReceiptItems.ReceiptItemID, ReceiptItems.Description, ReceiptItems.ChargeTotal AS TotalFees, ReceiptInputs.Value AS Pages, Instruments.Name AS Instrument, Documents.DocNumber, Documents.DocID FROM ReceiptItems INNER JOIN Receipts ON ReceiptItems.ReceiptID = Receipts.ReceiptID LEFT JOIN ReceiptInputs ON ReceiptItems.ReceiptItemID = ReceiptInputs.ReceiptItemID AND ReceiptInputs.FeeInputID = 1 LEFT JOIN DocInstruments ON ReceiptItems.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE /> LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID LEFT JOIN Documents ON ReceiptItems.DocID = Documents.DocID WHERE ReceiptItems.ReceiptID IN (" & receipts & ") AND Receipts.Type <> 'Suspended'  AND Receipts.Void = <FALSE />"
        End If
        cmd.Connection = conn
        cmd.CommandText = SQLCompat(strSQL)
        ' Writes the final SQL to the debug output for checking; it does not affect the result.
        Debug.WriteLine("Receipt Items GROUP BY CHECK: " & SQLCompat(strSQL))
        Try
            adapter.SelectCommand = cmd
            adapter.Fill(tbl)
        Catch ex As Exception
            RaiseEvent ProcessFailed(Me, New System.ComponentModel.RunWorkerCompletedEventArgs(Nothing, ex, False))
        End Try
        tbl.Columns.Add("TotalPaid")
        tbl.Columns.Add("TotalCharged")
        tbl.Columns.Add("TotalDebited")

        For Each row In tbl.Rows
            ' The primary instrument name, when present, replaces the item description for
            ' display; an item with no instrument keeps its own description.
            If row.Item("Instrument") & "" <> "" Then row("Description") = row.Item("Instrument")
        Next

        For Each row In tbl.Rows

            ' Matching on both item and receipt keeps one item's payments from mixing with another
            ' receipt's transactions.
            strSQL = "SELECT Sum(Amount) FROM Transactions WHERE ReceiptItemID = " & row.Item("ReceiptItemID") & " " _
                & "AND ReceiptID = " & row.Item("ReceiptID") & " " _
                & "AND PaymentType <> 'Charge' " _
                & "AND PaymentType <> 'On Account' " _
                & "AND TransactionType <> 'Change' " _
                & "AND TransactionType <> 'Refund' " _
                & "AND Void = <FALSE />"
            cmd.CommandText = SQLCompat(strSQL)

            Try
                strNeg = cmd.ExecuteScalar & ""
            Catch ex As Exception
                RaiseEvent ProcessFailed(Me, New System.ComponentModel.RunWorkerCompletedEventArgs(Nothing, ex, False))
            End Try
            If strNeg = "" Then decPaid = 0 Else decPaid = Math.Abs(CDec(strNeg))
            row("TotalPaid") = decPaid

            strSQL = "SELECT Sum(Amount) FROM Transactions WHERE ReceiptItemID = " & row.Item("ReceiptItemID") & " " _
                & "AND ReceiptID = " & row.Item("ReceiptID") & " " _
                & "AND PaymentType = 'On Account' " _
                & "AND TransactionType <> 'Change' " _
                & "AND TransactionType <> 'Refund' " _
                & "AND Void = <FALSE />"
            cmd.CommandText = SQLCompat(strSQL)

            Try
                strNeg = cmd.ExecuteScalar & ""
            Catch ex As Exception
                RaiseEvent ProcessFailed(Me, New System.ComponentModel.RunWorkerCompletedEventArgs(Nothing, ex, False))
            End Try
            If strNeg = "" Then decDebited = 0 Else decDebited = Math.Abs(CDec(strNeg))
            row("TotalDebited") = decDebited

            ' Same derivation as per receipt, e.g. item fees 20, paid 0, debited 20 gives 20 - (0
            ' + 20) = 0.
            row("TotalCharged") = CDec(row("TotalFees")) - (CDec(row("TotalPaid")) + CDec(row("TotalDebited")))


            ' A DBNull or empty DocNumber sends the item to the non-document totals; any document
            ' number sends it to the document totals.
            If row.Item("DocNumber") & "" <> "" Then
                totalDocPaid += CDec(row.Item("TotalPaid"))
                totalDocCharged += CDec(row.Item("TotalCharged"))
                totalDocDebited += CDec(row.Item("TotalDebited"))
            Else
                totalNonDocPaid += CDec(row.Item("TotalPaid"))
                totalNonDocCharged += CDec(row.Item("TotalCharged"))
                totalNonDocDebited += CDec(row.Item("TotalDebited"))
            End If
        Next

        tbl.TableName = "Items"
        dCon.Tables.Add(tbl)

        Try
            ' The empty Catch means a failed add, e.g. an item whose ReceiptID has no row in the
            ' Receipts table, leaves the DataSet without this relation and no event is raised.
            dCon.Relations.Add("ReceiptItems", dCon.Tables("Receipts").Columns("ReceiptID"), dCon.Tables("Items").Columns("ReceiptID"))
        Catch ex As Exception
        End Try

        tbl = New DataTable
        ' Only POA and ROA receipts from the same subquery go into the POAs table.
        where = "Receipts.ReceiptID IN (" & receipts & ") AND (Receipts.Type = 'POA' OR Receipts.Type = 'ROA')"
        ' INNER JOINs here drop any POA or ROA receipt that lacks a user or cash drawer row,
        ' unlike the Receipts query above.
        strSQL = "SELECT Receipts.ReceiptID, Receipts.ReceiptNumber, Receipts.ReceiptDateTime, Receipts.Type, Receipts.CustomerName, Receipts.CustomerID, Receipts.Void, CashDrawers.Name AS CashDrawer, Users.UserName FROM Receipts INNER JOIN Users ON Receipts.UserID = Users.UserID INNER JOIN CashDrawers ON Receipts.CashDrawerID = CashDrawers.CashDrawerID WHERE " & where & " ORDER BY ReceiptNumber"

        ' This text contains no placeholder tags, so skipping SQLCompat leaves it unchanged.
        cmd.CommandText = strSQL
        Debug.WriteLine("Test: " & strSQL)
        Try
            ' The adapter still holds cmd, so this Fill runs the text just assigned above.
            adapter.Fill(tbl)
        Catch ex As Exception
            RaiseEvent ProcessFailed(Me, New System.ComponentModel.RunWorkerCompletedEventArgs(Nothing, ex, False))
        End Try

        tbl.Columns.Add("Posted")
        tbl.Columns.Add("Applied")
        tbl.Columns.Add("Refunded")
        tbl.TableName = "POAs"
        dCon.Tables.Add(tbl)

        For Each row In tbl.Rows
            ' Posted is the amount taken in as POA transactions on this receipt; the running total
            ' feeds the Totals table and the Accounts Receivable row.
            strSQL = "SELECT SUM(Amount) AS Posted " & "FROM Transactions " & "WHERE Transactions.ReceiptID = " & row.Item("ReceiptID") & " " & "AND TransactionType = 'POA' " & "AND Void = <FALSE />"
            cmd.CommandText = SQLCompat(strSQL)

            Try
                strNeg = cmd.ExecuteScalar & ""
            Catch ex As Exception
                RaiseEvent ProcessFailed(Me, New System.ComponentModel.RunWorkerCompletedEventArgs(Nothing, ex, False))
            End Try
            If strNeg = "" Then posted = 0 Else posted = CDbl(strNeg)
            row("Posted") = posted
            totalPosted += posted

            ' Applied is the On Account amount on this receipt, summed into appliedTotal.
            strSQL = "SELECT SUM(Amount) AS Posted " & "FROM Transactions " & "WHERE Transactions.ReceiptID = " & row.Item("ReceiptID") & " " & "AND (PaymentType = 'On Account') " & "AND Void = <FALSE />"
            cmd.CommandText = SQLCompat(strSQL)
            Debug.WriteLine("Applied amount: " & SQLCompat(strSQL))
            Try
                strNeg = cmd.ExecuteScalar & ""
            Catch ex As Exception
                RaiseEvent ProcessFailed(Me, New System.ComponentModel.RunWorkerCompletedEventArgs(Nothing, ex, False))
            End Try
            If strNeg = "" Then applied = 0 Else applied = CDbl(strNeg)
            row("Applied") = applied
            appliedTotal += applied

            ' Set inside the loop, so after the last row it holds the full sum; when the table has
            ' no rows it keeps its earlier value.
            Me.TotalApplied = appliedTotal


            ' Refunded sums the ROA transactions of this receipt.
            strSQL = "SELECT SUM(Amount) AS Refunded " & "FROM Transactions " & "WHERE Transactions.ReceiptID = " & row.Item("ReceiptID") & " " & "AND (TransactionType = 'ROA') " & "AND Void = <FALSE />"
            cmd.CommandText = SQLCompat(strSQL)
            Debug.WriteLine("Refunded amount: " & SQLCompat(strSQL))
            Try
                strNeg = cmd.ExecuteScalar & ""
            Catch ex As Exception
                RaiseEvent ProcessFailed(Me, New System.ComponentModel.RunWorkerCompletedEventArgs(Nothing, ex, False))
            End Try
            If strNeg = "" Then refunded = 0 Else refunded = CDbl(strNeg)
            row("Refunded") = refunded
            totalRefundedPOA += refunded

        Next row

        Dim temp As String = ""

        ' Builds a comma list of the POA and ROA receipt IDs, e.g. rows 12 and 15 give "12,15".
        For Each row In tbl.Rows
            If temp <> "" Then temp = temp & ","
            temp = temp & row.Item("ReceiptID")
        Next
        ' An empty list would make "IN ()" invalid SQL, so a single -1 keeps the query runnable.
        If temp = "" Then temp = "-1"

        tbl = New DataTable
        ' One row per receipt, item, transaction type, instrument and document combination, with
        ' the On Account amounts summed.
        strSQL = "SELECT Transactions.ReceiptID, Transactions.ReceiptItemID, Transactions.TransactionType, SUM(Transactions.Amount) AS Amount, Instruments.Name AS Instrument, Documents.DocNumber FROM Transactions LEFT JOIN DocInstruments ON Transactions.DocumentID = DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE /> LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID LEFT JOIN Documents ON Transactions.DocumentID = Documents.DocID WHERE Transactions.ReceiptID IN (" & temp & ") AND Transactions.PaymentType = 'On Account' AND Transactions.Void = <FALSE /> GROUP BY Transactions.ReceiptID, Transactions.ReceiptItemID, Transactions.TransactionType, Instruments.Name, Documents.DocNumber"
        cmd.CommandText = SQLCompat(strSQL)
        Try
            adapter.Fill(tbl)
        Catch ex As Exception
            RaiseEvent ProcessFailed(Me, New System.ComponentModel.RunWorkerCompletedEventArgs(Nothing, ex, False))
        End Try


        For Each row In tbl.Rows
            ' Rows with no instrument show their transaction type instead, so the Instrument
            ' column is never blank for display.
            If row.Item("Instrument") & "" = "" Then
                row.Item("Instrument") = row.Item("TransactionType")
            End If
        Next

        tbl.TableName = "POAItems"
        Try
            dCon.Tables.Add(tbl)
        Catch ex As Exception
            RaiseEvent ProcessFailed(Me, New System.ComponentModel.RunWorkerCompletedEventArgs(Nothing, ex, False))
        End Try

        Try
            dCon.Relations.Add("POAItems", dCon.Tables("POAs").Columns("ReceiptID"), dCon.Tables("POAItems").Columns("ReceiptID"))
        Catch ex As Exception
        End Try

        tbl = New DataTable
        tbl.TableName = "PaymentInfo"
        ' Four UNION parts build the payment lines per receipt: ordinary tenders labelled with
        ' their reference, refunds tagged "(Refund)", ROA amounts negated and tagged "(POA
        ' Refund)", and on-account amounts in DebitedAmount.
        strSQL = "SELECT Transactions.ReceiptID, SUM(Amount) AS PaidAmount, SUM(0) AS DebitedAmount, SUM(Amount) AS Total, [PaymentType] + ' ' + [PaymentReference] AS PaymentType " &
            "FROM Transactions INNER JOIN Receipts ON Transactions.ReceiptID = Receipts.ReceiptID " &
            "WHERE Transactions.ReceiptID IN (" & receipts & ") " &
            "AND Transactions.PaymentType <> 'Charge' " &
            "AND Transactions.PaymentType <> 'On Account' " &
            "AND Transactions.TransactionType <> 'Refund' " &
            "AND Transactions.TransactionType <> 'ROA' " &
            "AND Transactions.Void = <FALSE /> " &
            "GROUP BY Transactions.ReceiptID, PaymentType, PaymentReference " &
            "UNION SELECT Transactions.ReceiptID, SUM(Amount) AS PaidAmount, SUM(0) AS DebitedAmount, SUM(Amount) AS Total, [PaymentType] + ' (Refund)' AS PaymentType " &
            "FROM Transactions " &
            "WHERE Transactions.ReceiptID IN (" & receipts & ") " &
            "AND Transactions.PaymentType <> 'Charge' " &
            "AND Transactions.TransactionType = 'Refund' " &
            "AND Transactions.Void = <FALSE /> " &
            "GROUP BY  Transactions.ReceiptID, PaymentType " &
            "UNION SELECT Transactions.ReceiptID, SUM(-Amount) AS PaidAmount, SUM(0) AS DebitedAmount, SUM(-Amount) AS Total, [PaymentType] + ' (POA Refund)' AS PaymentType " &
            "FROM Transactions " &
            "WHERE Transactions.ReceiptID IN (" & receipts & ") " &
            "AND Transactions.PaymentType <> 'Charge' " &
            "AND Transactions.TransactionType = 'ROA' " &
            "AND Transactions.Void = <FALSE /> " &
            "GROUP BY Transactions.ReceiptID, PaymentType " &
            "UNION SELECT Transactions.ReceiptID, SUM(0) AS PaidAmount, SUM(Amount) AS DebitedAmount, SUM(Amount) AS Total, 'On Account' AS PaymentType " &
            "FROM Transactions " &
            "WHERE Transactions.ReceiptID IN (" & receipts & ") " &
            "AND Transactions.PaymentType = 'On Account' " &
            "AND Transactions.TransactionType <> 'Change' " &
            "AND Transactions.TransactionType <> 'Refund' " &
            "AND Transactions.Void = <FALSE /> " &
            "GROUP BY Transactions.ReceiptID, PaymentType " &
            "ORDER BY PaymentType"
        cmd.CommandText = SQLCompat(strSQL)
        Try
            adapter.Fill(tbl)
        Catch ex As Exception
            RaiseEvent ProcessFailed(Me, New System.ComponentModel.RunWorkerCompletedEventArgs(Nothing, ex, False))
        End Try
        tbl.Columns.Add("ChargedAmount")
        For Each row In tbl.Rows
            ' In each UNION part Total equals PaidAmount plus DebitedAmount, e.g. an On Account
            ' line with DebitedAmount 20 and Total 20 gives 20 - (0 + 20) = 0.
            row("ChargedAmount") = CDec(row("Total")) - (CDec(row("PaidAmount")) + CDec(row("DebitedAmount")))
        Next
        dCon.Tables.Add(tbl)

        Try
            ' Links payment lines to the Receipts table; its failure is swallowed like the other
            ' relation adds.
            dCon.Relations.Add("PaymentDetails", dCon.Tables("Receipts").Columns("ReceiptID"), dCon.Tables("PaymentInfo").Columns("ReceiptID"))
        Catch ex As Exception
        End Try


        'POA Payment Table
        tbl = New DataTable
        ' Lists each POA transaction on its own row, ungrouped, with its payment type and
        ' reference.
        strSQL = "SELECT Transactions.ReceiptID, Transactions.Amount, [PaymentType] + ' ' + [PaymentReference] AS PaymentType FROM Transactions WHERE Transactions.TransactionType = 'POA' AND Transactions.ReceiptID IN(" & receipts & ") AND Transactions.Void = <FALSE />"
        cmd.CommandText = SQLCompat(strSQL)
        Try
            adapter.Fill(tbl)
        Catch ex As Exception
            RaiseEvent ProcessFailed(Me, New System.ComponentModel.RunWorkerCompletedEventArgs(Nothing, ex, False))
        End Try
        tbl.TableName = "POAPayments"
        dCon.Tables.Add(tbl)
        Try
            dCon.Relations.Add("POAPayments", dCon.Tables("POAs").Columns("ReceiptID"), dCon.Tables("POAPayments").Columns("ReceiptID"))
        Catch ex As Exception
        End Try

        Dim totalRow As DataRow

        'Build "Totals" table
        tbl = New DataTable
        ' Holds a single row of the totals gathered earlier; TotalRefunded is filled only after
        ' PaymentTypeTotals is built.
        tbl.TableName = "Totals"
        tbl.Columns.Add("DocPaid")
        tbl.Columns.Add("DocCharged")
        tbl.Columns.Add("DocDebited")
        tbl.Columns.Add("NonDocPaid")
        tbl.Columns.Add("NonDocCharged")
        tbl.Columns.Add("NonDocDebited")
        tbl.Columns.Add("TotalPosted")
        ' Left empty when the row is added and set from the PaymentTypeTotals rows below.
        tbl.Columns.Add("TotalRefunded")
        tbl.Columns.Add("TotalApplied")
        totalRow = tbl.NewRow
        totalRow("DocPaid") = totalDocPaid
        totalRow("DocCharged") = totalDocCharged
        totalRow("DocDebited") = totalDocDebited
        totalRow("NonDocPaid") = totalNonDocPaid
        totalRow("NonDocCharged") = totalNonDocCharged
        totalRow("NonDocDebited") = totalNonDocDebited
        totalRow("TotalPosted") = totalPosted
        totalRow("TotalApplied") = appliedTotal
        tbl.Rows.Add(totalRow)

        dCon.Tables.Add(tbl)

        'Build Payment Type Totals table
        tbl = New DataTable
        tbl.TableName = "PaymentTypeTotals"
        ' Same tender, refund and POA-refund grouping as PaymentInfo, but summed across all
        ' receipts per payment type.
        strSQL = "SELECT SUM(Amount) AS Total, PaymentType FROM Transactions INNER JOIN Receipts ON Transactions.ReceiptID = Receipts.ReceiptID WHERE Transactions.ReceiptID IN (" & receipts & ") AND Transactions.PaymentType <> 'Charge' AND Transactions.PaymentType <> 'On Account' AND Transactions.TransactionType <> 'Refund' AND Transactions.TransactionType <> 'ROA' AND Transactions.Void = <FALSE /> AND ((PaymentType <> 'On Account' AND Type <> 'Suspended') OR (PaymentType = 'On Account' AND Type = 'Receipt')) GROUP BY PaymentType UNION SELECT SUM(Amount) AS Total, [PaymentType] + ' (Refund)' AS PaymentType FROM Transactions WHERE Transactions.ReceiptID IN (" & receipts & ") AND Transactions.PaymentType <> 'Charge' AND Transactions.TransactionType = 'Refund' AND Transactions.Void = <FALSE /> GROUP BY  PaymentType UNION SELECT SUM(-Amount) AS Total, [PaymentType] + ' (POA Refund)' AS PaymentType FROM Transactions WHERE Transactions.ReceiptID IN (" & receipts & ") AND Transactions.PaymentType <> 'Charge' AND Transactions.TransactionType = 'ROA' AND Transactions.Void = <FALSE /> GROUP BY PaymentType ORDER BY PaymentType"
        cmd.CommandText = SQLCompat(strSQL)
        Debug.WriteLine("Payment Type Totals: " & SQLCompat(strSQL))
        Try
            adapter.Fill(tbl)
        Catch ex As Exception
            RaiseEvent ProcessFailed(Me, New System.ComponentModel.RunWorkerCompletedEventArgs(Nothing, ex, False))
        End Try
        dCon.Tables.Add(tbl)

        For Each row In tbl.Rows
            ' Only the "(POA Refund)" rows count, and they already hold negated ROA sums, so
            ' TotalRefunded carries that sign.
            If row.Item("PaymentType").ToString.Contains("POA Refund") Then totalRefunded += CDec(row.Item("Total"))
        Next
        dCon.Tables("Totals").Rows(0).Item("TotalRefunded") = totalRefunded

        'Build the account totals table
        tbl = New DataTable
        tbl.TableName = "AccountTotals"

            ' The cash layout unions receipt payments per account with POA applications per
            ' account. The same account can then appear twice, once per receipt type, which
            ' CombineAccountRows later merges.
            If ShowCash = True Then
            strSQL = "SELECT SUM(Transactions.Amount) AS RecPaid, " _
                & "CAST(0 AS Float) AS POAApp, " _
                & "CAST(0 AS Float) AS Total, " _
                & "Accounts.Name, " _
                & "Accounts.AccountNumber, " _
                & "Accounts.SortOrder, " _
                & "Receipts.Type " _
                & "FROM Transactions " _
                & "INNER JOIN Receipts ON Transactions.ReceiptID = Receipts.ReceiptID " _
                & "LEFT OUTER JOIN Accounts ON Transactions.AccountID = Accounts.AccountID " _
                & "WHERE (Transactions.ReceiptID IN (" & receipts & ")) AND (Transactions.PaymentType <> 'Charge') AND (Transactions.Void = <FALSE />) AND (Transactions.TransactionType <> 'Change') AND (Transactions.TransactionType <> 'Refund') AND (Transactions.Amount <> 0) AND (Receipts.Type = 'Receipt') AND (Accounts.AccountType = 1) " _
                & "GROUP BY Accounts.Name, " _
                & "Accounts.AccountNumber, " _
                & "Accounts.SortOrder, " _
                & "Receipts.Type " _
                & "UNION " _
                & "SELECT CAST(0 AS Float) AS RecPaid, " _
                & "SUM(Transactions.Amount) AS POAApp, " _
                & "CAST(0 AS Float) AS Total, " _
                & "Accounts.Name, " _
                & "Accounts.AccountNumber, " _
                & "Accounts.SortOrder, " _
                & "Receipts.Type " _
                & "FROM Transactions INNER JOIN " _
                & "Receipts ON Transactions.ReceiptID = Receipts.ReceiptID INNER JOIN " _
                & "ReceiptItems ON Transactions.ReceiptItemID = ReceiptItems.ReceiptItemID LEFT OUTER JOIN " _
                        & "Accounts ON Transactions.AccountID = Accounts.AccountID " _
                                & "WHERE (Transactions.PaymentType <> 'Charge') AND (Transactions.Void = <FALSE />) AND (Transactions.TransactionType <> 'POA') AND (Transactions.ReceiptID IN(" & receipts & ")) AND (Accounts.AccountType = 1) " & group & "" _
                & " GROUP BY Accounts.Name, " _
                & "Accounts.AccountNumber, " _
                & "Accounts.SortOrder, " _
                & "Receipts.Type " _
                & "HAVING (Receipts.Type = 'POA') AND (SUM(Transactions.Amount) <> 0) " _
                & "ORDER BY Accounts.SortOrder, AccountNumber, Accounts.Name"

        Else
                ' The charge layout sums the charge transactions per account; AccountID is kept so
                ' later queries can look each account up.
                strSQL = "SELECT SUM(Transactions.Amount) AS Total, " _
                    & "Transactions.AccountID, " _
                    & "Accounts.Name, " _
                    & "Accounts.AccountNumber, " _
                    & "Accounts.SortOrder, " _
                    & "Accounts.AccountType " _
                    & "FROM Transactions LEFT JOIN Accounts ON Transactions.AccountID = Accounts.AccountID " _
                    & "WHERE Transactions.ReceiptID IN (" & receipts & ") " _
                    & "AND Transactions.PaymentType = 'Charge' " _
                    & "AND Transactions.TransactionType <> 'Change' " _
                    & "AND Transactions.TransactionType <> 'Refund' " _
                    & "AND Transactions.Void = <FALSE /> " _
                    & "AND Transactions.Amount <> 0 " _
                    & "GROUP BY Transactions.AccountID, Accounts.Name, Accounts.AccountNumber, Accounts.SortOrder, Accounts.AccountType " _
                    & "ORDER BY Accounts.SortOrder, Accounts.AccountNumber, Accounts.Name"

            End If


            cmd.CommandText = SQLCompat(strSQL)
            Debug.WriteLine("Account Totals: " & SQLCompat(strSQL))
            Try
                adapter.Fill(tbl)
            Catch ex As Exception
                RaiseEvent ProcessFailed(Me, New System.ComponentModel.RunWorkerCompletedEventArgs(Nothing, ex, False))
            End Try

        If ShowCash = True Then
            ' Merges rows that share AccountNumber and Name, e.g. one "Receipt" row with RecPaid
            ' 100 and one "POA" row with POAApp 25 become a single row.
            tbl = CombineAccountRows(tbl)
        End If
        If ShowCash = True Then
            For Each row In tbl.Rows
                ' A DBNull cell counts as 0, and any other value is converted to a number.
                decPaid = If(IsDBNull(row.Item("RecPaid")), 0D, CDec(row.Item("RecPaid")))
                row.Item("RecPaid") = decPaid
                decAmount = If(IsDBNull(row.Item("POAApp")), 0D, CDec(row.Item("POAApp")))
                row.Item("POAApp") = decAmount
                ' Total is recomputed here rather than merged, e.g. RecPaid 100 and POAApp 25 give
                ' 125.
                row("Total") = decPaid + decAmount
            Next
        Else
            tbl.Columns.Add("Paid")
            tbl.Columns.Add("Debited")
            tbl.Columns.Add("Charged")
            For Each row In tbl.Rows
                ' Val of the text form turns a DBNull AccountID into 0.
                lngAcctID = Val(row.Item("AccountID") & "")
                ' Charge sums are shown as positive amounts.
                row("Total") = Math.Abs(CDbl(row("Total")))
                ' Paid and Debited come from per-account queries that skip POA and ROA receipts,
                ' and Charged is what remains, e.g. Total 100, Paid 60, Debited 30 gives 10.
                ' Without this flag the three columns stay empty.
                If AccrualAcctDetail Then
                    'Paid Total Calc
                    strSQL = "SELECT SUM(Transactions.Amount) AS Paid " _
                        & "FROM Transactions " _
                        & "INNER JOIN Receipts  ON Transactions.ReceiptID = Receipts.ReceiptID " _
                        & "WHERE Transactions.ReceiptID IN(" & receipts & ") " _
                        & "AND Transactions.AccountID = " & lngAcctID & " " _
                        & "AND Transactions.PaymentType <> 'On Account' " _
                        & "AND Transactions.PaymentType <> 'Charge' " _
                        & "AND Transactions.TransactionType <> 'Change' " _
                        & "AND Transactions.TransactionType <> 'Refund' " _
                        & "AND Transactions.Void = <FALSE /> " _
                        & "AND Receipts.Type NOT IN ('POA', 'ROA')"
                    cmd.CommandText = SQLCompat(strSQL)
                    ' A null SUM becomes "" and Val("") is 0; the invariant culture keeps the
                    ' decimal point Val expects. This call has no Try, so a failure ends the
                    ' method.
                    decAccrualPaid = Val(Convert.ToString(cmd.ExecuteScalar, Globalization.CultureInfo.InvariantCulture))
                    row("Paid") = decAccrualPaid

                    'Debited (Deferred Revenue on Account)
                    strSQL = "SELECT SUM(Transactions.Amount) AS Debited " _
                        & "FROM Transactions " _
                        & "INNER JOIN Receipts " _
                        & "ON Transactions.ReceiptID = Receipts.ReceiptID " _
                        & "WHERE Transactions.ReceiptID IN(" & receipts & ") " _
                        & "AND Transactions.AccountID = " & lngAcctID & " " _
                        & "AND Transactions.PaymentType = 'On Account' " _
                        & "AND Transactions.TransactionType <> 'Change' " _
                        & "AND Transactions.TransactionType <> 'Refund' " _
                        & "AND Transactions.Void = <FALSE /> " _
                        & "AND Receipts.Type NOT IN ('POA','ROA')"
                    cmd.CommandText = SQLCompat(strSQL)
                    decAccrualEMP = Val(Convert.ToString(cmd.ExecuteScalar, Globalization.CultureInfo.InvariantCulture))
                    row("Debited") = decAccrualEMP

                    'Charged (Revenue)
                    row("Charged") = (Val(row("Total")) - (CDec(row("Paid")) + CDec(row("Debited"))))
                End If
            Next

            'Now account for the negative revenue bits
            strSQL = "SELECT SUM(Transactions.Amount) AS Total, " _
                & "Transactions.PaymentType, " _
                & "PaymentTypes.AccountNumber " _
                & "FROM Transactions INNER JOIN Receipts ON Transactions.ReceiptID = Receipts.ReceiptID " _
                & "INNER JOIN PaymentTypes ON Transactions.PaymentType = PaymentTypes.Name " _
                & "WHERE Transactions.ReceiptID IN(" & receipts & ") " _
                & "AND Transactions.TransactionType <> 'Refund' " _
                & "AND Transactions.TransactionType <> 'ROA' " _
                & "AND Transactions.Void = <FALSE /> " _
                & "AND PaymentTypes.NegativeRevenue = <TRUE /> " _
                & "GROUP BY Transactions.PaymentType, PaymentTypes.AccountNumber"
            ' Payment types flagged as negative revenue add one row each, using the payment type
            ' name as the account name.
            cmd.CommandText = SQLCompat(strSQL)
            Try
                asNeg = cmd.ExecuteReader
                Do While asNeg.Read
                    row = tbl.NewRow
                    ' The sum is negated, e.g. a payment type total of 40 becomes a row with Total
                    ' -40; its Paid, Debited and Charged columns stay empty.
                    row("Total") = Val(Convert.ToString(asNeg("Total"), Globalization.CultureInfo.InvariantCulture)) * -1
                    row("Name") = asNeg("PaymentType") & ""
                    row("AccountNumber") = asNeg("AccountNumber") & ""
                    tbl.Rows.Add(row)

                Loop
            Catch ex As Exception
                RaiseEvent ProcessFailed(Me, New System.ComponentModel.RunWorkerCompletedEventArgs(Nothing, ex, False))
            End Try
            Try
                asNeg.Close()
            Catch ex As Exception
            End Try

            'Add the "Accounts Receivale" row (When totals mismatch)
            strSQL = "SELECT Accounts.Name, Accounts.AccountNumber " _
                & "FROM Accounts " _
                & "WHERE Accounts.AccountType = 2 " _
                & "AND Accounts.Name = 'Accounts Receivable'"
            ' This text has no placeholder tags, so it is run without SQLCompat.
            cmd.CommandText = strSQL
            Try
                asNeg = cmd.ExecuteReader
                Do While asNeg.Read
                    row = tbl.NewRow
                    ' The balance is posted minus everything charged or debited, e.g. posted 200,
                    ' charged 50 + 30, debited 20 + 0 gives 100. A row is added for each matching
                    ' account record, even when the amount is 0.
                    row.Item("Total") = totalPosted - (totalNonDocCharged + totalDocCharged) - (totalNonDocDebited + totalDocDebited)
                    row.Item("Name") = asNeg.Item("Name") & ""
                    row.Item("AccountNumber") = asNeg.Item("AccountNumber") & ""
                    tbl.Rows.Add(row)

                Loop
            Catch ex As Exception
                RaiseEvent ProcessFailed(Me, New System.ComponentModel.RunWorkerCompletedEventArgs(Nothing, ex, False))
            End Try
        ' The reader must be closed before the command can run the next query on this connection.
        asNeg.Close()
        End If
        ' The AccountTotals table is added in both layouts.
        dCon.Tables.Add(tbl)

        tbl = New DataTable

        If IsNonDocument Then whereStatement = whereStatement & "AND ReceiptItems.Description <> 'Document' "
        ' The first part counts non-document items by description, and the second counts items by
        ' their primary instrument name. Items with no instrument appear only in the first part.
        If Not IsNonDocument Then
            strSQL = "SELECT ReceiptItems.Description AS Instrument, " _
                & "COUNT(ReceiptItems.Description) AS InstrumentCount, " _
                & "SUM(ReceiptItems.ChargeTotal) AS FeeAmount, " _
                & "SUM(CASE WHEN ReceiptInputs.Value IS NULL THEN 0 ELSE ReceiptInputs.Value END) AS TotalPages " _
                & "FROM ReceiptItems " _
                & "INNER JOIN Receipts ON ReceiptItems.ReceiptID = Receipts.ReceiptID " _
                & "LEFT JOIN ReceiptInputs ON ReceiptItems.ReceiptItemID = ReceiptInputs.ReceiptItemID " _
                & "AND ReceiptInputs.FeeInputID = 1 " _
                & "LEFT JOIN DocInstruments ON ReceiptItems.DocID = DocInstruments.DocID " _
                & "AND DocInstruments.IsPrimary = <TRUE /> " _
                & "LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID " _
                & "LEFT JOIN Documents ON ReceiptItems.DocID = Documents.DocID " _
                & "WHERE ReceiptItems.ReceiptID IN (" & receipts & ") " _
                & "AND Receipts.Type <> 'Suspended' " _
                & "AND ReceiptItems.Description <> 'Document' " _
                & "AND Receipts.Void = <FALSE /> " _
                & "GROUP BY ReceiptItems.Description " _
                & "UNION " _
                    & "SELECT Instruments.Name AS Instrument, " _
                    & "COUNT(Instruments.Name) AS InstrumentCount, " _
                    & "SUM(ReceiptItems.ChargeTotal) AS FeeAmount, " _
                    & "SUM(CASE WHEN ReceiptInputs.Value IS NULL THEN 0 ELSE ReceiptInputs.Value END) AS TotalPages " _
                    & "FROM ReceiptItems " _
                    & "INNER JOIN Receipts ON ReceiptItems.ReceiptID = Receipts.ReceiptID " _
                    & "LEFT JOIN ReceiptInputs ON ReceiptItems.ReceiptItemID = ReceiptInputs.ReceiptItemID " _
                    & "AND ReceiptInputs.FeeInputID = 1 " _
                    & "LEFT JOIN DocInstruments ON ReceiptItems.DocID = DocInstruments.DocID " _
                    & "AND DocInstruments.IsPrimary = <TRUE /> " _
                    & "LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID " _
                    & "LEFT JOIN Documents ON ReceiptItems.DocID = Documents.DocID " _
                    & "WHERE ReceiptItems.ReceiptID IN (" & receipts & ") " _
                    & "AND Receipts.Type <> 'Suspended' " _
                    & "AND Instruments.Name IS NOT NULL " _
                & "AND Receipts.Void = <FALSE /> " _
                    & "GROUP BY  Instruments.Name ORDER BY Instrument"
        Else
            ' This form keeps only the description rows, leaving out the per-instrument rows.
            strSQL = "SELECT ReceiptItems.Description AS Instrument, " _
                & "COUNT(ReceiptItems.Description) AS InstrumentCount, " _
                & "SUM(ReceiptItems.ChargeTotal) AS FeeAmount, " _
                & "SUM(CASE WHEN ReceiptInputs.Value IS NULL THEN 0 ELSE ReceiptInputs.Value END) AS TotalPages " _
                & "FROM ReceiptItems " _
                & "INNER JOIN Receipts ON ReceiptItems.ReceiptID = Receipts.ReceiptID " _
                & "LEFT JOIN ReceiptInputs ON ReceiptItems.ReceiptItemID = ReceiptInputs.ReceiptItemID " _
                & "AND ReceiptInputs.FeeInputID = 1 " _
                & "LEFT JOIN DocInstruments ON ReceiptItems.DocID = DocInstruments.DocID " _
                & "AND DocInstruments.IsPrimary = <TRUE /> " _
                & "LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID " _
                & "LEFT JOIN Documents ON ReceiptItems.DocID = Documents.DocID " _
                & "WHERE ReceiptItems.ReceiptID IN (" & receipts & ") " _
                & "AND Receipts.Type <> 'Suspended' " _
                & "AND ReceiptItems.Description <> 'Document' " _
                & "AND Receipts.Void = <FALSE /> " _
                & "GROUP BY ReceiptItems.Description"
        End If
        cmd.CommandText = SQLCompat(strSQL)
        Debug.WriteLine("Instruments :" & SQLCompat(strSQL))
        Try
            adapter.Fill(tbl)
        Catch ex As Exception
            RaiseEvent ProcessFailed(Me, New System.ComponentModel.RunWorkerCompletedEventArgs(Nothing, ex, False))
        End Try

        ' Lets the message loop process pending window messages, since this work runs on the
        ' calling thread.
        Application.DoEvents()

        tbl.Columns.Add("TotalFees")
        For Each row In tbl.Rows
            ' Fee sums are shown as positive amounts.
            row("TotalFees") = Math.Abs(CDbl(row("FeeAmount")))
        Next

        tbl.TableName = "Instruments"
        dCon.Tables.Add(tbl)

        Finally
            ' Runs even when an uncaught exception leaves the Try, so the connection is never left
            ' open by this method.
            adapter.Dispose()
            cmd.Dispose()
            conn.Close()
            conn.Dispose()
        End Try

        ' A report of this type gets the DataSet and applied total through its own fields; any
        ' other report is bound through DataSource.
        If TypeOf Me.Report Is rptFNRReceipts Then
            Dim tRept As rptFNRReceipts = _report
            tRept.dAppliedTotal = TotalApplied
            tRept.dsPrimary = dCon
        Else 'Still okay to bind here, but the rptFNRReceipts may change
            _report.DataSource = dCon
        End If
        ' Raised with a null error regardless of any ProcessFailed events raised earlier in this
        ' run.
        RaiseEvent ProcessComplete(Me, New System.ComponentModel.RunWorkerCompletedEventArgs(Nothing, Nothing, False))
        ' The text is fixed; callers learn of failures only from the events.
        Return "Finished"

    End Function

    ''' <summary>
    ''' Folds rows with equal AccountNumber and Name into one by summing Total, POAApp and RecPaid.
    ''' The first-seen order of the input, and so the query's sort, is kept.
    ''' </summary>
    Private Function CombineAccountRows(ByVal tbl As DataTable) As DataTable
        Dim tblNew As New DataTable
        ' Clone copies the columns and their types but no rows.
        tblNew = tbl.Clone
        For Each row As DataRow In tbl.Rows
            Dim isFound As Boolean = False
            For Each _row As DataRow In tblNew.Rows
                ' Rows already stored with a DBNull AccountNumber or Name are never matched, so
                ' such rows each stay separate.
                If _row("AccountNumber") IsNot Convert.DBNull And _row("Name") IsNot Convert.DBNull Then
                    If _row("AccountNumber") = row("AccountNumber") And _row("Name") = row("Name") Then
                        ' The scan does not stop at the first match, but only one stored row can
                        ' share a non-null key, since matches are merged rather than added.
                        _row("Total") = CDec(_row("Total")) + CDec(row("Total"))
                        _row("POAApp") = CDec(_row("POAApp")) + CDec(row("POAApp"))
                        _row("RecPaid") = CDec(_row("RecPaid")) + CDec(row("RecPaid"))
                        isFound = True
                    End If
                End If
            Next
            ' Only the five merged columns are copied, so SortOrder and Type are DBNull in the
            ' returned rows.
            If Not isFound Then
                Dim newrow As DataRow = tblNew.NewRow()
                newrow("AccountNumber") = row("AccountNumber")
                newrow("Name") = row("Name")
                newrow("Total") = row("Total")
                newrow("POAApp") = row("POAApp")
                newrow("RecPaid") = row("RecPaid")
                tblNew.Rows.Add(newrow)
            End If
        Next
        Return tblNew
    End Function

    ''' <summary>
    ''' Turns the placeholder tags in a query into the active database's syntax; text without tags
    ''' comes back unchanged.
    ''' </summary>
    Private Function SQLCompat(ByVal sql As String) As String
        Dim str As String
        str = sql
        ' Date tags become quotes for MSSQL and # for Jet; in any other mode they stay as written.
        If DBMode = DataServer.MSSQL Then
            str = str.Replace("<DT>", "'")
            str = str.Replace("</DT>", "'")
        ElseIf DBMode = DataServer.Jet Then
            str = str.Replace("<DT>", "#")
            str = str.Replace("</DT>", "#")
        End If
        ' These replacements apply in every mode; of all the tags, only <TRUE /> and <FALSE />
        ' occur in this class's queries.
        str = str.Replace("<TRUE />", SQL_TRUE)
        str = str.Replace("<FALSE />", SQL_FALSE)
        str = str.Replace("<LIKE_ANY />", SQL_WC_ALL)
        str = str.Replace("<LIKE_SINGLE />", SQL_WC_CHAR)
        SQLCompat = str
    End Function

    Public Event StepFailed As EventHandler(Of System.ComponentModel.RunWorkerCompletedEventArgs) Implements IProgressable.StepFailed

End Class
End Namespace
