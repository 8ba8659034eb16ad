Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports BrateNo
Imports MarriageLicenseModule.Data
Imports MarriageLicenseModule.Domain

Namespace Jobs
    ''' <summary>
    ''' The jobs of the Tools menu that move data in and out (batch scan, return and validate,
    ''' database server, export, NDRIN, utilities, reserved numbers) and the designers (labels,
    ''' label settings, receipt, certificate and marriage layouts, Torrens reports, marriage
    ''' report definitions), each run through its form as the menu opens it. Import and the
    ''' restore of deleted documents are covered by Libraries.ExportImportTests.
    ''' </summary>
    <Collection("Database")>
    Public Class ToolsAndDesignerTests
        Implements IDisposable

        Private ReadOnly _root As String = Path.Combine(Path.GetTempPath(), "brateno-jobs-fg-" & Guid.NewGuid().ToString("N"))

        Public Sub New()
            Directory.CreateDirectory(_root)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Environment.SetEnvironmentVariable("TWAIN_STANDIN_FOLDER", Nothing)
            modMain.MainForm = Nothing
            If Directory.Exists(_root) Then Directory.Delete(_root, True)
        End Sub

#Region "Helpers"

        ' Runs the action while a timer of this thread answers each modal dialog it opens, as a user
        ' would: a message box with Yes (or OK), any other dialog through answer.
        Private Shared Sub Answering(action As Action, Optional answer As Action(Of Form) = Nothing)
            Dim answered As New HashSet(Of Form)
            WhileTicking(action, Sub()
                                     For Each f In Application.OpenForms.Cast(Of Form).Where(Function(o) o.Modal AndAlso o.Visible AndAlso Not answered.Contains(o)).ToList
                                         answered.Add(f)
                                         ' Answered from the message queue, so that a dialog the answer opens is answered in turn.
                                         If f.GetType.Name = "MessageBoxForm" Then
                                             f.BeginInvoke(Sub() f.DialogResult = If(f.Controls.OfType(Of Button).Any(Function(b) b.Text.Replace("&", "") = "Yes"), DialogResult.Yes, DialogResult.OK))
                                         ElseIf answer IsNot Nothing Then
                                             f.BeginInvoke(Sub() answer(f))
                                         End If
                                     Next
                                 End Sub)
        End Sub

        ' Types the file name into an open or save dialog and presses its Open / Save button.
        Private Shared Sub ChooseFile(dialog As Form, fileName As String)
            Dim all = AllControls(dialog)
            all.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
            all.OfType(Of Button).First(Function(b) {"Open", "Save"}.Contains(b.Text.Replace("&", ""))).PerformClick()
        End Sub

        ' Presses the Cancel button of an open or save dialog.
        Private Shared Sub CancelFile(dialog As Form)
            AllControls(dialog).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Cancel").PerformClick()
        End Sub

        ' Picks the folder in a folder browser (Mono's, whose tree shows only the desktop's folders) and presses OK.
        Private Shared Sub ChooseFolder(dialog As Form, folder As String)
            Dim all = AllControls(dialog)
            Dim tree = all.OfType(Of TreeView).First()
            Dim browser = CType(tree.GetType.GetField("parentDialog", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(tree), FolderBrowserDialog)
            browser.SelectedPath = folder
            all.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "OK").PerformClick()
        End Sub

        Private Shared Sub ClickLink(link As LinkLabel)
            GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(link, New Object() {New LinkLabelLinkClickedEventArgs(link.Links(0))})
        End Sub

        ' The main window's stand-in for the MDI children and owned windows the menus open.
        Private Shared Function MdiMain() As Form
            Dim f As New Form With {.IsMdiContainer = True}
            modMain.MainForm = f
            f.Show()
            Return f
        End Function

        ' A document recorded on 7 March 2024, in department 1 "Recorder" unless told.
        Private Shared Function AddDocument(db As TestDatabase, number As String, Optional deptID As Integer = 1) As Integer
            db.Execute("INSERT INTO Documents (DocNumber, DepartmentID, RecordDateTime, Pages, ReceiptID) VALUES (?, ?, ?, ?, ?)",
                       number, deptID, New Date(2024, 3, 7, 10, 15, 0), 1, 0)
            Return CInt(db.Scalar("SELECT DocID FROM Documents WHERE DocNumber = ?", number))
        End Function

        Private Shared Function AddDepartment(db As TestDatabase, name As String) As Integer
            db.Execute("INSERT INTO Departments (DeptName, Active) VALUES (?, ?)", name, True)
            Return CInt(db.Scalar("SELECT DeptID FROM Departments WHERE DeptName = ?", name))
        End Function

        Private Function Resources() As String
            Dim folder As String = Path.Combine(_root, "resources")
            Directory.CreateDirectory(folder)
            modMain.SetOption("resource_path", folder)
            Return folder
        End Function

#End Region

#Region "Tools and data exchange"

        ' The scanner is the folder scanner of the TWAIN stand-in (TWAIN_STANDIN_FOLDER).
        <Fact>
        Public Sub BatchScannedPagesAreFiledAsTheLastPagesOfTheirDocument()
            Dim scans As String = Path.Combine(_root, "scanner")
            Directory.CreateDirectory(scans)
            For Each page In {"1 text", "2 blank", "3 box"}
                Using bmp As New Bitmap(850, 1100)
                    Using g = Graphics.FromImage(bmp)
                        g.Clear(Color.White)
                        If Not page.EndsWith("blank") Then g.FillRectangle(Brushes.Black, 200, 300, 400, 150)
                    End Using
                    bmp.Save(Path.Combine(scans, page & ".png"), Imaging.ImageFormat.Png)
                End Using
            Next
            Environment.SetEnvironmentVariable("TWAIN_STANDIN_FOLDER", scans)

            Using db = TestDatabase.Create("Jobs_batch_scan")
                db.LogIn()
                Resources()
                Dim docID = AddDocument(db, "2024-000050")
                db.Execute("INSERT INTO Images (DocID, RelativePath, Filename, PageNumber, ImageTypeID) VALUES (?, ?, ?, ?, ?)",
                           docID, "Recorder\2024\Mar\07", "2024-000050-0001.tif", 1, 1)
                Dim main = MdiMain()
                Dim batch As New frmBatchScan With {.MdiParent = main}
                batch.Show()

                Answering(Sub() batch.tsbScan.PerformClick(), Sub(d) CType(d, frmBatchScanDialog).btnScan.PerformClick())
                ' The blank page is dropped.
                Assert.Equal(2, batch.lvwPages.Items.Count)

                For Each item As ListViewItem In batch.lvwPages.Items
                    item.Selected = True
                Next
                Answering(Sub() batch.tsbAssign.PerformClick(), Sub(d)
                                                                     Dim assign = CType(d, frmBatchScanAssignDoc)
                                                                     assign.txtDocNumber.Text = "2024-000050"
                                                                     assign.btnOK.PerformClick()
                                                                 End Sub)
                Answering(Sub() batch.tsbSave.PerformClick())

                Assert.Equal(0, batch.lvwPages.Items.Count)
                ' Filed after the page the document had.
                Assert.Equal(3, CInt(db.Scalar("SELECT COUNT(*) FROM Images WHERE DocID = ?", docID)))
                Dim last As String = CStr(modMain.GetImageNames(docID)(3))
                Assert.EndsWith("Recorder\2024\Mar\07\2024-000050-0003.tif", last)
                Assert.True(File.Exists(last))
                batch.Close()
                main.Dispose()
            End Using
        End Sub

        <Fact>
        Public Sub ReturnedDocumentsInTheNumberRangeAreMarkedAndLogged()
            Using db = TestDatabase.Create("Jobs_return_docs")
                db.LogIn()
                Dim first = AddDocument(db, "2024-000010")
                Dim second = AddDocument(db, "2024-000011")
                Dim other = AddDocument(db, "2024-000020")
                Dim main = MdiMain()
                Dim f As New frmReturnDocuments With {.Owner = main}
                f.Show()
                f.txtDocStart.Text = "2024-000010"
                f.txtDocEnd.Text = "2024-000011"
                f.chkMarkAsReturned.Checked = True
                f.chkMarkAsValidated.Checked = False
                f.chkPrintLabels.Checked = False
                f.chkReport.Checked = False

                Answering(Sub() f.btnOK.PerformClick())

                Assert.True(f.IsDisposed)
                Assert.Equal(Today, CDate(db.Scalar("SELECT DateReturned FROM Documents WHERE DocID = ?", first)))
                Assert.Equal(Today, CDate(db.Scalar("SELECT DateReturned FROM Documents WHERE DocID = ?", second)))
                Assert.IsType(Of DBNull)(db.Scalar("SELECT DateReturned FROM Documents WHERE DocID = ?", other))
                Assert.Equal(2, CInt(db.Scalar("SELECT COUNT(*) FROM EventLog WHERE Title = ? AND Details LIKE ?", "Document Modified", "Return date set to%")))
                main.Dispose()
            End Using
        End Sub

        ' The choices of a run are kept for the user; once the validate right is taken away, the kept
        ' "mark as validated" no longer validates.
        <Fact>
        Public Sub KeptValidateChoiceDoesNotValidateAfterTheRightIsTakenAway()
            Using db = TestDatabase.Create("Jobs_return_docs_right")
                db.LogIn()
                db.Execute("INSERT INTO RoleKeys (KeyID, RoleID) VALUES (?, ?)", "util_validate", 1)
                Dim first = AddDocument(db, "2024-000010")
                Dim second = AddDocument(db, "2024-000011")
                Dim main = MdiMain()
                Dim f As New frmReturnDocuments With {.Owner = main}
                f.Show()
                f.txtDocStart.Text = "2024-000010"
                f.chkMarkAsReturned.Checked = True
                f.chkMarkAsValidated.Checked = True
                f.chkPrintLabels.Checked = False
                f.chkReport.Checked = False
                Answering(Sub() f.btnOK.PerformClick())
                Assert.Equal(Today, CDate(db.Scalar("SELECT ValidatedDate FROM Documents WHERE DocID = ?", first)))

                db.Execute("DELETE FROM RoleKeys WHERE KeyID = ?", "util_validate")
                f = New frmReturnDocuments With {.Owner = main}
                f.Show()
                Assert.False(f.chkMarkAsValidated.Enabled)
                f.txtDocStart.Text = "2024-000011"
                Answering(Sub() f.btnOK.PerformClick())

                Assert.Equal(Today, CDate(db.Scalar("SELECT DateReturned FROM Documents WHERE DocID = ?", second)))
                Assert.IsType(Of DBNull)(db.Scalar("SELECT ValidatedDate FROM Documents WHERE DocID = ?", second))
                main.Dispose()
            End Using
        End Sub

        ' The server is the SQL Server stand-in (MariaDB), read through the SMO stand-in.
        <Fact>
        Public Sub DatabaseServerWindowShowsTheDatabaseAndTakesItOffline()
            Using db = TestDatabase.Create("Jobs_database_info")
                db.LogIn()
                Dim main = MdiMain()
                Dim f As New frmDatabaseInfo
                f.Show(main)
                WaitFor(Function() f.lblStatus.Text = "Normal", 15)

                Assert.Equal(db.Name, f.lblDatabase.Text)
                Assert.EndsWith(" MB", f.lblSize.Text)
                Assert.Equal("Normal", f.lblStatus.Text)

                ClickLink(f.linkSetOffline)
                WaitFor(Function() f.lblStatus.Text = "Offline", 15)
                Assert.Equal("Offline", f.lblStatus.Text)
                ClickLink(f.linkSetOnline)
                WaitFor(Function() f.lblStatus.Text = "Normal", 15)
                Assert.Equal("Normal", f.lblStatus.Text)
                f.Close()
                main.Dispose()
            End Using
        End Sub

        ' The connect screen's Browse lists the servers that answer and their databases; the database
        ' chosen fills the screen's server and database.
        <Fact>
        Public Sub ServerBrowserListsTheLocalServersDatabases()
            Using db = TestDatabase.Create("Jobs_browse_servers")
                Dim f As New frmConnect
                f.Show()
                Dim server As String = Nothing
                Using answers As New Dialogs
                    answers.Answer(Of frmBrowseForDBServer)(Sub(b)
                                                                Assert.True(WaitFor(Function() b.tvwServers.Nodes.Count > 0, 15))
                                                                Dim node = b.tvwServers.Nodes(0)
                                                                server = node.Text
                                                                node.Expand()
                                                                Assert.True(WaitFor(Function() b.tvwServers.Enabled AndAlso node.Nodes.Cast(Of TreeNode).Any(Function(n) n.Text = db.Name), 15))
                                                                b.tvwServers.SelectedNode = node.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = db.Name)
                                                                Assert.True(b.btnSelect.Enabled)
                                                                b.btnSelect.PerformClick()
                                                            End Sub)
                    f.btnBrowse.PerformClick()
                    answers.AllAnswered()
                End Using
                Assert.Equal(server, f.txtServer.Text)
                Assert.Equal(db.Name, f.txtDatabase.Text)
                f.Dispose()
            End Using
        End Sub

        <Fact>
        Public Sub ExportWritesTheListedDocumentsLeavingOutTheFilteredDepartment()
            Using db = TestDatabase.Create("Jobs_export")
                db.LogIn()
                Resources()
                Dim vital = AddDepartment(db, "Vital Records")
                Dim kept = AddDocument(db, "2024-000030")
                Dim filtered = AddDocument(db, "2024-000031", vital)
                Dim folder As String = Path.Combine(_root, "export")

                Dim f As New frmExport
                f.Docs = New Collection From {kept, filtered}
                f.Show()
                f.txtFolder.Text = folder
                Answering(Sub() ClickLink(f.linkDeptFilter), Sub(d)
                                                                 Dim filter = CType(d, frmExportDeptFilter)
                                                                 filter.lvwDepts.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Vital Records").Checked = True
                                                                 filter.btnOK.PerformClick()
                                                             End Sub)
                Answering(Sub() f.btnExport.PerformClick())

                Assert.Equal({"2024-000030.xml"}, Directory.GetFiles(folder, "*.xml").Select(Function(p) Path.GetFileName(p)).ToArray)
                Assert.Equal("2024-000030", XDocument.Load(Path.Combine(folder, "2024-000030.xml")).Root.@DocNumber)
                f.Dispose()
            End Using
        End Sub

        <Fact>
        Public Sub NdrinExportTakesTheMarkedDepartmentsDocumentsChangedSinceTheLastExport()
            Using db = TestDatabase.Create("Jobs_ndrin")
                Assert.True(db.LogIn())
                Resources()
                ' The update that adds ExportToNDRIN marks the departments there were; a new one is not marked.
                Dim vital = AddDepartment(db, "Vital Records")
                Dim changed = AddDocument(db, "2024-000040")
                AddDocument(db, "2024-000041")
                AddDocument(db, "2024-000042", vital)
                Dim first As String = Path.Combine(_root, "ndrin1")
                Dim second As String = Path.Combine(_root, "ndrin2")
                Directory.CreateDirectory(first)
                Directory.CreateDirectory(second)

                Dim f = OpenMainWindow()
                Try
                    Answering(Sub() f.tbbNDRINExport.PerformClick(), Sub(d) ChooseFolder(d, first))
                    Assert.Equal({"2024-000040.xml", "2024-000041.xml"}, Directory.GetFiles(first, "*.xml").Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n).ToArray)
                    Assert.True(IsDate(modMain.GetOption("last_ndrin_export")))

                    db.Execute("UPDATE Documents SET LastModDateTime = ? WHERE DocID = ?", Now.AddMinutes(5), changed)
                    Answering(Sub() f.tbbNDRINExport.PerformClick(), Sub(d) ChooseFolder(d, second))
                    Assert.Equal({"2024-000040.xml"}, Directory.GetFiles(second, "*.xml").Select(Function(p) Path.GetFileName(p)).ToArray)
                Finally
                    CloseMainWindow(f)
                End Try
            End Using
        End Sub

        ' The dBase ODBC driver is the ODBC stand-in of stubs/Data, over the county GIS tables
        ' twnshp (townships and ranges) and first (their sections).
        <Fact>
        Public Sub TownshipRangeSectionTableIsImportedFromTheDBaseFiles()
            Dim gis As String = Path.Combine(_root, "gis")
            Directory.CreateDirectory(gis)
            WriteDbf(Path.Combine(gis, "twnshp.dbf"), {"lndkey N", "town C", "twnfrt N", "twndir C", "range C", "rngfrt N", "rngdir C"},
                     {"1", "007", "0", "N", "021", "0", "W"}, {"2", "008", "2", "N", "021", "", "W"})
            WriteDbf(Path.Combine(gis, "first.dbf"), {"lndkey N", "sectn C"}, {"2", "36"}, {"1", "02"}, {"1", "01"})

            Using db = TestDatabase.Create("Jobs_import_trs")
                db.LogIn()
                Dim f As New frmImportTRS
                f.Show()
                f.txtImportPath.Text = gis
                Answering(Sub() f.btnImport.PerformClick())

                Dim rows As New List(Of String)
                Using cmd = modMain.conMain.CreateCommand()
                    cmd.CommandText = "SELECT Township, TwpDir, TwpFrac, [Range], RgeDir, RgeFrac, Section FROM TRS ORDER BY TRSID"
                    Using r = cmd.ExecuteReader()
                        While r.Read()
                            rows.Add(String.Join(" ", Enumerable.Range(0, 7).Select(Function(i) r(i) & "")))
                        End While
                    End Using
                End Using
                Assert.Equal({"7 N  21 W  1", "7 N  21 W  2", "8 N 2 21 W  36"}, rows.ToArray)
                f.Dispose()
            End Using
        End Sub

        ' A dBase III table; each field is "name type" (C text, N number), its width the widest value's.
        Private Shared Sub WriteDbf(file As String, fields As String(), ParamArray rows As String()())
            Dim widths = fields.Select(Function(f, i) Math.Max(1, rows.Max(Function(r) r(i).Length))).ToArray
            Using w As New BinaryWriter(System.IO.File.Create(file))
                w.Write(New Byte() {3, 124, 1, 1})
                w.Write(rows.Length)
                w.Write(CShort(32 + 32 * fields.Length + 1))
                w.Write(CShort(1 + widths.Sum))
                w.Write(New Byte(19) {})
                For i = 0 To fields.Length - 1
                    Dim name(10) As Byte
                    System.Text.Encoding.ASCII.GetBytes(fields(i).Split(" "c)(0)).CopyTo(name, 0)
                    w.Write(name)
                    w.Write(CByte(AscW(fields(i).Split(" "c)(1)(0))))
                    w.Write(New Byte(3) {})
                    w.Write(CByte(widths(i)))
                    w.Write(New Byte(14) {})
                Next
                w.Write(CByte(&HD))
                For Each r In rows
                    w.Write(CByte(AscW(" "c)))
                    For i = 0 To fields.Length - 1
                        w.Write(System.Text.Encoding.ASCII.GetBytes(If(fields(i).EndsWith("N"), r(i).PadLeft(widths(i)), r(i).PadRight(widths(i)))))
                    Next
                Next
                w.Write(CByte(&H1A))
            End Using
        End Sub

        ' Nothing opens frmUtilities; it is run as it stands.
        <Fact>
        Public Sub UtilitiesRecomputeLegalNumbersAndReleaseTheReleasedDocuments()
            Using db = TestDatabase.Create("Jobs_utilities")
                db.LogIn()
                Dim mortgage = AddDocument(db, "2024-000060")
                Dim release = AddDocument(db, "2024-000061")
                db.Execute("INSERT INTO Instruments (Name, Code, Active, IsDocumentType, CanRelease) VALUES (?, ?, ?, ?, ?)", "Satisfaction", "SAT", True, True, True)
                db.Execute("INSERT INTO DocInstruments (DocID, InstrumentID, IsPrimary) VALUES (?, ?, ?)", release, db.Scalar("SELECT InstrumentID FROM Instruments WHERE Code = ?", "SAT"), True)
                db.Execute("INSERT INTO RelatedDocs (DocID, RelatedDocID, Released, FullRelease) VALUES (?, ?, ?, ?)", release, mortgage, False, False)
                db.Execute("INSERT INTO Legals (DocID, CityID, SubdivisionID, Legal, LegalCompare) VALUES (?, ?, ?, ?, ?)", mortgage, 0, 0, "NE4", 0)
                Dim f As New frmUtilities
                f.Show()
                modMain.MainForm = New frmMain

                Answering(Sub() ClickLink(f.linkMagicNumbers))
                Answering(Sub() ClickLink(f.linkReleaseDocs))

                Assert.Equal(New LegalUtil.Util().GetLegalBits("NE4"), CInt(db.Scalar("SELECT LegalCompare FROM Legals WHERE DocID = ?", mortgage)))
                Assert.NotEqual(0, CInt(db.Scalar("SELECT LegalCompare FROM Legals WHERE DocID = ?", mortgage)))
                ' The mortgage is released by the satisfaction.
                Assert.Equal("2024-000061", db.Scalar("SELECT ReleasedBy FROM Documents WHERE DocID = ?", mortgage))
                Assert.True(CBool(db.Scalar("SELECT Released FROM RelatedDocs WHERE DocID = ?", release)))
                f.Dispose()
                modMain.MainForm.Dispose()
            End Using
        End Sub

        ' Nothing opens frmDocNumbers; it is run as it stands.
        <Fact>
        Public Sub ReservedDocumentNumbersAreListedWithTheirUser()
            Using db = TestDatabase.Create("Jobs_doc_numbers")
                db.LogIn()
                db.Execute("INSERT INTO DocNumberReserve (DocumentID, Status, UserID, ReservedTime) VALUES (?, ?, ?, ?)", "2024-000070", "Reserved", 1, New Date(2024, 3, 7, 9, 30, 0))
                Dim f As New frmDocNumbers
                f.Show()

                Dim row = f.lvDocNumbers.Items.Cast(Of ListViewItem).Single()
                Assert.Equal({"2024-000070", "Reserved", "admin [Administrator]", Format(New Date(2024, 3, 7, 9, 30, 0), "General Date")},
                             row.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray)
                f.Dispose()
            End Using
        End Sub

#End Region

#Region "Designers"

        <Fact>
        Public Sub DesignedLabelIsSavedAsATemplateFile()
            Using db = TestDatabase.Create("Jobs_label_designer")
                db.LogIn()
                ' The label files live in the resource folder's Labels folder, where the designer's dialogs open.
                Dim file As String = Path.Combine(Resources(), "Labels", "Return.xml")
                Directory.CreateDirectory(Path.GetDirectoryName(file))
                Dim f As New frmLabelDefinition
                f.Show()
                f.txtLabelName.Text = "Return Label"
                f.txtWidth.Text = "4"
                f.txtHeight.Text = "2"
                f.cboType.Text = "Return"
                f.tvwItems.SelectedNode = f.tvwItems.Nodes("PrimaryPage")
                f.mnuInsertText.PerformClick()
                f.tvwItems.SelectedNode = f.tvwItems.Nodes("PrimaryPage")
                f.mnuInsertBarcode.PerformClick()
                Assert.NotNull(f.picPreview.Image)

                Answering(Sub() f.mnuFileSave.PerformClick(), Sub(d) ChooseFile(d, file))

                Dim saved As New LabelDefinition
                saved.Open(file)
                Assert.Equal("Return Label", saved.DisplayName)
                Assert.Equal(4, CInt(saved.Width))
                Assert.Equal(LabelTypeEnum.ReturnLabel, saved.LabelType)
                Assert.Equal({LabelItem.LabelItemType.Text, LabelItem.LabelItemType.Barcode}, saved.PrimaryItems.Cast(Of LabelItem).Select(Function(i) i.ItemType).ToArray)

                ' A cancelled Save As writes nothing, not even to the file chosen in it before.
                f.txtLabelName.Text = "Changed"
                Answering(Sub() f.mnuFileSaveAs.PerformClick(), AddressOf CancelFile)
                Dim kept As New LabelDefinition
                kept.Open(file)
                Assert.Equal("Return Label", kept.DisplayName)

                ' A cancelled Open keeps the form as it is, and reloads no file opened in it before.
                Answering(Sub() f.mnuFileOpen.PerformClick(), Sub(d) ChooseFile(d, file))
                f.txtLabelName.Text = "Edited"
                Using answers As New Dialogs
                    answers.Press("Save changes?", "No")
                    answers.Answer(Of Form)(AddressOf CancelFile, "OpenFileDialog")
                    f.mnuFileOpen.PerformClick()
                    answers.AllAnswered()
                End Using
                Assert.Equal("Edited", f.txtLabelName.Text)
                f.Dispose()
            End Using
        End Sub

        <Fact>
        Public Sub LabelSettingsAssignALabelFileToAPrinter()
            Using db = TestDatabase.Create("Jobs_label_settings")
                db.LogIn()
                Dim labels As String = Path.Combine(Resources(), "Labels")
                Directory.CreateDirectory(labels)
                Call New LabelDefinition With {.DisplayName = "Deed"}.Save(Path.Combine(labels, "Deed.xml"))
                Try
                    Dim f As New frmLabelContracts
                    f.Show()
                    Dim panel = AllControls(f).OfType(Of LabelContractsControl).Single()
                    panel.btnAddLabelContract.PerformClick()
                    panel.btnAddLabelContract.PerformClick()
                    ClickLink(AllControls(panel).OfType(Of LabelContractControl).First().lnkRemove)
                    Dim entry = AllControls(panel).OfType(Of LabelContractControl).Single()
                    ' An entry added after a removal gets an id of its own, so removing it leaves the other one.
                    panel.btnAddLabelContract.PerformClick()
                    ClickLink(AllControls(panel).OfType(Of LabelContractControl).Last().lnkRemove)
                    Assert.Same(entry, AllControls(panel).OfType(Of LabelContractControl).Single())
                    entry.cmbContractFileName.SelectedItem = entry.cmbContractFileName.Items.OfType(Of LabelContract).Single()
                    entry.txtDisplayName.Text = "Deed copy"
                    entry.cmbPrinterSelection.Text = "Secondary"
                    f.btnSaveContracts.PerformClick()

                    Dim saved = LabelController.GetUserDefinedLabelDefinitions().Single()
                    Assert.Equal("Deed copy", saved.Name)
                    Assert.Equal("\Labels\Deed.xml", saved.RelativeFilePath)
                    Assert.Equal(LabelPrinterType.Secondary, saved.PrinterType)
                    Assert.True(f.IsDisposed)
                Finally
                    LabelController.RemoveLabelContracts()
                End Try
            End Using
        End Sub

        <Fact>
        Public Sub ReceiptLayoutIsSavedWithItsDetailField()
            Using db = TestDatabase.Create("Jobs_receipt_designer")
                db.LogIn()
                Dim file As String = Path.Combine(Resources(), "Receipts", "Counter.dpr")
                Dim f As New frmLayoutDesigner
                f.DesignerMode = frmLayoutDesigner.DesignerModeEnum.ReceiptMode
                f.Show()
                Assert.True(Directory.Exists(Path.GetDirectoryName(file)))

                f.tvParts.SelectedNode = f.tvParts.Nodes("nBase").Nodes("nDetails")
                f.tsbAddField.PerformClick()
                CType(f.propMain.SelectedObject, CustomLayouts.CustomLayoutItem).Text = "[description]"
                Answering(Sub() f.tsbSave.PerformClick(), Sub(d) ChooseFile(d, file))
                ' A new layout asks for a file of its own instead of overwriting the one saved before.
                Dim other As String = Path.Combine(Path.GetDirectoryName(file), "Other.dpr")
                f.tsbNew.PerformClick()
                Answering(Sub() f.tsbSave.PerformClick(), Sub(d) ChooseFile(d, other))
                Assert.True(System.IO.File.Exists(other))

                Dim saved As New CustomLayouts.ReceiptLayout
                saved.Open(file)
                Assert.Equal("[description]", saved.SubSections.Single(Function(s) s.Name = "Details").Items.Single().Text)
                f.Dispose()
            End Using
        End Sub

        ' The certificate designer's menu item is hidden; the marriage licence one needs licence ML.
        <Fact>
        Public Sub CertificateAndMarriageLicenseLayoutsAreSavedInTheirFolders()
            Using db = TestDatabase.Create("Jobs_layout_designer")
                db.LogIn()
                Dim resourceFolder = Resources()
                For Each mode In {frmLayoutDesigner.DesignerModeEnum.Certificate, frmLayoutDesigner.DesignerModeEnum.MarriageLicenseMode}
                    Dim file As String = If(mode = frmLayoutDesigner.DesignerModeEnum.Certificate,
                                            Path.Combine(resourceFolder, "Certificates", "Plat.certificate"),
                                            Path.Combine(resourceFolder, "Marriage", "County.license"))
                    Dim f As New frmLayoutDesigner
                    f.DesignerMode = mode
                    f.Show()
                    f.tsbAddField.PerformClick()
                    CType(f.propMain.SelectedObject, CustomLayouts.CustomLayoutItem).Text = "[name]"
                    Answering(Sub() f.tsbSave.PerformClick(), Sub(d) ChooseFile(d, file))

                    Dim saved As CustomLayouts.CustomLayoutBase = If(mode = frmLayoutDesigner.DesignerModeEnum.Certificate,
                                                                     CType(New CustomLayouts.CertificateLayout, CustomLayouts.CustomLayoutBase), New CustomLayouts.MarriageLayout)
                    saved.Open(file)
                    Assert.Equal("[name]", saved.LayoutItems.Single().Text)
                    f.Dispose()
                Next
            End Using
        End Sub

        ' Nothing prints a certificate yet: its layout's Print is called as a caller would, for a document whose
        ' grantee was saved without an address.
        <Fact>
        Public Sub CertificatePrintsForAGranteeWithoutAnAddress()
            Using db = TestDatabase.Create("Jobs_certificate_print")
                db.LogIn()
                db.Execute("INSERT INTO Documents (DocNumber, DepartmentID, RecordDateTime, Pages, ReceiptID) VALUES (?, ?, ?, ?, ?)", "2024-000080", 1, New Date(2024, 3, 7), 1, 0)
                Dim docID = CInt(db.Scalar("SELECT DocID FROM Documents WHERE DocNumber = ?", "2024-000080"))
                db.Execute("INSERT INTO Parties (DocID, PartyName, PartyType, SortOrder) VALUES (?, ?, ?, ?)", docID, "JONES MARY", 2, 1)
                modMain.SetOptionByWorkstation("receipt_printer", TestPrinter.Name & "||")
                Dim printer = TestPrinter.Start()
                Call New CustomLayouts.CertificateLayout().Print(docID, False)
                Assert.Single(printer.Printed())
            End Using
        End Sub

        ' The report designer is the ActiveReports stand-in's; a field is placed on the detail
        ' section as a drop from the field list places it.
        <Fact>
        Public Sub TorrensReportDefinitionIsSavedAndOpenedAgain()
            Using db = TestDatabase.Create("Jobs_torrens_designer")
                SignInTorrens(db)
                modMain.MainForm = Nothing

                Dim designer As frmReportDesigner = OpenTorrensDesigner()
                Assert.Contains("OwnerName", designer.lvwFields.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                designer.MyDesigner.Report.Sections("Detail").Controls.Add(New DataDynamics.ActiveReports.TextBox With {.DataField = "OwnerName", .Text = "OwnerName"})
                Answering(Sub() designer.btnSave.PerformClick(), Sub(d)
                                                                     Dim details = CType(d, frmReportDetails)
                                                                     details.txtName.Text = "Owner certificate"
                                                                     details.btnOK.PerformClick()
                                                                 End Sub)
                Dim subReports = CInt(db.Scalar("SELECT COUNT(*) FROM ReportSubDefinitions"))
                Assert.True(subReports > 0)
                ' Saved again, the stored definition and its sub-reports are updated, not added anew.
                Answering(Sub() designer.btnSave.PerformClick(), Sub(d) CType(d, frmReportDetails).btnOK.PerformClick())
                Assert.Equal(subReports, CInt(db.Scalar("SELECT COUNT(*) FROM ReportSubDefinitions")))
                designer.Dispose()
                Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM ReportDefinitions WHERE Name = ? AND ReportType = ?", "Owner certificate", CInt(ReportDesigner.ReportTypeEnum.Torrens))))

                designer = OpenTorrensDesigner()
                Answering(Sub() designer.btnOpen.PerformClick(), Sub(d)
                                                                     Dim list = CType(d, frmReportList)
                                                                     list.lvwReports.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Owner certificate").Selected = True
                                                                     list.btnOK.PerformClick()
                                                                 End Sub)
                Dim box = designer.MyDesigner.Report.Sections("Detail").Controls.OfType(Of DataDynamics.ActiveReports.TextBox).Single()
                Assert.Equal("OwnerName", box.DataField)
                designer.Dispose()
            End Using
        End Sub

        ' As frmMain's Torrens Certificate Designer item opens it.
        Private Shared Function OpenTorrensDesigner() As frmReportDesigner
            Dim designer As New frmReportDesigner
            Dim rd As New ReportDesigner.ReportDefinition
            rd.ReportType = ReportDesigner.ReportTypeEnum.Torrens
            rd.DataSource = ReportDesigner.TorrensReport.Convert(AutoTorrensModule.DataController.Torrens.GetAll())
            designer.LoadDefinition(rd)
            designer.Show()
            Return designer
        End Function

        <Fact>
        Public Sub MarriageReportDefinitionKeepsItsNameAndLayoutFile()
            Using db = TestDatabase.Create("Jobs_marriage_reports")
                SignInMarriage(db)
                Dim f As New frmMarriageReportDefinition
                f.Show()
                f.lstReports.SelectedIndex = 0
                f.txtName.Text = "County Marriage License"
                f.txtDesignFile.Text = "County.license"
                f.btnOkay.PerformClick()

                Dim license = MarriageDataFactory.GetReportItems().First()
                Assert.Equal("County Marriage License", license.Name)
                Assert.Equal("County.license", license.DesignFile)
                Assert.Equal("County.license", modMain.GetOption("license_custom_design_file"))
                Assert.True(f.IsDisposed)
            End Using
        End Sub

#End Region

    End Class
End Namespace
