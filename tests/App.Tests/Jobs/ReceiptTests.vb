Imports System.Reflection
Imports System.Windows.Forms
Imports BrateNo

Namespace Jobs
    ''' <summary>
    ''' Receipts, payments on account and refunds, run the way the main window runs them after
    ''' login: the receipt form opened by modMain.NewReceipt / OpenReceipt, the POA form by NewPOA / NewRefund /
    ''' OpenPOA, their buttons clicked and their dialogs answered as a clerk would.
    ''' Also the receipt-number search of the start page and Reports ▸ Receipt Reports. Already covered
    ''' elsewhere: the change worked out in the Payments dialog (Forms.ReceiptPaymentTests) and saving a receipt
    ''' (Logic.DatabaseLogicTests, ReceiptSavesItsChargeDocumentAndNumbers).
    ''' </summary>
    <Collection("Database")>
    Public Class ReceiptTests

#Region " The office "

        ''' <summary>A drawer at this workstation, a deed (10 + 2 a page) recorded with an automatic number from 500,
        ''' cash, check and on account; Acme Title, a debit customer whose receipts are paid from its POAs, and Baker
        ''' Abstract, a charge customer; receipts numbered from 1000; nothing printed unless asked.</summary>
        Private Class Office
            Public Drawer, Deed, Acme, Baker As Integer
            Public Main As frmMain

            Public Sub New(db As TestDatabase)
                Assert.True(db.LogIn())
                db.Execute("INSERT INTO CashDrawers (Name, Workstation, Active) VALUES (?, ?, ?)", "Front Counter", modMain.GetMachineName(), True)
                Drawer = NewID(db, "CashDrawers", "CashDrawerID")
                Deed = AddInstrument(db, "WD", "Warranty Deed", formula:="10 + [pages] * 2")
                db.Execute("UPDATE Departments SET UseAutoNumber = ?, NextAvailNumber = ?, DocNumberFormat = ? WHERE DeptID = ?", True, 500, "[inc]", 1)
                For Each t In {"Cash", "Check", "On Account"}
                    db.Execute("INSERT INTO PaymentTypes ([Name], [OnAccount], [Reference], [ChargeDefault], [NonChargeDefault], [RefRequired], [Refund], [DefaultRefund]) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
                               t, t = "On Account", If(t = "Check", "Check #", ""), t = "On Account", t = "Cash", t = "Check", t = "Cash", t = "Cash")
                Next
                db.Execute("INSERT INTO Customers (Name, Address1, City, State, Zip, Credit, Debit, Limit, Active) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
                           "Acme Title", "12 Main St", "Bismarck", "ND", "58501", True, True, 500, True)
                Acme = NewID(db, "Customers", "CustomerID")
                db.Execute("INSERT INTO Customers (Name, Address1, City, State, Zip, Credit, Debit, Limit, Active) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
                           "Baker Abstract", "4 Elm St", "Mandan", "ND", "58554", True, False, 500, True)
                Baker = NewID(db, "Customers", "CustomerID")
                For Each key In {"rec_void_own", "refund_add", "poa_void_own"}
                    db.Execute("INSERT INTO RoleKeys (KeyID, RoleID) VALUES (?, ?)", key, 1)
                Next
                modMain.SetOption("next_receipt_number", "1000")
                For Each key In {"print_receipt_onnew", "print_label_onnew", "print_receipt_onedit", "print_label_onedit"}
                    modMain.SetOptionByWorkstation(key, "no")
                Next

                Main = OpenMainWindow()
            End Sub

            Public Sub Close()
                CloseMainWindow(Main)
            End Sub

            ''' <summary>File ▸ New ▸ Receipt on the session drawer.</summary>
            Public Function NewReceipt() As frmReceipt
                modMain.NewReceipt(Drawer, Nothing)
                Application.DoEvents()
                Return Main.MdiChildren.OfType(Of frmReceipt).Last
            End Function

            Public Function Receipts() As frmReceipt()
                Return Main.MdiChildren.OfType(Of frmReceipt).ToArray
            End Function
        End Class

        ''' <summary>Adds the deed of the given pages through the charge dialog, as the instrument box and Add do.</summary>
        Private Shared Sub AddDeed(receipt As frmReceipt, pages As Integer)
            Using answers As New Dialogs
                answers.Answer(Of frmReceiptDetail)(Sub(d)
                                                        Dim input = Enumerable.Range(0, d.ugInputs.Rows.Count).Select(Function(i) d.ugInputs.Rows(i)).First(Function(r) r.Cells("Name").Text = "Pages")
                                                        ' The pages typed in the inputs grid, then what its cell handlers do.
                                                        input.Cells("Value").Value = pages
                                                        d.DoCalculate()
                                                        d.btnOK.PerformClick()
                                                    End Sub)
                receipt.cboInstrumentType.SelectedIndex = receipt.cboInstrumentType.FindStringExact("Warranty Deed")
                receipt.btnAddInstrument.PerformClick()
                answers.AllAnswered()
            End Using
        End Sub

        ''' <summary>Takes one payment through the Payments dialog, for the customer picked in its list, or typed when
        ''' the list has no such name.</summary>
        Private Shared Sub Pay(receipt As frmReceipt, customer As String, type As String, amount As Decimal, Optional reference As String = "")
            Using answers As New Dialogs
                answers.Answer(Of frmReceiptPayment)(Sub(p)
                                                         Dim listed = p.cboCustomer.FindStringExact(customer)
                                                         If listed >= 0 Then p.cboCustomer.SelectedIndex = listed Else p.cboCustomer.Text = customer
                                                         p.cboPaymentType.SelectedIndex = p.cboPaymentType.FindStringExact(type)
                                                         p.txtReference.Text = reference
                                                         p.txtAmount.Text = amount.ToString
                                                         p.btnAdd.PerformClick()
                                                         p.btnOK.PerformClick()
                                                     End Sub)
                receipt.btnPayments.PerformClick()
                answers.AllAnswered()
            End Using
        End Sub

        ''' <summary>A deed of 3 pages (16.00) for the customer, paid as given.</summary>
        Private Shared Function PaidReceipt(office As Office, customer As String, payment As String, amount As Decimal, Optional reference As String = "") As frmReceipt
            Dim receipt = office.NewReceipt()
            AddDeed(receipt, 3)
            Pay(receipt, customer, payment, amount, reference)
            Return receipt
        End Function

        ''' <summary>Save, with no dialog on the way.</summary>
        Private Shared Sub Save(receipt As frmReceipt)
            Using answers As New Dialogs
                receipt.btnSave.PerformClick()
                Application.DoEvents()
                answers.AllAnswered()
            End Using
        End Sub

        ''' <summary>A deed of 3 pages paid in full, saved with Save.</summary>
        Private Shared Function SavedReceipt(office As Office, customer As String, payment As String, Optional reference As String = "") As Integer
            Dim receipt = PaidReceipt(office, customer, payment, 16D, reference)
            Save(receipt)
            Return receipt.iReceiptID
        End Function

