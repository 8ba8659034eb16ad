' Builds a printable receipt for one receipt ID from the database. GetReportData runs a chain of
' queries over one open connection. It writes header details straight into labels and collects fee
' lines and payment lines into two in-memory tables. Those tables are handed to two subreports
' once all queries finish. ReportStart gives the main report a one-row source of its own, so its
' content comes from GetReportData rather than from data binding. Reading a receipt also flags it
' as printed, which changes how the next print of it is stamped.
Namespace BrateNo
Public Class rptReceiptLetter

#Region " Public Functions "
    ''' <summary>
    ''' A one-row table with a dummy ID column gives the report a single record to run against,
    ''' while the real content is set by GetReportData on labels and subreports.
    ''' </summary>
    Private Sub rptReceiptLetter_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' Set up blank datasource
        Dim dt As New DataTable
        dt.Columns.Add("ID")
        Dim dr As DataRow = dt.NewRow
        dr.Item("ID") = 1
        dt.Rows.Add(dr)

        DataSource = dt
    End Sub
    ''' <summary>
    ''' The ReceiptID is joined into each SQL string as an integer. If the header query finds no
    ''' receipt, labels keep their design-time text and CustomerInfo stays unset, but the item,
    ''' payment and update queries still run.
    ''' </summary>
    Public Sub GetReportData(ByVal ReceiptID As Integer)
        Dim dt As New DataTable
        Dim dt2 As New DataTable
        ' dt holds one row per receipt item for the fees subreport. dt2 holds one row per payment
        ' type, and per refunded payment type, for the payments subreport. All columns are
        ' untyped, so values go in as preformatted text.
        dt.Columns.Add("DocNumber")
        dt.Columns.Add("Instrument")
        dt.Columns.Add("Pages")
        dt.Columns.Add("Fees")
        dt2.Columns.Add("PaymentType")
        dt2.Columns.Add("Total")

        Dim PaymentTotal As Double
        Dim ChargeTotal As Double
        Dim PaymentRefunds As Double
        ' Despite its name, ChargeRefunds ends up as the running sum of every item charge, and it
        ' is what the total-fees label shows.
        Dim ChargeRefunds As Double

        Using Conn As New OleDb.OleDbConnection
        With Conn
            .ConnectionString = DBConStr
            .Open()

            Using Cmd As New OleDb.OleDbCommand
            With Cmd
                .Connection = Conn

                Dim CustomerInfo As CustomerInfo
                Dim strSQL As String
                Dim strValue As String
                strSQL = "SELECT Receipts.ReceiptNumber, Receipts.CustomerName, Receipts.CustomerAdd1, Receipts.CustomerAdd2, Receipts.CustomerCity, Receipts.CustomerState, Receipts.CustomerZip, Receipts.Printed, Receipts.ReceiptDateTime, Users.FullName, CashDrawers.Name AS CashDrawer, Receipts.Void, Customers.CustomerID, Customers.Credit, Customers.Debit" & _
                         " FROM ((Receipts" & _
                         " LEFT JOIN Users ON Receipts.UserID = Users.UserID)" & _
                         " LEFT JOIN CashDrawers ON Receipts.CashDrawerID = CashDrawers.CashDrawerID)" & _
                         " LEFT JOIN Customers ON Receipts.CustomerID = Customers.CustomerID" & _
                         " WHERE ReceiptID = " & ReceiptID
                .CommandText = strSQL
                Dim MyDataReader As OleDb.OleDbDataReader = .ExecuteReader
                Try
                Dim Row As DataRow
                If MyDataReader.Read Then
                    CustomerInfo = New CustomerInfo
                    ' Appending "" turns DBNull from the left-joined columns into an empty string.
                    ' A receipt without a linked customer therefore gets CustomerID 0 via Val,
                    ' plus blank address parts.
                    CustomerInfo.CustomerID = Val(MyDataReader.Item("CustomerID") & "")
                    CustomerInfo.Name = MyDataReader.Item("CustomerName") & ""
                    CustomerInfo.Address1 = MyDataReader.Item("CustomerAdd1") & ""
                    CustomerInfo.Address2 = MyDataReader.Item("CustomerAdd2") & ""
                    CustomerInfo.City = MyDataReader.Item("CustomerCity") & ""
                    CustomerInfo.State = MyDataReader.Item("CustomerState") & ""
                    CustomerInfo.Zip = MyDataReader.Item("CustomerZip") & ""

                    lblReceiptTitle.Text = "Receipt #" & MyDataReader.Item("ReceiptNumber") & ""
                    lblDateTime.Text = Format(MyDataReader.Item("ReceiptDateTime"), "MM/dd/yyyy h:mm tt")
                    lblCounty.Text = GetOption("county_name") & " " & GetOption("office_name")
                    lblAdd1.Text = GetOption("office_add1")
                    lblAdd2.Text = GetOption("office_add2")
                    lblCityStateZip.Text = GetOption("office_city") & ", " & GetOption("office_state") & "  " & GetOption("office_zip")
                    txtCustomer.Text = FormatAddress(CustomerInfo)
                    lblUser.Text = MyDataReader.Item("FullName") & ""
                    lblDrawer.Text = MyDataReader.Item("CashDrawer") & ""

                    ' The balance line appears only for customers whose Debit or Credit flag is 1.
                    ' The balance is computed as of the receipt's own date and time, not the
                    ' current time.
                    If (Val(MyDataReader.Item("Debit") & "") = 1 Or Val(MyDataReader.Item("Credit") & "") = 1) Then
                        lblBalanceHeader.Text = "Balance as of " & lblDateTime.Text & ":"
                        lblBalance.Text = Format(GetCustomerBalance(CustomerInfo.CustomerID, Convert.ToDateTime(MyDataReader.Item("ReceiptDateTime") & "")), "Currency")
                    Else
                        lblBalanceHeader.Visible = False
                        lblBalance.Visible = False
                    End If

                    ' Void takes precedence over reprint. The Printed flag tested here is the
                    ' value before the UPDATE further down. So the first print of a receipt shows
                    ' no stamp, and every later print shows "Reprint" with the current time.
                    If MyDataReader.Item("Void") = SQL_TRUE Then
                        lblReprint.Text = "VOID: " & Format(Now(), "MM/dd/yyyy h:mm tt") & ""
                        lblReprint.Visible = True
                    ElseIf MyDataReader.Item("Printed") & "" = "True" Then
                        lblReprint.Text = "Reprint: " & Format(Now(), "MM/dd/yyyy h:mm tt") & ""
                        lblReprint.Visible = True
                    Else
                        lblReprint.Visible = False
                    End If

                End If
                MyDataReader.Close()

                ' ReceiptInputs is joined only for FeeInputID 1, which supplies the page count
                ' shown per item. Items without that input get a null Pages value.
                strSQL = "SELECT ReceiptItems.DocID, ReceiptItems.Description, ReceiptItems.ChargeTotal, Documents.DocNumber, Instruments.Name AS Instrument, ReceiptInputs.Value AS Pages" & _
                         " FROM (((ReceiptItems" & _
                         " LEFT JOIN Documents ON ReceiptItems.DocID = Documents.DocID)" & _
                         " LEFT JOIN ReceiptInputs ON ReceiptItems.ReceiptItemID = ReceiptInputs.ReceiptItemID AND FeeInputID = 1)" & _
                         " LEFT JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID)" & _
                         " LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID" & _
                         " WHERE ReceiptItems.ReceiptID = " & ReceiptID
                .CommandText = strSQL
                MyDataReader = .ExecuteReader()
                Dim intPages As Integer
                While MyDataReader.Read

                    ' Each item's charge is converted to Double and added to the running fee total
                    ' shown later as total fees.
                    ChargeTotal = MyDataReader.Item("ChargeTotal") & ""
                    ChargeRefunds += ChargeTotal

                    ' number of pages
                    intPages = Val(MyDataReader.Item("Pages").ToString)

                    ' Add rows to total
                    Row = dt.NewRow
                    ' Val of a null or blank page value is 0, so such items read "0 pages". Only
                    ' exactly 1 is singular; for example, 3 gives "3 pages".
                    If intPages = 1 Then
                        Row.Item("Pages") = intPages & " page"
                    Else
                        Row.Item("Pages") = intPages & " pages"
                    End If
                    Row.Item("Fees") = Format(ChargeTotal, "Currency")

                    ' Items not tied to a document (DocID null or 0) show their description in the
                    ' Instrument column and a blank document number.
                    If Val(MyDataReader.Item("DocID") & "") = 0 Then
                        Row.Item("DocNumber") = ""
                        Row.Item("Instrument") = MyDataReader.Item("Description") & ""
                    Else
                        Row.Item("DocNumber") = "Doc# " & MyDataReader.Item("DocNumber") & ""
                        Row.Item("Instrument") = MyDataReader.Item("Instrument") & ""
                    End If

                    dt.Rows.Add(Row)
                End While

                MyDataReader.Close()

                ' get the sum of any refunds
                strSQL = "SELECT Sum(Amount) as Total FROM Transactions WHERE ReceiptID = " & ReceiptID & _
                                  " AND Void = <FALSE /> AND TransactionType = 'Refund'"
                ' Queries containing the <FALSE /> and <TRUE /> markers go through SQLCompat
                ' before running. The first two queries have no markers and are used as written.
                .CommandText = SQLCompat(strSQL)
                ' Sum over no matching rows returns null, which becomes "" here and is mapped to 0
                ' instead of being converted.
                strValue = .ExecuteScalar & ""
                If strValue <> "" Then
                    PaymentRefunds = strValue
                Else
                    PaymentRefunds = 0
                End If

                ' get the sum of all payments
                strSQL = "SELECT Sum(Amount) AS Total FROM Transactions WHERE ReceiptID = " & ReceiptID & " AND Void = <FALSE /> AND Amount > 0"
                ' Only positive amounts count as received, so any negative transaction, refund or
                ' not, is left out of this total.
                .CommandText = SQLCompat(strSQL)
                strValue = .ExecuteScalar & ""
                If strValue <> "" Then
                    PaymentTotal = strValue
                Else
                    PaymentTotal = 0
                End If

                ' All done --> output to fields
                lblTotalFees.Text = Format(ChargeRefunds, "Currency")
                lblAmountReceived.Text = Format(PaymentTotal, "Currency")
                ' The refund sum is shown as its absolute value; for example, a refund total of
                ' -4.50 appears as 4.50 in currency format.
                lblChange.Text = Format(Math.Abs(PaymentRefunds), "Currency")

                ' Mark report as printed
                strSQL = "UPDATE Receipts SET Printed = <TRUE /> WHERE ReceiptID = " & ReceiptID
                ' This runs after the Printed flag was already read above, so it does not affect
                ' this print's labels. It only decides the reprint stamp on later prints.
                .CommandText = SQLCompat(strSQL)
                .ExecuteNonQuery()

                ' Get payment types
                strSQL = "SELECT PaymentType, Sum(Amount) AS Total FROM Transactions WHERE ReceiptID = " & ReceiptID & _
                         " AND Void = <FALSE /> AND Amount > 0 GROUP BY PaymentType UNION " & _
                         "SELECT 'Refund (' + PaymentType + ')' AS PaymentType, Sum(Amount) AS Total" & _
                         " FROM Transactions WHERE ReceiptID = " & ReceiptID & _
                                  " AND Void = <FALSE />" & _
                                  " AND TransactionType = 'Refund' " & _
                        "GROUP BY PaymentType "
                ' The union lists positive payments summed per payment type, plus refund totals
                ' per type labelled as "Refund (" + type + ")". UNION also drops exact duplicate
                ' rows. Totals go into dt2 as raw, unformatted text.
                .CommandText = SQLCompat(strSQL)
                MyDataReader = .ExecuteReader
                While MyDataReader.Read

                    ' Add rows to total
                    Row = dt2.NewRow
                    Row.Item("PaymentType") = MyDataReader.Item("PaymentType") & ""
                    Row.Item("Total") = MyDataReader.Item("Total") & ""
                    dt2.Rows.Add(Row)
                End While

                Finally
                    ' Closes whichever reader was opened last, including when a query in the block
                    ' throws.
                    MyDataReader.Close()
                End Try
                .Dispose()
            End With
            End Using
            .Close()
            .Dispose()
        End With
        End Using

        ' Subreports get new instances bound to the finished tables only after every query has run
        ' and the connection is closed.
        subFees.Report = New rptSubReceiptItems
        subFees.Report.DataSource = dt

        subPayments.Report = New rptSubReceiptPayments
        subPayments.Report.DataSource = dt2

    End Sub
#End Region

End Class
End Namespace
