Imports System.Windows.Forms
Imports BrateNo

Namespace Jobs
    ''' <summary>
    ''' Administration: the managers of Tools ▸ Manage and Tools, opened as frmMain's
    ''' handlers open them, with their detail dialogs filled and closed as a user would.
    ''' </summary>
    <Collection("Database")>
    Public Class AdministrationTests

#Region "Dialogs"
        ' Runs open (a click that shows modal dialogs) and hands each modal form it shows, in the order they
        ' appear, to the next answer, from a timer that ticks inside the dialog's own message loop.
        Private Shared Sub Drive(open As Action, ParamArray answers As Action(Of Form)())
            Dim seen As New HashSet(Of Form)
            Dim used As Integer = 0
            Dim failure As Exception = Nothing
            WhileTicking(open, Sub()
                                     For Each f In Application.OpenForms.Cast(Of Form).Where(Function(o) o.Modal AndAlso o.Visible).ToList
                                         If seen.Contains(f) Then Continue For
                                         seen.Add(f)
                                         If used >= answers.Length Then
                                             If failure Is Nothing Then failure = New InvalidOperationException("Unexpected dialog: " & f.Text)
                                             f.Close()
                                             Continue For
                                         End If
                                         used += 1
                                         Dim answer = answers(used - 1)
                                         Dim dialog = f
                                         ' Posted, so that this tick returns and the timer goes on ticking in the
                                         ' loops of dialogs the answer opens in turn.
                                         dialog.BeginInvoke(Sub()
                                                                Try
                                                                    answer(dialog)
                                                                Catch ex As Exception
                                                                    If failure Is Nothing Then failure = ex
                                                                    If dialog.Visible Then dialog.Close()
                                                                End Try
                                                            End Sub)
                                     Next
                                 End Sub)
            If failure IsNot Nothing Then Throw New Exception("A dialog failed", failure)
            Assert.Equal(answers.Length, used)
        End Sub

        ' The answer for a MessageBox: its button with the given result.
        Private Shared Function Answer(result As DialogResult) As Action(Of Form)
            Return Sub(f) f.DialogResult = result
        End Function
#End Region

#Region "Security"
        <Fact>
        Public Sub RoleAndUserAreAddedAndTheUserHasTheRolesRights()
            Using db = TestDatabase.Create("Jobs_security")
                db.LogIn()
                Using fSec As New frmSecurity
                    fSec.Show()
                    fSec.tcMain.SelectedTab = fSec.tabRoles
                    Drive(Sub() fSec.btnAddRole.PerformClick(),
                          Sub(f)
                              Dim role = CType(f, frmRole)
                              role.txtRoleName.Text = "Clerks"
                              role.tvPermissions.Nodes.Find("doc_edit", True)(0).Checked = True
                              role.btnOK.PerformClick()
                          End Sub)
                    Assert.Contains("Clerks", fSec.lvwRoles.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))

                    fSec.tcMain.SelectedTab = fSec.tabUsers
                    Drive(Sub() fSec.btnAddUser.PerformClick(),
                          Sub(f)
                              Dim user = CType(f, frmUser)
                              user.txtUsername.Text = "clerk"
                              user.txtFullname.Text = "Counter Clerk"
                              user.txtPassword.Text = "pw1"
                              user.txtConfirmPassword.Text = "pw1"
                              user.lvwRoles.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Clerks").Checked = True
                              user.cboPrimaryDept.SelectedIndex = user.cboPrimaryDept.FindStringExact("Recorder")
                              user.btnOK.PerformClick()
                          End Sub)
                    Assert.Contains("clerk", fSec.lvwUsers.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))

                    ' Edited, the user can't take another user's name, and keeps its own.
                    fSec.lvwUsers.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "clerk").Selected = True
                    Drive(Sub() fSec.btnEditUser.PerformClick(),
                          Sub(f)
                              Dim user = CType(f, frmUser)
                              user.txtUsername.Text = "admin"
                              user.btnOK.PerformClick()
                              Assert.True(user.Visible)
                              user.txtUsername.Text = "clerk"
                              user.btnOK.PerformClick()
                          End Sub,
                          Sub(f)
                              Assert.Contains("User name already exists.", CType(f, frmWarnList).lvwIssues.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                              f.DialogResult = DialogResult.Cancel
                          End Sub)
                    Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM Users WHERE UserName = ?", "admin")))

                    ' Renamed, the role is listed by its new name.
                    fSec.tcMain.SelectedTab = fSec.tabRoles
                    fSec.lvwRoles.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Clerks").Selected = True
                    Drive(Sub() fSec.btnEditRole.PerformClick(),
                          Sub(f)
                              Dim role = CType(f, frmRole)
                              role.txtRoleName.Text = "Counter Clerks"
                              role.btnOK.PerformClick()
                          End Sub)
                    Assert.Contains("Counter Clerks", fSec.lvwRoles.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                End Using

                Assert.True(db.LogIn("clerk", "pw1"))
                Assert.Equal("Recorder", modMain.CurrentUser.CurrentDept)
                Assert.True(modMain.CurrentUser.HasRights("doc_edit"))
                Assert.False(modMain.CurrentUser.HasRights("doc_delete"))
            End Using
        End Sub

        <Fact>
        Public Sub UserWithReceiptsIsKeptAndAnotherIsDeletedWithItsRolesAndOptions()
            Using db = TestDatabase.Create("Jobs_security_delete")
                db.LogIn()
                Dim clerk = db.AddUser("clerk", "", "doc_edit")
                modMain.SetOptionByUser("filter_docs_by_dept", clerk, "no")
                db.Execute("INSERT INTO Receipts (CashDrawerID, UserID, ReceiptNumber, Type, ReceiptDateTime, Void) VALUES (?, ?, ?, ?, ?, ?)", 0, 1, "R-1", "Receipt", Now, False)
                Using fSec As New frmSecurity
                    fSec.Show()
                    fSec.lvwUsers.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "admin").Selected = True
                    Drive(Sub() fSec.btnDeleteUser.PerformClick(), Answer(DialogResult.OK))
                    fSec.lvwUsers.SelectedItems.Clear()
                    fSec.lvwUsers.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "clerk").Selected = True
                    Drive(Sub() fSec.btnDeleteUser.PerformClick(), Answer(DialogResult.Yes))
                    Assert.Equal({"admin"}, fSec.lvwUsers.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray)
                End Using
                Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM Users WHERE UserID = ?", clerk)))
                Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM UserRoles WHERE UserID = ?", clerk)))
                Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM Options WHERE UserID = ?", clerk)))
            End Using
        End Sub