#End Region

        <Fact>
        Public Sub NewReceiptOpensOnTheDrawerWithTodayAndTheDepartmentsInstruments()
            Using db = TestDatabase.Create("Jobs_receipt_new")
                Dim office As New Office(db)
                Try
                    Dim receipt = office.NewReceipt()

                    Assert.Equal(office.Drawer, CInt(receipt.cboCashDrawers.SelectedValue))
                    Assert.Equal(Today, receipt.deReceiptDate.DateTime)
                    Assert.True(IsDate(receipt.txtReceiptTime.Text))
                    Assert.Equal(0, receipt.cboInstrumentType.FindStringExact("Warranty Deed"))
                    Assert.Equal("Not Selected", receipt.lblCustomer.Text)
                    Assert.Equal(0, receipt.dtCharges.Rows.Count)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        <Fact>
        Public Sub ChargeIsAddedWithItsFormulaFeesAndCloned()
            Using db = TestDatabase.Create("Jobs_receipt_charges")
                Dim office As New Office(db)
                Try
                    Dim receipt = office.NewReceipt()
                    AddDeed(receipt, 4)

                    Assert.Equal(1, receipt.dtCharges.Rows.Count)
                    Assert.Equal("Document", CStr(receipt.dtCharges.Rows(0)("EntryType")))
                    Assert.Equal(18D, CDec(receipt.dtCharges.Rows(0)("Total")))
                    Dim fee = receipt.dtFees.Rows(0)
                    Assert.Equal("Recording", CStr(fee("Name")))
                    Assert.Equal(18D, CDec(fee("Total")))
                    Assert.Equal("4", CStr(receipt.dtInputs.Select("Name = 'Pages'")(0)("Value")))

                    ' Clone the selected deed twice: three deeds, each with its fees and inputs.
                    receipt.txtClone.Text = "2"
                    receipt.btnClone.PerformClick()
                    Assert.Equal(3, receipt.dtCharges.Rows.Count)
                    Assert.Equal(3, receipt.dtFees.Rows.Count)
                    Assert.Equal("Receipt Total: $54.00   ", receipt.lblReceiptTotal.Text)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ''' <summary>The charge dialog of the instrument, opened by Add, given to answer.</summary>
        Private Shared Sub AddCharge(receipt As frmReceipt, instrument As String, answer As Action(Of frmReceiptDetail))
            Using answers As New Dialogs
                answers.Answer(Of frmReceiptDetail)(answer)
                receipt.cboInstrumentType.SelectedIndex = receipt.cboInstrumentType.FindStringExact(instrument)
                receipt.btnAddInstrument.PerformClick()
                answers.AllAnswered()
            End Using
        End Sub

        ''' <summary>Types the value of the named input in the charge dialog's grid, then what its cell handlers do.</summary>
        Private Shared Sub TypeValue(d As frmReceiptDetail, input As String, value As Decimal)
            Enumerable.Range(0, d.ugInputs.Rows.Count).Select(Function(i) d.ugInputs.Rows(i)).First(Function(r) r.Cells("Name").Text = input).Cells("Value").Value = value
            d.DoCalculate()
        End Sub

        ' Each input is read by its whole code, also where that code is part of a longer one; an input with no
        ' code yet is left out.
        <Fact>
        Public Sub ChargeFeesReadEachInputByItsWholeCode()
            Using db = TestDatabase.Create("Jobs_receipt_fee_codes")
                Dim office As New Office(db)
                Try
                    For Each row In {({"Notes", "", "t", "1"}), ({"Copies", "COPIES", "n", "2"}), ({"Certified Copies", "CERTCOPIES", "n", "3"})}
                        db.Execute("INSERT INTO FeeInputs ([Name], [Code], [Type], [InternalType], [SortOrder]) VALUES (?, ?, ?, ?, ?)", row(0), row(1), row(2), "", CInt(row(3)))
                    Next
                    AddInstrument(db, "CC", "Copy Order", formula:="COPIES * 0.25 + CERTCOPIES * 2")
                    Dim receipt = office.NewReceipt()
                    AddCharge(receipt, "Copy Order", Sub(d)
                                                         TypeValue(d, "Copies", 8)
                                                         TypeValue(d, "Certified Copies", 1)
                                                         d.btnOK.PerformClick()
                                                     End Sub)

                    Assert.Equal(4D, CDec(receipt.dtCharges.Rows(0)("Total")))
                    Assert.Empty(receipt.dtInputs.Select("Name = 'Notes'"))
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' A deed numbered by hand where numbers are automatic keeps its number when opened again; where the
        ' department numbers its documents by hand to a mask, a charge that is no document goes in without one.
        <Fact>
        Public Sub ChargeKeepsTheDocumentNumberItNeeds()
            Using db = TestDatabase.Create("Jobs_receipt_charge_number")
                Dim office As New Office(db)
                Try
                    db.Execute("UPDATE Instruments SET IsDocumentType = ? WHERE InstrumentID = ?", False, AddInstrument(db, "CP", "Copies", formula:="[quantity] * 0.5"))
                    Dim receipt = office.NewReceipt()
                    AddCharge(receipt, "Warranty Deed", Sub(d)
                                                            d.chkAutoDocNumber.Checked = False
                                                            d.txtDocNumber.Text = "777"
                                                            TypeValue(d, "Pages", 3)
                                                            d.btnOK.PerformClick()
                                                        End Sub)
                    Using answers As New Dialogs
                        answers.Answer(Of frmReceiptDetail)(Sub(d) d.btnOK.PerformClick())
                        receipt.btnEditCharge.PerformClick()
                        answers.AllAnswered()
                    End Using
                    Assert.Equal("777", CStr(receipt.dtCharges.Select("EntryType = 'Document'")(0)("DocNumber")))

                    db.Execute("UPDATE Departments SET UseAutoNumber = ?, DocNumberMask = ? WHERE DeptID = ?", False, "0000-000000", 1)
                    AddCharge(receipt, "Copies", Sub(d)
                                                     TypeValue(d, "Quantity", 4)
                                                     d.btnOK.PerformClick()
                                                 End Sub)
                    Assert.Equal(2D, CDec(receipt.dtCharges.Select("EntryType = 'Copies'")(0)("Total")))
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        <Fact>
        Public Sub SavedReceiptWritesItsItemsTransactionsAndNewDocument()
            Using db = TestDatabase.Create("Jobs_receipt_save")
                Dim office As New Office(db)
                Try
                    Dim receiptID = SavedReceipt(office, "Acme Title", "Check", "1001")

                    Assert.True(receiptID > 0)
                    Assert.Equal("1000", db.Scalar("SELECT ReceiptNumber FROM Receipts WHERE ReceiptID = ?", receiptID).ToString)
                    Assert.Equal("Acme Title", db.Scalar("SELECT CustomerName FROM Receipts WHERE ReceiptID = ?", receiptID).ToString)
                    ' No other return-to was typed: the customer's.
                    Assert.Equal("12 Main St", db.Scalar("SELECT ReturnAdd1 FROM Receipts WHERE ReceiptID = ?", receiptID).ToString)
                    Assert.Equal("1001", modMain.GetOption("next_receipt_number"))
                    Dim docID = CInt(db.Scalar("SELECT DocID FROM ReceiptItems WHERE ReceiptID = ?", receiptID))
                    Assert.Equal("500", db.Scalar("SELECT DocNumber FROM Documents WHERE DocID = ?", docID).ToString)
                    Assert.Equal(receiptID, CInt(db.Scalar("SELECT ReceiptID FROM Documents WHERE DocID = ?", docID)))
                    Assert.Equal(office.Deed, CInt(db.Scalar("SELECT InstrumentID FROM DocInstruments WHERE DocID = ?", docID)))
                    Assert.Equal(-16D, CDec(db.Scalar("SELECT SUM(Amount) FROM Transactions WHERE ReceiptID = ? AND PaymentType = ?", receiptID, "Charge")))
                    Assert.Equal(16D, CDec(db.Scalar("SELECT SUM(Amount) FROM Transactions WHERE ReceiptID = ? AND PaymentType = ? AND PaymentReference = ?", receiptID, "Check", "1001")))
                    Assert.Equal("3", db.Scalar("SELECT Value FROM ReceiptInputs WHERE ReceiptItemID = (SELECT ReceiptItemID FROM ReceiptItems WHERE ReceiptID = ?)", receiptID).ToString)
                    Assert.Equal(501, CInt(db.Scalar("SELECT NextAvailNumber FROM Departments WHERE DeptID = ?", 1)))
                    Assert.Empty(office.Receipts())
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' The customer picked in the Payments dialog fills its address; the return-to is typed there.
        <Fact>
        Public Sub ReceiptIsSavedForTheCustomerPickedWithTheReturnToTyped()
            Using db = TestDatabase.Create("Jobs_receipt_customer")
                Dim office As New Office(db)
                Try
                    Dim receipt = office.NewReceipt()
                    AddDeed(receipt, 3)
                    Using answers As New Dialogs
                        answers.Answer(Of frmReceiptPayment)(Sub(p)
                                                                 p.cboCustomer.SelectedIndex = p.cboCustomer.FindStringExact("Baker Abstract")
                                                                 Assert.Equal("4 Elm St", p.txtAddress1.Text)
                                                                 ' An account customer's payment starts on the charge default.
                                                                 Assert.Equal("On Account", p.cboPaymentType.Text)
                                                                 p.btnReturnTo.PerformClick()
                                                                 p.cboPaymentType.SelectedIndex = p.cboPaymentType.FindStringExact("Check")
                                                                 p.txtReference.Text = "1001"
                                                                 p.btnAdd.PerformClick()
                                                                 p.btnOK.PerformClick()
                                                             End Sub)
                        answers.Answer(Of frmReturnTo)(Sub(r)
                                                           Assert.Equal("Baker Abstract", r.txtName.Text)
                                                           r.txtName.Text = "Dakota Land Title"
                                                           r.txtAddress1.Text = "9 Oak Ave"
                                                           r.txtCity.Text = "Fargo"
                                                           r.txtZip.Text = "58102"
                                                           r.btnOK.PerformClick()
                                                       End Sub)
                        receipt.btnPayments.PerformClick()
                        answers.AllAnswered()
                    End Using
                    Assert.StartsWith("Baker Abstract", receipt.lblCustomer.Text)
                    Save(receipt)

                    Dim row = db.Scalar("SELECT CONCAT_WS('|', CustomerID, CustomerName, CustomerAdd1, CustomerCity, ReturnName, ReturnAdd1, ReturnCity, ReturnState, ReturnZip) FROM Receipts WHERE ReceiptNumber = ?", "1000")
                    Assert.Equal(office.Baker & "|Baker Abstract|4 Elm St|Mandan|Dakota Land Title|9 Oak Ave|Fargo|ND|58102", row.ToString)
                    Assert.Empty(office.Receipts())
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' Money over the charges comes back as change in the type chosen for it.
        <Fact>
        Public Sub OverpaymentIsRecordedWithItsChange()
            Using db = TestDatabase.Create("Jobs_receipt_change_due")
                Dim office As New Office(db)
                Try
                    Dim receipt = PaidReceipt(office, "Walk-in", "Check", 20D, "1001")
                    Assert.Equal(4D, receipt.dChange)
                    Save(receipt)

                    Dim id = CInt(db.Scalar("SELECT ReceiptID FROM Receipts WHERE ReceiptNumber = ?", "1000"))
                    Assert.Equal(4D, CDec(db.Scalar("SELECT Amount FROM Transactions WHERE ReceiptID = ? AND TransactionType = ? AND PaymentType = ?", id, "Change", "Check")))
                    Assert.Equal(-4D, CDec(db.Scalar("SELECT Amount FROM Transactions WHERE ReceiptID = ? AND TransactionType = ? AND PaymentType = ?", id, "Refund", "Cash")))
                    Assert.Equal(0D, CDec(db.Scalar("SELECT SUM(Amount) FROM Transactions WHERE ReceiptID = ?", id)))
                    ' A customer typed is not on file.
                    Assert.Equal(0, CInt(db.Scalar("SELECT CustomerID FROM Receipts WHERE ReceiptID = ?", id)))

                    ' Opened again, the receipt shows the change it gave.
                    modMain.OpenReceipt(id)
                    Dim opened = office.Receipts().Single
                    Assert.Equal(4D, opened.dChange)
                    Assert.Equal("Cash", opened.sChangeType)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' A receipt whose payments don't cover its charges, or that has no customer, is refused, and stays open.
        <Fact>
        Public Sub ReceiptIsNotSavedUntilPaidInFullForACustomer()
            Using db = TestDatabase.Create("Jobs_receipt_proof")
                Dim office As New Office(db)
                Try
                    Dim receipt = PaidReceipt(office, "", "Check", 10D, "1001")
                    Dim warnings As String() = Nothing
                    Using answers As New Dialogs
                        answers.Answer(Of frmWarnList)(Sub(w)
                                                           warnings = w.lvwIssues.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray
                                                           Assert.False(w.btnContinue.Enabled)
                                                           w.btnCancel.PerformClick()
                                                       End Sub)
                        receipt.btnSave.PerformClick()
                        answers.AllAnswered()
                    End Using

                    Assert.Equal({"Payments should equal charges.  Proof must be zero.", "Customer information has not been entered."}, warnings)
                    Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM Receipts")))
                    Assert.Same(receipt, office.Receipts().Single)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        <Fact>
        Public Sub SuspendedReceiptIsKeptWithoutNumberOrDocument()
            Using db = TestDatabase.Create("Jobs_receipt_suspend")
                Dim office As New Office(db)
                Try
                    Dim receipt = office.NewReceipt()
                    AddDeed(receipt, 2)
                    ' The Suspend button is hidden in the form's layout (Visible = False, never shown): its handler.
                    receipt.SuspendReceipt()
                    Application.DoEvents()

                    Assert.Equal("Suspended", db.Scalar("SELECT Type FROM Receipts WHERE ReceiptID = ?", receipt.iReceiptID).ToString)
                    Assert.Equal("0", db.Scalar("SELECT ReceiptNumber FROM Receipts WHERE ReceiptID = ?", receipt.iReceiptID).ToString)
                    Assert.Equal(-14D, CDec(db.Scalar("SELECT SUM(Amount) FROM Transactions WHERE ReceiptID = ?", receipt.iReceiptID)))
                    Assert.Equal("1000", modMain.GetOption("next_receipt_number"))
                    Assert.Empty(office.Receipts())

                    ' Opened and suspended again, it keeps its own items and leaves a later suspended receipt alone.
                    Dim later = office.NewReceipt()
                    AddDeed(later, 3)
                    later.SuspendReceipt()
                    Application.DoEvents()
                    modMain.OpenReceipt(receipt.iReceiptID)
                    Dim reopened = office.Receipts().Single
                    reopened.tbbUnlock.PerformClick()
                    reopened.SuspendReceipt()
                    Application.DoEvents()
                    Assert.Equal(-14D, CDec(db.Scalar("SELECT SUM(Amount) FROM Transactions WHERE ReceiptID = ? AND Void = ?", receipt.iReceiptID, False)))
                    Assert.Equal(-16D, CDec(db.Scalar("SELECT SUM(Amount) FROM Transactions WHERE ReceiptID = ? AND Void = ?", later.iReceiptID, False)))
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        <Fact>
        Public Sub OpenedReceiptIsUnlockedChangedAndSavedWithItsChangeLog()
            Using db = TestDatabase.Create("Jobs_receipt_change")
                Dim office As New Office(db)
                Try
                    Dim receiptID = SavedReceipt(office, "Acme Title", "Check", "1001")
                    modMain.OpenReceipt(receiptID)
                    Dim receipt = office.Receipts().Single
                    Assert.False(receipt.btnSave.Enabled)
                    Assert.Equal("1000", receipt.txtReceiptNumber.Text)
                    Assert.Equal(1, receipt.dtCharges.Rows.Count)

                    receipt.tbbUnlock.PerformClick()
                    Assert.True(receipt.btnSave.Enabled)
                    receipt.txtMemo.Text = "Corrected"
                    Dim later = CDate(receipt.txtReceiptTime.Text).AddHours(1)
                    receipt.txtReceiptTime.Text = later.ToShortTimeString
                    Using answers As New Dialogs
                        receipt.tbbSave.PerformClick()
                        answers.AllAnswered()
                    End Using

                    Assert.Equal("Corrected", db.Scalar("SELECT Memo FROM Receipts WHERE ReceiptID = ?", receiptID).ToString)
                    Assert.Equal(later.Hour, CDate(db.Scalar("SELECT ReceiptDateTime FROM Receipts WHERE ReceiptID = ?", receiptID)).Hour)
                    Assert.True(CBool(db.Scalar("SELECT Changed FROM Receipts WHERE ReceiptID = ?", receiptID)))
                    ' The old rows are voided and written anew; the document stays on the receipt.
                    Assert.Equal(-16D, CDec(db.Scalar("SELECT SUM(Amount) FROM Transactions WHERE ReceiptID = ? AND PaymentType = ? AND Void = ?", receiptID, "Charge", False)))
                    Assert.Equal(2, CInt(db.Scalar("SELECT COUNT(*) FROM Transactions WHERE ReceiptID = ? AND PaymentType = ?", receiptID, "Charge")))
                    Assert.Equal(receiptID, CInt(db.Scalar("SELECT ReceiptID FROM Documents WHERE DocNumber = ?", "500")))
                    Dim entry = db.Scalar("SELECT MAX(EntryID) FROM EventLog WHERE ItemID = ? AND Title = ?", receiptID, "Modified")
                    Assert.Equal(2, CInt(db.Scalar("SELECT FieldID FROM EventLogReceiptDetails WHERE EntryID = ?", entry)))
                    Assert.True(receipt.tbbUnlock.Enabled)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' The receipt, continuous (rptMyReceipt) or on letter paper (rptReceiptLetter), goes without a dialog to
        ' the receipt printer of Workstation Settings, and the receipt is marked printed.
        <Theory>
        <InlineData("Continuous", "Cust: Acme Title", "Doc# 500\s+Warranty Deed\s+3 pages +\$16\.00")>
        <InlineData("Letter", "Acme Title", "Doc# 500 +Warranty Deed +3 pages +\$16\.00")>
        Public Sub PrintedReceiptShowsItsChargesAndIsMarkedPrinted(size As String, customer As String, itemLine As String)
            Using db = TestDatabase.Create("Jobs_receipt_print_" & size)
                Dim office As New Office(db)
                Try
                    Dim receiptID = SavedReceipt(office, "Acme Title", "Check", "1001")
                    modMain.SetOptionByWorkstation("receipt_size", size)
                    modMain.SetOptionByWorkstation("receipt_printer", TestPrinter.Name & "||")
                    Dim printer = TestPrinter.Start()
                    modMain.OpenReceipt(receiptID)
                    office.Receipts().Single.tbbPrint.PerformClick()

                    Dim text = TestPrinter.Text(printer.Printed().Single)
                    Assert.Contains("Receipt #1000", text)
                    Assert.Contains(customer, text)
                    Assert.Matches(itemLine, text)
                    Assert.True(CBool(db.Scalar("SELECT Printed FROM Receipts WHERE ReceiptID = ?", receiptID)))
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' The receipt printed with a designed layout (the receipt designer's Print): one layout prints a POA, then a receipt with its items.
        <Fact>
        Public Sub DesignedLayoutPrintsAReceiptAfterAPOAWithItsItems()
            Using db = TestDatabase.Create("Jobs_receipt_print_layout")
                Dim office As New Office(db)
                Try
                    Dim receiptID = SavedReceipt(office, "Acme Title", "Check", "1001")
                    Dim poa = AcmePOA(db, office)
                    modMain.SetOptionByWorkstation("receipt_printer", TestPrinter.Name & "||")
                    Dim printer = TestPrinter.Start()
                    ' A date picker too narrow for its date was painted before, as on a screen of the program; under
                    ' Mono that changes the one typographic format that the layout draws its items with.
                    Using picker As New DateTimePicker With {.Width = 40}, shown As New System.Drawing.Bitmap(40, 20)
                        picker.DrawToBitmap(shown, New System.Drawing.Rectangle(0, 0, 40, 20))
                    End Using
                    Dim layout As New CustomLayouts.ReceiptLayout
                    layout.SubSections.Single(Function(s) s.Name = "Details").Items.Add(New CustomLayouts.CustomLayoutItem With {
                        .Text = "[desc]", .Location = New System.Drawing.Point(10, 0), .Size = New System.Drawing.Size(280, 20), .Font = New System.Drawing.Font("Arial", 10)})
                    layout.Print(poa, False)
                    layout.Print(receiptID, False)

                    Assert.Contains("Warranty Deed", TestPrinter.Text(printer.Printed(2).Last))
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' The endorsement printer is the WLStarComm stand-in, which spools each job to a file.
        <Fact>
        Public Sub CheckIsEndorsedOnTheValidationPrinter()
            Using db = TestDatabase.Create("Jobs_receipt_endorse")
                Dim office As New Office(db)
                Try
                    Dim receiptID = SavedReceipt(office, "Acme Title", "Check", "1001")
                    modMain.SetOptionByWorkstation("print_endorsement", "yes")
                    modMain.SetOptionByWorkstation("endorse_printer", "Endorser " & db.Name & "||")
                    modMain.OpenReceipt(receiptID)
                    Dim receipt = office.Receipts().Single
                    receipt.UpdateToolbar()
                    Assert.True(receipt.tbbEndorseChecks.Enabled)

                    Dim spool = IO.Path.Combine(IO.Path.GetTempPath(), "WLStarComm")
                    Dim before = If(IO.Directory.Exists(spool), IO.Directory.GetFiles(spool, "Endorser " & db.Name & "-*"), {})
                    Using answers As New Dialogs
                        answers.Press("Endorse Check", "Yes")
                        receipt.tbbEndorseChecks.PerformClick()
                        answers.AllAnswered()
                    End Using

                    Dim jobs = IO.Directory.GetFiles(spool, "Endorser " & db.Name & "-*").Except(before).ToArray
                    Assert.Single(jobs)
                    Assert.Contains("#1000 For Dep Only Co Recorder", Text.Encoding.GetEncoding(28591).GetString(IO.File.ReadAllBytes(jobs(0))))
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' The receipt-number search of the start page's receipts pane opens the one receipt it finds.
        <Fact>
        Public Sub ReceiptNumberSearchOpensTheReceipt()
            Using db = TestDatabase.Create("Jobs_receipt_search")
                Dim office As New Office(db)
                Try
                    SavedReceipt(office, "Acme Title", "Check", "1001")
                    Dim start = office.Main.fStart
                    ' What frmStartPage_Load leaves once the licence RC is found: the receipts pane enabled.
                    start.navReceipts.Enabled = True
                    office.Main.tbbViewReceipts.PerformClick()
                    Application.DoEvents()
                    start.btnReceiptLogin.PerformClick()
                    Application.DoEvents()

                    start.radReceiptNumber.Checked = True
                    start.txtReceiptNumber.Text = "1000"
                    start.btnRecQuickSearch.PerformClick()
                    Application.DoEvents()

                    Assert.Equal("1000", office.Receipts().Single.txtReceiptNumber.Text)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' Reports ▸ Receipt Reports… ▸ Preview fills its preview.
        <Fact>
        Public Sub ReceiptReportPreviewListsTheDaysReceipts()
            Using db = TestDatabase.Create("Jobs_receipt_report")
                Dim office As New Office(db)
                Try
                    SavedReceipt(office, "Acme Title", "Check", "1001")
                    office.Main.tbbReceiptReports.PerformClick()
                    Dim form = Application.OpenForms.OfType(Of frmReceiptReports).Single
                    form.txtDateStart.Text = Today.ToShortDateString
                    form.txtDateEnd.Text = Today.ToShortDateString
                    form.btnPreview.PerformClick()

                    Dim preview As frmPreview = Nothing
                    Assert.True(WaitFor(Function()
                                            preview = office.Main.MdiChildren.OfType(Of frmPreview).FirstOrDefault
                                            Return preview IsNot Nothing AndAlso preview.arView.Visible
                                        End Function), "The preview was not filled.")
                    Dim text = PageText(preview.arView.Document)
                    Assert.Contains("1000", text)
                    Assert.Contains("$16.00", text)
                    form.Dispose()
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        <Fact>
        Public Sub VoidedReceiptKeepsItsReasonAndDeletesItsDocument()
            Using db = TestDatabase.Create("Jobs_receipt_void")
                Dim office As New Office(db)
                Try
                    Dim receiptID = SavedReceipt(office, "Acme Title", "Check", "1001")
                    Dim docID = CInt(db.Scalar("SELECT DocID FROM ReceiptItems WHERE ReceiptID = ?", receiptID))
                    Dim resources = IO.Path.Combine(IO.Path.GetTempPath(), db.Name & "-resources")
                    modMain.SetOption("resource_path", resources)
                    modMain.OpenReceipt(receiptID)
                    Dim receipt = office.Receipts().Single
                    receipt.tbbUnlock.PerformClick()
                    Assert.True(receipt.tbbVoidReceipt.Enabled)

                    Using answers As New Dialogs
                        answers.Press("Receipt Item Delete Alert", "OK")
                        answers.Press("Void Receipt?", "Yes")
                        answers.Answer(Of frmVoidReason)(Sub(v)
                                                             v.txtReason.Text &= "it was entered twice"
                                                             v.btnVoid.PerformClick()
                                                         End Sub)
                        receipt.tbbVoidReceipt.PerformClick()
                        answers.AllAnswered()
                    End Using

                    Assert.True(CBool(db.Scalar("SELECT Void FROM Receipts WHERE ReceiptID = ?", receiptID)))
                    Assert.Equal("Receipt voided because it was entered twice", db.Scalar("SELECT Memo FROM Receipts WHERE ReceiptID = ?", receiptID).ToString)
                    Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM Transactions WHERE ReceiptID = ? AND Void = ?", receiptID, False)))
                    Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM Documents WHERE DocID = ?", docID)))
                    Assert.Empty(office.Receipts())
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ''' <summary>A POA of Baker's that paid the 16.00 of its receipt's deed, as SavePOA writes one.</summary>
        Private Shared Function PaidFromPOA(db As TestDatabase, office As Office, receiptID As Integer) As Integer
            db.Execute("INSERT INTO Receipts (CashDrawerID, UserID, ReceiptNumber, Type, ReceiptDateTime, CustomerID, CustomerName, Void, Memo) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
                       office.Drawer, 1, 1001, "POA", Now, office.Baker, "Baker Abstract", False, "")
            Dim poa = NewID(db, "Receipts", "ReceiptID")
            db.Execute("INSERT INTO Transactions (ReceiptID, Amount, TransactionType, PaymentType, PaymentReference, POAReceiptID, Void) VALUES (?, ?, ?, ?, ?, ?, ?)",
                       poa, 50D, "POA", "Check", "2002", poa, False)
            Dim item = db.Scalar("SELECT ReceiptItemID FROM ReceiptItems WHERE ReceiptID = ?", receiptID)
            db.Execute("INSERT INTO Transactions (ReceiptID, ReceiptItemID, AccountID, Amount, DocumentID, TransactionType, PaymentType, RefTransID, POAReceiptID, Void) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                       poa, item, NewID(db, "Accounts", "AccountID"), 16D, db.Scalar("SELECT DocID FROM ReceiptItems WHERE ReceiptID = ?", receiptID), "Document", "On Account", 0, poa, False)
            Return poa
        End Function

        <Fact>
        Public Sub ReceiptPaidByAPOAShowsWhichPOAPaidIt()
            Using db = TestDatabase.Create("Jobs_receipt_applied")
                Dim office As New Office(db)
                Try
                    Dim receiptID = SavedReceipt(office, "Baker Abstract", "On Account")
                    PaidFromPOA(db, office, receiptID)
                    modMain.OpenReceipt(receiptID)
                    Dim receipt = office.Receipts().Single

                    Assert.True(receipt.lblPOA.Visible)
                    Assert.Equal("Paid in full on one POA.", receipt.lblPOA.Text.Trim)
                    Assert.True(receipt.linkDetails.Visible)
                    GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).
                        Invoke(receipt.linkDetails, New Object() {New LinkLabelLinkClickedEventArgs(receipt.linkDetails.Links(0))})
                    Application.DoEvents()
                    Dim applied = Application.OpenForms.OfType(Of frmPaymentsApplied).Single
                    Assert.Equal({"1001"}, applied.lvwPOAs.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray)
                    applied.Close()
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        <Fact>
        Public Sub PaymentOnAccountIsSavedAndPaysTheOutstandingCharge()
            Using db = TestDatabase.Create("Jobs_poa_new")
                Dim office As New Office(db)
                Try
                    Dim receiptID = SavedReceipt(office, "Baker Abstract", "On Account")
                    Dim item = CInt(db.Scalar("SELECT ReceiptItemID FROM ReceiptItems WHERE ReceiptID = ?", receiptID))
                    modMain.NewPOA(office.Drawer)
                    Application.DoEvents()
                    Dim poa = office.Main.MdiChildren.OfType(Of frmPOA).Single

                    poa.cboCustomer.Value = office.Baker
                    Assert.Equal("4 Elm St", poa.txtAddress1.Text)
                    Assert.Equal(1, poa.lvwCharges.Items.Count)
                    poa.cboPaymentType.Text = "Check"
                    poa.txtReference.Text = "2002"
                    poa.txtAmount.Text = "50"
                    poa.btnAdd.PerformClick()
                    Assert.True(poa.lvwCharges.Items(0).Checked)
                    Using answers As New Dialogs
                        poa.btnSave.PerformClick()
                        Application.DoEvents()
                        answers.AllAnswered()
                    End Using

                    Dim poaID = CInt(db.Scalar("SELECT ReceiptID FROM Receipts WHERE Type = ?", "POA"))
                    Assert.Equal("1001", db.Scalar("SELECT ReceiptNumber FROM Receipts WHERE ReceiptID = ?", poaID).ToString)
                    Assert.Equal(office.Baker, CInt(db.Scalar("SELECT CustomerID FROM Receipts WHERE ReceiptID = ?", poaID)))
                    Assert.Equal(50D, CDec(db.Scalar("SELECT Amount FROM Transactions WHERE ReceiptID = ? AND TransactionType = ? AND PaymentReference = ?", poaID, "POA", "2002")))
                    Assert.Equal(16D, CDec(db.Scalar("SELECT Amount FROM Transactions WHERE ReceiptID = ? AND ReceiptItemID = ? AND PaymentType = ? AND POAReceiptID = ?", poaID, item, "On Account", poaID)))
                    Assert.Equal("1002", modMain.GetOption("next_receipt_number"))
                    Assert.Empty(office.Main.MdiChildren.OfType(Of frmPOA))
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ''' <summary>A POA of Acme's: 100.00 in cash, nothing drawn yet.</summary>
        Private Shared Function AcmePOA(db As TestDatabase, office As Office) As Integer
            db.Execute("INSERT INTO Receipts (CashDrawerID, UserID, ReceiptNumber, Type, ReceiptDateTime, CustomerID, CustomerName, Void, Memo) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
                       office.Drawer, 1, 900, "POA", Now.AddDays(-1), office.Acme, "Acme Title", False, "")
            Dim poa = NewID(db, "Receipts", "ReceiptID")
            db.Execute("INSERT INTO Transactions (ReceiptID, Amount, TransactionType, PaymentType, PaymentReference, POAReceiptID, Void) VALUES (?, ?, ?, ?, ?, ?, ?)",
                       poa, 100D, "POA", "Cash", "", poa, False)
            Return poa
        End Function

        <Fact>
        Public Sub RefundOnAccountIsDrawnFromTheOpenPOA()
            Using db = TestDatabase.Create("Jobs_poa_refund")
                Dim office As New Office(db)
                Try
                    Dim poaID = AcmePOA(db, office)
                    modMain.NewRefund(office.Drawer)
                    Application.DoEvents()
                    Dim refund = office.Main.MdiChildren.OfType(Of frmPOA).Single
                    Assert.Equal("Refund on Account", refund.Text)

                    refund.cboCustomer.Value = office.Acme
                    Assert.Equal("Account Balance:", refund.lblBalance.Text)
                    refund.cboPaymentType.Text = "Cash"
                    refund.txtAmount.Text = "30"
                    refund.btnAdd.PerformClick()
                    refund.txtNotes.Text = "Overpaid"
                    Using answers As New Dialogs
                        refund.btnSave.PerformClick()
                        Application.DoEvents()
                        answers.AllAnswered()
                    End Using

                    Dim refundID = CInt(db.Scalar("SELECT ReceiptID FROM Receipts WHERE Type = ?", "ROA"))
                    Assert.Equal("Overpaid", db.Scalar("SELECT Memo FROM Receipts WHERE ReceiptID = ?", refundID).ToString)
                    Assert.Equal(30D, CDec(db.Scalar("SELECT Amount FROM Transactions WHERE ReceiptID = ? AND TransactionType = ? AND POAReceiptID = ?", refundID, "ROA", poaID)))
                    Assert.Equal(70D, CDec(modMain.GetPOABalance(office.Acme)))
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        <Fact>
        Public Sub VoidedPOAVoidsTheReceiptPaymentsDrawnFromIt()
            Using db = TestDatabase.Create("Jobs_poa_void")
                Dim office As New Office(db)
                Try
                    Dim poaID = AcmePOA(db, office)
                    ' Acme's receipt on account is paid from the POA as it is saved.
                    Dim receiptID = SavedReceipt(office, "Acme Title", "On Account")
                    Assert.Equal(16D, CDec(db.Scalar("SELECT Amount FROM Transactions WHERE ReceiptID = ? AND POAReceiptID = ?", receiptID, poaID)))

                    modMain.OpenPOA(poaID, office.Drawer)
                    Application.DoEvents()
                    Dim poa = office.Main.MdiChildren.OfType(Of frmPOA).Single
                    Assert.Equal("900", poa.txtPOANum.Text)
                    Dim tree As String() = Nothing
                    Using answers As New Dialogs
                        answers.Answer(Of frmVoidPOA)(Sub(v)
                                                          tree = v.tvPOAs.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray
                                                          v.btnVoid.PerformClick()
                                                      End Sub)
                        answers.Answer(Of frmVoidReason)(Sub(v)
                                                             v.txtReason.Text &= "the check bounced"
                                                             v.btnVoid.PerformClick()
                                                         End Sub)
                        ' The form's own Void POA button is hidden (Visible = False); the toolbar's.
                        Assert.True(poa.tbbVoidPOA.Enabled)
                        poa.tbbVoidPOA.PerformClick()
                        Application.DoEvents()
                        answers.AllAnswered()
                    End Using

                    Assert.Equal({"Receipt #1000"}, tree)
                    Assert.True(CBool(db.Scalar("SELECT Void FROM Receipts WHERE ReceiptID = ?", poaID)))
                    Assert.Equal("POA voided because the check bounced", db.Scalar("SELECT Memo FROM Receipts WHERE ReceiptID = ?", poaID).ToString)
                    Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM Transactions WHERE ReceiptID = ? AND Void = ?", poaID, False)))
                    Assert.True(CBool(db.Scalar("SELECT Void FROM Transactions WHERE ReceiptID = ? AND POAReceiptID = ?", receiptID, poaID)))
                    Assert.False(CBool(db.Scalar("SELECT Void FROM Receipts WHERE ReceiptID = ?", receiptID)))
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

    End Class
End Namespace
