Namespace BrateNo.Automation.Receipts
    ''' <summary>
    ''' A receipt built by code: a customer and charge items, saved with its items, their inputs,
    ''' their documents and the charge transactions of their fees.
    ''' </summary>
    Public Class Receipt

        Private _departmentID As Long
        Private _cashDrawerID As Integer
        Private _customer As New Customer
        Private _items As New List(Of ReceiptItem)

        Public Sub New(ByVal departmentID As Long, ByVal cashDrawerID As Integer)
            _departmentID = departmentID
            _cashDrawerID = cashDrawerID
        End Sub

        ''' <summary>
        ''' Name and address printed on the receipt; a CustomerID of 0 is a walk-in customer.
        ''' </summary>
        Public ReadOnly Property Customer() As Customer
            Get
                Return _customer
            End Get
        End Property

        ''' <summary>
        ''' Adds a charge for the instrument with its page count; its fees are calculated at once.
        ''' </summary>
        Public Function NewItem(ByVal instrumentID As Integer, ByVal pages As Integer) As ReceiptItem
            Dim item As New ReceiptItem(instrumentID)

            item.SetInput("[pages]", pages)
            item.Amount = item.CalculateFees()
            If item.Document IsNot Nothing Then item.Document.Pages = pages
            _items.Add(item)

            Return item
        End Function

        ''' <summary>
        ''' Saves the receipt under the next receipt number and moves that number on. A receipt with
        ''' no items is not saved and reads Cancelled.
        ''' </summary>
        Public Function Save() As ReceiptStatus.ReceiptCreatedStatusEnum
            If _items.Count = 0 Then Return ReceiptStatus.ReceiptCreatedStatusEnum.Cancelled

            Dim db As New ServerDataDC
            Dim receiptNumber As Integer = Val(GetOption("next_receipt_number"))
            Dim rec As New Global.BrateNo.Receipt
            Dim rows As New List(Of Global.BrateNo.ReceiptItem)
            Dim sort As Integer = 0

            rec.ReceiptNumber = CStr(receiptNumber)
            rec.ReceiptDateTime = Now
            rec.CreateDateTime = Now
            rec.CustomerID = _customer.CustomerID
            rec.CustomerName = _customer.Name & ""
            rec.CustomerAdd1 = _customer.Address1 & ""
            rec.CustomerAdd2 = _customer.Address2 & ""
            rec.CustomerCity = _customer.City & ""
            rec.CustomerState = _customer.State & ""
            rec.CustomerZip = _customer.Zip & ""
            rec.UserID = CInt(CurrentUser.UserID)
            rec.CashDrawerID = _cashDrawerID
            rec.Type = "Receipt"
            rec.Memo = ""
            rec.Void = False

            For Each item As ReceiptItem In _items
                sort += 1
                Dim row As New Global.BrateNo.ReceiptItem With {.Description = item.Description, .InstrumentID = item.InstrumentID, .SortOrder = sort, .ChargeTotal = item.Amount, .DepartmentID = CInt(_departmentID), .DocID = 0}
                For Each input As FeeInput In item.FeeInputs
                    row.ReceiptInputs.Add(New ReceiptInput With {.FeeInputID = input.FeeInputID, .Value = input.Value & ""})
                Next
                rec.ReceiptItems.Add(row)
                rows.Add(row)
            Next
            db.Receipts.InsertOnSubmit(rec)
            db.SubmitChanges()

            For index As Integer = 0 To _items.Count - 1
                Dim item As ReceiptItem = _items(index)
                Dim row As Global.BrateNo.ReceiptItem = rows(index)

                If item.Document IsNot Nothing Then
                    If item.Document.DepartmentID <= 0 Then item.Document.DepartmentID = CInt(_departmentID)
                    item.Document.ReceiptID = rec.ReceiptID
                    item.Document.CustomerID = _customer.CustomerID
                    item.Document.Save(db)
                    row.DocID = item.Document.DocID
                End If

                ' One charge per active fee, entered as a negative amount as the receipt form does.
                For Each fee As FeeItem In item.FeeStructure.Items
                    If fee.Active Then
                        db.Transactions.InsertOnSubmit(New Transaction With {.ReceiptID = rec.ReceiptID, .ReceiptItemID = row.ReceiptItemID, .AccountID = fee.AccountID, .FeeItemID = fee.FeeItemID, .Amount = -fee.Total, .DocumentID = row.DocID, .TransactionType = item.Description, .PaymentType = "Charge", .PaymentReference = "", .RefTransID = 0, .POAReceiptID = 0, .Void = False})
                    End If
                Next
            Next

            LogEvent(db, "Created", "Receipt " & receiptNumber & " was created via Receipting.", EventLogItemType.Receipt, rec.ReceiptID)
            db.SubmitChanges()
            SetOption("next_receipt_number", CStr(receiptNumber + 1))

            Return ReceiptStatus.ReceiptCreatedStatusEnum.Created
        End Function

    End Class
End Namespace
