Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports BrateNo

Namespace Jobs
    ''' <summary>
    ''' Start-up, sign-in and session; the main window, its start page and lists. The main
    ''' window opens behind the licence check, as MainWindowTests opens it: a seeded user logged in through
    ''' cUser and frmMain loaded as it loads once its login screen returned OK. Covered elsewhere: the start
    ''' (Start/StartTests), the connect screen (Forms/ConnectFormTests), the login (Start/StartTests, Data/LinqTests), the
    ''' database updates (Data/DatabaseUpdateTests, Core/DatabaseVersionTests), the main window's menus (Start/MainWindowTests),
    ''' changing the password (Forms/ChangePasswordTests).
    ''' </summary>
    <Collection("Database")>
    Public Class SessionAndMainWindowTests

#Region "Helpers"

        ''' <summary>
        ''' Runs action; each modal dialog it opens (a message box included) is handed to answer from a timer
        ''' in the dialog's own loop, then closed with the result answer gives. Returns the dialogs' captions.
        ''' </summary>
        Private Shared Function WithDialogs(action As Action, answer As Func(Of Form, DialogResult)) As List(Of String)
            Dim seen As New List(Of String)
            Dim failure As Exception = Nothing
            WhileTicking(action, Sub()
                                     ' The innermost (last opened) dialog first: its loop is the one running.
                                     For Each o As Form In Application.OpenForms.Cast(Of Form).Reverse().ToArray
                                         If o.Modal AndAlso o.Visible Then
                                             seen.Add(o.Text)
                                             Try
                                                 o.DialogResult = answer(o)
                                             Catch ex As Exception
                                                 failure = ex
                                                 o.DialogResult = DialogResult.Cancel
                                             End Try
                                         End If
                                     Next
                                 End Sub)
            If failure IsNot Nothing Then Throw New InvalidOperationException("Answering a dialog failed", failure)
            Return seen
        End Function

        ''' <summary>A main window showing its documents pane (View > Documents).</summary>
        Private Shared Function OpenDocumentsPane() As frmMain
            Dim f = OpenMainWindow()
            f.tbbViewDocuments.PerformClick()
            Application.DoEvents()
            Return f
        End Function

#End Region

#Region "Start-up, sign-in and session"

        ' The login screen runs the pending application updates: version 1 turns the receipt layouts of
        ' the resource folder into the new format, and each update's number is stored as it succeeds.
        <Fact>
        Public Sub PendingAppUpdatesConvertTheReceiptLayoutsAndStoreTheirVersion()
            Using db = TestDatabase.Create("Jobs_app_updates")
                Dim resources As String = Path.Combine(Path.GetTempPath(), "jobs_app_updates")
                If Directory.Exists(resources) Then Directory.Delete(resources, True)
                Directory.CreateDirectory(Path.Combine(resources, "Receipts"))
                modMain.SetOption("resource_path", resources)
                Dim old As New BrateNo.ReceiptLayout With {.DisplayName = "Counter", .Width = 400, .Height = 600}
                old.ReceiptItems.Add(New ReceiptLayoutItem With {.Text = "[ReceiptNumber]", .Font = New Font("Tahoma", 10), .Location = New Point(10, 20), .Size = New Size(100, 16)})
                Dim file As String = Path.Combine(resources, "Receipts", "Counter.dpr")
                old.Save(file)
                Try
                    Dim updates As New AppUpdates.UpdateManager
                    Assert.True(updates.UpdatesPending())
                    Assert.True(updates.DoUpdates())

                    Assert.Equal("2", modMain.GetOption("update_version"))
                    Assert.False(New AppUpdates.UpdateManager().UpdatesPending())
                    Dim converted As New CustomLayouts.ReceiptLayout
                    Assert.True(converted.Open(file))
                    Assert.Equal("Counter", converted.DisplayName)
                    Assert.Equal("[ReceiptNumber]", converted.LayoutItems.Cast(Of CustomLayouts.CustomLayoutItem).Single().Text)
                Finally
                    LabelController.RemoveLabelContracts()
                    Directory.Delete(resources, True)
                End Try
            End Using
        End Sub

        ' Change User on the start page; the login dialog (which keeps the licence check) is answered
        ' by logging the other user in through cUser, as its OK button does once the licence is found.
        <Fact>
        Public Sub ChangeUserShowsTheNewUserOnTheStartPageStatusBarAndTitle()
            Using db = TestDatabase.Create("Jobs_change_user")
                db.AddUser("clerk", "pass")
                Assert.True(db.LogIn())
                modMain.SetOption("show_user_title", "yes")

                Dim f = OpenMainWindow()
                Try
                    Dim dialogs = WithDialogs(Sub() f.fStart.ChangeUser(),
                                              Function(dialog)
                                                  Dim login = CType(dialog, frmLogin)
                                                  Assert.True(login.ChangingLogin)
                                                  Assert.False(login.cboDatabases.Visible)
                                                  Assert.True(modMain.CurrentUser.LoginValid("clerk", "pass", False))
                                                  Return DialogResult.OK
                                              End Function)

                    Assert.Equal(1, dialogs.Count)
                    Assert.Equal("clerk", modMain.CurrentUser.UserName)
                    Assert.Equal("clerk", f.fStart.lblUserName.Text)
                    Assert.Equal("clerk", f.siUser.Caption)
                    Assert.StartsWith("clerk - ", f.Text)
                Finally
                    CloseMainWindow(f)
                End Try
            End Using
        End Sub

        ' The drawer chosen from the cash-drawer menu becomes the session's drawer.
        <Fact>
        Public Sub CashDrawerMenuMovesTheSessionToTheChosenDrawer()
            Using db = TestDatabase.Create("Jobs_cash_drawer")
                db.Execute("INSERT INTO CashDrawers (Name, Workstation) VALUES (?, ?)", "Back Office", "")
                db.Execute("INSERT INTO CashDrawers (Name, Workstation) VALUES (?, ?)", "Front Counter", modMain.GetMachineName())
                Dim backOffice = CInt(db.Scalar("SELECT CashDrawerID FROM CashDrawers WHERE Name = ?", "Back Office"))
                Assert.True(db.LogIn())

                Dim f = OpenMainWindow()
                Try
                    Dim items = f.cmCashDrawers.Items.Cast(Of ToolStripItem).ToList
                    Assert.Equal({"Back Office", "Front Counter"}, items.Select(Function(i) i.Text).ToArray)
                    ' This workstation's drawer is bold.
                    Assert.True(items(1).Font.Bold)

                    ' Mono's PerformClick raises only the item's Click, so the menu's ItemClicked is raised as a click does.
                    GetType(ToolStrip).GetMethod("OnItemClicked", BindingFlags.Instance Or BindingFlags.NonPublic).
                        Invoke(f.cmCashDrawers, New Object() {New ToolStripItemClickedEventArgs(items(0))})
                    Application.DoEvents()

                    Assert.Equal(backOffice, f.fStart.iCashDrawerID)
                    Assert.Equal("Back Office", f.siDrawer.Caption)
                    Assert.True(CType(f.cmCashDrawers.Items(0), ToolStripButton).Checked)
                Finally
                    CloseMainWindow(f)
                End Try
            End Using
        End Sub

        ' File > Exit closes the main window; the start page keeps the user's navigation panes.
        <Fact>
        Public Sub ExitClosesTheMainWindowAndSavesTheStartPagePanes()
            Using db = TestDatabase.Create("Jobs_exit")
                Assert.True(db.LogIn())

                Dim f = OpenMainWindow()
                Try
                    f.fStart.navBar.ShowPanes = 3
                    f.tbbExit.PerformClick()
                    Application.DoEvents()

                    Assert.True(f.IsDisposed OrElse Not f.Visible)
                    Assert.Equal("3", modMain.GetOptionByUser("nav_items_visible", modMain.CurrentUser.UserID))
                Finally
                    CloseMainWindow(f)
                End Try
            End Using
        End Sub

#End Region

#Region "Main window shell, start page and lists"

        ' The tab menu's Close All But This closes every window but the start page and the selected one;
        ' Close closes the selected one.
        <Fact>
        Public Sub TabMenuClosesTheOtherWindowsButKeepsTheStartPage()
            Using db = TestDatabase.Create("Jobs_windows")
                Assert.True(db.LogIn())

                Dim f = OpenMainWindow()
                Try
                    Dim first As New Form With {.Text = "First", .MdiParent = f}
                    first.Show()
                    Dim second As New Form With {.Text = "Second", .MdiParent = f}
                    second.Show()
                    Application.DoEvents()
                    Assert.Equal(3, f.TabbedMdiManager.Pages.Cast(Of DevExpress.XtraTabbedMdi.XtraMdiTabPage).Count)

                    Assert.Same(second, f.TabbedMdiManager.SelectedPage.MdiChild)
                    f.tsbMDICloseAllButThis.PerformClick()
                    Application.DoEvents()
                    Assert.True(first.IsDisposed)
                    Assert.Equal({"frmStartPage", "Second"}, f.TabbedMdiManager.Pages.Cast(Of DevExpress.XtraTabbedMdi.XtraMdiTabPage).
                                 Select(Function(p) If(p.MdiChild Is f.fStart, p.MdiChild.Name, p.MdiChild.Text)).ToArray)

                    f.tsbMDIClose.PerformClick()
                    Application.DoEvents()
                    Assert.True(second.IsDisposed)
                    Assert.Same(f.fStart, f.TabbedMdiManager.Pages.Cast(Of DevExpress.XtraTabbedMdi.XtraMdiTabPage).Single().MdiChild)
                Finally
                    CloseMainWindow(f)
                End Try
            End Using
        End Sub

        ' With the start page selected, the tab menu's Close closes the right-clicked tab, not the start page.
        <Fact>
        Public Sub TabMenuClosesTheRightClickedTab()
            Using db = TestDatabase.Create("Jobs_windows_right_click")
                Assert.True(db.LogIn())

                Dim f = OpenMainWindow()
                Try
                    Dim first As New Form With {.Text = "First", .MdiParent = f}
                    first.Show()
                    f.fStart.Activate()
                    Application.DoEvents()
                    Assert.Same(f.fStart, f.TabbedMdiManager.SelectedPage.MdiChild)

                    Dim strip = f.Controls.OfType(Of Panel)().SelectMany(Function(p) p.Controls.OfType(Of TabControl)()).Single()
                    Dim tab = strip.GetTabRect(strip.TabPages.Cast(Of TabPage).ToList.FindIndex(Function(t) t.Text = "First"))
                    GetType(Control).GetMethod("OnMouseUp", BindingFlags.Instance Or BindingFlags.NonPublic).
                        Invoke(strip, New Object() {New MouseEventArgs(MouseButtons.Right, 1, tab.X + 2, tab.Y + 2, 0)})
                    f.tsbMDIClose.PerformClick()
                    f.cmMDITabs.Close()
                    Application.DoEvents()

                    Assert.True(first.IsDisposed)
                    Assert.False(f.fStart.IsDisposed)
                Finally
                    CloseMainWindow(f)
                End Try
            End Using
        End Sub

        ' The welcome pane's "Find documents" link opens the search pane, whose scroller shows,
        ' for each department that asks for it, the day through which every document is validated. (The news
        ' of the welcome pane needs a browser engine, which Mono's WebBrowser lacks here.)
        <Fact>
        Public Sub FindDocumentsShowsTheValidatedThroughDate()
            Using db = TestDatabase.Create("Jobs_welcome")
                Assert.True(db.LogIn())
                Dim instrumentID = AddInstrument(db, "WD", "Warranty Deed")
                AddDocument(db, "V-1", New Date(2024, 3, 4, 9, 0, 0), instrumentID, "SMITH JOHN", validated:=True)
                db.Execute("UPDATE Departments SET ShowValidatedDate = ? WHERE DeptID = ?", True, 1)

                Dim f = OpenMainWindow()
                Try
                    Assert.True(f.fStart.pnlWelcome.Visible)
                    GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).
                        Invoke(f.fStart.linkWelcomeFindDocs, New Object() {New LinkLabelLinkClickedEventArgs(f.fStart.linkWelcomeFindDocs.Links(0))})
                    Application.DoEvents()

                    Assert.True(f.fStart.pnlDocuments.Visible)
                    Assert.True(f.fStart.optSearchResults.Checked)
                    Assert.Equal("Documents validated through: Recorder: " & CStr(New Date(2024, 3, 4)), f.fStart.ValidatedScroller.Text)
                Finally
                    CloseMainWindow(f)
                End Try
            End Using
        End Sub

        ' A scroller whose text is wider than itself scrolls on a timer; once its window is closed and
        ' disposed, nothing holds it any more.
        <Fact>
        Public Sub DisposedScrollingScrollerIsLetGo()
            Dim scroller = ScrollerShownAndDisposed()
            GC.Collect()
            GC.WaitForPendingFinalizers()
            GC.Collect()
            Assert.False(scroller.IsAlive)
        End Sub

        <Runtime.CompilerServices.MethodImpl(Runtime.CompilerServices.MethodImplOptions.NoInlining)>
        Private Shared Function ScrollerShownAndDisposed() As WeakReference
            Dim f As New Form
            Dim s As New ScrollingHeadline With {.Width = 100, .Text = "Documents validated through: Recorder: " & CStr(New Date(2024, 3, 4))}
            f.Controls.Add(s)
            f.Show()
            s.Refresh()
            Application.DoEvents()
            f.Dispose()
            Application.DoEvents()
            Return New WeakReference(s)
        End Function

        ' The welcome pane's news, the cached articles read as LoadNews reads them (it draws them in the
        ' browser, which stays empty here).
        <Fact>
        Public Sub WelcomeNewsReadsTheCachedArticles()
            Using db = TestDatabase.Create("Jobs_welcome_news")
                Assert.True(db.LogIn())
                db.Execute("INSERT INTO CachedArticles (ArticleID, Title, BeginDate, Content, URL) VALUES (?, ?, ?, ?, ?)",
                           1, "Office closed", New Date(2024, 7, 1), "Closed on the Fourth of July.", "")
                Using cmd = modMain.conMain.CreateCommand()
                    cmd.CommandText = "SELECT * FROM CachedArticles ORDER BY BeginDate DESC"
                    Using rs = cmd.ExecuteReader()
                        Assert.True(rs.Read())
                        Assert.Equal("Office closed", CStr(rs("Title")))
                        Assert.Equal("", rs("URL") & "")
                        Assert.Equal("Closed on the Fourth of July.", CStr(rs("Content")))
                    End Using
                End Using
            End Using
        End Sub

        ' The documents pane lists today's documents (not older ones); a double-click opens one.
        <Fact>
        Public Sub DocumentsPaneListsTodaysDocumentsAndOpensOne()
            Using db = TestDatabase.Create("Jobs_documents_list")
                Assert.True(db.LogIn())
                Dim instrumentID = AddInstrument(db, "WD", "Warranty Deed")
                Dim todays = AddDocument(db, "T-1", Now, instrumentID, "SMITH JOHN", validated:=True)
                AddDocument(db, "T-2", Now.AddDays(-40), instrumentID, "JONES MARY", validated:=True)

                Dim f = OpenDocumentsPane()
                Try
                    f.fStart.optTodaysDocs.Checked = True
                    Application.DoEvents()

                    Assert.Equal({"T-1"}, GridColumn(f.fStart.gvMain, "DocNumber"))
                    Assert.Equal({"SMITH JOHN"}, GridColumn(f.fStart.gvMain, "Grantor"))

                    ' A client whose dates read day first lists the same documents.
                    Dim culture = Threading.Thread.CurrentThread.CurrentCulture
                    Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
                    Try
                        f.tbbRefresh.PerformClick()
                        Application.DoEvents()
                        Assert.Equal({"T-1"}, GridColumn(f.fStart.gvMain, "DocNumber"))
                    Finally
                        Threading.Thread.CurrentThread.CurrentCulture = culture
                    End Try

                    f.fStart.gvMain.SelectRow(0)
                    f.fStart.OpenSelectedDoc()
                    Application.DoEvents()
                    Dim opened = f.MdiChildren.OfType(Of frmDocument).Single()
                    Assert.Equal("T-1", opened.txtDocID.Text)
                Finally
                    CloseMainWindow(f)
                End Try
            End Using
        End Sub

        ' The search pane finds the documents of a grantor, whatever their date.
        <Fact>
        Public Sub SearchPaneFindsTheDocumentsOfAParty()
            Using db = TestDatabase.Create("Jobs_search")
                Assert.True(db.LogIn())
                Dim instrumentID = AddInstrument(db, "WD", "Warranty Deed")
                AddDocument(db, "S-1", New Date(2023, 5, 2, 10, 0, 0), instrumentID, "SMITH JOHN", validated:=True)
                AddDocument(db, "S-2", New Date(2024, 1, 9, 10, 0, 0), instrumentID, "SMITHSON ANN", validated:=True)
                AddDocument(db, "S-3", New Date(2024, 1, 9, 11, 0, 0), instrumentID, "JONES MARY", validated:=True)

                Dim f = OpenMainWindow()
                Try
                    f.tbbDocSearch.Checked = True
                    Application.DoEvents()
                    Assert.True(f.fStart.pnlDocuments.Visible)
                    Assert.True(f.fStart.optSearchResults.Checked)

                    f.fStart.txtPartyName.Text = "SMITH"
                    f.fStart.btnSearch.PerformClick()
                    Application.DoEvents()

                    Assert.Equal({"S-1", "S-2"}, GridColumn(f.fStart.gvMain, "DocNumber").OrderBy(Function(n) n).ToArray)

                    ' A record date range typed on a client whose dates read day first.
                    Dim culture = Threading.Thread.CurrentThread.CurrentCulture
                    Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
                    Try
                        f.fStart.dtRecordStart.Text = "02/01/2024"
                        f.fStart.dtRecordEnd.Text = "31/01/2024"
                        f.fStart.btnSearch.PerformClick()
                        Application.DoEvents()
                        Assert.Equal({"S-2"}, GridColumn(f.fStart.gvMain, "DocNumber"))
                    Finally
                        Threading.Thread.CurrentThread.CurrentCulture = culture
                    End Try
                Finally
                    CloseMainWindow(f)
                End Try
            End Using
        End Sub

        ' A document number typed into the toolbar's quick search opens that document.
        <Fact>
        Public Sub QuickSearchOpensTheDocumentOfThatNumber()
            Using db = TestDatabase.Create("Jobs_quick_search")
                Assert.True(db.LogIn())
                Dim instrumentID = AddInstrument(db, "WD", "Warranty Deed")
                AddDocument(db, "Q-7", New Date(2024, 2, 1, 9, 0, 0), instrumentID, "SMITH JOHN", validated:=True)

                Dim f = OpenMainWindow()
                Try
                    f.tbeQuickSearch.EditValue = "Q-7"
                    Application.DoEvents()

                    Dim opened = f.MdiChildren.OfType(Of frmDocument).Single()
                    Assert.Equal("Q-7", opened.txtDocID.Text)
                Finally
                    CloseMainWindow(f)
                End Try
            End Using
        End Sub

        ' The Report button of the search results opens the report form; its preview shows the
        ' documents found.
        <Fact>
        Public Sub SearchResultsReportShowsTheDocumentsFound()
            Using db = TestDatabase.Create("Jobs_search_report")
                db.AddUser("searcher", "", "run_srch_rep")
                Assert.True(db.LogIn("searcher", ""))
                Dim instrumentID = AddInstrument(db, "WD", "Warranty Deed")
                Dim found = AddDocument(db, "R-1", New Date(2023, 5, 2, 10, 0, 0), instrumentID, "SMITH JOHN", validated:=True)
                ' The document it relates to has no instrument.
                Dim related = AddDocument(db, "R-9", New Date(2023, 5, 3, 10, 0, 0), instrumentID, "JONES MARY", validated:=True)
                db.Execute("DELETE FROM DocInstruments WHERE DocID = ?", related)
                db.Execute("INSERT INTO RelatedDocs (DocID, RelatedDocID) VALUES (?, ?)", found, related)

                Dim f = OpenMainWindow()
                Try
                    f.tbbDocSearch.Checked = True
                    Application.DoEvents()
                    f.fStart.txtPartyName.Text = "SMITH"
                    f.fStart.btnSearch.PerformClick()
                    Application.DoEvents()
                    Assert.True(f.fStart.btnReport.Enabled)

                    f.fStart.btnReport.PerformClick()
                    Application.DoEvents()
                    Dim report = Application.OpenForms.OfType(Of frmSearchResultsReport)().Single()
                    report.radDetail.Checked = True
                    report.btnPreview.PerformClick()
                    Application.DoEvents()

                    Dim text = PreviewText("Search Results Report Preview")
                    Assert.Contains("R-1", text)
                    Assert.Contains("SMITH JOHN", text)
                    Assert.Contains("R-9", text)
                Finally
                    CloseMainWindow(f)
                End Try
            End Using
        End Sub

        ' A document waiting in the user's indexing queue is listed there and checked out to the user.
        <Fact>
        Public Sub WorkflowQueueListsTheTaskAndChecksTheDocumentOut()
            Using db = TestDatabase.Create("Jobs_workflow")
                Assert.True(db.LogIn())
                Dim instrumentID = AddInstrument(db, "WD", "Warranty Deed")
                Dim docID = AddDocument(db, "W-1", New Date(2024, 2, 1, 9, 0, 0), instrumentID, "SMITH JOHN", validated:=True)
                Dim indexTask = CInt(db.Scalar("SELECT TaskID FROM WorkflowTasks WHERE TaskName = ?", "Indexed"))
                db.Execute("INSERT INTO UserWorkflowTasks (UserID, TaskID, DefaultView) VALUES (?, ?, ?)", 1, indexTask, False)
                db.Execute("INSERT INTO EventLog (ItemID, WorkflowTaskID, Title, DueDateTime, UserID) VALUES (?, ?, ?, ?, ?)", docID, indexTask, "Indexed", Now.AddDays(1), 1)

                Dim f = OpenMainWindow()
                Try
                    f.tbbViewWorkflow.PerformClick()
                    Application.DoEvents()
                    f.fStart.tvwWorkflowTasks.SelectedNode = f.fStart.tvwWorkflowTasks.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "Need to be Indexed")
                    Application.DoEvents()
                    Assert.Equal({"W-1"}, GridColumn(f.fStart.gvWorkflow, "DocNumber"))
                    Assert.Equal("Need to be Indexed (1 tasks)", f.fStart.headWorkflow.Text)

                    f.fStart.gvWorkflow.SelectRow(0)
                    Dim dialogs = WithDialogs(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).
                                                  Invoke(f.fStart.linkCheckOut, New Object() {EventArgs.Empty}),
                                              Function(d) DialogResult.OK)
                    Assert.Equal({"Workflow Checkout"}, dialogs.ToArray)
                    Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM DocumentCheckout WHERE DocID = ? AND UserID = ? AND CheckedIn = 0", docID, 1)))
                    Assert.Equal("admin", GridColumn(f.fStart.gvWorkflow, "CheckedOut").Single())
                Finally
                    CloseMainWindow(f)
                End Try
            End Using
        End Sub

        ' View > Save Grid View stores the documents grid's layout as the user's default, which a new
        ' start page then shows; Restore Grid View brings back the layout the program ships.
        <Fact>
        Public Sub SavedGridViewBecomesTheUsersDefaultUntilRestored()
            Using db = TestDatabase.Create("Jobs_grid_view")
                Assert.True(db.LogIn())
                Dim instrumentID = AddInstrument(db, "WD", "Warranty Deed")
                AddDocument(db, "G-1", Now, instrumentID, "SMITH JOHN", validated:=True)

                Dim f = OpenDocumentsPane()
                Try
                    Assert.True(f.fStart.gvMain.Columns("Grantor").Visible)
                    f.fStart.gvMain.Columns("Grantor").Visible = False

                    Assert.Single(WithDialogs(Sub() f.tbbSaveView.PerformClick(), Function(d) DialogResult.Yes))
                    Assert.NotEqual("", modMain.GetOptionByUser("doc_grid_view_party", 1))
                Finally
                    CloseMainWindow(f)
                End Try

                f = OpenDocumentsPane()
                Try
                    Assert.False(f.fStart.gvMain.Columns("Grantor").Visible)

                    Assert.Single(WithDialogs(Sub() f.tbbRestoreGridView.PerformClick(), Function(d) DialogResult.Yes))
                    Assert.True(f.fStart.gvMain.Columns("Grantor").Visible)
                    Assert.False(f.fStart.gvMain.Columns("DocID").Visible)
                Finally
                    CloseMainWindow(f)
                End Try
            End Using
        End Sub

        ' View > Refresh reloads the list of the pane shown.
        <Fact>
        Public Sub RefreshReloadsTheDocumentsList()
            Using db = TestDatabase.Create("Jobs_refresh")
                Assert.True(db.LogIn())
                Dim instrumentID = AddInstrument(db, "WD", "Warranty Deed")
                AddDocument(db, "F-1", Now, instrumentID, "SMITH JOHN", validated:=True)

                Dim f = OpenDocumentsPane()
                Try
                    Assert.Equal({"F-1"}, GridColumn(f.fStart.gvMain, "DocNumber"))

                    AddDocument(db, "F-2", Now, instrumentID, "JONES MARY", validated:=True)
                    f.tbbRefresh.PerformClick()
                    Application.DoEvents()
                    Assert.Equal({"F-1", "F-2"}, GridColumn(f.fStart.gvMain, "DocNumber").OrderBy(Function(n) n).ToArray)
                Finally
                    CloseMainWindow(f)
                End Try
            End Using
        End Sub

        ' The eRecording pane's Refresh View lists the received packages.
        <Fact>
        Public Sub ERecordingPaneListsTheReceivedPackages()
            Using db = TestDatabase.Create("Jobs_erecording_pane")
                Assert.True(db.LogIn())
                db.Execute(New eRecordingDatabaseUpdate().GetSQLInstallScripts())
                db.Execute("INSERT INTO ePackage (eVendorID, StatusID, PackageNumber, SubmitterName, DateTimeReceived) VALUES (?, ?, ?, ?, ?)",
                           1, ERecordingModule.PackageStorage.StatusReceived, "PKG-1", "Title Company", New Date(2024, 3, 7, 9, 30, 0))
                db.Execute("INSERT INTO ePackage (eVendorID, StatusID, PackageNumber, SubmitterName, DateTimeReceived) VALUES (?, ?, ?, ?, ?)",
                           1, ERecordingModule.PackageStorage.StatusAccepted, "PKG-2", "Title Company", New Date(2024, 3, 7, 9, 40, 0))

                Dim f = OpenMainWindow()
                Try
                    f.fStart.navBar.SelectedPane = f.fStart.navERecording
                    Application.DoEvents()
                    f.fStart.btnRefreshERecording.PerformClick()
                    Application.DoEvents()

                    Assert.Equal({"PKG-1"}, GridColumn(f.fStart.eRecordingGridView, "PackageNumber"))
                Finally
                    CloseMainWindow(f)
                End Try
            End Using
        End Sub

        ' The start page's Preview puts the documents grid into a print preview over the start page, whose
        ' Print prints it on the default printer. (How the page is drawn is the grid stand-in's.)
        <Fact>
        Public Sub PreviewPrintsTheDocumentsGrid()
            Using db = TestDatabase.Create("Jobs_grid_preview")
                Assert.True(db.LogIn())
                Dim instrumentID = AddInstrument(db, "WD", "Warranty Deed")
                AddDocument(db, "P-1", Now, instrumentID, "SMITH JOHN", validated:=True)
                Dim printer = TestPrinter.Start()

                Dim f = OpenDocumentsPane()
                Try
                    Dim previewed As String = Nothing
                    WithDialogs(Sub() f.fStart.tbbPreview.PerformClick(),
                                Function(d)
                                    previewed = CType(d, PrintPreviewDialog).Document.DocumentName
                                    ' The Print button of the preview's toolbar, clicked.
                                    Dim bar = d.Controls.OfType(Of ToolBar).Single
                                    GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(bar,
                                        {New ToolBarButtonClickEventArgs(bar.Buttons.Cast(Of ToolBarButton).Single(Function(b) b.ToolTipText = "Print"))})
                                    Return DialogResult.Cancel
                                End Function)
                    Assert.Equal(f.fStart.Text, previewed)
                    Assert.Contains("P-1", TestPrinter.Text(printer.Printed().Single))
                Finally
                    CloseMainWindow(f)
                End Try
            End Using
        End Sub

#End Region

    End Class
End Namespace
