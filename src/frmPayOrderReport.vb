' Builds a report of charged receipt items whose instrument matches the configured pay order
' instrument, limited to a date range the user types in. The preview button checks the dates,
' locks the form and calls DoReport. DoReport gets rows from GetReportData, then either runs the
' report into a preview window or shows a message when nothing matched. GetReportData also sets
' the shared fields sCriteria and bPayOrders, so DoReport reads them only after calling it. The
' form and preview titles come from the configured instrument name.
Namespace BrateNo
Public Class frmPayOrderReport
    ''' <summary>
    ''' Caption describing the date filter; written by GetReportData and handed to the report.
    ''' </summary>
    Private sCriteria As String
    ''' <summary>
    ''' True when the last query returned at least one row; DoReport uses it to choose between the
    ''' preview and a message.
    ''' </summary>
    Private bPayOrders As Boolean

#Region "Pay Order Report Data"

    ''' <summary>
    ''' Queries the matching rows, then adds two computed columns to each row: a formatted address
    ''' and a positive amount.
    ''' </summary>
    Function GetReportData() As DataTable
        'Get the report pay order data from the database

        Dim oCnn As New OleDb.OleDbConnection
        Dim oCmd As New OleDb.OleDbCommand
        Dim oDa As New OleDb.OleDbDataAdapter
        Dim dAmount As Decimal
        Dim oDs As DataSet
        Dim tblPayOrders As New DataTable
        Dim oRow As DataRow
        Dim customer As CustomerInfo
        Dim sPayOrderDesc As String = ""
        Dim dStartDate As Date
        Dim dEndDate As Date
        Dim sSQL As String = ""

        oDs = New DataSet

        'OK, set the criteria: return all pay order transactions in 
        'the date range, with the associated receipt header data and group
        'by receipt number

        oCnn.ConnectionString = DBConStr
        Try
        oCnn.Open()

        ' At least one date must parse; a missing start falls back to 1/1/1700 and a missing end
        ' to today.
        If IsDate(txtDateStart.Text) Or IsDate(txtDateEnd.Text) Then
            If IsDate(txtDateStart.Text) Then
                dStartDate = DateValue(txtDateStart.Text)
            Else
                dStartDate = DateValue("1/1/1700")
            End If

            If IsDate(txtDateEnd.Text) Then
                dEndDate = DateValue(txtDateEnd.Text)
            Else
                dEndDate = Now.Date
            End If

            'set the end date to the last second of the day
            dEndDate = DateAdd(DateInterval.Day, 1, dEndDate)
            dEndDate = DateAdd(DateInterval.Second, -1, dEndDate)

            ' A start and end on the same calendar day produce a single "Date:" caption instead of
            ' a range.
            If DateValue(dStartDate) = DateValue(dEndDate) Then
                sCriteria = "Date: " & dStartDate.ToShortDateString
            Else
                sCriteria = "Date Range: " & dStartDate.ToShortDateString & " - " & dEndDate.ToShortDateString
            End If
        End If

        Dim sPayOrderName As String
        Dim nPayOrderInst As Integer
        sPayOrderName = GetOption("pay_order_inst") & ""
        ' Val turns non-numeric option text into 0, and that number is put straight into the
        ' HAVING clause.
        nPayOrderInst = Val(GetOption("pay_order_inst") & "")

        If sPayOrderName = "" Then _
            sPayOrderName = "Pay order"

        ' Keeps only Charge transactions on non-void receipts and sums them per receipt item and
        ' account. The instrument and date filters sit in HAVING, which works because both columns
        ' are in GROUP BY. The <FALSE /> and <DT> tags go through SQLCompat before the query runs.
        sSQL = "SELECT Receipts.ReceiptNumber, Receipts.ReceiptDateTime, Receipts.CustomerName, Receipts.CustomerAdd1, Receipts.CustomerAdd2, Receipts.CustomerCity, " & _
            "Receipts.CustomerState, Receipts.CustomerZip, ReceiptItems.InstrumentID, ReceiptItems.Description, Accounts.AccountNumber, Transactions.ReceiptItemID, " & _
               "SUM(Transactions.Amount) AS Amount FROM Transactions INNER JOIN ReceiptItems ON Transactions.ReceiptItemID = ReceiptItems.ReceiptItemID INNER JOIN " & _
                "Receipts ON Transactions.ReceiptID = Receipts.ReceiptID INNER JOIN " & _
                "Accounts ON Transactions.AccountID = Accounts.AccountID " & _
                "WHERE (Transactions.PaymentType = 'Charge') AND (Receipts.Void = <FALSE />) " & _
                "GROUP BY Receipts.ReceiptNumber, Receipts.ReceiptDateTime, Receipts.CustomerName, Receipts.CustomerAdd1, " & _
                "Receipts.CustomerAdd2, Receipts.CustomerCity, Receipts.CustomerState, Receipts.CustomerZip, " & _
                "ReceiptItems.Description, ReceiptItems.InstrumentID, Accounts.AccountNumber, Transactions.ReceiptItemID " & _
                "HAVING (ReceiptItems.InstrumentID = " & nPayOrderInst & ") and (Receipts.ReceiptDateTime >= <DT>" & dStartDate.ToString & "</DT> " & _
                "AND Receipts.ReceiptDateTime <= <DT> " & dEndDate.ToString & "</DT>) ORDER BY Receipts.ReceiptNumber, Receipts.ReceiptDateTime"

        oCmd.Connection = oCnn
        oCmd.CommandText = SQLCompat(sSQL)

        Debug.WriteLine(SQLCompat(sSQL))

        oDa.SelectCommand = oCmd
        ' Fill creates the table's columns from the query result, so the column names used below
        ' come from the SELECT aliases.
        oDa.Fill(tblPayOrders)

        If tblPayOrders.Rows.Count > 0 Then
            bPayOrders = True
        Else
            bPayOrders = False
        End If

        Application.DoEvents()
        'add columns to hold the full customer info and the pay order amount

        tblPayOrders.Columns.Add("FullCustomerInfo")
        tblPayOrders.Columns.Add("PayAmount")

        For Each oRow In tblPayOrders.Rows
            customer.Name = oRow("CustomerName") & ""
            customer.Address1 = oRow("CustomerAdd1") & ""
            customer.Address2 = oRow("CustomerAdd2") & ""
            customer.City = oRow("CustomerCity") & ""
            customer.State = oRow("CustomerState") & ""
            customer.Zip = oRow("CustomerZip") & ""

            oRow("FullCustomerInfo") = FormatAddress(customer)

            'Get the pay order amount

            dAmount = Val(oRow("Amount") & "")
            oRow("PayAmount") = Math.Abs(dAmount)
        Next

        Finally
        ' Runs on failure too; there is no Catch, so a query error still reaches the caller after
        ' the connection is closed.
        oCmd.Dispose()

        oCnn.Close()
        oCnn.Dispose()
        End Try

        Return tblPayOrders
    End Function

#End Region
    Public Sub DoReport(ByVal Preview As Boolean)
        Dim oReport As New rptPayOrders
        Dim sPayOrderName As String
        Dim oPreview As New frmPreview(Me)

        sPayOrderName = GetPayOrderInstrumentName(Val(GetOption("pay_order_inst") & ""))
        ' Must run before sCriteria and bPayOrders are read, because it is what sets them.
        oReport.DataSource = GetReportData()
        oReport.CriteriaString = sCriteria

        If bPayOrders Then
            oReport.Run()
            Application.DoEvents()

            oPreview.arView.Document = oReport.Document
            If sPayOrderName = "" Then
                oPreview.Text = "Pay Order Preview"
            Else
                oPreview.Text = Trim(sPayOrderName) & " Preview"
            End If

            ' The preview opens as an MDI child of this form's owner, so it stays open after this
            ' form hides.
            oPreview.MdiParent = Me.Owner
            oPreview.Show()
        Else
            If sPayOrderName = "" Then
                MessageBox.Show("There are no items classified as pay order in the selected date range.")
            Else
                MessageBox.Show("There are no items classified as " & sPayOrderName & " in the selected date range.")
            End If

        End If

    End Sub

#Region "Date Field Event Handlers"

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub txtDateStart_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateStart.Leave
        txtDateStart.Text = AutoFormatDate(txtDateStart.Text)
    End Sub

    Private Sub txtDateEnd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateEnd.LostFocus
        txtDateEnd.Text = AutoFormatDate(txtDateEnd.Text)
    End Sub

#End Region

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        ' Passes when the start box is not empty and either date parses. For example, a start of
        ' "abc" with a valid end passes, and the start then falls back to 1/1/1700.
        If txtDateStart.Text = "" Or Not (IsDate(txtDateStart.Text) Or IsDate(txtDateEnd.Text)) Then
            MessageBox.Show("Please enter a date range")
            txtDateStart.Focus()
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        'lock the form so the user doesn't muck about with anything while it's churning the report
        SetFormLockState(True)
        DoReport(True)
        Me.Cursor = Cursors.Default
        Application.DoEvents()

        ' The form hides instead of closing, so the typed dates are still there the next time it
        ' is shown.
        Me.Hide()
    End Sub

    Sub SetFormLockState(ByVal Locked As Boolean)
        Dim bEn As Boolean

        'This sub enables and disables form elements en masse

        bEn = Not Locked

        gbDate.Enabled = bEn
        btnCancel.Enabled = bEn
        btnPreview.Enabled = bEn

        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Undoes the lock that the preview button sets each time the form becomes active.
    ''' </summary>
    Private Sub frmPayOrderReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        SetFormLockState(False)
    End Sub

    ''' <summary>
    ''' The title uses the configured instrument's name, or a fixed default when no name is found.
    ''' </summary>
    Private Sub frmPayOrderReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sPayOrderName As String
        sPayOrderName = GetPayOrderInstrumentName(Val(GetOption("pay_order_inst") & ""))

        If sPayOrderName = "" Then
            Me.Text = "Pay Order Report"
        Else
            Me.Text = Trim(sPayOrderName) & " Report"
        End If

    End Sub
End Class
End Namespace
