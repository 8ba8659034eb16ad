Imports System.IO
Imports System.Windows.Forms
Imports BrateNo

Namespace Reports
    ''' <summary>
    ''' The program's reports run from their criteria forms or builders on rows made in the database: the
    ''' pages they give must carry those rows and their totals.
    ''' </summary>
    <Collection("Database")>
    Public Class ReportTests

        <Fact>
        Public Sub InstrumentListShowsTheActiveInstrumentsWithTheirBookType()
            Using db = TestDatabase.Create("Reports_instrument_list")
                Assert.True(db.LogIn())
                db.Execute("INSERT INTO BookTypes (TypeName) VALUES (?)", "Official Records")
                AddInstrument(db, "ZQD", "Zebra Quitclaim Deed", True)
                db.Execute("UPDATE Instruments SET BookTypeID = ? WHERE Code = ?", NewID(db, "BookTypes", "BookTypeID"), "ZQD")
                AddInstrument(db, "ZOL", "Zebra Old Lien", False)

                Dim form As New frmInstrumentList
                form.chkIncludeInactive.Checked = False
                form.DoInstrumentReport(True)
                Dim text = PreviewText("Instrument List Preview")

                Assert.Contains("Zebra Quitclaim Deed", text)
                Assert.Contains("Official Records", text)
                Assert.DoesNotContain("Zebra Old Lien", text)
            End Using
        End Sub

        <Fact>
        Public Sub ReceiptReportTotalsTheFeesByAccountAndThePaymentsByType()
            Using db = TestDatabase.Create("Reports_receipt_totals")
                Assert.True(db.LogIn())
                db.Execute("INSERT INTO CashDrawers (Name, Active) VALUES (?, ?)", "Front Counter", True)
                Dim drawer = NewID(db, "CashDrawers", "CashDrawerID")
                db.Execute("INSERT INTO Accounts (AccountNumber, Name, Active, SortOrder, AccountType) VALUES (?, ?, ?, ?, ?)", "100-1", "Recording Fees", True, 1, 1)
                Dim recording = NewID(db, "Accounts", "AccountID")
                db.Execute("INSERT INTO Accounts (AccountNumber, Name, Active, SortOrder, AccountType) VALUES (?, ?, ?, ?, ?)", "200-1", "Technology Surcharge", True, 2, 1)
                Dim surcharge = NewID(db, "Accounts", "AccountID")

                Dim first = AddReceipt(db, "1001", "Receipt", #3/4/2024 10:00:00 AM#, 0, drawer)
                Dim copies = AddItem(db, first, DBNull.Value, "Copies", 12D)
                AddTransaction(db, first, copies, DBNull.Value, recording, -10D, "Charge", "Copies")
                AddTransaction(db, first, copies, DBNull.Value, surcharge, -2D, "Charge", "Copies")
                AddTransaction(db, first, copies, DBNull.Value, recording, 12D, "Check", "Payment", "555")
                Dim second = AddReceipt(db, "1002", "Receipt", #3/4/2024 11:00:00 AM#, 0, drawer)
                Dim search = AddItem(db, second, DBNull.Value, "Search", 20D)
                AddTransaction(db, second, search, DBNull.Value, recording, -20D, "Charge", "Search")
                AddTransaction(db, second, search, DBNull.Value, recording, 20D, "Cash", "Payment")

                ' As frmReceiptReports.DoReceiptReport builds the accrual receipt report with item detail.
                Dim rpt As New rptFNRReceipts
                Dim dummy As New DataTable
                dummy.Columns.Add("Row")
                dummy.Rows.Add(1)
                rpt.DataSource = dummy
                rpt.ShowDetail = True
                rpt.DoAccruals = True
                rpt.CriteriaString = "By Date: 3/4/2024 - 3/4/2024"
                Dim subQuery As New ReceiptSubQueryBuilder
                subQuery.AddOperator("(Receipts.ReceiptDateTime >= '3/4/2024')")
                subQuery.AddOperator("(Receipts.ReceiptDateTime < '3/5/2024')")
                Dim builder As New ReceiptBuilder("Receipt Details")
                builder.SortDate = True
                builder.DetailsOption = "Receipt Item"
                builder.ReceiptSubQuery = subQuery.BuildStatement()
                builder.Report = rpt
                builder.Start()
                rpt.Run()
                Dim text = PageText(rpt.Document)

                ' The receipts with their items and totals.
                Assert.Contains("1001", text)
                Assert.Contains("1002", text)
                Assert.Contains("Copies", text)
                Assert.Contains("$32.00", text)
                ' The fees by account and the payments by type.
                Assert.Contains("Recording Fees", text)
                Assert.Contains("$30.00", text)
                Assert.Contains("Technology Surcharge", text)
                Assert.Contains("$2.00", text)
                Assert.Contains("Check", text)
                Assert.Contains("$12.00", text)
                Assert.Contains("Cash", text)
                Assert.Contains("$20.00", text)
            End Using
        End Sub

        <Fact>
        Public Sub FeeAndReceptionReportListsTheDocumentsWithTheirFeesAndLegals()
            Using db = TestDatabase.Create("Reports_fee_and_reception")
                Assert.True(db.LogIn())
                Dim deed = AddInstrument(db, "WD", "Warranty Deed", True)
                Dim first = AddDocument(db, "2024-000101", #3/4/2024 9:15:00 AM#, deed, "Smith John")
                Dim second = AddDocument(db, "2024-000102", #3/4/2024 9:30:00 AM#, deed, "Jones Mary")
                AddDocument(db, "2024-000200", #3/8/2024 9:30:00 AM#, deed, "Outside Range")
                AddTransaction(db, 0, DBNull.Value, first, DBNull.Value, -15D, "Charge", "Document")
                AddTransaction(db, 0, DBNull.Value, second, DBNull.Value, -30.5D, "Charge", "Document")
                db.Execute("INSERT INTO Legals (DocID, Lot, Block, Legal, Sort) VALUES (?, ?, ?, ?, ?)", first, "7", "3", "North Half", 1)

                Dim form As New frmFeeAndReceptionReport_II
                form.Show()
                form.txtDateStart.Text = "3/4/2024"
                form.txtDateEnd.Text = "3/4/2024"
                form.chkShowLegals.Checked = True
                ' The range finds the two documents (checked first: with none, the form asks whether to
                ' print a blank report and waits for an answer).
                Assert.Equal(2, form.GetDocList().Count)
                form.DoDocReport(True)
                form.Close()
                Dim text = PreviewText("Fee and Reception Preview")

                Assert.Contains("2024-000101", text)
                Assert.Contains("2024-000102", text)
                Assert.DoesNotContain("2024-000200", text)
                Assert.Contains("Smith John", text)
                Assert.Contains("North Half", text)
                Assert.Contains("$15.00", text)
                ' The summary: two documents of two pages each, and their fees.
                Assert.Contains("$45.50", text)
            End Using
        End Sub

        <Fact>
        Public Sub FeeAndReceptionCheckSummaryListsTheChecksOfTheRange()
            Using db = TestDatabase.Create("Reports_fee_check_summary")
                Assert.True(db.LogIn())
                db.Execute("INSERT INTO CashDrawers (Name, Active) VALUES (?, ?)", "Front Counter", True)
                Dim drawer = NewID(db, "CashDrawers", "CashDrawerID")
                AddTransaction(db, AddReceipt(db, "1001", "Receipt", #3/4/2024 10:00:00 AM#, 0, drawer), DBNull.Value, DBNull.Value, DBNull.Value, 12D, "Check", "Payment", "555")
                AddTransaction(db, AddReceipt(db, "1002", "Receipt", #3/9/2024 10:00:00 AM#, 0, drawer), DBNull.Value, DBNull.Value, DBNull.Value, 40D, "Check", "Payment", "888")

                Dim form As New frmFeeAndReceptionReport
                form.Show()
                form.radReceipt.Checked = True
                form.radCheckSummary.Checked = True
                form.txtDateStart.Text = "3/1/2024"
                form.txtDateEnd.Text = "3/5/2024"
                form.btnPreview.PerformClick()
                form.Close()
                Dim text = PreviewText("Check Summary")

                Assert.Contains("By Date: 3/1/2024 - 3/5/2024", text)
                Assert.Contains("555", text)
                Assert.Contains("$12.00", text)
                Assert.DoesNotContain("888", text)
            End Using
        End Sub

        <Fact>
        Public Sub FeeAndReceptionReportKeepsTheChosenOptionsWhenItsWindowIsActivatedAgain()
            Using db = TestDatabase.Create("Reports_fee_activated")
                Assert.True(db.LogIn())
                modMain.SetOptionByUser("fnr_state_doc", modMain.CurrentUser.UserID, "radSummary=True|radShade=True|radLine=False")
                Dim onActivated = GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)

                Dim form As New frmFeeAndReceptionReport_II
                form.Show()
                ' Xvfb has no window manager to activate the window, so Activated is raised here: on showing,
                ' and again when the user comes back to the window after choosing line separators.
                onActivated.Invoke(form, New Object() {EventArgs.Empty})
                Assert.True(form.radShade.Checked)
                form.radLine.Checked = True
                onActivated.Invoke(form, New Object() {EventArgs.Empty})
                Dim lines = form.radLine.Checked
                form.Close()

                Assert.True(lines)
            End Using
        End Sub

        <Fact>
        Public Sub CustomerStatementsShowWhatIsOwedAndThePaymentsOnAccount()
            Using db = TestDatabase.Create("Reports_customer_statement")
                Assert.True(db.LogIn())
                db.Execute("INSERT INTO Customers (Name, Address1, City, State, Zip, Credit, Debit, Active) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
                           "Acme Title", "12 Main St", "Bismarck", "ND", "58501", True, False, True)
                Dim customer = NewID(db, "Customers", "CustomerID")
                Dim deed = AddInstrument(db, "WD", "Warranty Deed", True)
                Dim doc = AddDocument(db, "2024-000301", #3/5/2024 9:00:00 AM#, deed, "Smith John")

                ' A deed charged to the account and copies paid in cash.
                Dim receipt = AddReceipt(db, "3001", "Receipt", #3/5/2024 9:00:00 AM#, customer, 0)
                Dim recorded = AddItem(db, receipt, doc, "Document", 25D)
                AddTransaction(db, receipt, recorded, doc, DBNull.Value, -25D, "Charge", "Document")
                Dim copies = AddItem(db, receipt, DBNull.Value, "Copies", 10D)
                AddTransaction(db, receipt, copies, DBNull.Value, DBNull.Value, -10D, "Charge", "Copies")
                AddTransaction(db, receipt, copies, DBNull.Value, DBNull.Value, 10D, "Cash", "Payment")
                ' A payment on account that nothing has been taken from yet.
                Dim poa = AddReceipt(db, "3002", "POA", #3/6/2024 9:00:00 AM#, customer, 0)
                AddTransaction(db, poa, DBNull.Value, DBNull.Value, DBNull.Value, 100D, "Check", "POA", "777", poa)
                ' A second customer, charged for a search, with no payment on account.
                db.Execute("INSERT INTO Customers (Name, Credit, Debit, Active) VALUES (?, ?, ?, ?)", "Baker Abstract", True, False, True)
                Dim baker = AddReceipt(db, "3003", "Receipt", #3/7/2024 9:00:00 AM#, NewID(db, "Customers", "CustomerID"), 0, "Baker Abstract")
                AddTransaction(db, baker, AddItem(db, baker, DBNull.Value, "Search", 7.5D), DBNull.Value, DBNull.Value, -7.5D, "Charge", "Search")

                Dim form As New frmCustomerStatement
                form.Show()
                form.dtStart.DateTime = #3/1/2024#
                form.dtEnd.DateTime = #3/31/2024#
                ' The summary statement of all items, with their parties.
                form.radSummary.Checked = True
                form.chkOutstanding.Checked = False
                form.chkShowParties.Checked = True
                For Each item As ListViewItem In form.lvCustomers.Items
                    item.Checked = True
                Next
                form.DoStatement()
                form.Close()
                Dim text = PreviewText("Customer Statement")

                Assert.Contains("Acme Title", text)
                Assert.Contains("2024-000301", text)
                Assert.Contains("Smith John", text)
                Assert.Contains("Copies", text)
                Assert.Contains("3002", text)
                ' Fees of $35.00, of which the charged deed is still owed; the POA is unused.
                Assert.Contains("$35.00", text)
                Assert.Contains("$25.00", text)
                Assert.Contains("$100.00", text)
                Assert.Contains("Baker Abstract", text)
                Assert.Contains("$7.50", text)
            End Using
        End Sub

        <Fact>
        Public Sub TurnAroundTimeReportAveragesTheWorkingDaysToReturn()
            Using db = TestDatabase.Create("Reports_turn_around")
                Assert.True(db.LogIn())
                Dim deed = AddInstrument(db, "WD", "Warranty Deed", True)
                ' Monday to Wednesday: 2 working days. Friday to the Monday a week later: 6.
                Dim first = AddDocument(db, "2024-000401", #3/4/2024 9:00:00 AM#, deed, "Smith John")
                db.Execute("UPDATE Documents SET DateReturned = ? WHERE DocID = ?", #3/6/2024#, first)
                Dim second = AddDocument(db, "2024-000402", #3/8/2024 9:00:00 AM#, deed, "Jones Mary")
                db.Execute("UPDATE Documents SET DateReturned = ? WHERE DocID = ?", #3/18/2024#, second)
                AddDocument(db, "2024-000403", #3/5/2024 9:00:00 AM#, deed, "Not Back")

                Dim form As New frmTurnAroundTimeReport
                form.Show()
                form.txtDateStart.Text = "3/1/2024"
                form.txtDateEnd.Text = "3/31/2024"
                Assert.Equal(2, form.GetDocList().Count)
                form.DoDetailReport(True)
                form.Close()
                Dim text = PreviewText("Turn Around Time Report Preview")

                Assert.Contains("2024-000401", text)
                Assert.Contains("2024-000402", text)
                Assert.Contains("4.00", text)
                ' The document not yet returned follows on pages of its own.
                Assert.Contains("Documents Not Yet Returned", text)
                Assert.Contains("2024-000403", text)

                ' The summary, previewed twice from the form, which hides after each preview and is shown again:
                ' both times 8 working days over 2 documents.
                form = New frmTurnAroundTimeReport
                form.Show()
                form.txtDateStart.Text = "3/1/2024"
                form.txtDateEnd.Text = "3/31/2024"
                form.radSubtotal.Checked = True
                For Each run In {1, 2}
                    form.btnPreview.PerformClick()
                    Assert.False(form.Visible)
                    text = PreviewText("Turn Around Time Summary Preview")
                    Assert.Contains("4.00", text)
                    Assert.DoesNotContain("8.00", text)
                    ' Xvfb has no window manager to activate the shown window, so Activated is raised here.
                    form.Show()
                    GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form, New Object() {EventArgs.Empty})
                Next

                ' With no document in the dates, the form stays open to change them.
                form.txtDateStart.Text = "1/1/2020"
                form.txtDateEnd.Text = "1/31/2020"
                Using answers As New Dialogs
                    answers.Press("", "OK")
                    form.btnPreview.PerformClick()
                    answers.AllAnswered()
                End Using
                Assert.True(form.Visible)
                Assert.True(form.btnPreview.Enabled)
                form.Close()
            End Using
        End Sub

    End Class
End Namespace
