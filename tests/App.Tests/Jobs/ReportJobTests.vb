Imports System.IO
Imports System.Windows.Forms
Imports BrateNo

Namespace Jobs
    ''' <summary>
    ''' The jobs of the Reports menu: each criteria form run as the menu opens it, on rows made in the
    ''' database, and the preview it opens read through its page text (Common/TestHelpers.vb). Covered elsewhere:
    ''' fee and reception, turn-around time, customer statement, instrument list (Reports/
    ''' ReportTests.vb); receipt reports (Reports/ReportTests.vb and Core/ReceiptBuilderTests.vb).
    ''' </summary>
    <Collection("Database")>
    Public Class ReportJobTests

        ''' <summary>
        ''' Runs the action while a timer of the test's thread answers the dialogs it opens: a file dialog is given
        ''' the path and its Save button pressed, any other dialog is closed. Gives back the dialogs closed.
        ''' </summary>
        Private Shared Function AnsweringDialogs(ByVal path As String, ByVal action As Action) As List(Of Form)
            Dim closed As New List(Of Form)
            WhileTicking(action,
                Sub()
                    ' The innermost dialog first: a message box over the file dialog must close before it.
                    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).Reverse.ToArray
                        Dim controls = AllControls(f).ToList
                        Dim name = controls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown AndAlso c.Visible)
                        Dim save = controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Save")
                        If name IsNot Nothing AndAlso save IsNot Nothing Then
                            name.Text = path
                            save.PerformClick()
                        Else
                            closed.Add(f)
                            f.Close()
                        End If
                    Next
                End Sub, 200)
            Return closed
        End Function

        Private Shared Sub ClickTool(ByVal preview As frmPreview, ByVal toolTip As String)
            Dim item = preview.arView.Toolbar.Items.Cast(Of ToolStripItem).First(Function(i) i.ToolTipText = toolTip)
            Assert.True(item.Enabled, toolTip & " is disabled.")
            item.PerformClick()
        End Sub

        <Fact>
        Public Sub PreviewPrintsExportsAndEMailsTheReport()
            Using db = TestDatabase.Create("Jobs_report_export")
                db.AddUser("clerk", "", "rep_export_reports", "rep_email_reports")
                Assert.True(db.LogIn("clerk"))
                AddInstrument(db, "ZQD", "Zebra Quitclaim Deed", True)

                Dim form As New frmInstrumentList
                form.chkIncludeInactive.Checked = False
                form.DoInstrumentReport(True)
                Dim preview = Application.OpenForms.OfType(Of frmPreview)().Last(Function(f) f.Text = "Instrument List Preview")
                ' Mono's file dialog opens on the desktop folder and complains when there is none.
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
                Dim folder = Path.Combine(Path.GetTempPath(), "jobs-report-export")
                If Directory.Exists(folder) Then Directory.Delete(folder, True)
                Directory.CreateDirectory(folder)
                Try
                    ' Print: the print dialog's OK sends the report to the printer chosen there (the default one).
                    Dim printer = TestPrinter.Start()
                    Using answers As New Dialogs
                        answers.Answer(Of Form)(Sub(d) d.AcceptButton.PerformClick(), "PrintDialog")
                        ClickTool(preview, "Print")
                        answers.AllAnswered()
                    End Using
                    Assert.Contains("Zebra Quitclaim Deed", TestPrinter.Text(printer.Printed().Single))
                    ' The preview toolbar's export buttons, each through its save dialog.
                    AnsweringDialogs(Path.Combine(folder, "list.doc"), Sub() ClickTool(preview, "Export to Word..."))
                    Assert.Contains("Zebra Quitclaim Deed", File.ReadAllText(Path.Combine(folder, "list.doc")))
                    AnsweringDialogs(Path.Combine(folder, "list.pdf"), Sub() ClickTool(preview, "Export to PDF..."))
                    Assert.StartsWith("%PDF", File.ReadAllText(Path.Combine(folder, "list.pdf")))
                    AnsweringDialogs(Path.Combine(folder, "list.xls"), Sub() ClickTool(preview, "Export to Excel..."))
                    Using xls As New FileStream(Path.Combine(folder, "list.xls"), FileMode.Open, FileAccess.Read)
                        Dim book As New NPOI.HSSF.UserModel.HSSFWorkbook(xls)
                        Dim sheet = book.GetSheetAt(0)
                        Dim cells = Enumerable.Range(0, sheet.LastRowNum + 1).Select(Function(r) sheet.GetRow(r)).Where(Function(r) r IsNot Nothing).
                            SelectMany(Function(r) r.Cells).Select(Function(c) c.StringCellValue)
                        Assert.Contains(cells, Function(c) c.Contains("Zebra Quitclaim Deed"))
                    End Using
                    ' TIFF: one file for each page, then a message that the export is complete.
                    AnsweringDialogs(Path.Combine(folder, "list.tif"), Sub() ClickTool(preview, "Export to TIF..."))
                    Assert.True(File.Exists(Path.Combine(folder, "list-Page_1.tif")), "No TIFF of page 1.")
                    Using tif = Drawing.Image.FromFile(Path.Combine(folder, "list-Page_1.tif"))
                        Assert.True(tif.Width > 0)
                    End Using
                    ' E-mail: the report as a PDF attached to the e-mail form.
                    Dim email = AnsweringDialogs("", Sub() ClickTool(preview, "Email...")).OfType(Of frmEmailImage).Single
                    Assert.Equal("Instrument List Preview.pdf", email.Message.Attachments.Single.Name)
                Finally
                    preview.Close()
                    Directory.Delete(folder, True)
                End Try
            End Using
        End Sub

        <Fact>
        Public Sub ReceiptAuditLogListsTheChangesMadeToReceipts()
            Using db = TestDatabase.Create("Jobs_receipt_audit")
                Assert.True(db.LogIn())
                Dim receipt = AddReceipt(db, "5001", "Receipt", #3/4/2024 10:00:00 AM#, 0, 0)
                Dim item = AddItem(db, receipt, DBNull.Value, "Copies", 12D)
                Dim other = AddReceipt(db, "5002", "Receipt", #3/4/2024 11:00:00 AM#, 0, 0)
                db.Execute("INSERT INTO EventLog (Title, UserID, EventDateTime, ItemType, ItemID) VALUES (?, ?, ?, ?, ?)", "Receipt Changed", 1, #3/5/2024 2:00:00 PM#, EventLogItemType.Receipt, receipt)
                db.Execute("INSERT INTO EventLogReceiptDetails (EntryID, FieldID, ReceiptItemID, OldValue, NewValue) VALUES (?, ?, ?, ?, ?)", NewID(db, "EventLog", "EntryID"), 3, item, "10.00", "12.00")
                ' A change outside the dates asked for.
                db.Execute("INSERT INTO EventLog (Title, UserID, EventDateTime, ItemType, ItemID) VALUES (?, ?, ?, ?, ?)", "Receipt Voided", 1, #4/9/2024 2:00:00 PM#, EventLogItemType.Receipt, other)

                Dim form As New frmReceiptAuditReport
                form.Show()
                form.txtDateStart.Text = "3/1/2024"
                form.txtDateEnd.Text = "3/31/2024"
                form.btnPreview.PerformClick()
                form.Close()
                Dim text = PreviewText("Receipt Audit Log Preview")

                Assert.Contains("5001", text)
                Assert.Contains("Receipt item fees changed from 10.00 to 12.00", text)
                Assert.DoesNotContain("5002", text)
            End Using
        End Sub

        <Fact>
        Public Sub MyWorkflowStatsCountTheUsersOwnTasks()
            Using db = TestDatabase.Create("Jobs_my_workflow")
                Dim clerk = db.AddUser("clerk", "")
                Assert.True(db.LogIn())
                For Each entry In {New With {.User = 1, .Task = 2}, New With {.User = 1, .Task = 2}, New With {.User = 1, .Task = 3}, New With {.User = clerk, .Task = 4}}
                    db.Execute("INSERT INTO EventLog (Title, UserID, EventDateTime, ItemType, ItemID, WorkflowTaskID) VALUES (?, ?, ?, ?, ?, ?)", "Workflow", entry.User, #3/4/2024 10:00:00 AM#, EventLogItemType.Document, 1, entry.Task)
                Next

                ' Reports > My Workflow Stats...
                Dim form As New frmWorkFlowReport
                form.bCurrentUser = True
                form.Show()
                form.deStartDate.DateTime = #3/1/2024#
                form.deEndDate.DateTime = #3/31/2024#
                form.btnPreview.PerformClick()
                form.Close()
                Dim text = PreviewText("Workflow Statistics Report")

                Assert.Contains("admin", text)
                Assert.Contains("Scanned", text)
                Assert.Contains("Indexed", text)
                ' The other user's validation is not counted.
                Assert.DoesNotContain("Validated", text)
                Assert.DoesNotContain("clerk", text)
            End Using
        End Sub

        <Fact>
        Public Sub AccountBalancesShowWhatEachCustomerOwes()
            Using db = TestDatabase.Create("Jobs_account_balances")
                Assert.True(db.LogIn())
                db.Execute("INSERT INTO Customers (Name, Credit, Debit, Active) VALUES (?, ?, ?, ?)", "Acme Title", True, False, True)
                Dim acme = NewID(db, "Customers", "CustomerID")
                db.Execute("INSERT INTO Customers (Name, Credit, Debit, Active) VALUES (?, ?, ?, ?)", "Paid Up Abstract", True, False, True)
                Dim paid = NewID(db, "Customers", "CustomerID")
                Dim first = AddReceipt(db, "6001", "Receipt", #3/4/2024 10:00:00 AM#, acme, 0)
                AddTransaction(db, first, DBNull.Value, DBNull.Value, DBNull.Value, -25D, "Charge", "Document")
                Dim second = AddReceipt(db, "6002", "Receipt", #3/4/2024 11:00:00 AM#, paid, 0)
                AddTransaction(db, second, DBNull.Value, DBNull.Value, DBNull.Value, -10D, "Charge", "Copies")
                AddTransaction(db, second, DBNull.Value, DBNull.Value, DBNull.Value, 10D, "Cash", "Payment")

                Dim form As New frmCustomerBalancesReport
                form.Show()
                form.btnPreview.PerformClick()
                form.Close()
                Dim text = PreviewText("Customer Account Balance Report")

                Assert.Contains("Acme Title", text)
                Assert.Contains("$25.00", text)
                ' Zero balances are left out unless asked for.
                Assert.DoesNotContain("Paid Up Abstract", text)
            End Using
        End Sub

        <Fact>
        Public Sub CustomerListShowsTheActiveCustomers()
            Using db = TestDatabase.Create("Jobs_customer_list")
                Assert.True(db.LogIn())
                db.Execute("INSERT INTO Customers (Name, City, Credit, Debit, Limit, Active) VALUES (?, ?, ?, ?, ?, ?)", "Acme Title", "Bismarck", True, False, 500, True)
                db.Execute("INSERT INTO Customers (Name, City, Credit, Debit, Limit, Active) VALUES (?, ?, ?, ?, ?, ?)", "Gone Abstract", "Minot", False, False, 0, False)
                ' A cash customer has no credit limit.
                db.Execute("INSERT INTO Customers (Name, City, Credit, Debit, Active) VALUES (?, ?, ?, ?, ?)", "Cash Carl", "Mandan", False, False, True)

                Dim form As New frmCustomerStatus
                form.Show()
                form.radActive.Checked = True
                form.btnPreview.PerformClick()
                Dim text = PreviewText("Customer List Preview")

                Assert.Contains("Acme Title", text)
                Assert.DoesNotContain("Gone Abstract", text)
                Assert.Contains("Cash Carl", text)
            End Using
        End Sub

        <Fact>
        Public Sub DocumentReportPrintsEachDocumentInTheNumberRange()
            Using db = TestDatabase.Create("Jobs_document_report")
                Assert.True(db.LogIn())
                Dim deed = AddInstrument(db, "WD", "Warranty Deed", True)
                AddDocument(db, "2024-000501", #3/4/2024 9:00:00 AM#, deed, "Smith John")
                AddDocument(db, "2024-000502", #3/4/2024 9:10:00 AM#, deed, "Jones Mary")
                AddDocument(db, "2024-000503", #3/4/2024 9:20:00 AM#, deed, "Outside Range")
                Dim main = OpenMainWindow()
                Try
                    Dim form As New frmDocumentReport
                    form.Show()
                    form.txtDocStart.Text = "2024-000501"
                    form.txtDocEnd.Text = "2024-000502"
                    form.btnPreview.PerformClick()
                    Dim text = PreviewText("Document Report Preview")

                    Assert.Contains("2024-000501", text)
                    Assert.Contains("Smith John", text)
                    Assert.Contains("2024-000502", text)
                    Assert.Contains("Warranty Deed", text)
                    Assert.DoesNotContain("Outside Range", text)
                Finally
                    CloseMainWindow(main)
                End Try
            End Using
        End Sub

        <Fact>
        Public Sub PayOrderReportListsThePayOrderChargesOfTheDates()
            Using db = TestDatabase.Create("Jobs_pay_orders")
                Assert.True(db.LogIn())
                Dim payOrder = AddInstrument(db, "PO", "Warrant", True)
                modMain.SetOption("pay_order_inst", CStr(payOrder))
                db.Execute("INSERT INTO Accounts (AccountNumber, Name, Active, SortOrder, AccountType) VALUES (?, ?, ?, ?, ?)", "300-7", "Warrants", True, 1, 1)
                Dim account = NewID(db, "Accounts", "AccountID")
                Dim receipt = AddReceipt(db, "7001", "Receipt", #3/4/2024 10:00:00 AM#, 0, 0)
                db.Execute("INSERT INTO ReceiptItems (ReceiptID, InstrumentID, Description, ChargeTotal, DepartmentID) VALUES (?, ?, ?, ?, ?)", receipt, payOrder, "Warrant", 42.5D, 1)
                AddTransaction(db, receipt, NewID(db, "ReceiptItems", "ReceiptItemID"), DBNull.Value, account, -42.5D, "Charge", "Warrant")
                Dim copies = AddItem(db, receipt, DBNull.Value, "Copies", 3D)
                AddTransaction(db, receipt, copies, DBNull.Value, account, -3D, "Charge", "Copies")

                Dim form As New frmPayOrderReport
                form.Show()
                Assert.Equal("Warrant Report", form.Text)
                form.txtDateStart.Text = "3/4/2024"
                form.txtDateEnd.Text = "3/4/2024"
                form.btnPreview.PerformClick()
                form.Close()
                Dim text = PreviewText("Warrant Preview")

                Assert.Contains("7001", text)
                Assert.Contains("Acme Title", text)
                Assert.Contains("$42.50", text)
                Assert.DoesNotContain("Copies", text)
            End Using
        End Sub

        <Fact>
        Public Sub IndexByGrantorListsTheDocumentsOfTheDates()
            Using db = TestDatabase.Create("Jobs_index_grantor")
                Assert.True(db.LogIn())
                Dim deed = AddInstrument(db, "WD", "Warranty Deed", True)
                AddDocument(db, "R601", #3/4/2024 9:00:00 AM#, deed, "Smith John")
                AddDocument(db, "R602", #3/5/2024 9:00:00 AM#, deed, "Adams Ann")
                AddDocument(db, "R603", #4/5/2024 9:00:00 AM#, deed, "Later Larry")
                AddDocument(db, "R604", #4/1/2024#, deed, "Midnight Mike")

                Dim form As New frmIndexReport
                form.Show()
                form.txtDateStart.Text = "3/1/2024"
                form.txtDateEnd.Text = "3/31/2024"
                form.btnPreview.PerformClick()
                form.Close()
                Dim text = PreviewText("Index Report Preview")

                Assert.Contains("Smith John", text)
                Assert.Contains("R601", text)
                Assert.Contains("Adams Ann", text)
                Assert.Contains("Warranty Deed", text)
                Assert.Contains("3/4/2024 9:00 AM", text)
                ' The document date is shown without a time.
                Assert.DoesNotContain("12:00:00 AM", text)
                Assert.DoesNotContain("Later Larry", text)
                Assert.DoesNotContain("Midnight Mike", text)
                ' By grantor: Adams before Smith.
                Assert.True(text.IndexOf("Adams Ann") < text.IndexOf("Smith John"), "The grantors are not in order.")
            End Using
        End Sub

        <Fact>
        Public Sub LienSearchFindsThePartysDocumentsOfTheFlaggedTypes()
            Using db = TestDatabase.Create("Jobs_lien_search")
                Assert.True(db.LogIn())
                Dim lien = AddInstrument(db, "ML", "Mechanics Lien", True)
                Dim deed = AddInstrument(db, "WD", "Warranty Deed", True)
                ' Flagged for lien searches, as the instrument type's details set it.
                db.Execute("UPDATE Instruments SET LienSearch = ? WHERE InstrumentID = ?", True, lien)
                Dim doc = AddDocument(db, "2024-000701", #3/4/2024 9:00:00 AM#, lien, "Smith John")
                db.Execute("INSERT INTO Parties (DocID, PartyName, PartyType, SortOrder) VALUES (?, ?, ?, ?)", doc, "Second Sam", 1, 2)
                AddDocument(db, "2024-000702", #3/4/2024 9:30:00 AM#, deed, "Smith John")
                AddDocument(db, "2024-000703", #3/4/2024 9:40:00 AM#, lien, "Jones Mary")
                AddDocument(db, "2024-000704", #4/1/2024#, lien, "Smith John")

                Dim form As New frmLienSearch
                form.Show()
                Assert.Equal({"Mechanics Lien"}, form.lvwInstruments.CheckedItems.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray)
                form.txtPartyName.Text = "Smith"
                form.btnSearch.PerformClick()
                Assert.Equal({"Smith John"}, form.lvwParties.CheckedItems.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray)
                ' A search that finds nothing first; the hidden form is shown and unlocked again, as Activated does.
                form.dtRecordStart.DateTime = #2/1/2024#
                form.dtRecordEnd.DateTime = #2/29/2024#
                form.btnPreview.PerformClick()
                Assert.Contains("No documents were found", PreviewText("Lien Search Report Preview"))
                form.Show()
                form.SetFormLockState(False)
                form.dtRecordStart.DateTime = #3/1/2024#
                form.dtRecordEnd.DateTime = #3/31/2024#
                form.btnPreview.PerformClick()
                form.Close()
                Dim text = PreviewText("Lien Search Report Preview")

                Assert.Contains("2024-000701", text)
                Assert.Contains("Smith John", text)
                Assert.Contains("Second Sam", text)
                Assert.DoesNotContain("No documents were found", text)
                Assert.DoesNotContain("2024-000702", text)
                Assert.DoesNotContain("2024-000703", text)
                Assert.DoesNotContain("2024-000704", text)
            End Using
        End Sub

        ''' <summary>A party with an address, as the document form writes it.</summary>
        Private Shared Sub AddParty(ByVal db As TestDatabase, ByVal docID As Integer, ByVal name As String, ByVal type As Integer, ByVal city As String)
            db.Execute("INSERT INTO Parties (DocID, PartyName, PartyType, SortOrder) VALUES (?, ?, ?, ?)", docID, name, type, 1)
            db.Execute("INSERT INTO PartyAddresses (PartyID, Address1, City, State, Zip) VALUES (?, ?, ?, ?, ?)", NewID(db, "Parties", "PartyID"), "1 Main St", city, "ND", "58501")
        End Sub

        <Fact>
        Public Sub PT55ReportGivesAFormForEachTransferOfTheMonth()
            Using db = TestDatabase.Create("Jobs_pt55")
                Assert.True(db.LogIn())
                Dim deed = AddInstrument(db, "WD", "Warranty Deed", True)
                Dim doc = AddDocument(db, "2024-001001", #3/4/2024 9:00:00 AM#, deed, "Seller Sam")
                db.Execute("UPDATE Documents SET Consideration = ? WHERE DocID = ?", 150000D, doc)
                db.Execute("INSERT INTO PartyAddresses (PartyID, Address1, City, State, Zip) VALUES (?, ?, ?, ?, ?)", NewID(db, "Parties", "PartyID"), "9 Elm St", "Minot", "ND", "58701")
                AddParty(db, doc, "Buyer Bob", 2, "Fargo")
                db.Execute("INSERT INTO PT55 (DocID, SeqNumber, ParcelNo, RN, ExemptionNo, Memo) VALUES (?, ?, ?, ?, ?, ?)", doc, "17", "01-2345-000", "", "", "")
                ' A transfer of another month.
                Dim other = AddDocument(db, "2024-001002", #4/4/2024 9:00:00 AM#, deed, "April Andy")
                db.Execute("INSERT INTO PT55 (DocID, SeqNumber, ParcelNo, RN, ExemptionNo, Memo) VALUES (?, ?, ?, ?, ?, ?)", other, "18", "01-9999-000", "", "", "")
                Dim main = OpenMainWindow()
                Try
                    Dim form As New frmPT55ReportOptions
                    form.Show(main)
                    form.radMonth.Checked = True
                    form.cboMonth.SelectedValue = 3
                    Assert.Equal("2024", form.cboYear.Text)
                    form.btnPreview.PerformClick()
                    Dim text = PreviewText("PT-55 Preview")

                    Assert.Contains("Seller Sam", text)
                    Assert.Contains("Minot", text)
                    Assert.Contains("Buyer Bob", text)
                    Assert.Contains("01-2345-000", text)
                    Assert.Contains("$150,000.00", text)
                    ' The month and year of the transfer, and its dates without a time.
                    Assert.Contains("March", text)
                    Assert.Contains(" 2024\par", text)
                    Assert.Contains("3/4/2024", text)
                    Assert.DoesNotContain("9:00:00", text)
                    Assert.DoesNotContain("12:00:00", text)
                    Assert.DoesNotContain("April Andy", text)
                Finally
                    CloseMainWindow(main)
                End Try
            End Using
        End Sub

        <Fact>
        Public Sub ScheduleBxListsTheMonthsDeedsOfItsClass()
            Using db = TestDatabase.Create("Jobs_schedule_bx")
                Assert.True(db.LogIn())
                db.Execute("INSERT INTO Classes (ClassName) VALUES (?)", "Deeds Bx")
                Dim bx = NewID(db, "Classes", "ClassID")
                modMain.SetOption("deed_class_bx", CStr(bx))
                Dim deed = AddInstrument(db, "WD", "Warranty Deed", True)
                Dim doc = AddDocument(db, "2024-001101", #3/4/2024 9:00:00 AM#, deed, "Seller Sam")
                db.Execute("UPDATE Documents SET Consideration = ? WHERE DocID = ?", 95000D, doc)
                AddParty(db, doc, "Buyer Bob", 2, "Fargo")
                db.Execute("INSERT INTO DocClasses (DocID, ClassID) VALUES (?, ?)", doc, bx)
                ' A deed of the month in no Bx class.
                AddDocument(db, "2024-001102", #3/5/2024 9:00:00 AM#, deed, "Unclassed Una")
                Dim main = OpenMainWindow()
                Try
                    Dim form As New frmBxReport
                    form.Show(main)
                    form.radDeed.Checked = True
                    form.radMonth.Checked = True
                    form.cboMonth.SelectedValue = 3
                    Assert.Equal("2024", form.cboYear.Text)
                    form.radBx.Checked = True
                    form.chkParties.Checked = True
                    form.btnPreview.PerformClick()
                    form.Close()
                    Dim text = PreviewText("Schedule Bx Preview")

                    Assert.Contains("2024-001101", text)
                    Assert.Contains("Seller Sam", text)
                    Assert.Contains("Buyer Bob", text)
                    Assert.Contains("$95,000.00", text)
                    Assert.Contains("March", text)
                    Assert.DoesNotContain("Unclassed Una", text)
                Finally
                    CloseMainWindow(main)
                End Try
            End Using
        End Sub

        <Fact>
        Public Sub MortgageRegistrationDetailListsTheRegisteredMortgagesAndTheirFees()
            Using db = TestDatabase.Create("Jobs_mortgage_registration")
                Assert.True(db.LogIn())
                Dim mortgage = AddInstrument(db, "MTG", "Mortgage", True)
                db.Execute("UPDATE Instruments SET MortgageRegistration = ? WHERE InstrumentID = ?", True, mortgage)
                db.Execute("INSERT INTO FeeInputs (Name, Code, Type, SortOrder) VALUES (?, ?, ?, ?)", "Amount of Indebtedness", "INDEBT", "N", 1)
                Dim input = NewID(db, "FeeInputs", "FeeInputID")
                db.Execute("INSERT INTO FeeItems (Name, Formula, Active, LabelCode) VALUES (?, ?, ?, ?)", "Mortgage Registration", "0", True, "MREG")
                Dim regFee = NewID(db, "FeeItems", "FeeItemID")
                modMain.SetOption("mortgage_fee_input", CStr(input))
                modMain.SetOption("mortgage_reg_fee_inst", CStr(mortgage))
                modMain.SetOption("mortgage_reg_fee_code", "MREG")
                modMain.SetOption("heritage_trust_fee_code", "")

                Dim doc = AddDocument(db, "2024-001201", #3/4/2024 9:00:00 AM#, mortgage, "Borrower Betty")
                AddParty(db, doc, "First National Bank", 2, "Fargo")
                Dim receipt = AddReceipt(db, "8001", "Receipt", #3/4/2024 9:00:00 AM#, 0, 0)
                Dim item = AddItem(db, receipt, doc, "Document", 275D)
                db.Execute("INSERT INTO ReceiptInputs (ReceiptItemID, FeeInputID, Value) VALUES (?, ?, ?)", item, input, "120000")
                db.Execute("INSERT INTO Transactions (ReceiptID, ReceiptItemID, DocumentID, FeeItemID, Amount, PaymentType, TransactionType, Void) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
                           receipt, item, doc, regFee, -240D, "Charge", "Document", False)
                ' An instrument not flagged for the report, with the fee input: an optional mortgage.
                Dim olive = AddDocument(db, "2024-001202", #3/5/2024 9:00:00 AM#, AddInstrument(db, "AMTG", "Mortgage Amendment", True), "Optional Olive")
                db.Execute("INSERT INTO ReceiptInputs (ReceiptItemID, FeeInputID, Value) VALUES (?, ?, ?)", AddItem(db, receipt, olive, "Document", 25D), input, "50000")

                ' The detail report from 3/1/2024 to the end date, run from the form as a clerk runs it.
                Dim detailPreview = Function(endDate As String) As String
                                        Dim detail As New frmMortgageRegistrationReport
                                        detail.Show()
                                        detail.radDetail.Checked = True
                                        detail.radDateRange.Checked = True
                                        detail.txtDateStart.Text = "3/1/2024"
                                        detail.txtDateEnd.Text = endDate
                                        detail.btnPreview.PerformClick()
                                        detail.Close()
                                        Return PreviewText("Mortgage Registration Detail Preview")
                                    End Function
                Dim text = detailPreview("3/31/2024")

                Assert.Contains("2024-001201", text)
                Assert.Contains("Borrower Betty", text)
                Assert.Contains("First National Bank", text)
                Assert.Contains("$120,000.00", text)
                Assert.Contains("$240.00", text)
                Assert.Contains("3/4/2024 9:00 AM", text)
                ' Optional mortgages are reported unless the option leaves them out.
                Assert.Contains("Optional Olive", text)

                ' With no end date the range runs to now.
                Assert.Contains("2024-001201", detailPreview(""))

                ' Options: "Report only instruments requiring a fee", in the detail and the annual report.
                modMain.SetOption("exclude_optional_mortgages", "yes")
                text = detailPreview("3/31/2024")
                Assert.Contains("Borrower Betty", text)
                Assert.DoesNotContain("Optional Olive", text)
                Dim form As New frmMortgageRegistrationReport
                form.Show()
                form.radAnnualRpt.Checked = True
                form.txtDateStart.Text = "1/1/2024"
                form.txtDateEnd.Text = "12/31/2024"
                form.txtCertDate.Text = "4/1/2024"
                form.btnPreview.PerformClick()
                form.Close()
                text = PreviewText("Mortgage Registration Preview")
                Assert.Contains("$120,000.00", text)
                Assert.DoesNotContain("$170,000.00", text)
            End Using
        End Sub

        <Fact>
        Public Sub SalesReportListsTheSalesByJurisdiction()
            Using db = TestDatabase.Create("Jobs_sales_report")
                Assert.True(db.LogIn())
                Dim deed = AddInstrument(db, "WD", "Warranty Deed", True)
                db.Execute("UPDATE Instruments SET SalesReport = ? WHERE InstrumentID = ?", True, deed)
                Dim lien = AddInstrument(db, "ML", "Mechanics Lien", True)
                db.Execute("INSERT INTO Jurisdictions (JurisdictionName) VALUES (?)", "City of Mandan")
                db.Execute("INSERT INTO Subdivisions (SubdivisionName, JurisdictionID) VALUES (?, ?)", "Prairie View Addition", NewID(db, "Jurisdictions", "JurisdictionID"))
                Dim subdivision = NewID(db, "Subdivisions", "SubdivisionID")
                Dim doc = AddDocument(db, "2024-001301", #3/4/2024 9:00:00 AM#, deed, "Seller Sam")
                db.Execute("UPDATE Documents SET Consideration = ? WHERE DocID = ?", 210000D, doc)
                AddParty(db, doc, "Buyer Bob", 2, "Fargo")
                db.Execute("INSERT INTO Legals (DocID, SubdivisionID, Lot, Block, Sort) VALUES (?, ?, ?, ?, ?)", doc, subdivision, "4", "2", 1)
                AddDocument(db, "2024-001302", #3/4/2024 9:30:00 AM#, lien, "Not A Sale")

                Dim form As New frmSalesReport
                form.Show()
                form.radJurisdiction.Checked = True
                form.txtDateStart.Text = "3/1/2024"
                form.txtDateEnd.Text = "3/31/2024"
                form.btnPreview.PerformClick()
                form.Close()
                Dim text = PreviewText("Sales Report Preview")

                Assert.Contains("City of Mandan", text)
                Assert.Contains("Prairie View Addition", text)
                Assert.Contains("Seller Sam", text)
                Assert.Contains("Buyer Bob", text)
                Assert.Contains("$210,000.00", text)
                Assert.DoesNotContain("Not A Sale", text)

                ' By book and page: the rows carry the subdivision of their first legal.
                form = New frmSalesReport
                form.Show()
                form.radBookPage.Checked = True
                form.txtDateStart.Text = "3/1/2024"
                form.txtDateEnd.Text = "3/31/2024"
                form.btnPreview.PerformClick()
                Assert.Contains("Prairie View Addition", PreviewText("Land Transfers Report Preview"))
                Dim rows = form.GetAssessorReportData(form.GetDocList()).Tables("Documents").Rows
                form.Close()
                Assert.Equal("Prairie View Addition", rows(0)("SubdivX").ToString())
            End Using
        End Sub

        <Fact>
        Public Sub MarriageApplicationsReportListsTheApplicationsOfTheDates()
            Using db = TestDatabase.Create("Jobs_marriage_applications")
                SignInMarriage(db)
                For Each applicant In {New With {.Groom = "Larsen", .Bride = "Nygaard", .Applied = #3/4/2024#}, New With {.Groom = "Later", .Bride = "Later", .Applied = #5/4/2024#}}
                    Dim license = MarriageLicenseModule.Data.MarriageDataFactory.NewLicense()
                    license.ApplicationDate = applicant.Applied
                    license.PartyToLicense(MarriageLicenseModule.Domain.TypeDefinition.MarriagePartyType.Groom).FirstName = "John"
                    license.PartyToLicense(MarriageLicenseModule.Domain.TypeDefinition.MarriagePartyType.Groom).LastName = applicant.Groom
                    license.PartyToLicense(MarriageLicenseModule.Domain.TypeDefinition.MarriagePartyType.Bride).FirstName = "Jane"
                    license.PartyToLicense(MarriageLicenseModule.Domain.TypeDefinition.MarriagePartyType.Bride).LastName = applicant.Bride
                    MarriageLicenseModule.Data.MarriageDataFactory.SaveLicense(license)
                Next
                Dim main = OpenMainWindow()
                Try
                    Dim form As New frmMarriageReportCriteria
                    form.Show(main)
                    form.txtDateStart.Text = "3/1/2024"
                    form.txtDateEnd.Text = "3/31/2024"
                    form.btnPreview.PerformClick()
                    form.Close()
                    Dim text = PreviewText("Marriage Applications Report")

                    Assert.Contains("Larsen", text)
                    Assert.Contains("Nygaard", text)
                    Assert.DoesNotContain("Later", text)
                Finally
                    CloseMainWindow(main)
                End Try
            End Using
        End Sub

        <Fact>
        Public Sub TimeCheckListsTheDaysDocumentsWithTheirTimes()
            Using db = TestDatabase.Create("Jobs_time_check")
                Assert.True(db.LogIn())
                Dim deed = AddInstrument(db, "WD", "Warranty Deed", True)
                AddDocument(db, "2024-000802", #3/4/2024 9:41:00 AM#, deed, "Smith John")
                AddDocument(db, "2024-000801", #3/4/2024 9:15:00 AM#, deed, "Jones Mary")
                AddDocument(db, "2024-000900", #3/5/2024 9:00:00 AM#, deed, "Next Day")

                Dim form As New frmTimeCheckReport
                form.Show()
                form.txtDateStart.Text = "3/4/2024"
                form.btnPreview.PerformClick()
                Dim text = PreviewText("Time Check Preview")

                Assert.Contains("2024-000801", text)
                Assert.Contains("9:41", text)
                Assert.Contains("Warranty Deed", text)
                Assert.DoesNotContain("2024-000900", text)
                Assert.True(text.IndexOf("2024-000801") < text.IndexOf("2024-000802"), "The documents are not in number order.")
            End Using
        End Sub

        <Fact>
        Public Sub CitySubdivisionListFollowsTheSubdivisionOnlyOption()
            Using db = TestDatabase.Create("Jobs_city_sub_list")
                Assert.True(db.LogIn())
                db.Execute("INSERT INTO Cities (CityName) VALUES (?)", "Mandan")
                db.Execute("INSERT INTO Subdivisions (CityID, SubdivisionName, SubCode) VALUES (?, ?, ?)", NewID(db, "Cities", "CityID"), "Prairie View Addition", "PVA")
                Dim main = OpenMainWindow()
                Try
                    main.tbbReportCitySubList.PerformClick()
                    Dim text = PreviewText("City/Subdivision List Preview")
                    Assert.Contains("Mandan", text)
                    Assert.Contains("Prairie View Addition", text)

                    modMain.SetOption("lgl_subdiv_only", "yes")
                    main.tbbReportCitySubList.PerformClick()
                    text = PreviewText("Subdivision List Preview")
                    Assert.Contains("Prairie View Addition", text)
                    Assert.Contains("PVA", text)
                Finally
                    CloseMainWindow(main)
                End Try
            End Using
        End Sub

        <Fact>
        Public Sub PartyLookupListShowsTheCodesAndAddresses()
            Using db = TestDatabase.Create("Jobs_party_lookup_list")
                Assert.True(db.LogIn())
                db.Execute("INSERT INTO PartyLookup (PartyCode, PartyName, Address1, City, State, Zip) VALUES (?, ?, ?, ?, ?, ?)", "FNB", "First National Bank", "1 Bank Plaza", "Fargo", "ND", "58102")
                Dim main = OpenMainWindow()
                Try
                    main.tbbPartyLookupReport.PerformClick()
                    Dim text = PreviewText("Party Lookup Preview")
                    Assert.Contains("FNB", text)
                    Assert.Contains("First National Bank", text)
                    Assert.Contains("Fargo", text)
                Finally
                    CloseMainWindow(main)
                End Try
            End Using
        End Sub

    End Class
End Namespace
