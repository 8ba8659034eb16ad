' Prints receipts through the custom layout engine. Print loads one receipt into a DataSet, turns
' its tables into three token/value tables held in fields, and the DataBinding handler hands those
' tables to the layout by section name. LoadData reads the receipt's Type first and records in a
' field whether it is "POA". That flag changes which items and transactions are queried and
' whether items get a [paid] token, so LoadData has to run before GetItemsDataSource. OpenV1
' separately imports a file of the older receipt layout class into this layout's sections and item
' lists.
Imports BrateNo.CustomLayouts

Namespace BrateNo.CustomLayouts

    Public Class ReceiptLayout
        Inherits CustomLayoutBase

        ''' <summary>
        ''' Print fills this and the next two tables, and the DataBinding handler returns them, so
        ''' they hold the data of the last receipt printed.
        ''' </summary>
        Private _receiptTable As LayoutDataTable
        Private _itemsTable As LayoutDataTable
        Private _paymentsTable As LayoutDataTable
        ''' <summary>
        ''' Set by LoadData when the receipt's Type column equals "POA"; read again by
        ''' GetItemsDataSource to decide whether to add [paid].
        ''' </summary>
        Private _isPOA As Boolean

#Region "Properties"

        Public Overrides ReadOnly Property CanPrintAndPreview() As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overrides ReadOnly Property FileExtension() As String
            Get
                Return ".dpr"
            End Get
        End Property

        Public Overrides ReadOnly Property LayoutTypeName() As String
            Get
                Return "Receipt"
            End Get
        End Property

        Public Overrides ReadOnly Property ResourceDirectoryName() As String
            Get
                Return "Receipts"
            End Get
        End Property

#End Region

        ''' <summary>
        ''' The order of the two sub-sections matters: OpenV1 treats SubSections(0) as details and
        ''' SubSections(1) as payments. Their names must match the cases in the DataBinding handler,
        ''' or those sections get no data.
        ''' </summary>
        Public Sub New()

            Dim detailSection As New CustomLayoutSubSection
            detailSection.Name = "Details"
            detailSection.Top = 50
            SubSections.Add(detailSection)

            Dim paymentSection As New CustomLayoutSubSection
            paymentSection.Name = "Payments"
            paymentSection.Top = 150
            SubSections.Add(paymentSection)

            Width = 300
            Height = 1200
            DisplayName = "New Receipt"

        End Sub

        ''' <summary>
        ''' Loads the data and builds all three tables before calling the base Print. The
        ''' DataBinding handler only reads the fields, so setting them after the base call would
        ''' bind the previous receipt or nothing.
        ''' </summary>
        Public Overloads Sub Print(ByVal receiptID As Integer, ByVal preview As Boolean)

            Dim printer As New PrinterDefinition

            Dim ds As DataSet = LoadData(receiptID)
            _receiptTable = GetReceiptDataSource(ds)
            _itemsTable = GetItemsDataSource(ds)
            _paymentsTable = GetPaymentsDataSource(ds)

            ' The printer comes from the workstation's "receipt_printer" option, and only its
            ' PrinterName is passed on.
            printer.SetValue(GetOptionByWorkstation("receipt_printer"))

            MyBase.Print("Document Pro Receipt", preview, printer.PrinterName)

        End Sub

        ''' <summary>
        ''' An empty section name means the top-level layout, which gets the single receipt row. Any
        ''' other name leaves data unchanged.
        ''' </summary>
        Private Sub ReceiptLayoutNew_DataBinding(ByVal sectionName As String, ByRef data As LayoutDataTable) Handles MyBase.DataBinding

            Select Case sectionName
                Case ""
                    data = _receiptTable
                Case "Details"
                    data = _itemsTable
                Case "Payments"
                    data = _paymentsTable
            End Select

        End Sub

        ''' <summary>
        ''' Reads a file through the older receipt layout class and copies its size, margins,
        ''' section tops and items into this layout. Items are appended to the existing collections,
        ''' so it is meant for a fresh instance. Any exception returns False, and properties copied
        ''' before the failure stay set.
        ''' </summary>
        Public Function OpenV1(ByVal filename As String) As Boolean

            Dim layout As New BrateNo.ReceiptLayout
            Dim newItem As CustomLayoutItem
            Dim oldItem As ReceiptLayoutItem

            Try

                layout.Open(filename)

                DisplayName = layout.DisplayName
                Height = layout.Height
                Width = layout.Width
                LeftMargin = layout.LeftMargin
                TopMargin = layout.TopMargin
                ' Index 0 is Details and index 1 is Payments, as added by the constructor.
                SubSections(0).Top = layout.DetailSection.Top
                SubSections(1).Top = layout.PaymentSection.Top

                For Each oldItem In layout.DetailSection.Items
                    newItem = ConvertOldReceiptItem(oldItem)
                    SubSections(0).Items.Add(newItem)
                Next

                For Each oldItem In layout.PaymentSection.Items
                    newItem = ConvertOldReceiptItem(oldItem)
                    SubSections(1).Items.Add(newItem)
                Next

                ' Items outside both old sections become top-level layout items.
                For Each oldItem In layout.ReceiptItems
                    newItem = ConvertOldReceiptItem(oldItem)
                    LayoutItems.Add(newItem)
                Next

                Return True

            Catch ex As Exception

                Return False

            End Try

        End Function

        ''' <summary>
        ''' Copies the seven placement and content properties one to one. Nothing else carries over
        ''' from the old item.
        ''' </summary>
        Public Function ConvertOldReceiptItem(ByVal item As ReceiptLayoutItem) As CustomLayoutItem

            Dim layoutItem As New CustomLayoutItem

            layoutItem.Font = item.Font
            layoutItem.HAlignment = item.HAlignment
            layoutItem.ID = item.ID
            layoutItem.Location = item.Location
            layoutItem.Size = item.Size
            layoutItem.Text = item.Text
            layoutItem.Value = item.Value

            Return layoutItem

        End Function