#End Region

#Region "Departments, instrument types and groups"
        <Fact>
        Public Sub DepartmentIsAddedWithItsNumberingAndInstrumentTypes()
            Using db = TestDatabase.Create("Jobs_departments")
                db.LogIn()
                AddInstrument(db, "D", "Deed")
                Using fDepts As New frmDepartments
                    fDepts.Show()
                    Drive(Sub() fDepts.btnAdd.PerformClick(),
                          Sub(f)
                              Dim dept = CType(f, frmDeptOptions)
                              dept.txtDeptName.Text = "Treasurer"
                              dept.txtDeptCode.Text = "TR"
                              dept.chkUseAutoDoc.Checked = True
                              dept.txtAutoDocFormat.Text = "T[inc:4]"
                              dept.txtNextAvail.Text = "7"
                              dept.lvwInstTypes.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Deed").Checked = True
                              dept.btnOK.PerformClick()
                          End Sub)
                    Assert.Contains("Treasurer", fDepts.lvwDepartments.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                End Using

                Dim deptID = db.Scalar("SELECT DeptID FROM Departments WHERE DeptName = ? AND DeptCode = ? AND UseAutoNumber = 1 AND NextAvailNumber = 7", "Treasurer", "TR")
                Assert.NotNull(deptID)
                Assert.Equal("T[inc:4]", CStr(db.Scalar("SELECT DocNumberFormat FROM Departments WHERE DeptID = ?", deptID)))
                Assert.Equal("Deed", CStr(db.Scalar("SELECT i.Name FROM DeptInstruments d INNER JOIN Instruments i ON i.InstrumentID = d.InstrumentID WHERE d.DeptID = ?", deptID)))
            End Using
        End Sub

        <Fact>
        Public Sub InstrumentTypeIsAddedForItsDepartmentAndListed()
            Using db = TestDatabase.Create("Jobs_instrument_add")
                db.LogIn()
                WithMainWindow(
                    Sub()
                        Using fInst As New frmInstruments
                            fInst.Show()
                            Drive(Sub() fInst.btnAdd.PerformClick(),
                                  Sub(f)
                                      Dim inst = CType(f, frmInstTypeDetails)
                                      inst.txtInstName.Text = "Warranty Deed"
                                      inst.txtInstCode.Text = "WD"
                                      inst.txtPartyName1.Text = "Grantor"
                                      inst.txtPartyName2.Text = "Grantee"
                                      inst.lvwDepts.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Recorder").Checked = True
                                      inst.btnOK.PerformClick()
                                  End Sub)
                            Assert.Contains("Warranty Deed", fInst.lvwInstruments.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                        End Using
                    End Sub)

                Dim instID = db.Scalar("SELECT InstrumentID FROM Instruments WHERE Name = ? AND Code = ? AND Party1 = ? AND Active = 1 AND IsDocumentType = 1", "Warranty Deed", "WD", "Grantor")
                Assert.NotNull(instID)
                Assert.Equal(1, CInt(db.Scalar("SELECT DeptID FROM DeptInstruments WHERE InstrumentID = ?", instID)))
            End Using
        End Sub

        <Fact>
        Public Sub MergedInstrumentTypesMoveTheirDocumentsIntoTheOneKept()
            Using db = TestDatabase.Create("Jobs_instrument_merge")
                db.LogIn()
                Dim deed = AddInstrument(db, "D", "Deed")
                Dim oldDeed = AddInstrument(db, "DO", "Deed (old)")
                db.Execute("INSERT INTO Documents (DocNumber, DepartmentID, RecordDateTime, Pages, ReceiptID) VALUES (?, ?, ?, ?, ?)", "D-1", 1, Now, 1, 0)
                Dim docID = db.Scalar("SELECT DocID FROM Documents WHERE DocNumber = ?", "D-1")
                db.Execute("INSERT INTO DocInstruments (DocID, InstrumentID, IsPrimary) VALUES (?, ?, ?)", docID, oldDeed, True)

                Using fInst As New frmInstruments
                    fInst.Show()
                    For Each item As ListViewItem In fInst.lvwInstruments.Items
                        item.Selected = True
                    Next
                    Drive(Sub() fInst.btnMerge.PerformClick(),
                          Sub(f)
                              Dim merge = CType(f, frmMergeInstruments)
                              merge.cboMergeInto.SelectedIndex = merge.cboMergeInto.FindStringExact("Deed")
                              merge.btnNext.PerformClick()
                              Assert.Equal("Deed (old)", merge.lstFrom.GetItemText(merge.lstFrom.Items(0)))
                              merge.btnNext.PerformClick()
                          End Sub)
                    Assert.Equal({"Deed"}, fInst.lvwInstruments.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray)
                End Using

                Assert.Equal(deed, CInt(db.Scalar("SELECT InstrumentID FROM DocInstruments WHERE DocID = ?", docID)))
                Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM Instruments WHERE InstrumentID = ?", oldDeed)))
                Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM EventLog WHERE ItemID = ?", docID)))
            End Using
        End Sub

        <Fact>
        Public Sub InstrumentGroupIsAddedAndFiltersTheInstrumentTypes()
            Using db = TestDatabase.Create("Jobs_instrument_groups")
                db.LogIn()
                AddInstrument(db, "D", "Deed")
                AddInstrument(db, "M", "Mortgage")
                Using fInst As New frmInstruments
                    fInst.Show()
                    Drive(Sub() fInst.btnManageGroups.PerformClick(),
                          Sub(f)
                              Dim groups = CType(f, frmInstrumentGroups)
                              groups.btnAdd.PerformClick()
                              Assert.Equal({"Conveyances"}, groups.lvwGroups.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray)
                              groups.btnClose.PerformClick()
                          End Sub,
                          Sub(f)
                              Dim group = CType(f, frmInstrumentGroupOptions)
                              group.txtGroupName.Text = "Conveyances"
                              group.txtGroupDescription.Text = "Deeds only"
                              group.lvwInstruments.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Deed").Checked = True
                              group.btnOK.PerformClick()
                          End Sub)
                    ' The window system activates the manager again when the dialog closes; Xvfb has no window
                    ' manager to do it, so the Activated event is raised here.
                    GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(fInst, New Object() {EventArgs.Empty})
                    fInst.cboInstGroups.SelectedIndex = fInst.cboInstGroups.FindStringExact("Conveyances")
                    Assert.Equal({"Deed"}, fInst.lvwInstruments.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray)
                End Using
            End Using
        End Sub
#End Region

#Region "Fees, accounts, payment types and cash drawers"
        <Fact>
        Public Sub FeeStructureIsAddedWithAFeeOnANewAccountForItsInstrumentType()
            Using db = TestDatabase.Create("Jobs_fee_structures")
                db.LogIn()
                Dim deed = AddInstrument(db, "D", "Deed")
                Using fFees As New frmFeeStructures
                    fFees.Show()
                    Drive(Sub() fFees.btnAdd.PerformClick(),
                          Sub(f)
                              Dim detail = CType(f, frmFeeStructureDetail)
                              detail.txtStructureName.Text = "Deed fees"
                              detail.btnAdd.PerformClick()
                              Assert.Equal("Recording", detail.lvwFees.Items(0).Text)
                              Assert.Equal("Recording fees", detail.lvwFees.Items(0).SubItems(2).Text)
                              detail.lvwInstTypes.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Deed").Checked = True
                              detail.btnOK.PerformClick()
                          End Sub,
                          Sub(f)
                              Dim fee = CType(f, frmFeeItem)
                              fee.txtFeeName.Text = "Recording"
                              fee.txtFormula.Text = "[pages]*10"
                              fee.txtLabelCode.Text = "REC"
                              ' "<new...>" opens the account dialog.
                              fee.cboAccount.SelectedIndex = 0
                              fee.btnOK.PerformClick()
                          End Sub,
                          Sub(f)
                              Dim account = CType(f, frmAccountDetails)
                              account.txtAccountNumber.Text = "100-1"
                              account.txtAccountName.Text = "Recording fees"
                              account.txtSort.Text = "1"
                              account.btnOK.PerformClick()
                          End Sub)
                    Assert.Contains("Deed fees", fFees.lvwStructures.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                End Using

                Dim structureID = db.Scalar("SELECT FeeStructureID FROM FeeStructures WHERE Name = ?", "Deed fees")
                Assert.Equal("[pages]*10", CStr(db.Scalar("SELECT f.Formula FROM FeeItems f INNER JOIN Accounts a ON a.AccountID = f.AccountID WHERE f.FeeStructureID = ? AND a.AccountNumber = ?", structureID, "100-1")))
                Assert.Equal("REC", db.Scalar("SELECT LabelCode FROM FeeItems WHERE FeeStructureID = ?", structureID) & "")
                Assert.Equal(CInt(structureID), CInt(db.Scalar("SELECT FeeStructureID FROM Instruments WHERE InstrumentID = ?", deed)))
            End Using
        End Sub

        <Fact>
        Public Sub FeeStructureIsEditedAndItsFeeDisabled()
            Using db = TestDatabase.Create("Jobs_fee_structure_edit")
                db.LogIn()
                db.Execute("INSERT INTO FeeStructures (Name, Active) VALUES (?, ?)", "Deed fees", True)
                Dim structureID = CInt(db.Scalar("SELECT FeeStructureID FROM FeeStructures WHERE Name = ?", "Deed fees"))
                db.Execute("INSERT INTO FeeStructures (Name, Active) VALUES (?, ?)", "Other fees", True)
                Dim otherID = CInt(db.Scalar("SELECT FeeStructureID FROM FeeStructures WHERE Name = ?", "Other fees"))
                db.Execute("INSERT INTO FeeItems (FeeStructureID, AccountID, Name, Formula, Active) VALUES (?, ?, ?, ?, ?)", structureID, 1, "Recording", "[pages]*10", True)
                Dim mortgage = AddInstrument(db, "M", "Mortgage")
                db.Execute("UPDATE Instruments SET FeeStructureID = ? WHERE InstrumentID = ?", otherID, mortgage)
                Using fFees As New frmFeeStructures
                    fFees.Show()
                    fFees.lvwStructures.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Deed fees").Selected = True
                    Drive(Sub() fFees.btnEdit.PerformClick(),
                          Sub(f)
                              Dim detail = CType(f, frmFeeStructureDetail)
                              ' Instrument types of the other structures are shown with theirs.
                              Assert.Equal("Other fees", detail.lvwAssocInstTypes.Items(0).SubItems(1).Text)
                              detail.lvwFees.Items(0).Selected = True
                              detail.btnEnable.PerformClick()
                              ' A fee added and disabled before the save is saved disabled too.
                              detail.btnAdd.PerformClick()
                              detail.lvwFees.Items(0).Selected = False
                              detail.lvwFees.Items(1).Selected = True
                              detail.btnEnable.PerformClick()
                              detail.btnOK.PerformClick()
                          End Sub,
                          Sub(f)
                              Dim fee = CType(f, frmFeeItem)
                              fee.txtFeeName.Text = "Copies"
                              fee.txtFormula.Text = "[pages]*1"
                              fee.cboAccount.SelectedIndex = 1
                              fee.btnOK.PerformClick()
                          End Sub)
                End Using
                Assert.Equal(2, CInt(db.Scalar("SELECT COUNT(*) FROM FeeItems WHERE FeeStructureID = ?", structureID)))
                Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM FeeItems WHERE FeeStructureID = ? AND Active = 1", structureID)))
            End Using
        End Sub

        <Fact>
        Public Sub RevenueAccountIsAddedWithItsTypeAndListedInSortOrder()
            Using db = TestDatabase.Create("Jobs_accounts")
                db.LogIn()
                db.Execute("INSERT INTO Accounts ([Name], [AccountNumber], [SortOrder], [AccountType]) VALUES (?, ?, ?, ?)", "Copies", "300", 5, 1)
                Using fAccounts As New frmAccounts
                    fAccounts.Show()
                    Drive(Sub() fAccounts.btnAdd.PerformClick(),
                          Sub(f)
                              Dim account = CType(f, frmAccountDetails)
                              account.txtAccountNumber.Text = "200"
                              account.txtAccountName.Text = "Charge accounts"
                              account.txtSort.Text = "2"
                              account.cboAccountType.SelectedIndex = account.cboAccountType.FindStringExact("Receivable")
                              account.btnOK.PerformClick()
                          End Sub)
                    ' The receivable account the updates add has no sort order and comes first.
                    Assert.Equal({"123-456-789", "200", "300"}, fAccounts.lvwAccounts.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray)
                End Using
                Assert.Equal(2, CInt(db.Scalar("SELECT AccountType FROM Accounts WHERE AccountNumber = ?", "200")))
            End Using
        End Sub

        <Fact>
        Public Sub PaymentTypeIsAddedAsTheDefaultRefund()
            Using db = TestDatabase.Create("Jobs_payment_types")
                db.LogIn()
                Using fTypes As New frmPaymentTypes
                    fTypes.Show()
                    Drive(Sub() fTypes.btnAdd.PerformClick(),
                          Sub(f)
                              Dim type = CType(f, frmPaymentTypeDetails)
                              type.txtName.Text = "Check"
                              type.txtReference.Text = "Check #"
                              type.chkRefRequired.Checked = True
                              type.chkDefaultRefund.Checked = True
                              type.btnOK.PerformClick()
                          End Sub)
                    Assert.Contains("Check", fTypes.lvwPaymentTypes.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                End Using
                ' Default refund takes Refund with it.
                Assert.NotNull(db.Scalar("SELECT PaymentTypeID FROM PaymentTypes WHERE Name = ? AND Reference = ? AND RefRequired = 1 AND Refund = 1 AND DefaultRefund = 1", "Check", "Check #"))
            End Using
        End Sub

        <Fact>
        Public Sub SecondDefaultRefundIsWarnedAndNotSaved()
            Using db = TestDatabase.Create("Jobs_payment_default_refund")
                db.LogIn()
                db.Execute("INSERT INTO PaymentTypes ([Name], [OnAccount], [Reference], [ChargeDefault], [NonChargeDefault], [RefRequired], [Refund], [DefaultRefund]) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
                           "Cash", False, "", False, True, False, True, True)
                Using fTypes As New frmPaymentTypes
                    fTypes.Show()
                    Drive(Sub() fTypes.btnAdd.PerformClick(),
                          Sub(f)
                              Dim type = CType(f, frmPaymentTypeDetails)
                              type.txtName.Text = "Check"
                              type.chkDefaultRefund.Checked = True
                              type.btnOK.PerformClick()
                              ' Cancelled warnings keep the dialog open.
                              Assert.True(type.Visible)
                              type.btnCancel.PerformClick()
                          End Sub,
                          Sub(f)
                              Dim warnings = CType(f, frmWarnList)
                              Assert.Contains("Another payment type is set as the default refund.", warnings.lvwIssues.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                              warnings.DialogResult = DialogResult.Cancel
                          End Sub)
                End Using
                Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM PaymentTypes WHERE Name = ?", "Check")))
            End Using
        End Sub

        <Fact>
        Public Sub CashDrawerIsAddedForThisStationAndWithReceiptsIsOnlyDeactivated()
            Using db = TestDatabase.Create("Jobs_cash_drawers")
                db.LogIn()
                Using fDrawers As New frmCashDrawers
                    fDrawers.Show()
                    Drive(Sub() fDrawers.btnAdd.PerformClick(),
                          Sub(f)
                              Dim drawer = CType(f, frmCashDrawerDetails)
                              drawer.txtName.Text = "Front Counter"
                              drawer.btnWorkstation.PerformClick()
                              drawer.btnOK.PerformClick()
                          End Sub)
                    Dim item = fDrawers.lvwCashDrawers.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Front Counter")
                    Assert.Equal(modMain.GetMachineName(), item.SubItems(1).Text)

                    db.Execute("INSERT INTO Receipts (CashDrawerID, UserID, ReceiptNumber, Type, ReceiptDateTime, Void) VALUES (?, ?, ?, ?, ?, ?)", item.Tag, 1, "R-1", "Receipt", Now, False)
                    item.Selected = True
                    Drive(Sub() fDrawers.btnDelete.PerformClick(), Answer(DialogResult.Yes))
                    Assert.Empty(fDrawers.lvwCashDrawers.Items)
                    fDrawers.chkShowInactive.Checked = True
                    Assert.Equal("Front Counter", fDrawers.lvwCashDrawers.Items(0).Text)
                End Using
                Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM CashDrawers WHERE Active = 1")))
            End Using
        End Sub
#End Region

#Region "Book types, cities and subdivisions"
        <Fact>
        Public Sub BookTypeIsAddedAndNumbersItsInstrumentTypeAutomatically()
            Using db = TestDatabase.Create("Jobs_book_types")
                db.LogIn()
                Dim deed = AddInstrument(db, "D", "Deed")
                Using fBooks As New frmBookTypes
                    fBooks.Show()
                    Drive(Sub() fBooks.btnAdd.PerformClick(),
                          Sub(f)
                              Dim book = CType(f, frmBookTypeOptions)
                              book.txtBookTypeName.Text = "Deed Books"
                              book.chkEnableAutoBook.Checked = True
                              book.txtCurrentBook.Text = "A"
                              book.txtNextAvailPage.Text = "10"
                              book.txtMaxPages.Text = "500"
                              book.radPagePerPage.Checked = True
                              book.lvwInstTypes.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Deed").Checked = True
                              book.btnOK.PerformClick()
                          End Sub)
                    Assert.Contains("Deed Books", fBooks.lvwBookTypes.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                End Using

                ' A three-page deed takes the next page of the current book, and the page after it moves on by three.
                Dim info = modMain.GetAutoBook(deed, 3, modMain.conMain, Nothing)
                Assert.True(info.AutoEnabled)
                Assert.Equal("A", info.Book)
                Assert.Equal("10", info.Page)
                Assert.Equal(13, info.NextAvailPage)
            End Using
        End Sub

        <Fact>
        Public Sub CityAndSubdivisionAreAddedAndRenamedInTheTree()
            Using db = TestDatabase.Create("Jobs_city_subdivisions")
                db.LogIn()
                Using fCSM As New frmCitySub
                    fCSM.Show()
                    fCSM.btnAddCity.PerformClick()
                    Rename(fCSM.tvCitySubs, "Springfield")
                    fCSM.btnAddSubdiv.PerformClick()
                    Rename(fCSM.tvCitySubs, "Oak Hills")
                    Assert.Equal("Oak Hills", fCSM.tvCitySubs.Nodes(0).Nodes(0).Text)
                    fCSM.btnOK.PerformClick()
                End Using
                Dim cityID = db.Scalar("SELECT CityID FROM Cities WHERE CityName = ?", "Springfield")
                Assert.NotNull(cityID)
                Assert.Equal("Oak Hills", CStr(db.Scalar("SELECT SubdivisionName FROM Subdivisions WHERE CityID = ?", cityID)))
            End Using
        End Sub

        <Fact>
        Public Sub MergedSubdivisionsMoveTheirLegalsIntoTheOneKept()
            Using db = TestDatabase.Create("Jobs_subdivision_merge")
                db.LogIn()
                db.Execute("INSERT INTO Cities (CityName) VALUES (?)", "Springfield")
                Dim cityID = db.Scalar("SELECT CityID FROM Cities")
                db.Execute("INSERT INTO Subdivisions (CityID, SubdivisionName) VALUES (?, ?)", cityID, "Oak Hills")
                db.Execute("INSERT INTO Subdivisions (CityID, SubdivisionName) VALUES (?, ?)", cityID, "Oak Hill")
                Dim kept = CInt(db.Scalar("SELECT SubdivisionID FROM Subdivisions WHERE SubdivisionName = ?", "Oak Hills"))
                Dim merged = CInt(db.Scalar("SELECT SubdivisionID FROM Subdivisions WHERE SubdivisionName = ?", "Oak Hill"))
                db.Execute("INSERT INTO Documents (DocNumber, DepartmentID, RecordDateTime, Pages, ReceiptID) VALUES (?, ?, ?, ?, ?)", "D-1", 1, Now, 1, 0)
                Dim docID = db.Scalar("SELECT DocID FROM Documents WHERE DocNumber = ?", "D-1")
                db.Execute("INSERT INTO Legals (DocID, CityID, SubdivisionID, Lot, Block) VALUES (?, ?, ?, ?, ?)", docID, cityID, merged, "5", "2")

                Using fCSM As New frmCitySub
                    fCSM.Show()
                    fCSM.tvCitySubs.SelectedNode = fCSM.tvCitySubs.Nodes(0)
                    Drive(Sub() fCSM.btnMerge.PerformClick(),
                          Sub(f)
                              Dim merge = CType(f, frmMergeSubdivisions)
                              For Each item As ListViewItem In merge.lvwSubdivisions.Items
                                  item.Selected = True
                              Next
                              merge.btnNext.PerformClick()
                              merge.cboMergeInto.SelectedIndex = merge.cboMergeInto.FindStringExact("Oak Hills")
                              merge.btnNext.PerformClick()
                              merge.btnNext.PerformClick()
                          End Sub)
                    Assert.Equal({"Oak Hills"}, fCSM.tvCitySubs.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray)
                End Using

                Assert.Equal(kept, CInt(db.Scalar("SELECT SubdivisionID FROM Legals WHERE DocID = ?", docID)))
                Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM Subdivisions WHERE SubdivisionID = ?", merged)))
                Assert.Contains("Oak Hill to Oak Hills", CStr(db.Scalar("SELECT Details FROM EventLog WHERE ItemID = ?", docID)))
            End Using
        End Sub

        <Fact>
        Public Sub SubdivisionDeletedBeforeAMergeIsKeptOnOK()
            Using db = TestDatabase.Create("Jobs_subdivision_merge_delete")
                db.LogIn()
                db.Execute("INSERT INTO Cities (CityName) VALUES (?)", "Springfield")
                Dim cityID = db.Scalar("SELECT CityID FROM Cities")
                For Each name In {"Oak Hills", "Oak Hill", "Elm Park"}
                    db.Execute("INSERT INTO Subdivisions (CityID, SubdivisionName) VALUES (?, ?)", cityID, name)
                Next

                Using fCSM As New frmCitySub
                    fCSM.Show()
                    fCSM.tvCitySubs.SelectedNode = fCSM.tvCitySubs.Nodes(0).Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "Elm Park")
                    fCSM.btnDelete.PerformClick()
                    fCSM.tvCitySubs.SelectedNode = fCSM.tvCitySubs.Nodes(0)
                    Drive(Sub() fCSM.btnMerge.PerformClick(),
                          Sub(f)
                              Dim merge = CType(f, frmMergeSubdivisions)
                              For Each item As ListViewItem In merge.lvwSubdivisions.Items
                                  item.Selected = item.Text.StartsWith("Oak")
                              Next
                              merge.btnNext.PerformClick()
                              merge.cboMergeInto.SelectedIndex = merge.cboMergeInto.FindStringExact("Oak Hills")
                              merge.btnNext.PerformClick()
                              merge.btnNext.PerformClick()
                          End Sub)
                    Assert.Contains("Elm Park", fCSM.tvCitySubs.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                    fCSM.btnOK.PerformClick()
                End Using

                Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM Subdivisions WHERE SubdivisionName = ?", "Elm Park")))
            End Using
        End Sub

        ' Types a new label into the node being edited in place and ends the edit, as Enter does.
        Private Shared Sub Rename(tree As TreeView, label As String)
            Dim node = tree.SelectedNode
            Dim editor = tree.Controls.OfType(Of TextBox)().First(Function(c) c.Visible)
            editor.Text = label
            node.EndEdit(False)
            Application.DoEvents()
        End Sub
#End Region

#Region "Customers and customer groups"
        <Fact>
        Public Sub CustomerIsAddedAsACreditAccountInItsGroup()
            Using db = TestDatabase.Create("Jobs_customers")
                db.LogIn()
                db.Execute("INSERT INTO Groups ([Name], [Description]) VALUES (?, ?)", "Title companies", "")
                Using fCust As New frmCustomers
                    fCust.Show()
                    Drive(Sub() fCust.btnAdd.PerformClick(),
                          Sub(f)
                              Dim cust = CType(f, frmCustomerDetails)
                              cust.txtName.Text = "Acme Title"
                              cust.txtAddress1.Text = "1 Main St"
                              cust.txtCity.Text = "Springfield"
                              cust.cboState.Text = "ND"
                              cust.txtZip.Text = "58000"
                              cust.txtPhone.Text = "555-0100"
                              cust.cboAccountTypes.SelectedIndex = cust.cboAccountTypes.FindStringExact("Credit")
                              cust.txtLimit.Text = "500"
                              cust.lvwGroups.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Title companies").Checked = True
                              cust.btnOK.PerformClick()
                          End Sub)
                    Dim item = fCust.lvwCustomers.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Acme Title")
                    Assert.Equal("Credit", item.SubItems(7).Text)
                End Using

                Dim custID = db.Scalar("SELECT CustomerID FROM Customers WHERE Name = ? AND Credit = 1 AND Debit = 0 AND Limit = 500 AND Active = 1", "Acme Title")
                Assert.NotNull(custID)
                Assert.Equal("Title companies", CStr(db.Scalar("SELECT g.Name FROM CustomerGroups c INNER JOIN Groups g ON g.GroupID = c.GroupID WHERE c.CustomerID = ?", custID)))
            End Using
        End Sub

        <Fact>
        Public Sub CustomerGroupIsAddedAndFiltersTheCustomers()
            Using db = TestDatabase.Create("Jobs_customer_groups")
                db.LogIn()
                db.Execute("INSERT INTO Customers ([Name], [Active], [Credit], [Debit]) VALUES (?, ?, ?, ?)", "Acme Title", True, False, False)
                db.Execute("INSERT INTO Customers ([Name], [Active], [Credit], [Debit]) VALUES (?, ?, ?, ?)", "Bank of Springfield", True, False, False)
                Using fCust As New frmCustomers
                    fCust.Show()
                    Drive(Sub() fCust.btnManageGroups.PerformClick(),
                          Sub(f)
                              Dim groups = CType(f, frmGroups)
                              groups.btnAdd.PerformClick()
                              Assert.Equal({"Title companies"}, groups.lvwGroups.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray)
                              groups.btnClose.PerformClick()
                          End Sub,
                          Sub(f)
                              Dim group = CType(f, frmGroupOptions)
                              group.txtGroupName.Text = "Title companies"
                              group.lvwCustomers.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Acme Title").Checked = True
                              group.btnOK.PerformClick()
                          End Sub)
                    fCust.comboGroups.SelectedIndex = fCust.comboGroups.FindStringExact("Title companies")
                    Assert.Equal({"Acme Title"}, fCust.lvwCustomers.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray)
                End Using
            End Using
        End Sub
#End Region

#Region "Extended field sets and file number groups"
        <Fact>
        Public Sub ExtendedFieldSetIsAddedWithItsFieldForItsInstrumentType()
            Using db = TestDatabase.Create("Jobs_field_sets")
                db.LogIn()
                Dim deed = AddInstrument(db, "D", "Deed")
                Using fSets As New frmCustomFieldSets
                    fSets.Show()
                    Drive(Sub() fSets.btnAdd.PerformClick(),
                          Sub(f)
                              Dim fieldSet = CType(f, frmCustomFieldSetDetails)
                              fieldSet.TextBox1.Text = "Deed details"
                              fieldSet.TextBox2.Text = "Deed"
                              fieldSet.btnAdd.PerformClick()
                              Assert.Equal("Parcel number", fieldSet.lvwFields.Items(0).Text)
                              fieldSet.lvwInstTypes.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Deed").Checked = True
                              fieldSet.btnOK.PerformClick()
                          End Sub,
                          Sub(f)
                              Dim field = CType(f, frmCustomField)
                              field.txtName.Text = "Parcel number"
                              field.cboType.SelectedIndex = field.cboType.FindStringExact("Text")
                              field.txtLength.Text = "20"
                              field.txtSortOrder.Text = "1"
                              field.btnOK.PerformClick()
                          End Sub)
                    Assert.Contains("Deed details", fSets.lvwGroups.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                End Using

                Dim groupID = db.Scalar("SELECT FieldGroupID FROM CustomFieldGroups WHERE GroupName = ? AND TabName = ?", "Deed details", "Deed")
                Assert.NotNull(groupID)
                Assert.NotNull(db.Scalar("SELECT FieldID FROM CustomFields WHERE FieldGroupID = ? AND FieldName = ? AND FieldType = ? AND MaxLength = 20 AND SortOrder = 1", groupID, "Parcel number", "text"))
                Assert.Equal(CInt(groupID), CInt(db.Scalar("SELECT FieldGroupID FROM Instruments WHERE InstrumentID = ?", deed)))
            End Using
        End Sub

        <Fact>
        Public Sub FileNumberGroupIsAddedWithAutoNumberingForItsInstrumentType()
            Using db = TestDatabase.Create("Jobs_file_number_groups")
                db.LogIn()
                Dim deed = AddInstrument(db, "D", "Deed")
                Using fGroups As New frmFileNumberGroups
                    fGroups.Show()
                    Drive(Sub() fGroups.btnAdd.PerformClick(),
                          Sub(f)
                              Dim group = CType(f, frmFileNumberGroupOptions)
                              group.txtGroupName.Text = "Probate"
                              group.txtFieldLabel.Text = "Case #"
                              group.chkEnableAutoFile.Checked = True
                              group.txtNextAvailNumber.Text = "1001"
                              group.lvwInstTypes.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Deed").Checked = True
                              group.btnOK.PerformClick()
                          End Sub)
                    Assert.Contains("Probate", fGroups.lvwFileNumberGroups.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                End Using

                Dim groupID = db.Scalar("SELECT ID FROM FileNumberGroups WHERE Name = ? AND FieldLabel = ? AND AutoFileEnabled = 1 AND NextAvailFileNumber = 1001", "Probate", "Case #")
                Assert.NotNull(groupID)
                Assert.Equal(CInt(groupID), CInt(db.Scalar("SELECT FileNumberGroupID FROM Instruments WHERE InstrumentID = ?", deed)))
            End Using
        End Sub

        <Fact>
        Public Sub FileNumberGroupLabelIsSavedAsTyped()
            Using db = TestDatabase.Create("Jobs_file_number_label")
                db.LogIn()
                AddInstrument(db, "D", "Deed")
                Using group As New frmFileNumberGroupOptions
                    group.Show()
                    group.txtGroupName.Text = "Probate"
                    group.txtFieldLabel.Text = "Owner's case #"
                    group.txtNextAvailNumber.Text = "1"
                    group.lvwInstTypes.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Deed").Checked = True
                    Assert.True(group.SaveData())
                End Using

                Assert.Equal("Owner's case #", CStr(db.Scalar("SELECT FieldLabel FROM FileNumberGroups WHERE Name = ?", "Probate")))
            End Using
        End Sub
#End Region

#Region "Party lookup codes"
        <Fact>
        Public Sub PartyLookupCodeIsAddedWithItsAddress()
            Using db = TestDatabase.Create("Jobs_party_lookup")
                db.LogIn()
                WithMainWindow(
                    Sub()
                        Using fParties As New frmPartyLookupEdit
                            fParties.Show()
                            Drive(Sub() fParties.btnAdd.PerformClick(),
                                  Sub(f)
                                      Dim party = CType(f, frmPartyLookupDetails)
                                      party.txtPartyCode.Text = "ACME"
                                      party.txtPartyName.Text = "ACME TITLE CO"
                                      party.txtAddress1.Text = "1 Main St"
                                      party.txtCity.Text = "Springfield"
                                      party.txtState.Text = "ND"
                                      party.txtZip.Text = "58000"
                                      party.btnOK.PerformClick()
                                  End Sub)
                            Dim item = fParties.lvwParties.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "ACME TITLE CO")
                            Assert.Equal("ACME", item.SubItems(1).Text)
                        End Using
                    End Sub)
                Assert.Equal("Springfield", CStr(db.Scalar("SELECT City FROM PartyLookup WHERE PartyCode = ? AND Address1 = ?", "ACME", "1 Main St")))
            End Using
        End Sub
#End Region

#Region "Workflow set-up"
        <Fact>
        Public Sub WorkflowUserTaskSchemaAndOptionsAreSetUp()
            Using db = TestDatabase.Create("Jobs_workflow")
                db.LogIn()
                Dim indexer = db.AddUser("indexer", "")
                Dim deed = AddInstrument(db, "D", "Deed")
                Using fWF As New frmWorkflow
                    fWF.Show()
                    ' Adding a user opens its task settings next.
                    Drive(Sub() fWF.tsbAddUser.PerformClick(),
                          Sub(f)
                              Dim add = CType(f, frmWorkflowAddUser)
                              add.lvwUsers.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "indexer").Selected = True
                              add.btnOK.PerformClick()
                          End Sub,
                          Sub(f)
                              Assert.Equal("indexer", CType(f, frmWorkflowUser).txtUserName.Text)
                              CType(f, frmWorkflowUser).btnOK.PerformClick()
                          End Sub)
                    Drive(Sub() fWF.tsbNewTask.PerformClick(),
                          Sub(f)
                              Dim task = CType(f, frmWorkflowTask)
                              task.txtTaskName.Text = "Index"
                              task.lvwUsers.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "indexer").Checked = True
                              task.btnOK.PerformClick()
                          End Sub)
                    Drive(Sub() fWF.tsbNewSchema.PerformClick(),
                          Sub(f)
                              Dim schema = CType(f, frmWorkflowSchema)
                              schema.txtSchemaName.Text = "Deeds"
                              schema.lvwTasks.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Index").Checked = True
                              schema.lvwInstruments.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Deed").Checked = True
                              schema.btnOK.PerformClick()
                          End Sub)
                    Assert.Equal({"Deeds"}, fWF.tvwMain.Nodes("schemas").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray)
                    Assert.Equal({"indexer"}, fWF.tvwMain.Nodes("users").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray)

                    fWF.chkUseDueDates.Checked = True
                    fWF.txtCheckoutDuration.Text = "8"
                    fWF.cboIndexFocus.Text = "Grantor"
                    fWF.btnOK.PerformClick()
                End Using

                Dim taskID = db.Scalar("SELECT TaskID FROM WorkflowTasks WHERE TaskName = ?", "Index")
                Assert.Equal(indexer, CInt(db.Scalar("SELECT UserID FROM UserWorkflowTasks WHERE TaskID = ?", taskID)))
                Dim schemaID = db.Scalar("SELECT SchemaID FROM WorkflowSchemas WHERE SchemaName = ?", "Deeds")
                Assert.Equal(CInt(taskID), CInt(db.Scalar("SELECT TaskID FROM WorkflowSchemaTasks WHERE SchemaID = ? AND TaskOrder = 1", schemaID)))
                Assert.Equal(CInt(schemaID), CInt(db.Scalar("SELECT WorkflowSchemaID FROM Instruments WHERE InstrumentID = ?", deed)))
                Assert.Equal("yes", modMain.GetOption("wf_useduedates"))
                Assert.Equal("8", modMain.GetOption("wf_checkouttime"))
                Assert.Equal("Grantor", modMain.GetOption("wf_indexfocus"))
            End Using
        End Sub
#End Region

#Region "Global options and holidays"
        <Fact>
        Public Sub GlobalOptionsAreSavedFromTheirPages()
            Using db = TestDatabase.Create("Jobs_global_options")
                db.LogIn()
                Using fOptions As New frmOptions
                    fOptions.Show()
                    Application.DoEvents()
                    fOptions.txtCountyName.Text = "Cass"
                    fOptions.txtOfficeName.Text = "Cass County Recorder"
                    fOptions.chkShowUserInTitle.Checked = True
                    fOptions.chkFeeStructure.Checked = True
                    fOptions.txtResourcePath.Text = IO.Path.GetTempPath()
                    ' The navigator is the only way between the pages.
                    fOptions.Navigator.SelectedItem = fOptions.navHolidays
                    Assert.Same(fOptions.tpHolidays, fOptions.tabOptions.SelectedTabPage)
                    fOptions.btnOK.PerformClick()
                End Using
                Assert.Equal("Cass", modMain.GetOption("county_name"))
                Assert.Equal("Cass County Recorder", modMain.GetOption("office_name"))
                Assert.Equal("yes", modMain.GetOption("show_user_title"))
                Assert.Equal("yes", modMain.GetOption("req_fee_structure"))
            End Using
        End Sub

        <Fact>
        Public Sub HolidayIsAddedAndLeftOutOfTheWorkingDays()
            Using db = TestDatabase.Create("Jobs_holidays")
                db.LogIn()
                Using fOptions As New frmOptions
                    fOptions.Show()
                    fOptions.Navigator.SelectedItem = fOptions.navHolidays
                    Drive(Sub() fOptions.btnAddHoliday.PerformClick(),
                          Sub(f)
                              Dim holiday = CType(f, frmHoliday)
                              holiday.txtName.Text = "Thanksgiving"
                              holiday.radVariable.Checked = True
                              holiday.cboVariableWeek.SelectedIndex = holiday.cboVariableWeek.FindStringExact("fourth")
                              holiday.cboVariableDay.SelectedIndex = holiday.cboVariableDay.FindStringExact("Thursday")
                              holiday.cboVariableMonth.SelectedIndex = holiday.cboVariableMonth.FindStringExact("November")
                              holiday.btnOK.PerformClick()
                          End Sub)
                    Dim item = fOptions.lvwHolidays.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Thanksgiving")
                    Assert.Equal("The fourth Thursday of November", item.SubItems(1).Text)
                    fOptions.Close()
                End Using

                Assert.True(modMain.IsHoliday(New Date(2024, 11, 28)))
                Assert.False(modMain.IsHoliday(New Date(2024, 11, 21)))
                ' Wednesday to the next Monday: Thursday is the holiday, so Friday and Monday count.
                Assert.Equal(2, modMain.GetWorkingDays(New Date(2024, 11, 27), New Date(2024, 12, 2)))
            End Using
        End Sub
#End Region

#Region "Workstation settings"
        <Fact>
        Public Sub WorkstationSettingsAreKeptForThisStationAndLoadedAgain()
            Using db = TestDatabase.Create("Jobs_workstation")
                db.LogIn()
                Dim dpi As Integer
                Using fWS As New frmWorkstationSettings
                    fWS.Show()
                    fWS.cboMonitorPresets.SelectedIndex = fWS.cboMonitorPresets.FindStringExact("17"" LCD (17"" Viewable)")
                    dpi = fWS.tbDPI.Value
                    Assert.Equal(CInt(fWS.CalculateDPI(17)), dpi)
                    fWS.cboDefaultZoom.Text = "Whole Page"
                    fWS.cboReceiptSize.SelectedIndex = fWS.cboReceiptSize.FindStringExact("Letter")
                    fWS.chkPrintLabelOnEdit.Checked = False
                    fWS.chkReceipt.Checked = True
                    fWS.txtBlankPageThreshold.Text = "0.25"
                    fWS.btnOK.PerformClick()
                End Using
                Assert.Equal("Letter", CStr(db.Scalar("SELECT OptionValue FROM Options WHERE OptionKey = ? AND Workstation = ?", "receipt_size", modMain.GetMachineName())))

                Using fWS As New frmWorkstationSettings
                    fWS.Show()
                    Assert.Equal(dpi, fWS.tbDPI.Value)
                    Assert.Equal("Whole Page", fWS.cboDefaultZoom.Text)
                    Assert.Equal("Letter", fWS.cboReceiptSize.Text)
                    Assert.False(fWS.chkPrintLabelOnEdit.Checked)
                    Assert.True(fWS.chkReceipt.Checked)
                    Assert.Equal("0.25", fWS.txtBlankPageThreshold.Text)
                    fWS.Close()
                End Using
            End Using
        End Sub
#End Region

#Region "Set-up"
        ' Managers that refresh the open windows after a save look at the main window: it is opened as Sub Main
        ' opens it once its login screen has returned OK, with its start page.
        Private Shared Sub WithMainWindow(action As Action)
            Dim main = OpenMainWindow()
            Try
                action()
            Finally
                CloseMainWindow(main)
            End Try
        End Sub
#End Region

    End Class
End Namespace
