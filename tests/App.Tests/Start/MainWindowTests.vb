Imports System.Reflection
Imports System.Windows.Forms
Imports BrateNo

Namespace Start
    ''' <summary>
    ''' The main window behind the licence check: a seeded user logged in through cUser, and frmMain
    ''' loaded as it loads once its login screen has returned OK (which it does only with a licence).
    ''' </summary>
    <Collection("Database")>
    Public Class MainWindowTests

        ' Clicks the item and gives back the form of that type it opened. A dialog is closed from a
        ' timer in its own message loop, so that the click returns.
        Private Shared Function FormOpenedBy(item As DevExpress.XtraBars.BarItem, formType As Type) As Form
            Dim opened As Form = Nothing
            WhileTicking(Sub() item.PerformClick(),
                         Sub()
                             For Each o As Form In Application.OpenForms.Cast(Of Form).ToArray
                                 If formType.IsInstanceOfType(o) AndAlso o.Modal Then
                                     opened = o
                                     o.Close()
                                 End If
                             Next
                         End Sub, 200)
            If opened Is Nothing Then
                opened = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(o) formType.IsInstanceOfType(o))
                If opened IsNot Nothing Then opened.Close()
            End If
            Return opened
        End Function

        <Fact>
        Public Sub AfterLoginShowsTheUserInTheTitleStatusBarAndStartPage()
            Using db = TestDatabase.Create("Start_after_login")
                Assert.True(db.LogIn())
                modMain.SetOption("show_user_title", "yes")
                modMain.SetOption("show_dept_title", "yes")

                Dim product As String = Nothing
                Dim f = OpenMainWindow(product)
                Try
                    ' A maximised child's caption may follow the title.
                    Assert.StartsWith("admin [Recorder] - " & product, f.Text)
                    Assert.Equal("Administrator", f.siUser.Caption)
                    Assert.Equal("Recorder", f.siDept.Caption)
                    Assert.Equal("Administrator", f.fStart.lblUserName.Text)
                    Assert.Equal("Recorder", f.fStart.lblDepartment.Text)
                    ' No cash drawer is chosen yet, so Pay and Refund on Account stay disabled.
                    Assert.False(f.tbbNewPOA.Enabled)
                    Assert.False(f.tbbNewROA.Enabled)
                    Assert.True(f.fStart.pnlWelcome.Visible)
                Finally
                    CloseMainWindow(f)
                End Try
            End Using
        End Sub

        <Fact>
        Public Sub DepartmentMenuSwitchesToAnotherOfTheUsersDepartments()
            Using db = TestDatabase.Create("Start_departments")
                db.Execute("INSERT INTO Departments (DeptName, Active) VALUES (?, ?)", "Treasurer", True)
                db.Execute("INSERT INTO UserDept (UserID, DeptID, [Default]) VALUES (?, ?, ?)", 1, db.Scalar("SELECT DeptID FROM Departments WHERE DeptName = ?", "Treasurer"), False)
                db.Execute("INSERT INTO Departments (DeptName, Active) VALUES (?, ?)", "Not Mine", True)
                Assert.True(db.LogIn())

                Dim f = OpenMainWindow()
                Try
                    Dim items = f.cmDepts.Items.Cast(Of ToolStripItem).ToList
                    Assert.Equal({"Recorder", "Treasurer"}, items.Select(Function(i) i.Text).ToArray)
                    Assert.True(CType(items(0), ToolStripButton).Checked)

                    ' A click on a menu item ends in the menu's ItemClicked; Mono's PerformClick
                    ' raises only the item's Click.
                    f.siDept.PerformClick()
                    Application.DoEvents()
                    GetType(ToolStrip).GetMethod("OnItemClicked", BindingFlags.Instance Or BindingFlags.NonPublic).
                        Invoke(f.cmDepts, New Object() {New ToolStripItemClickedEventArgs(items(1))})
                    Application.DoEvents()

                    Assert.Equal("Treasurer", modMain.CurrentUser.CurrentDept)
                    Assert.Equal("Treasurer", f.siDept.Caption)
                    Assert.Equal("Treasurer", f.fStart.lblDepartment.Text)
                    Assert.True(CType(f.cmDepts.Items(1), ToolStripButton).Checked)
                    Assert.False(CType(f.cmDepts.Items(0), ToolStripButton).Checked)
                Finally
                    CloseMainWindow(f)
                End Try
            End Using
        End Sub

        <Fact>
        Public Sub ReceiptLoginShowsTodaysReceiptsOfTheUsersDepartmentsAndPayments()
            Using db = TestDatabase.Create("Start_receipts")
                db.Execute("INSERT INTO Departments (DeptName, Active) VALUES (?, ?)", "Not Mine", True)
                Dim otherDept = db.Scalar("SELECT DeptID FROM Departments WHERE DeptName = ?", "Not Mine")
                AddReceipt(db, "R-1", "Receipt", Now, 1)
                AddReceipt(db, "R-2", "Receipt", Now, otherDept)
                AddReceipt(db, "R-3", "POA", Now, Nothing)
                AddReceipt(db, "R-4", "Receipt", Now.AddDays(-40), 1)
                db.Execute("INSERT INTO CashDrawers (Name, Workstation) VALUES (?, ?)", "Front Counter", modMain.GetMachineName())
                Assert.True(db.LogIn())

                Dim f = OpenMainWindow()
                Try
                    f.tbbViewReceipts.PerformClick()
                    Application.DoEvents()

                    ' The admin needs a receipt login: its (empty) password and this workstation's drawer.
                    Assert.True(f.fStart.pnlReceipts.Visible)
                    Assert.True(f.fStart.pnlReceiptLogin.Visible)
                    f.fStart.btnReceiptLogin.PerformClick()
                    Application.DoEvents()

                    Assert.False(f.fStart.pnlReceiptLogin.Visible)
                    Assert.Equal("Front Counter", f.siDrawer.Caption)
                    Dim view = f.fStart.GridView1
                    Dim numbers = Enumerable.Range(0, view.RowCount).Select(Function(r) view.GetRowCellDisplayText(r, "Receipt Number")).ToList
                    Assert.Equal({"R-1", "R-3"}, numbers.ToArray)
                Finally
                    CloseMainWindow(f)
                End Try
            End Using
        End Sub

        Private Shared Sub AddReceipt(db As TestDatabase, number As String, type As String, recorded As Date, deptID As Object)
            db.Execute("INSERT INTO Receipts (CashDrawerID, UserID, ReceiptNumber, Type, ReceiptDateTime, CustomerName, Void) VALUES (?, ?, ?, ?, ?, ?, ?)",
                       0, 1, number, type, recorded, "Customer " & number, False)
            Dim receiptID = db.Scalar("SELECT ReceiptID FROM Receipts WHERE ReceiptNumber = ?", number)
            If deptID IsNot Nothing Then
                db.Execute("INSERT INTO ReceiptItems (ReceiptID, Description, ChargeTotal, DepartmentID) VALUES (?, ?, ?, ?)", receiptID, "Copies", 5, deptID)
            End If
        End Sub

        <Fact>
        Public Sub ViewMenuShowsTheStartPagePanes()
            Using db = TestDatabase.Create("Start_view_menu")
                Assert.True(db.LogIn())

                Dim f = OpenMainWindow()
                Try
                    f.tbbViewDocuments.PerformClick()
                    Application.DoEvents()
                    Assert.True(f.fStart.pnlDocuments.Visible)
                    Assert.False(f.fStart.pnlWelcome.Visible)

                    f.tbbViewWorkflow.PerformClick()
                    Application.DoEvents()
                    Assert.True(f.fStart.pnlWorkflow.Visible)
                    Assert.Equal("All tasks", f.fStart.tvwWorkflowTasks.SelectedNode.Text)

                    f.tbbViewWelcome.PerformClick()
                    Application.DoEvents()
                    Assert.True(f.fStart.pnlWelcome.Visible)
                    Assert.False(f.fStart.pnlWorkflow.Visible)
                Finally
                    CloseMainWindow(f)
                End Try
            End Using
        End Sub

        <Fact>
        Public Sub MenuItemsOpenTheirForms()
            Using db = TestDatabase.Create("Start_menu_forms")
                Assert.True(db.LogIn())

                Dim f = OpenMainWindow()
                Try
                    Assert.IsType(Of frmBookTypes)(FormOpenedBy(f.tbbManageBookTypes, GetType(frmBookTypes)))
                    Assert.IsType(Of frmCustomFieldSets)(FormOpenedBy(f.tbbManageFieldSets, GetType(frmCustomFieldSets)))
                    Assert.IsType(Of frmCustomerStatement)(FormOpenedBy(f.tbbReportCustomer, GetType(frmCustomerStatement)))
                    Assert.IsType(Of frmExport)(FormOpenedBy(f.tbbExport, GetType(frmExport)))
                    Assert.IsType(Of frmDepartments)(FormOpenedBy(f.tbbManageDepts, GetType(frmDepartments)))
                    Assert.IsType(Of frmChangePassword)(FormOpenedBy(f.tbbChangePassword, GetType(frmChangePassword)))
                    Assert.IsType(Of frmAbout)(FormOpenedBy(f.tbbAbout, GetType(frmAbout)))
                Finally
                    CloseMainWindow(f)
                End Try
            End Using
        End Sub

    End Class
End Namespace