#Region "Data Loading"

        ''' <summary>
        ''' Runs four queries on one connection and command, producing the tables Receipt, Items,
        ''' PaymentSummary and Payments. It also sets _isPOA as a side effect. Any database error
        ''' propagates to the caller after the Finally block closes the connection.
        ''' </summary>
        Private Function LoadData(ByVal receiptID As Integer) As DataSet

            Dim sql As String
            Dim con As New OleDb.OleDbConnection
            Dim cmd As New OleDb.OleDbCommand
            Dim adapter As New OleDb.OleDbDataAdapter
            Dim ds As New DataSet

            con.ConnectionString = DBConStr
            Try
            con.Open()

            cmd.Connection = con

            sql = "SELECT Type FROM Receipts WHERE ReceiptID = " & receiptID
            cmd.CommandText = sql

            ' Appending "" turns a missing row or a NULL Type into an empty string, so such
            ' receipts count as not POA.
            _isPOA = (cmd.ExecuteScalar & "" = "POA")

            'Receipt
            sql = "SELECT " & _
                    "Receipts.ReceiptNumber, " & _
                    "Receipts.CustomerID, " & _
                    "Receipts.CustomerName, " & _
                    "Receipts.CustomerAdd1, " & _
                    "Receipts.CustomerAdd2, " & _
                    "Receipts.CustomerCity, " & _
                    "Receipts.CustomerState, " & _
                    "Receipts.CustomerZip, " & _
                    "Receipts.Printed, " & _
                    "Receipts.ReceiptDateTime, " & _
                    "Users.FullName AS FullName, " & _
                    "Users.UserName, " & _
                    "CashDrawers.Name AS CashDrawer, " & _
                    "Receipts.Void, " & _
                    "Receipts.ReturnName, " & _
                    "Receipts.ReturnAdd1, " & _
                    "Receipts.ReturnAdd2, " & _
                    "Receipts.ReturnCity, " & _
                    "Receipts.ReturnState, " & _
                    "Receipts.ReturnZip, " & _
                    "Receipts.Memo " & _
                  "FROM (Receipts LEFT JOIN Users ON Receipts.UserID = Users.UserID) " & _
                    "LEFT JOIN CashDrawers ON Receipts.CashDrawerID = CashDrawers.CashDrawerID " & _
                  "WHERE ReceiptID = " & receiptID
            cmd.CommandText = sql
            adapter.SelectCommand = cmd

            Dim receiptTable As New DataTable

            receiptTable.TableName = "Receipt"
            ' Receipt comes back with zero or one row for the ID. GetReceiptDataSource only fills
            ' the receipt tokens when there is exactly one.
            adapter.Fill(receiptTable)
            ds.Tables.Add(receiptTable)

            'Receipt Items
            If _isPOA Then
                ' A POA receipt lists only the items that have an 'On Account' transaction on this
                ' receipt. Other receipts list every item whose ReceiptID matches.
                sql = "SELECT " & _
                          "ReceiptItems.ReceiptItemID, " & _
                          "ReceiptItems.DocID, " & _
                          "ReceiptItems.Description, " & _
                          "ReceiptItems.ChargeTotal, " & _
                          "Documents.DocNumber, " & _
                          "Instruments.Name AS Instrument, " & _
                          "Instruments.Code AS InstCode, " & _
                          "ReceiptInputs.Value AS Pages, " & _
                          "Grantors.PartyName AS Grantor, " & _
                          "Grantees.PartyName AS Grantee, " & _
                          "AssessorNumbers.AssessorNumber, " & _
                          "DocInstruments.Book, " & _
                          "DocInstruments.Page " & _
                      "FROM (((((ReceiptItems LEFT JOIN Documents ON ReceiptItems.DocID = Documents.DocID) " & _
                          "LEFT JOIN ReceiptInputs ON ReceiptItems.ReceiptItemID = ReceiptInputs.ReceiptItemID AND FeeInputID = 1) " & _
                          "LEFT JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID) " & _
                          "LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID) " & _
                          "LEFT JOIN Parties AS Grantors ON ReceiptItems.DocID = Grantors.DocID AND Grantors.PartyType = 1 AND Grantors.SortOrder = 1) " & _
                          "LEFT JOIN Parties AS Grantees ON ReceiptItems.DocID = Grantees.DocID AND Grantees.PartyType = 2 AND Grantees.SortOrder = 1 " & _
                          "LEFT JOIN AssessorNumbers ON ReceiptItems.DocID = AssessorNumbers.DocID AND AssessorNumbers.FromReceipt = 1 " & _
                      "WHERE ReceiptItems.ReceiptItemID IN (SELECT DISTINCT ReceiptItemID FROM Transactions WHERE ReceiptID = " & receiptID & " AND PaymentType = 'On Account')"
            Else
                ' The left joins keep items without a document. Pages comes from the receipt input
                ' with FeeInputID 1, and grantor and grantee are the parties with PartyType 1 and
                ' 2 and SortOrder 1.
                sql = "SELECT " & _
                          "ReceiptItems.ReceiptItemID, " & _
                          "ReceiptItems.DocID, " & _
                          "ReceiptItems.Description, " & _
                          "ReceiptItems.ChargeTotal, " & _
                          "Documents.DocNumber, " & _
                          "Instruments.Name AS Instrument, " & _
                          "Instruments.Code AS InstCode, " & _
                          "ReceiptInputs.Value AS Pages, " & _
                          "Grantors.PartyName AS Grantor, " & _
                          "Grantees.PartyName AS Grantee, " & _
                          "AssessorNumbers.AssessorNumber, " & _
                          "DocInstruments.Book, " & _
                          "DocInstruments.Page " & _
                      "FROM (((((ReceiptItems LEFT JOIN Documents ON ReceiptItems.DocID = Documents.DocID) " & _
                          "LEFT JOIN ReceiptInputs ON ReceiptItems.ReceiptItemID = ReceiptInputs.ReceiptItemID AND FeeInputID = 1) " & _
                          "LEFT JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID) " & _
                          "LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID) " & _
                          "LEFT JOIN Parties AS Grantors ON ReceiptItems.DocID = Grantors.DocID AND Grantors.PartyType = 1 AND Grantors.SortOrder = 1) " & _
                          "LEFT JOIN Parties AS Grantees ON ReceiptItems.DocID = Grantees.DocID AND Grantees.PartyType = 2 AND Grantees.SortOrder = 1 " & _
                          "LEFT JOIN AssessorNumbers ON ReceiptItems.DocID = AssessorNumbers.DocID AND AssessorNumbers.FromReceipt = 1 " & _
                      "WHERE ReceiptItems.ReceiptID = " & receiptID
            End If

            cmd.CommandText = sql
            adapter.SelectCommand = cmd

            Dim itemsTable As New DataTable

            itemsTable.TableName = "Items"
            adapter.Fill(itemsTable)

            ' Added untyped, so the column holds strings. It is only filled for POA receipts and
            ' stays DBNull otherwise.
            itemsTable.Columns.Add("Paid")

            If _isPOA Then
                For Each row As DataRow In itemsTable.Rows
                    ' Per-item total of this receipt's transactions. Val turns a NULL sum into 0,
                    ' for example when an item has no transactions.
                    sql = "SELECT SUM(Amount) AS Paid FROM Transactions WHERE ReceiptID = " & receiptID & " " & _
                          "AND ReceiptItemID = " & row("ReceiptItemID")
                    cmd.CommandText = sql
                    row("Paid") = Val(cmd.ExecuteScalar & "")
                Next
            End If

            ds.Tables.Add(itemsTable)

            'Payment Summary
            If _isPOA Then
                ' An aggregate without GROUP BY always returns exactly one row, which
                ' GetReceiptDataSource relies on when it reads Rows(0). For POA, Fees sums the
                ' non-POA transactions, Received sums the POA ones, and Change is the literal '0'.
                sql = "SELECT " & _
                        "SUM(CASE WHEN TransactionType <> 'POA' THEN Amount END) AS Fees, " & _
                        "SUM(CASE WHEN TransactionType = 'POA' THEN Amount END) AS Received, " & _
                        "'0' AS Change " & _
                      "FROM Transactions " & _
                      "WHERE ReceiptID = " & receiptID & " " & _
                      "AND Void = 0"
            Else
                ' Charge amounts are negated, so a Charge row of -25.00 gives Fees 25.00. Received
                ' counts everything that is neither a Charge nor a Refund, and voided transactions
                ' are excluded throughout.
                sql = "SELECT " & _
                        "SUM(CASE WHEN PaymentType = 'Charge' THEN -Amount END) AS Fees, " & _
                        "SUM(CASE WHEN PaymentType <> 'Charge' AND TransactionType <> 'Refund' THEN Amount END) AS Received, " & _
                        "SUM(CASE WHEN TransactionType = 'Change' THEN Amount END) AS Change " & _
                      "FROM Transactions " & _
                      "WHERE ReceiptID = " & receiptID & " " & _
                      "AND Void = 0"
            End If

            cmd.CommandText = sql
            adapter.SelectCommand = cmd

            Dim paySummaryTable As New DataTable

            paySummaryTable.TableName = "PaymentSummary"
            adapter.Fill(paySummaryTable)
            ds.Tables.Add(paySummaryTable)

            'Payments
            If _isPOA Then
                ' Rows sharing a type and reference collapse into one. Two Cash rows of 10.00 and
                ' 5.00 with the same reference become one row of 15.00.
                sql = "SELECT " & _
                        "PaymentType, " & _
                        "PaymentReference, " & _
                        "SUM(Amount) AS Amount " & _
                      "FROM Transactions " & _
                      "WHERE ReceiptID = " & receiptID & " " & _
                      "AND TransactionType = 'POA' " & _
                      "AND Void = 0 " & _
                      "GROUP BY PaymentType, PaymentReference"
            Else
                sql = "SELECT " & _
                        "PaymentType, " & _
                        "PaymentReference, " & _
                        "SUM(Amount) AS Amount " & _
                      "FROM Transactions " & _
                      "WHERE ReceiptID = " & receiptID & " " & _
                      "AND PaymentType <> 'Charge' " & _
                      "AND TransactionType <> 'Refund' " & _
                      "AND Void = 0 " & _
                      "GROUP BY PaymentType, PaymentReference"
            End If

            cmd.CommandText = sql
            adapter.SelectCommand = cmd

            Dim paymentsTable As New DataTable

            paymentsTable.TableName = "Payments"
            adapter.Fill(paymentsTable)
            ds.Tables.Add(paymentsTable)

            Finally
                ' Runs even when a query throws, so the connection is always closed before the
                ' exception leaves LoadData.
                adapter.Dispose()
                cmd.Dispose()

                con.Close()
                con.Dispose()
            End Try

            Return ds

        End Function

#End Region

#Region "Get Objects for Printing"

        ''' <summary>
        ''' Builds a single row of tokens. Receipt, customer, user and return-address tokens are
        ''' added only when the Receipt table has exactly one row. The county, office and payment
        ''' tokens are added regardless.
        ''' </summary>
        Public Function GetReceiptDataSource(ByVal ds As DataSet) As LayoutDataTable

            Dim dt As New LayoutDataTable
            Dim row As New LayoutDataRow
            Dim dr As DataRow
            Dim customerBalance As Decimal

            If ds.Tables("Receipt").Rows.Count = 1 Then

                dr = ds.Tables("Receipt").Rows(0)
                Dim dateTimeString As String = dr("ReceiptDateTime") & ""
                ' Val of an empty string is 0, so a NULL CustomerID skips the balance lookup.
                Dim customerID As Integer = Val(dr("CustomerID") & "")

                ' The balance is looked up only with both a customer and a parsable receipt date.
                ' Otherwise [balance] prints as zero currency.
                If customerID <> 0 And IsDate(dateTimeString) Then
                    customerBalance = GetCustomerBalance(customerID, DateTime.Parse(dateTimeString))
                Else
                    customerBalance = 0
                End If

                'Receipt Information
                row.Add("[recnum]", CStr(dr("ReceiptNumber")))
                row.Add("[recdate]", dateTimeString)

                row.Add("[customer]", dr("CustomerName") & "")
                row.Add("[cust_add1]", dr("CustomerAdd1") & "")
                row.Add("[cust_add2]", dr("CustomerAdd2") & "")
                row.Add("[cust_city]", dr("CustomerCity") & "")
                row.Add("[cust_state]", dr("CustomerState") & "")
                row.Add("[cust_zip]", dr("CustomerZip") & "")

                row.Add("[user]", dr("UserName") & "")
                row.Add("[user_full]", dr("FullName") & "")
                row.Add("[user_initials]", GetInitials(dr("FullName") & ""))

                row.Add("[drawer]", dr("CashDrawer") & "")

                row.Add("[return_name]", dr("ReturnName") & "")
                row.Add("[return_add1]", dr("ReturnAdd1") & "")
                row.Add("[return_add2]", dr("ReturnAdd2") & "")
                row.Add("[return_city]", dr("ReturnCity") & "")
                row.Add("[return_state]", dr("ReturnState") & "")
                row.Add("[return_zip]", dr("ReturnZip") & "")

                row.Add("[memo]", dr("Memo") & "")

                'Void Text
                If Convert.ToBoolean(dr("Void")) = True Then
                    row.Add("[void]", "Voided")
                Else
                    row.Add("[void]", "")
                End If

                'Printed Text
                row.Add("[now]", Now.ToShortDateString & " " & Now.ToShortTimeString)
                ' A Boolean true concatenated with "" yields "True", so [reprint] carries the
                ' current time only for receipts already marked printed.
                If dr("Printed") & "" = "True" Then
                    row.Add("[reprint]", "Reprint: " & Now.ToShortDateString & " " & Now.ToShortTimeString)
                Else
                    row.Add("[reprint]", "")
                End If

            End If

            'County Information
            row.Add("[county]", GetOption("county_name"))
            row.Add("[county_seat]", GetOption("county_seat"))
            row.Add("[clerk]", GetOption("clerk_name"))
            row.Add("[office]", GetOption("office_name"))
            row.Add("[office_add1]", GetOption("office_add1"))
            row.Add("[office_add2]", GetOption("office_add2"))
            row.Add("[office_city]", GetOption("office_city"))
            row.Add("[office_state]", GetOption("office_state"))
            row.Add("[office_zip]", GetOption("office_zip"))

            'Payments
            dr = ds.Tables("PaymentSummary").Rows(0)
            row.Add("[fees]", Format(Val(dr("Fees") & ""), "Currency"))
            row.Add("[received]", Format(Val(dr("Received") & ""), "Currency"))
            row.Add("[change]", Format(Val(dr("Change") & ""), "Currency"))
            row.Add("[balance]", Format(customerBalance, "Currency"))

            dt.Add(row)

            Return dt

        End Function

        ''' <summary>
        ''' Produces one row per item. Each row starts with that item's fee inputs from
        ''' GetFeeInputs, which opens a separate connection per item, and then adds the fixed
        ''' tokens.
        ''' </summary>
        Public Function GetItemsDataSource(ByVal ds As DataSet) As LayoutDataTable

            Dim dt As New LayoutDataTable

            For Each dr As DataRow In ds.Tables("Items").Rows
                Dim row As New LayoutDataRow
                Dim inputs As Collection = GetFeeInputs(Val(dr("ReceiptItemID") & ""))
                Dim input As NameValuePair
                For Each input In inputs
                    row.Add(input.Name, input.Value)
                Next
                ' Items tied to a document show the instrument name and "Doc #" number. Free-form
                ' items show their description, and [docnum_alternate] falls back to that
                ' description.
                If Val(dr("DocID") & "") > 0 Then
                    row.Add("[desc]", dr("Instrument") & "")
                    row.Add("[docnum_prefixed]", "Doc #" & dr("DocNumber") & "")
                    row.Add("[docnum_alternate]", "Doc #" & dr("DocNumber") & "")
                Else
                    row.Add("[desc]", dr("Description") & "")
                    row.Add("[docnum_prefixed]", "")
                    row.Add("[docnum_alternate]", dr("Description") & "")
                End If
                row.Add("[instcode]", dr("InstCode") & "")
                row.Add("[amount]", Format(Convert.ToDecimal(dr("ChargeTotal")), "Currency"))
                row.Add("[docnum]", dr("DocNumber") & "")
                ' Val turns a missing page count into 0, so [pages] is "0" rather than empty.
                row.Add("[pages]", CStr(Val(dr("Pages") & "")))
                row.Add("[grantor]", dr("Grantor") & "")
                row.Add("[grantee]", dr("Grantee") & "")
                row.Add("[assessor]", dr("AssessorNumber") & "")
                row.Add("[book]", dr("Book") & "")
                row.Add("[page]", dr("Page") & "")
                If _isPOA Then
                    ' Safe to convert only because LoadData wrote a numeric Paid value into every
                    ' row whenever _isPOA is set.
                    row.Add("[paid]", Format(Convert.ToDecimal(dr("Paid") & ""), "Currency"))
                End If
                dt.Add(row)
            Next

            Return dt

        End Function

        ''' <summary>
        ''' One row per grouped payment from LoadData, with the amount in the system currency
        ''' format.
        ''' </summary>
        Public Function GetPaymentsDataSource(ByVal ds As DataSet) As LayoutDataTable

            Dim dt As New LayoutDataTable

            For Each dr As DataRow In ds.Tables("Payments").Rows
                Dim row As New LayoutDataRow
                row.Add("[paytype]", dr("PaymentType") & "")
                row.Add("[payref]", dr("PaymentReference") & "")
                row.Add("[amount]", Format(Convert.ToDecimal(dr("Amount")), "Currency"))
                dt.Add(row)
            Next

            Return dt

        End Function

        ''' <summary>
        ''' Returns every fee input in SortOrder. The left join keeps inputs with no value for this
        ''' item, giving them an empty Value.
        ''' </summary>
        Friend Function GetFeeInputs(ByVal receiptItemID As Integer) As Collection

            Dim sql As String
            Dim con As New OleDb.OleDbConnection
            Dim cmd As New OleDb.OleDbCommand
            Dim rdr As OleDb.OleDbDataReader
            Dim i As NameValuePair
            Dim c As New Collection

            con.ConnectionString = DBConStr
            con.Open()

            cmd.Connection = con

            sql = "SELECT FeeInputs.Name, FeeInputs.Code, FeeInputs.Type, ReceiptInputs.Value " & _
                  "FROM FeeInputs LEFT JOIN ReceiptInputs ON FeeInputs.FeeInputID = ReceiptInputs.FeeInputID AND ReceiptInputs.ReceiptItemID = " & receiptItemID & " " & _
                  "ORDER BY FeeInputs.SortOrder"
            cmd.CommandText = sql

            rdr = cmd.ExecuteReader

            While rdr.Read
                Dim name As String = rdr("Code") & ""
                Dim type As String
                Dim value As String = rdr("Value") & ""

                type = rdr("Type") & ""

                ' Prefixing brackets keeps input tokens apart from the fixed item tokens added
                ' afterwards; a code of [pages] becomes [in:pages].
                name = name.Replace("[", "[in:")

                Select Case type
                    Case "b"
                End Select

                i = New NameValuePair(name, value)
                c.Add(i)
            End While

            rdr.Close()
            cmd.Dispose()
            con.Close()
            con.Dispose()

            Return c

        End Function

#End Region

    End Class

End Namespace
