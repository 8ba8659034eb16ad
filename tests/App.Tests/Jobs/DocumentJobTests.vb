Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports BrateNo

Namespace Jobs
    ''' <summary>
    ''' The document form, run the way the main window runs it after login: opened by
    ''' modMain.NewDoc / OpenDocument or the main toolbar, its controls filled and its toolbar items clicked,
    ''' its dialogs answered as a clerk would. Page images come in through the scanner stand-in (a folder of
    ''' image files); a multi-page TIFF made here of test pages is scanned, shown, turned, annotated and saved.
    ''' Covered elsewhere: opening a document (Forms.DocumentFormTests;
    ''' Jobs.SessionAndMainWindowTests opens one from the lists), and restoring a deleted one (Libraries.ExportImportTests,
    ''' DeletedDocumentIsRestoredWithItsHistory: RecycleDocument archives and deletes the document).
    ''' </summary>
    <Collection("Database")>
    Public Class DocumentJobTests
        Implements IDisposable

        Private ReadOnly _root As String = Path.Combine(Path.GetTempPath(), "brateno-docjobs-" & Guid.NewGuid().ToString("N"))

        Public Sub Dispose() Implements IDisposable.Dispose
            If Directory.Exists(_root) Then Directory.Delete(_root, True)
        End Sub

#Region " The office "

        ''' <summary>A deed (grantor / grantee) of department 1 "Recorder", the resource folder of this test (with
        ''' its Images\Temp folder, as an installation has it), and the main window open as Sub Main opens it after
        ''' login. The office does not compare the pages indexed with the pages scanned.</summary>
        Private Class Office
            Public Deed As Integer
            Public Main As frmMain

            Public Sub New(db As TestDatabase, root As String, ParamArray keys As String())
                Assert.True(db.LogIn())
                For Each key In keys
                    db.Execute("INSERT INTO RoleKeys (KeyID, RoleID) VALUES (?, ?)", key, 1)
                Next
                Deed = AddInstrument(db, "WD", "Warranty Deed")
                Directory.CreateDirectory(Path.Combine(root, "Images", "Temp"))
                modMain.SetOption("resource_path", root)
                modMain.SetOption("warn_pages", "no")

                Main = OpenMainWindow()
            End Sub

            Public Sub Close()
                CloseMainWindow(Main)
            End Sub

            Public Function Documents() As frmDocument()
                Return Main.MdiChildren.OfType(Of frmDocument).ToArray
            End Function

            ''' <summary>A saved deed of department 1 with a grantor and a grantee.</summary>
            Public Function AddDocument(db As TestDatabase, number As String, recorded As Date) As Integer
                db.Execute("INSERT INTO Documents (DocNumber, DepartmentID, RecordDateTime, Pages, ReceiptID) VALUES (?, ?, ?, ?, ?)", number, 1, recorded, 0, 0)
                Dim docID = CInt(db.Scalar("SELECT DocID FROM Documents WHERE DocNumber = ?", number))
                db.Execute("INSERT INTO DocInstruments (DocID, InstrumentID, Book, Page, IsPrimary) VALUES (?, ?, ?, ?, ?)", docID, Deed, "", "", True)
                db.Execute("INSERT INTO Parties (DocID, PartyName, PartyType, SortOrder) VALUES (?, ?, ?, ?)", docID, "SMITH JOHN", 1, 1)
                db.Execute("INSERT INTO Parties (DocID, PartyName, PartyType, SortOrder) VALUES (?, ?, ?, ?)", docID, "JONES MARY", 2, 1)
                Return docID
            End Function

            ''' <summary>Opens a document as a double-click in the search results does.</summary>
            Public Function Open(docID As Integer) As frmDocument
                Dim f = modMain.OpenDocument(docID, modMain.DocOpenSource.Search)
                Application.DoEvents()
                Return f
            End Function
        End Class

        ''' <summary>Types a party name into the next row of a party grid, as a clerk does.</summary>
        Private Shared Sub AddParty(list As PartyListEdit, name As String)
            list.GridView1.AddNewRow()
            list.GridView1.SetRowCellValue(list.GridView1.FocusedRowHandle, "PartyName", name)
            list.SaveCurrentRow()
        End Sub

        ''' <summary>A test page: white, letter size at 100 dpi, with a black bar whose height tells the page, and the word
        ''' given in large letters at x 100, y 720.</summary>
        Private Shared Function PageImage(page As Integer, word As String) As Bitmap
            Dim b As New Bitmap(850, 1100, Imaging.PixelFormat.Format24bppRgb)
            b.SetResolution(100, 100)
            Using g = Graphics.FromImage(b)
                g.Clear(Color.White)
                g.FillRectangle(Brushes.Black, 100, 100 + page * 200, 400, 60)
                If word IsNot Nothing Then
                    Using big As New Font(FontFamily.GenericSansSerif, 48, FontStyle.Bold)
                        g.DrawString(word, big, Brushes.Black, 100, 720)
                    End Using
                End If
            End Using
            Return b
        End Function

        Private Shared Function IsBlack(b As Bitmap, x As Integer, y As Integer) As Boolean
            Return b.GetPixel(x, y).GetBrightness() < 0.5
        End Function

        ''' <summary>
        ''' Opens the document and unlocks it, puts the pages, one file each, into the folder of the scanner stand-in
        ''' (TWAIN_STANDIN_FOLDER; there is no scanner here) and scans them in with the document toolbar's Scan.
        ''' </summary>
        Private Function ScannedDocument(office As Office, docID As Integer, count As Integer, Optional word As String = Nothing) As frmDocument
            Dim f = office.Open(docID)
            f.tbbUnlock.PerformClick()
            Dim folder = Path.Combine(_root, "scanner")
            Directory.CreateDirectory(folder)
            For page = 1 To count
                Using b = PageImage(page, word)
                    b.Save(Path.Combine(folder, "page" & page & ".png"), Imaging.ImageFormat.Png)
                End Using
            Next
            Environment.SetEnvironmentVariable("TWAIN_STANDIN_FOLDER", folder)
            Using answers As New Dialogs
                answers.Answer(Of frmScan)(Sub(s) s.btnScan.PerformClick())
                f.tbbScan.PerformClick()
                answers.AllAnswered()
            End Using
            Application.DoEvents()
            Return f
        End Function

        ''' <summary>A mouse button pressed and released on the viewer (client points), as the user drags.</summary>
        Private Shared Sub Drag(viewer As Control, fromPoint As Point, toPoint As Point)
            For Each [step] In {Tuple.Create("OnMouseDown", fromPoint), Tuple.Create("OnMouseMove", toPoint), Tuple.Create("OnMouseUp", toPoint)}
                GetType(Control).GetMethod([step].Item1, BindingFlags.Instance Or BindingFlags.NonPublic).
                    Invoke(viewer, New Object() {New MouseEventArgs(MouseButtons.Left, 1, [step].Item2.X, [step].Item2.Y, 0)})
            Next
        End Sub

        ''' <summary>The page file of a saved document, as the program names it.</summary>
        Private Function PageFile(db As TestDatabase, docID As Integer, page As Integer) As String
            Dim relative = db.Scalar("SELECT RelativePath FROM Images WHERE DocID = ? AND PageNumber = ?", docID, page).ToString
            Dim name = db.Scalar("SELECT Filename FROM Images WHERE DocID = ? AND PageNumber = ?", docID, page).ToString
            Return Path.Combine(_root, "Images", relative.Replace("\", "/"), name)
        End Function

        ''' <summary>Where a point of the image shown lies on the viewer.</summary>
        Private Shared Function OnScreen(viewer As Atalasoft.Imaging.WinControls.WorkspaceViewer, x As Integer, y As Integer) As Point
            Dim r = viewer.ImageRectangle
            Return New Point(CInt(r.X + x * viewer.Zoom), CInt(r.Y + y * viewer.Zoom))
        End Function

        ''' <summary>
        ''' The mail server of the user's e-mail options for one message (there is none here): a listener on this
        ''' machine that answers SMTP and keeps what the DATA command brought.
        ''' </summary>
        Private NotInheritable Class MailCatcher
            Implements IDisposable

            Private ReadOnly listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            Private ReadOnly received As Threading.Tasks.Task(Of String)

            Public Sub New()
                listener.Start()
                received = Threading.Tasks.Task.Run(Function() Receive())
            End Sub

            Public ReadOnly Property Port As Integer
                Get
                    Return CType(listener.LocalEndpoint, Net.IPEndPoint).Port
                End Get
            End Property

            Private Function Receive() As String
                Dim data As New System.Text.StringBuilder
                Using client = listener.AcceptTcpClient(), stream = client.GetStream(),
                      reader As New StreamReader(stream, System.Text.Encoding.ASCII), writer As New StreamWriter(stream, System.Text.Encoding.ASCII)
                    writer.AutoFlush = True
                    writer.NewLine = vbCrLf
                    writer.WriteLine("220 localhost")
                    Do
                        Dim line = reader.ReadLine()
                        If line Is Nothing Then Exit Do
                        Select Case line.Split(" "c)(0).ToUpperInvariant
                            Case "DATA"
                                writer.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                                line = reader.ReadLine()
                                Do Until line Is Nothing OrElse line = "."
                                    data.Append(line).Append(vbLf)
                                    line = reader.ReadLine()
                                Loop
                                writer.WriteLine("250 Queued")
                            Case "QUIT"
                                writer.WriteLine("221 Bye")
                                Exit Do
                            Case Else
                                writer.WriteLine("250 OK")
                        End Select
                    Loop
                End Using
                Return data.ToString
            End Function

            ''' <summary>The message as it reached the server.</summary>
            Public Function Message() As String
                Assert.True(received.Wait(TimeSpan.FromSeconds(20)), "No message reached the mail server.")
                Return received.Result
            End Function

            ''' <summary>The content of the attachment of this name (base64 up to the next MIME boundary).</summary>
            Public Function Attachment(name As String) As Byte()
                Dim text = Message()
                Dim at = text.IndexOf("name=" & name, StringComparison.Ordinal)
                If at < 0 Then at = text.IndexOf("name=""" & name, StringComparison.Ordinal)
                Assert.True(at >= 0, "No attachment " & name)
                Dim body = text.IndexOf(vbLf & vbLf, at, StringComparison.Ordinal) + 2
                Return Convert.FromBase64String(text.Substring(body, text.IndexOf("--", body, StringComparison.Ordinal) - body))
            End Function

            Public Sub Dispose() Implements IDisposable.Dispose
                listener.Stop()
            End Sub
        End Class

#End Region

        <Fact>
        Public Sub NewDocumentIsEmptyAndTakesTheDepartmentsNextNumberOnSave()
            Using db = TestDatabase.Create("Jobs_doc_new")
                Dim office As New Office(db, _root, "doc_add")
                db.Execute("UPDATE Departments SET UseAutoNumber = ?, UseAutoNumberDirectIndex = ?, NextAvailNumber = ?, DocNumberFormat = ? WHERE DeptID = ?", True, True, 500, "[inc]", 1)
                ' The deed's extended tab has a yes/no field.
                db.Execute("INSERT INTO CustomFieldGroups (GroupName, TabName) VALUES (?, ?)", "Deed details", "Deed")
                Dim groupID = db.Scalar("SELECT FieldGroupID FROM CustomFieldGroups")
                db.Execute("UPDATE Instruments SET FieldGroupID = ? WHERE InstrumentID = ?", groupID, office.Deed)
                db.Execute("INSERT INTO CustomFields (FieldGroupID, FieldName, FieldType, MaxLength, SortOrder) VALUES (?, ?, ?, ?, ?)", groupID, "Homestead", "bool", 0, 1)
                Try
                    modMain.NewDoc()
                    Application.DoEvents()
                    Dim f = office.Documents.Single

                    Assert.Equal("<- auto ->", f.txtDocID.Text)
                    Assert.Equal(-1, f.cboInstrument.SelectedIndex)
                    Assert.Equal(0, f.cboInstrument.FindStringExact("Warranty Deed"))
                    Assert.Equal(0, f.pleGrantors.DataSource.Rows.Count)

                    f.cboInstrument.SelectedValue = office.Deed
                    f.dtRecordDate.Text = Today.ToShortDateString
                    f.txtRecordTime.Text = "10:30 AM"
                    ' The clerk leaves the field unticked, and the grid says so.
                    f.tabSections.SelectedTabPage = f.tabExtended
                    f.gvFields.SetRowCellValue(0, "FieldValue", "False")
                    Assert.Equal("False", f.gvFields.GetRowCellDisplayText(0, "FieldValue"))
                    f.tbbSave.PerformClick()
                    Application.DoEvents()

                    Assert.Equal("500", f.txtDocID.Text)
                    Dim docID = CInt(db.Scalar("SELECT DocID FROM Documents WHERE DocNumber = ?", "500"))
                    Assert.Equal(CInt(f.lDocID), docID)
                    Assert.Equal(office.Deed, CInt(db.Scalar("SELECT InstrumentID FROM DocInstruments WHERE DocID = ? AND IsPrimary = ?", docID, True)))
                    Assert.Equal(501, CInt(db.Scalar("SELECT NextAvailNumber FROM Departments WHERE DeptID = ?", 1)))
                    Assert.Equal("False", db.Scalar("SELECT FieldValue FROM CustomFieldValues WHERE DocID = ?", docID).ToString)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' The department's image folder cannot be made (a file stands in its place), so the first save is rolled back:
        ' the document stays new and unsaved, and once the folder can be made the next save stores it.
        <Fact>
        Public Sub NewDocumentWhoseImagesCannotBeFiledStaysNewAndIsSavedNextTime()
            Using db = TestDatabase.Create("Jobs_doc_new_rollback")
                Dim office As New Office(db, _root, "doc_add")
                Dim blocker = Path.Combine(_root, "Images", "Recorder")
                File.WriteAllText(blocker, "")
                Try
                    modMain.NewDoc()
                    Dim f = office.Documents.Single
                    f.txtDocID.Text = "R-1"
                    f.cboInstrument.SelectedValue = office.Deed
                    f.dtRecordDate.Text = Today.ToShortDateString
                    f.txtRecordTime.Text = "10:30 AM"
                    Using answers As New Dialogs
                        answers.Press("Error saving images", "OK")
                        f.tbbSave.PerformClick()
                        answers.AllAnswered()
                    End Using
                    Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM Documents WHERE DocNumber = ?", "R-1")))
                    Assert.True(f.bIsNewDoc)
                    Assert.True(f.bDirty)

                    File.Delete(blocker)
                    f.tbbSave.PerformClick()
                    Application.DoEvents()
                    Assert.Equal(CInt(f.lDocID), CInt(db.Scalar("SELECT DocID FROM Documents WHERE DocNumber = ?", "R-1")))
                    Assert.False(f.bIsNewDoc)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' A mortgage instrument, of the auto book type "Mortgages" (book M12, next page 40), added to a deed of three pages.
        <Fact>
        Public Sub AddedInstrumentOfAnAutoBookTypeTakesTheBooksNextPage()
            Using db = TestDatabase.Create("Jobs_doc_autobook")
                Dim office As New Office(db, _root)
                db.Execute("INSERT INTO BookTypes (TypeName, CurrentBookName, NextAvailPage, IncrementBy, MaxPagesPerBook, AutoBookEnabled) VALUES (?, ?, ?, ?, ?, ?)", "Mortgages", "M12", 40, 0, 0, True)
                Dim mortgage = AddInstrument(db, "MTG", "Mortgage")
                db.Execute("UPDATE Instruments SET BookTypeID = ? WHERE InstrumentID = ?", NewID(db, "BookTypes", "BookTypeID"), mortgage)
                Dim docID = office.AddDocument(db, "D-1", New Date(2024, 3, 5, 10, 30, 0))
                Try
                    Dim f = office.Open(docID)
                    f.tbbUnlock.PerformClick()
                    f.txtPages.Text = "3"
                    Using answers As New Dialogs
                        answers.Answer(Of frmMoreInstruments)(Sub(m)
                                                                  m.btnAdd.PerformClick()
                                                                  m.btnOK.PerformClick()
                                                              End Sub)
                        answers.Answer(Of frmMoreInstrumentDetail)(Sub(d)
                                                                       d.cboInstrumentType.SelectedValue = mortgage
                                                                       d.btnOK.PerformClick()
                                                                   End Sub)
                        f.btnMoreInstruments.PerformClick()
                        answers.AllAnswered()
                    End Using
                    f.tbbSave.PerformClick()
                    Application.DoEvents()

                    Assert.Equal("M12", db.Scalar("SELECT Book FROM DocInstruments WHERE DocID = ? AND InstrumentID = ?", docID, mortgage))
                    Assert.Equal("40", db.Scalar("SELECT Page FROM DocInstruments WHERE DocID = ? AND InstrumentID = ?", docID, mortgage))
                    Assert.Equal(43, CInt(db.Scalar("SELECT NextAvailPage FROM BookTypes WHERE TypeName = ?", "Mortgages")))
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' A document opened from workflow is checked out for eight hours and unlocked. Closing it, Cancel at the save
        ' prompt keeps it open and checked out; No closes it and checks it back in.
        <Fact>
        Public Sub WorkflowDocumentStaysCheckedOutWhenItsCloseIsCancelled()
            Using db = TestDatabase.Create("Jobs_doc_close_cancel")
                Dim office As New Office(db, _root)
                modMain.SetOption("wf_checkouttime", "8")
                Dim docID = office.AddDocument(db, "D-1", New Date(2024, 3, 5, 10, 30, 0))
                Try
                    Dim f = modMain.OpenDocument(docID, modMain.DocOpenSource.OtherWorkflow)
                    Application.DoEvents()
                    Assert.True(modMain.DocCheckedOutToMe(docID))
                    f.txtNotes.Text = "Half done"
                    Using answers As New Dialogs
                        answers.Press("Save changes?", "Cancel")
                        f.Close()
                        answers.AllAnswered()
                    End Using
                    Assert.False(f.IsDisposed)
                    Assert.True(modMain.DocCheckedOutToMe(docID))

                    Using answers As New Dialogs
                        answers.Press("Save changes?", "No")
                        f.Close()
                        answers.AllAnswered()
                    End Using
                    Assert.True(f.IsDisposed)
                    Assert.False(modMain.IsDocCheckedOut(docID))
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' Opening is Forms.DocumentFormTests'; here the toolbar steps through the department's documents in
        ' the order they were recorded.
        <Fact>
        Public Sub NavigationStepsThroughTheDepartmentsDocumentsInRecordOrder()
            Using db = TestDatabase.Create("Jobs_doc_navigate")
                Dim office As New Office(db, _root, "view_nonvalidated")
                Dim ids = {"N-1", "N-2", "N-3"}.Select(Function(n, i) office.AddDocument(db, n, New Date(2024, 3, 1 + i, 9, 0, 0))).ToArray
                Try
                    Dim f = office.Open(ids(1))
                    Dim shown As New List(Of String)
                    For Each item In {f.tbbNavNext, f.tbbNavFirst, f.tbbNavNext, f.tbbNavLast, f.tbbNavPrev}
                        item.PerformClick()
                        shown.Add(f.txtDocID.Text)
                    Next
                    Assert.Equal({"N-3", "N-1", "N-2", "N-3", "N-2"}, shown)
                    Assert.Equal(CLng(ids(1)), f.lDocID)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        <Fact>
        Public Sub UnlockedDocumentSavesItsChangedFieldsAndParties()
            Using db = TestDatabase.Create("Jobs_doc_edit")
                Dim office As New Office(db, _root)
                Dim docID = office.AddDocument(db, "D-1", New Date(2024, 3, 5, 10, 30, 0))
                Try
                    Dim f = office.Open(docID)
                    f.tbbUnlock.PerformClick()
                    f.txtConsideration.Text = "1500"
                    f.txtNotes.Text = "Corrected deed"
                    AddParty(f.pleGrantees, "DOE JANE")
                    f.tbbSave.PerformClick()
                    Application.DoEvents()

                    Assert.False(f.bDirty)
                    Assert.Equal(1500D, CDec(db.Scalar("SELECT Consideration FROM Documents WHERE DocID = ?", docID)))
                    Assert.Equal("Corrected deed", db.Scalar("SELECT Notes FROM Documents WHERE DocID = ?", docID).ToString)
                    Assert.Equal("SMITH JOHN", db.Scalar("SELECT PartyName FROM Parties WHERE DocID = ? AND PartyType = ?", docID, 1).ToString)
                    Assert.Equal({"JONES MARY", "DOE JANE"}, PartyNames(db, docID, 2))
                    Assert.Equal(modMain.CurrentUser.UserID, CInt(db.Scalar("SELECT LastModID FROM Documents WHERE DocID = ?", docID)))
                    Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM EventLog WHERE ItemType = ? AND ItemID = ? AND Title = ?", EventLogItemType.Document, docID, "Modified")))
                    Assert.Equal(New Date(2024, 3, 5, 10, 30, 0), CDate(db.Scalar("SELECT RecordDateTime FROM Documents WHERE DocID = ?", docID)))
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' A page count too large for a whole number (a phone number keyed into Pages) fails the save after its first
        ' writes; the failed save lets go of the document, so once the count is put right the next save stores it.
        <Fact>
        Public Sub DocumentSavesOnceAPageCountThatFailedTheSaveIsPutRight()
            Using db = TestDatabase.Create("Jobs_doc_failed_save")
                Dim office As New Office(db, _root)
                Dim docID = office.AddDocument(db, "D-22", New Date(2024, 3, 5, 10, 30, 0))
                Try
                    Dim f = office.Open(docID)
                    f.tbbUnlock.PerformClick()
                    f.txtNotes.Text = "Corrected deed"
                    f.txtPages.Text = "5551234567"
                    Assert.Throws(Of OverflowException)(Sub() f.tbbSave.PerformClick())

                    f.txtPages.Text = "3"
                    f.tbbSave.PerformClick()
                    Application.DoEvents()
                    Assert.False(f.bDirty)
                    Assert.Equal(3, CInt(db.Scalar("SELECT Pages FROM Documents WHERE DocID = ?", docID)))
                    Assert.Equal("Corrected deed", db.Scalar("SELECT Notes FROM Documents WHERE DocID = ?", docID).ToString)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' A number already given to another document of the department is refused, and nothing is saved.
        <Fact>
        Public Sub SaveIsRefusedForANumberTakenInTheDepartment()
            Using db = TestDatabase.Create("Jobs_doc_taken")
                Dim office As New Office(db, _root, "doc_add")
                office.AddDocument(db, "D-1", New Date(2024, 3, 5, 10, 30, 0))
                Try
                    modMain.NewDoc()
                    Dim f = office.Documents.Single
                    f.txtDocID.Text = "D-1"
                    f.cboInstrument.SelectedValue = office.Deed
                    f.dtRecordDate.Text = Today.ToShortDateString
                    f.txtRecordTime.Text = "10:30 AM"
                    Dim warnings As String() = Nothing
                    Dim canContinue As Boolean = True
                    Using answers As New Dialogs
                        answers.Answer(Of frmWarnList)(Sub(w)
                                                           warnings = w.lvwIssues.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray
                                                           canContinue = w.btnContinue.Enabled
                                                           w.btnCancel.PerformClick()
                                                       End Sub)
                        f.tbbSave.PerformClick()
                        answers.AllAnswered()
                    End Using

                    Assert.Equal({"Document number is assigned to another document in this department."}, warnings)
                    Assert.False(canContinue)
                    Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM Documents WHERE DocNumber = ?", "D-1")))
                    Assert.True(f.bIsNewDoc)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        <Fact>
        Public Sub DirectIndexingKeysDocumentsOneAfterAnotherAndClosesOnSave()
            Using db = TestDatabase.Create("Jobs_doc_direct")
                Dim office As New Office(db, _root)
                modMain.SetOption("di_bypass_workflow", "yes")
                Try
                    office.Main.tbbBackIndex.PerformClick()
                    Application.DoEvents()
                    Dim f = office.Documents.Single
                    Assert.Equal("Direct Indexing", f.Text)
                    ' The toolbar toggles: increment the document number, remember the record date.
                    f.tbbDIIncrementDocNum.PerformClick()
                    f.tbbDIRememberRecDate.PerformClick()
                    Assert.Equal("yes", modMain.GetOptionByUser("di_incdoc", modMain.CurrentUser.UserID))

                    f.txtDocID.Text = "B-0099"
                    f.cboInstrument.SelectedValue = office.Deed
                    f.dtRecordDate.Text = "3/4/1975"
                    f.txtRecordTime.Text = "9:00 AM"
                    AddParty(f.pleGrantors, "OLD OWNER")
                    f.tbbSaveAndNew.PerformClick()
                    Application.DoEvents()

                    Assert.Equal("B-0100", f.txtDocID.Text)
                    Assert.Equal(New Date(1975, 3, 4), f.dtRecordDate.DateTime)
                    Assert.Equal(0, f.pleGrantors.DataSource.Rows.Count)
                    f.cboInstrument.SelectedValue = office.Deed
                    f.txtRecordTime.Text = "9:05 AM"
                    f.tbbSave.PerformClick()
                    Application.DoEvents()

                    Assert.Empty(office.Documents)
                    Dim first = CInt(db.Scalar("SELECT DocID FROM Documents WHERE DocNumber = ?", "B-0099"))
                    Assert.Equal(New Date(1975, 3, 4, 9, 0, 0), CDate(db.Scalar("SELECT RecordDateTime FROM Documents WHERE DocID = ?", first)))
                    Assert.Equal({"OLD OWNER"}, PartyNames(db, first, 1))
                    Assert.Equal(New Date(1975, 3, 4, 9, 5, 0), CDate(db.Scalar("SELECT RecordDateTime FROM Documents WHERE DocNumber = ?", "B-0100")))
                    Assert.Equal("Document B-0099 was created via Direct Indexing.", db.Scalar("SELECT Details FROM EventLog WHERE ItemType = ? AND ItemID = ? AND Title = ?", EventLogItemType.Document, first, "Created").ToString)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' A party code typed into the grid (Ctrl+Enter) becomes the name and address of the lookup list.
        <Fact>
        Public Sub PartyCodeExpandsToTheLookupNameAndAddressAndIsSaved()
            Using db = TestDatabase.Create("Jobs_doc_parties")
                Dim office As New Office(db, _root)
                Dim docID = office.AddDocument(db, "D-2", New Date(2024, 3, 5, 10, 30, 0))
                db.Execute("INSERT INTO PartyLookup (PartyCode, PartyName, Address1, City, State, Zip) VALUES (?, ?, ?, ?, ?, ?)",
                           "FNB", "FIRST NATIONAL BANK", "1 Bank Plaza", "Fargo", "ND", "58102")
                Try
                    Dim f = office.Open(docID)
                    f.tbbUnlock.PerformClick()
                    Dim grid = CType(f.pleGrantees.gridParty.Controls(0), DataGridView)
                    f.pleGrantees.GridView1.AddNewRow()
                    grid.BeginEdit(True)
                    grid.EditingControl.Text = "FNB"
                    f.pleGrantees.DoPartyLookupByCode()
                    f.tbbSave.PerformClick()
                    Application.DoEvents()

                    Assert.Equal({"JONES MARY", "FIRST NATIONAL BANK"}, PartyNames(db, docID, 2))
                    Dim bank = db.Scalar("SELECT PartyID FROM Parties WHERE DocID = ? AND PartyName = ?", docID, "FIRST NATIONAL BANK")
                    Assert.Equal("1 Bank Plaza", db.Scalar("SELECT Address1 FROM PartyAddresses WHERE PartyID = ?", bank).ToString)
                    Assert.Equal("58102", db.Scalar("SELECT Zip FROM PartyAddresses WHERE PartyID = ?", bank).ToString)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' A lot range on a new township/range/section gives one legal a lot, and the TRS joins the lookup.
        <Fact>
        Public Sub LegalLotRangeIsSavedAsOneLegalALotWithItsNewTRS()
            Using db = TestDatabase.Create("Jobs_doc_legals")
                Dim office As New Office(db, _root)
                Dim docID = office.AddDocument(db, "D-3", New Date(2024, 3, 5, 10, 30, 0))
                Try
                    Dim f = office.Open(docID)
                    f.tbbUnlock.PerformClick()
                    f.tabSections.SelectedTabPage = f.tabLegal
                    f.btnLegalNew.PerformClick()
                    f.txtLot.Text = "5"
                    f.txtLotEnd.Text = "7"
                    f.txtBlock.Text = "2"
                    f.txtTwp.Text = "101"
                    f.txtRge.Text = "50"
                    f.txtSec.Text = "12"
                    f.txtLegal.Text = "NE4"
                    Using answers As New Dialogs
                        answers.Press("TRS not found", "Yes")
                        f.btnLegalAdd.PerformClick()
                        answers.AllAnswered()
                    End Using
                    Assert.Equal(3, f.lvwLegals.Items.Count)
                    f.tbbSave.PerformClick()
                    Application.DoEvents()

                    Assert.Equal(3, CInt(db.Scalar("SELECT COUNT(*) FROM Legals WHERE DocID = ? AND Twp = ? AND Rge = ? AND Sec = ? AND Block = ?", docID, "101", "50", "12", "2")))
                    Assert.Equal("7", db.Scalar("SELECT Lot FROM Legals WHERE DocID = ? AND Sort = ?", docID, 3).ToString)
                    Assert.Equal(New LegalUtil.Util().GetLegalBits("NE4"), CLng(db.Scalar("SELECT LegalCompare FROM Legals WHERE DocID = ? AND Sort = ?", docID, 1)))
                    Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM TRS")))
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' Related by book and page that two mortgages share; the clerk picks one and releases it.
        <Fact>
        Public Sub RelatedMortgageChosenByBookAndPageIsReleased()
            Using db = TestDatabase.Create("Jobs_doc_related")
                Dim office As New Office(db, _root)
                db.Execute("INSERT INTO Instruments ([Code], [Name], [IsDocumentType], [Active], [CanRelease]) VALUES (?, ?, ?, ?, ?)", "SAT", "Satisfaction", True, True, True)
                Dim satisfaction = CInt(db.Scalar("SELECT InstrumentID FROM Instruments WHERE [Code] = ?", "SAT"))
                Dim release = office.AddDocument(db, "S-1", New Date(2024, 3, 5, 10, 30, 0))
                db.Execute("UPDATE DocInstruments SET InstrumentID = ? WHERE DocID = ?", satisfaction, release)
                Dim mortgages As New List(Of Integer)
                For Each number In {"M-1", "M-2"}
                    Dim id = office.AddDocument(db, number, New Date(2020, 1, 2, 9, 0, 0))
                    db.Execute("UPDATE DocInstruments SET Book = ?, Page = ? WHERE DocID = ?", "12", "34", id)
                    mortgages.Add(id)
                Next
                Try
                    Dim f = office.Open(release)
                    f.tbbUnlock.PerformClick()
                    f.tabSections.SelectedTabPage = f.tabRelating
                    Using answers As New Dialogs
                        answers.Answer(Of frmRelatedDoc)(Sub(r)
                                                             r.txtBook.Text = "12"
                                                             r.txtPage.Text = "34"
                                                             r.btnOK.PerformClick()
                                                         End Sub)
                        answers.Answer(Of frmRelatedBookPageSelectDoc)(Sub(s)
                                                                           Assert.Equal(2, s.lvwDocs.Items.Count)
                                                                           s.lvwDocs.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "M-2").Selected = True
                                                                           s.btnOK.PerformClick()
                                                                       End Sub)
                        answers.Press("Release document?", "Yes")
                        f.btnRelatedNew.PerformClick()
                        answers.AllAnswered()
                    End Using
                    f.tbbSave.PerformClick()
                    Application.DoEvents()

                    Assert.Equal(mortgages(1), CInt(db.Scalar("SELECT RelatedDocID FROM RelatedDocs WHERE DocID = ?", release)))
                    Assert.True(CBool(db.Scalar("SELECT FullRelease FROM RelatedDocs WHERE DocID = ?", release)))
                    Assert.Equal("S-1", db.Scalar("SELECT ReleasedBy FROM Documents WHERE DocID = ?", mortgages(1)).ToString)
                    Assert.Equal("", db.Scalar("SELECT ReleasedBy FROM Documents WHERE DocID = ?", mortgages(0)) & "")
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' A related document's number typed, left (its book and page fill in and lock), then changed to
        ' another number: the book, page and document saved are those of the second number.
        <Fact>
        Public Sub RelatedDocumentNumberChangedAfterItsBookAndPageFilledIsSavedAsTheNewOne()
            Using db = TestDatabase.Create("Jobs_doc_related_changed")
                Dim office As New Office(db, _root)
                Dim docID = office.AddDocument(db, "D-5", New Date(2024, 3, 5, 10, 30, 0))
                Dim first = office.AddDocument(db, "M-1", New Date(2020, 1, 2, 9, 0, 0))
                db.Execute("UPDATE DocInstruments SET Book = ?, Page = ? WHERE DocID = ?", "12", "34", first)
                Dim second = office.AddDocument(db, "M-2", New Date(2020, 1, 2, 9, 0, 0))
                db.Execute("UPDATE DocInstruments SET Book = ?, Page = ? WHERE DocID = ?", "56", "78", second)
                Try
                    Dim f = office.Open(docID)
                    f.tbbUnlock.PerformClick()
                    f.tabSections.SelectedTabPage = f.tabRelating
                    Using answers As New Dialogs
                        answers.Answer(Of frmRelatedDoc)(Sub(r)
                                                             r.txtDocNumber.Select()
                                                             r.txtDocNumber.Text = "M-1"
                                                             r.txtBook.Select()
                                                             Assert.Equal("12", r.txtBook.Text)
                                                             r.txtDocNumber.Select()
                                                             r.txtDocNumber.Text = "M-2"
                                                             r.btnOK.PerformClick()
                                                         End Sub)
                        f.btnRelatedNew.PerformClick()
                        answers.AllAnswered()
                    End Using
                    Dim item = f.lvwRelateTo.Items.Cast(Of ListViewItem).Single()
                    Assert.Equal({"M-2", "56", "78"}, {item.Text, item.SubItems(1).Text, item.SubItems(2).Text})
                    f.tbbSave.PerformClick()
                    Application.DoEvents()

                    Assert.Equal(second, CInt(db.Scalar("SELECT RelatedDocID FROM RelatedDocs WHERE DocID = ?", docID)))
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' A class picked in the classes dialog, a return-to address, an assessor number range and a
        ' collateral item.
        <Fact>
        Public Sub ClassesReturnToAssessorRangeAndCollateralAreSaved()
            Using db = TestDatabase.Create("Jobs_doc_tabs")
                Dim office As New Office(db, _root)
                Dim docID = office.AddDocument(db, "D-4", New Date(2024, 3, 5, 10, 30, 0))
                db.Execute("INSERT INTO Classes (ClassName) VALUES (?)", "Agricultural")
                db.Execute("INSERT INTO Classes (ClassName) VALUES (?)", "Residential")
                Try
                    Dim f = office.Open(docID)
                    f.tbbUnlock.PerformClick()
                    Using answers As New Dialogs
                        answers.Answer(Of frmDocClasses)(Sub(c)
                                                             c.lvwClasses.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Residential").Checked = True
                                                             c.btnOK.PerformClick()
                                                         End Sub)
                        answers.Answer(Of frmReturnTo)(Sub(r)
                                                           r.txtName.Text = "ACME TITLE"
                                                           r.txtAddress1.Text = "12 Main St"
                                                           r.txtCity.Text = "Bismarck"
                                                           r.cboState.Text = "ND"
                                                           r.txtZip.Text = "58501"
                                                           r.btnOK.PerformClick()
                                                       End Sub)
                        f.btnMoreClasses.PerformClick()
                        f.tabSections.SelectedTabPage = f.tabFees
                        f.btnEditReturnTo.PerformClick()
                        answers.AllAnswered()
                    End Using
                    f.tabSections.SelectedTabPage = f.tabAssessors
                    f.txtAssessorFrom.Text = "0098"
                    f.txtAssessorTo.Text = "0101"
                    f.btnAddAssessor.PerformClick()
                    f.tabSections.SelectedTabPage = f.tabCollateral
                    f.txtCollateralYear.Text = "2019"
                    f.txtCollateralMake.Text = "Ford"
                    f.txtCollateralVIN.Text = "1FTFW1E50KFA00001"
                    f.btnAddCollateral.PerformClick()
                    f.tbbSave.PerformClick()
                    Application.DoEvents()

                    Assert.Equal("Residential", db.Scalar("SELECT ClassName FROM Classes WHERE ClassID = (SELECT ClassID FROM DocClasses WHERE DocID = ?)", docID).ToString)
                    Assert.Equal("ACME TITLE", db.Scalar("SELECT ReturnTo FROM Documents WHERE DocID = ?", docID).ToString)
                    Assert.Equal("58501", db.Scalar("SELECT ReturnZip FROM Documents WHERE DocID = ?", docID).ToString)
                    Assert.Equal(4, CInt(db.Scalar("SELECT COUNT(*) FROM AssessorNumbers WHERE DocID = ? AND AssessorNumber BETWEEN ? AND ?", docID, "0098", "0101")))
                    Assert.Equal("1FTFW1E50KFA00001", db.Scalar("SELECT VIN FROM Collateral WHERE DocID = ?", docID).ToString)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' A legal with only its lot filled in is added, and a range of assessor numbers with a prefix keeps
        ' the prefix and the number's leading zeros.
        <Fact>
        Public Sub LegalOfOnlyALotAndPrefixedAssessorRangeAreAdded()
            Using db = TestDatabase.Create("Jobs_doc_lot_prefix")
                Dim office As New Office(db, _root)
                Dim docID = office.AddDocument(db, "D-4", New Date(2024, 3, 5, 10, 30, 0))
                Try
                    Dim f = office.Open(docID)
                    f.tbbUnlock.PerformClick()
                    f.tabSections.SelectedTabPage = f.tabLegal
                    f.btnLegalNew.PerformClick()
                    f.txtLot.Text = "5"
                    Using answers As New Dialogs
                        f.btnLegalAdd.PerformClick()
                        answers.AllAnswered()
                    End Using
                    Assert.Equal(1, f.lvwLegals.Items.Count)
                    f.tabSections.SelectedTabPage = f.tabAssessors
                    f.txtAssessorFrom.Text = "R-0098"
                    f.txtAssessorTo.Text = "R-0101"
                    f.btnAddAssessor.PerformClick()
                    Assert.Equal({"R-0098", "R-0099", "R-0100", "R-0101"}, f.lvwAssessors.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(x) x).ToArray)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' A multi-page TIFF of test pages, fed by the scanner stand-in, becomes the document's pages: they show
        ' as thumbnails and in the viewer, and saving files each page as a black-and-white TIFF with its Images row.
        <Fact>
        Public Sub ScannedPagesShowInTheViewerAndAreFiledOnSave()
            Using db = TestDatabase.Create("Jobs_doc_scan")
                Dim office As New Office(db, _root)
                Dim docID = office.AddDocument(db, "D-5", New Date(2024, 3, 5, 10, 30, 0))
                Try
                    Dim f = ScannedDocument(office, docID, 3)

                    Assert.Equal(3, f.tvThumbs.Items.Count)
                    Assert.Equal("1 of 3", f.tstCurrentImage.Text)
                    Assert.True(IsBlack(f.imgMain.Image.ToBitmap, 300, 330))
                    f.txtPages.Text = "3"
                    f.tbbSave.PerformClick()
                    Application.DoEvents()

                    Assert.Equal(3, CInt(db.Scalar("SELECT Pages FROM Documents WHERE DocID = ?", docID)))
                    For page = 1 To 3
                        Assert.Equal("Recorder\2024\Mar\05", db.Scalar("SELECT RelativePath FROM Images WHERE DocID = ? AND PageNumber = ?", docID, page).ToString)
                        Assert.Equal("D-5-" & page.ToString("0000") & ".tif", db.Scalar("SELECT Filename FROM Images WHERE DocID = ? AND PageNumber = ?", docID, page).ToString)
                        Using b As New Bitmap(PageFile(db, docID, page))
                            Assert.Equal(New Size(850, 1100), b.Size)
                            Assert.True(IsBlack(b, 300, 130 + page * 200), "page " & page & " has its own bar")
                            Assert.False(IsBlack(b, 300, 130 + (page Mod 3 + 1) * 200), "page " & page & " has no other bar")
                        End Using
                    Next
                    Assert.Empty(Directory.GetFiles(Path.Combine(_root, "Images", "Temp")))
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' Page 2 turned right and page 3 deleted; the saved page file is turned and the deleted one is gone.
        <Fact>
        Public Sub RotatedPageIsSavedTurnedAndDeletedPageIsRemoved()
            Using db = TestDatabase.Create("Jobs_doc_rotate")
                Dim office As New Office(db, _root, "doc_delete_images")
                Dim docID = office.AddDocument(db, "D-6", New Date(2024, 3, 5, 10, 30, 0))
                Try
                    Dim f = ScannedDocument(office, docID, 3)
                    f.tbbSave.PerformClick()
                    Application.DoEvents()
                    Dim third = PageFile(db, docID, 3)

                    f.tbbUnlock.PerformClick()
                    f.tsbNextImage.PerformClick()
                    Assert.Equal("2 of 3", f.tstCurrentImage.Text)
                    f.tsbRotateRight.PerformClick()
                    Assert.Equal(1100, f.imgMain.Image.Width)
                    f.tsbNextImage.PerformClick()
                    f.tbbThumbDelete.PerformClick()
                    Assert.Equal(2, f.tvThumbs.Items.Count)
                    f.tbbSave.PerformClick()
                    Application.DoEvents()

                    Assert.Equal(2, CInt(db.Scalar("SELECT COUNT(*) FROM Images WHERE DocID = ?", docID)))
                    Assert.False(File.Exists(third))
                    Using b As New Bitmap(PageFile(db, docID, 2))
                        ' The bar of page 2 (x 100–500, y 500–560) turned a quarter right: x 540–600, y 100–500.
                        Assert.Equal(New Size(1100, 850), b.Size)
                        Assert.True(IsBlack(b, 570, 300))
                        Assert.False(IsBlack(b, 300, 530))
                    End Using
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' A saved document opened again, unlocked and its page 2 turned, is saved with both pages; they show
        ' again when it is reopened.
        <Fact>
        Public Sub ReopenedDocumentSavesItsTurnedPageAndKeepsTheOther()
            Using db = TestDatabase.Create("Jobs_doc_resave")
                Dim office As New Office(db, _root)
                Dim docID = office.AddDocument(db, "D-22", New Date(2024, 3, 5, 10, 30, 0))
                Try
                    Dim f = ScannedDocument(office, docID, 2)
                    f.tbbSave.PerformClick()
                    f.Close()
                    Application.DoEvents()

                    f = office.Open(docID)
                    f.tbbUnlock.PerformClick()
                    f.tsbNextImage.PerformClick()
                    f.tsbRotateRight.PerformClick()
                    f.tbbSave.PerformClick()
                    Application.DoEvents()
                    f.Close()
                    Application.DoEvents()

                    Using first As New Bitmap(PageFile(db, docID, 1)), second As New Bitmap(PageFile(db, docID, 2))
                        Assert.True(IsBlack(first, 300, 330))
                        Assert.Equal(New Size(1100, 850), second.Size)
                        Assert.True(IsBlack(second, 570, 300))
                    End Using
                    f = office.Open(docID)
                    Assert.Equal(2, f.tvThumbs.Items.Count)
                    Assert.True(IsBlack(f.imgMain.Image.ToBitmap, 300, 330))
                    f.tsbNextImage.PerformClick()
                    Assert.Equal(1100, f.imgMain.Image.Width)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' A text note and a redaction drawn on a page are saved with the page file and come back with it.
        <Fact>
        Public Sub TextNoteAndRedactionAreSavedWithThePageAndShownAgain()
            Using db = TestDatabase.Create("Jobs_doc_annotate")
                Dim office As New Office(db, _root)
                Dim docID = office.AddDocument(db, "D-7", New Date(2024, 3, 5, 10, 30, 0))
                Try
                    Dim f = ScannedDocument(office, docID, 1)
                    f.tsbTextAnn.PerformClick()
                    Drag(f.imgMain, New Point(40, 40), New Point(40, 40))
                    f.imgMain.Controls.OfType(Of TextBox).Single.Text = "RECORDED"
                    f.tsbRedact.PerformClick()
                    Drag(f.imgMain, New Point(60, 150), New Point(160, 190))
                    f.tbbSave.PerformClick()
                    Application.DoEvents()

                    Dim saved = System.Text.Encoding.UTF8.GetString(f.GetAnnotationData(PageFile(db, docID, 1)))
                    Assert.Contains("Text=""RECORDED""", saved)
                    Assert.Contains("<Rectangle", saved)
                    f.Close()
                    Application.DoEvents()

                    f = office.Open(docID)
                    Dim items = f.imgMain.Annotations.CurrentLayer.Items
                    Assert.Equal(2, items.Count)
                    Assert.Equal("RECORDED", items.OfType(Of Atalasoft.Annotate.UI.TextAnnotation).Single.Text)
                    Assert.Single(items.OfType(Of Atalasoft.Annotate.UI.RectangleAnnotation))
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' An area dragged with Copy goes to the clipboard as an image; Copy Text hands the area around a word to
        ' OCR (the tesseract command), and the word, pasted into a field, fills it.
        <Fact>
        Public Sub AreaDraggedWithCopyIsOnTheClipboardAndCopyTextReadsItsWord()
            Using db = TestDatabase.Create("Jobs_doc_copy")
                Dim office As New Office(db, _root, "doc_copy_images", "doc_copy_text")
                Dim docID = office.AddDocument(db, "D-8", New Date(2024, 3, 5, 10, 30, 0))
                Try
                    Dim f = ScannedDocument(office, docID, 1, "RECORDED")
                    ' Inside the bar of page 1 (x 100–500, y 300–360). Mono's clipboard takes the image but does not give
                    ' images back, so only its presence is checked.
                    Clipboard.Clear()
                    f.tsbCopySelection.PerformClick()
                    Drag(f.imgMain, OnScreen(f.imgMain, 150, 310), OnScreen(f.imgMain, 450, 350))
                    Application.DoEvents()
                    Assert.True(Clipboard.ContainsImage())

                    f.tsbCopyText.PerformClick()
                    Drag(f.imgMain, OnScreen(f.imgMain, 80, 700), OnScreen(f.imgMain, 800, 830))
                    Application.DoEvents()
                    f.txtNotes.Paste()
                    Assert.Equal("RECORDED", f.txtNotes.Text)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' Print opens the print form with the document's pages, the page shown as the current one, and its Print
        ' sends the pages to the default printer (the printer stand-in).
        <Fact>
        Public Sub PrintFormOffersThePagesOfTheDocument()
            Using db = TestDatabase.Create("Jobs_doc_print")
                Dim office As New Office(db, _root, "print_images")
                Dim docID = office.AddDocument(db, "D-10", New Date(2024, 3, 5, 10, 30, 0))
                Try
                    Dim f = ScannedDocument(office, docID, 2)
                    f.tbbSave.PerformClick()
                    f.tsbNextImage.PerformClick()
                    Application.DoEvents()

                    Dim offered As List(Of ImageInfo) = Nothing
                    Dim current As Integer
                    Dim printer = TestPrinter.Start()
                    Using answers As New Dialogs
                        answers.Answer(Of frmPrintImage)(Sub(p)
                                                             offered = p._Images.ToList
                                                             current = p.SelectedPage
                                                             p.btnPrint.PerformClick()
                                                         End Sub)
                        f.tbbPrint.PerformClick()
                        answers.AllAnswered()
                    End Using

                    Assert.Equal({PageFile(db, docID, 1), PageFile(db, docID, 2)}, offered.Select(Function(i) i.ImagePath.Replace("\", "/")).ToArray)
                    Assert.Equal({1, 2}, offered.Select(Function(i) i.PageNumber).ToArray)
                    Assert.False(offered.Any(Function(i) i.IsPrivate OrElse i.IsExtra))
                    Assert.Equal(2, current)
                    Assert.Equal(2, TestPrinter.Pages(printer.Printed().Single))
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' Email sends the pages through the mail server of the user's e-mail options (a listener on this
        ' machine stands in for it): one TIFF attachment a page, with the page's redaction burned in.
        <Fact>
        Public Sub EmailedPagesReachTheMailServerWithTheirRedactions()
            Using db = TestDatabase.Create("Jobs_doc_email")
                Dim office As New Office(db, _root, "email_images")
                Dim docID = office.AddDocument(db, "D-11", New Date(2024, 3, 5, 10, 30, 0))
                Using server As New MailCatcher
                    Dim user = modMain.CurrentUser.UserID
                    modMain.SetOptionByUser("email_server", user, "127.0.0.1")
                    modMain.SetOptionByUser("email_port", user, CStr(server.Port))
                    modMain.SetOptionByUser("email_name", user, "County Recorder")
                    modMain.SetOptionByUser("email_address", user, "recorder@county.example")
                    Try
                        Dim f = ScannedDocument(office, docID, 2)
                        ' A redaction over a blank part of page 2.
                        f.tsbNextImage.PerformClick()
                        f.tsbRedact.PerformClick()
                        Drag(f.imgMain, OnScreen(f.imgMain, 600, 800), OnScreen(f.imgMain, 800, 900))
                        f.tbbSave.PerformClick()
                        Application.DoEvents()

                        ' The Email button shows only with the licence for exports (DX), which is not to be had here:
                        ' its handler runs as the button runs it.
                        Using answers As New Dialogs
                            answers.Answer(Of frmEmailImage)(Sub(m)
                                                                 m.txtTo.Text = "title@example.com"
                                                                 m.txtSubject.Text = "Deed D-11"
                                                                 m.txtBody.Text = "The recorded deed."
                                                                 m.btnSend.PerformClick()
                                                             End Sub)
                            f.tbbEmail.PerformClick()
                            answers.AllAnswered()
                        End Using

                        Dim message = server.Message()
                        Assert.Contains("Subject: Deed D-11", message)
                        Assert.Contains("title@example.com", message)
                        Assert.Contains("recorder@county.example", message)
                        Using first As New Bitmap(New MemoryStream(server.Attachment("D-11-0001.tif"))),
                              second As New Bitmap(New MemoryStream(server.Attachment("D-11-0002.tif")))
                            Assert.True(IsBlack(first, 300, 330))
                            Assert.False(IsBlack(first, 700, 850))
                            Assert.True(IsBlack(second, 300, 530))
                            Assert.True(IsBlack(second, 700, 850), "the redaction is burned into the sent page")
                        End Using
                    Finally
                        office.Close()
                    End Try
                End Using
            End Using
        End Sub

        ' Tools ▸ Print Document Labels offers the label files of the resource folder, the default one chosen,
        ' and prints the chosen label for the documents of the numbers given on the workstation's label printer, one a
        ' page of the document.
        <Fact>
        Public Sub DocumentLabelGoesToTheLabelPrinterForTheDocumentsOfTheNumbers()
            Using db = TestDatabase.Create("Jobs_doc_labels")
                Dim office As New Office(db, _root, "print_doc_labels")
                Dim docID = office.AddDocument(db, "D-12", New Date(2024, 3, 5, 10, 30, 0))
                db.Execute("UPDATE Documents SET Pages = ? WHERE DocID = ?", 2, docID)
                Directory.CreateDirectory(Path.Combine(_root, "Labels"))
                For Each name In {"Deed label", "Return label"}
                    Call New LabelDefinition With {.DisplayName = name, .Width = 4, .Height = 2, .OnePerPage = True}.Save(Path.Combine(_root, "Labels", name.Replace(" ", "") & ".xml"))
                Next
                ' The default label is chosen on the Options form, which keeps the label's file; it is the one listed
                ' last, so not the one the print form falls back on.
                Dim defaultLabel = modMain.GetLabelList().Cast(Of NameValuePair).Last.Name
                Using options As New frmOptions
                    options.Show()
                    options.cboDefaultDocLabel.SelectedItem = defaultLabel
                    options.btnOK.PerformClick()
                End Using
                ' The label printer as Workstation Settings stores it: name|source|size (the PDF printer has no sources).
                modMain.SetOptionByWorkstation("doc_label_printer", TestPrinter.Name & "||")
                Dim printer = TestPrinter.Start()
                Try
                    Dim offered As String() = Nothing
                    Dim chosen As String = Nothing
                    Using answers As New Dialogs
                        answers.Answer(Of frmPrintLabels)(Sub(p)
                                                              offered = p.cboLabel.Items.Cast(Of Object).Select(Function(i) i.ToString).OrderBy(Function(n) n).ToArray
                                                              chosen = p.cboLabel.Text
                                                              p.txtFromDoc.Text = "D-12"
                                                              p.btnPrint.PerformClick()
                                                              p.btnClose.PerformClick()
                                                          End Sub)
                        office.Main.tbbPrintDocLabels.PerformClick()
                        answers.AllAnswered()
                    End Using

                    Assert.Equal({"Deed label", "Return label"}, offered)
                    Assert.Equal(defaultLabel, chosen)
                    Assert.Equal(2, TestPrinter.Pages(printer.Printed().Single))
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' Copy Fields takes the grantors of a named document as grantees, its consideration and its legals.
        <Fact>
        Public Sub FieldsOfANamedDocumentAreCopiedIntoTheNewDocument()
            Using db = TestDatabase.Create("Jobs_doc_copy_fields")
                Dim office As New Office(db, _root, "doc_add")
                Dim source = office.AddDocument(db, "D-13", New Date(2024, 3, 5, 10, 30, 0))
                db.Execute("UPDATE Documents SET Consideration = ? WHERE DocID = ?", 2500D, source)
                db.Execute("INSERT INTO Legals (DocID, Lot, Block, Twp, Rge, Sec, Legal, Sort, CityID, SubdivisionID, Notes, Custom1, Custom2, Custom3) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                           source, "5", "2", "101", "50", "12", "NE4", 1, 0, 0, "", "", "", "")
                Try
                    modMain.NewDoc()
                    Application.DoEvents()
                    Dim f = office.Documents.Single
                    Using answers As New Dialogs
                        answers.Answer(Of frmCopyDoc)(Sub(c)
                                                          c.rbCopySpecified.Checked = True
                                                          c.txtDocNumber.Text = "D-13"
                                                          c.chkGrantors.Checked = True
                                                          c.chkSwapParties.Checked = True
                                                          c.chkConsideration.Checked = True
                                                          c.chkLegals.Checked = True
                                                          c.btnCopy.PerformClick()
                                                      End Sub)
                        f.tbbCopyFields.PerformClick()
                        answers.AllAnswered()
                    End Using

                    Assert.Equal({"SMITH JOHN"}, f.pleGrantees.DataSource.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("PartyName"))).ToArray)
                    Assert.Equal(0, f.pleGrantors.DataSource.Rows.Count)
                    Assert.Equal(2500D, Decimal.Parse(f.txtConsideration.Text, Globalization.NumberStyles.Currency))
                    Assert.Equal(1, f.lvwLegals.Items.Count)
                    Assert.Equal("NE4", f.lvwLegals.Items(0).SubItems(f.chLegal.Index).Text)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' Change Department moves the page files to the new department's folder and reopens the document.
        <Fact>
        Public Sub DocumentMovesToAnotherDepartmentWithItsPageFiles()
            Using db = TestDatabase.Create("Jobs_doc_department")
                Dim office As New Office(db, _root, "doc_mod_dept")
                db.Execute("INSERT INTO Departments (DeptName, Active) VALUES (?, ?)", "Vital Records", True)
                Dim vital = CInt(db.Scalar("SELECT DeptID FROM Departments WHERE DeptName = ?", "Vital Records"))
                Dim docID = office.AddDocument(db, "D-18", New Date(2024, 3, 5, 10, 30, 0))
                Try
                    Dim f = ScannedDocument(office, docID, 1)
                    f.tbbSave.PerformClick()
                    Application.DoEvents()
                    Dim before = PageFile(db, docID, 1)

                    Using answers As New Dialogs
                        answers.Answer(Of frmChangeDocDepartment)(Sub(c)
                                                                      Assert.Equal("Recorder", c.txtCurrentDept.Text)
                                                                      c.cboNewDept.SelectedItem = "Vital Records"
                                                                      c.btnOK.PerformClick()
                                                                  End Sub)
                        f.tbbChangeDepartment.PerformClick()
                        answers.AllAnswered()
                    End Using

                    Assert.Equal(vital, CInt(db.Scalar("SELECT DepartmentID FROM Documents WHERE DocID = ?", docID)))
                    Assert.Equal("Vital Records\2024\Mar\05", db.Scalar("SELECT RelativePath FROM Images WHERE DocID = ?", docID).ToString)
                    Assert.True(File.Exists(PageFile(db, docID, 1)), "moved page file")
                    Assert.False(File.Exists(before), "old page file")
                    Assert.Equal("Department was changed from Recorder to Vital Records.", db.Scalar("SELECT Details FROM EventLog WHERE ItemID = ? AND Title = ?", docID, "Department Changed").ToString)
                    ' The window is closed and the document opened again. (Mono keeps a window disabled by the dialog
                    ' open when it is closed, so there the old window is found and brought forward.)
                    Assert.Equal(CLng(docID), office.Documents.Single.lDocID)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' Saving a PT-55 instrument offers the PT-55 record; its form splits the party names and saves them.
        <Fact>
        Public Sub SavedTransferGetsItsPT55RecordWithTheSplitNames()
            Using db = TestDatabase.Create("Jobs_doc_pt55")
                Dim office As New Office(db, _root)
                db.Execute("UPDATE Instruments SET PT55 = ? WHERE InstrumentID = ?", True, office.Deed)
                modMain.SetOption("next_pt55_number", "41")
                ' The office numbers its PT-55 records with a prefix before the counter.
                modMain.SetOption("PT55SeqNumberFormat", "PT-[inc]")
                Dim docID = office.AddDocument(db, "D-19", New Date(2024, 3, 5, 10, 30, 0))
                db.Execute("UPDATE Parties SET PartyName = ? WHERE DocID = ? AND PartyType = ?", "DOE, JANE", docID, 1)
                ' The transfer fee the receipt charged for the deed.
                db.Execute("INSERT INTO FeeItems (FeeStructureID, AccountID, Name, Formula, Active, LabelCode) VALUES (?, ?, ?, ?, ?, ?)", 1, 1, "Transfer Fee", "1500", True, "transfer")
                db.Execute("INSERT INTO Transactions (DocumentID, FeeItemID, Amount, PaymentType, Void) VALUES (?, ?, ?, ?, ?)", docID, NewID(db, "FeeItems", "FeeItemID"), -1500D, "Charge", False)
                ' A transfer recorded at midnight as April begins belongs to the April export.
                Dim april = office.AddDocument(db, "D-20", New Date(2024, 4, 1))
                db.Execute("INSERT INTO PT55 (DocID, SeqNumber, ParcelNo, RN, ExemptionNo, Memo) VALUES (?, ?, ?, ?, ?, ?)", april, "40", "09-9999-000", "", "", "")
                Try
                    Dim f = office.Open(docID)
                    f.tbbUnlock.PerformClick()
                    f.txtConsideration.Text = "150000"
                    f.dtDocDate.Text = "2/28/2024"
                    Using answers As New Dialogs
                        answers.Press("Create PT-55", "Yes")
                        answers.Answer(Of frmPT55Report)(Sub(p)
                                                             Assert.Equal("PT-41", p.txtSequenceNumber.Text)
                                                             Dim grantor = CType(p.gcGrantors.DataSource, DataTable).Rows(0)
                                                             Assert.Equal({"DOE", "JANE"}, {CStr(grantor("LastName")), CStr(grantor("FirstName"))})
                                                             p.txtParcelNumber.Text = "01-2345-000"
                                                             p.btnSave.PerformClick()
                                                         End Sub)
                        f.tbbSave.PerformClick()
                        answers.AllAnswered()
                    End Using

                    Assert.Equal("01-2345-000", db.Scalar("SELECT ParcelNo FROM PT55 WHERE DocID = ?", docID).ToString)
                    Assert.Equal("PT-41", db.Scalar("SELECT SeqNumber FROM PT55 WHERE DocID = ?", docID).ToString)
                    Assert.Equal("42", modMain.GetOption("next_pt55_number"))
                    Dim grantorID = db.Scalar("SELECT PartyID FROM Parties WHERE DocID = ? AND PartyType = ?", docID, 1)
                    Assert.Equal("JANE", db.Scalar("SELECT FirstName FROM PT55PartyNames WHERE PartyID = ?", grantorID).ToString)
                    Assert.Equal("DOE", db.Scalar("SELECT LastName FROM PT55PartyNames WHERE PartyID = ?", grantorID).ToString)
                    ' Export (checked by default) writes the month's PT-55 lines for the state.
                    Dim export = File.ReadAllText(Path.Combine(_root, "PT55", " PT55 Export March 2024.csv"))
                    Assert.StartsWith("PT-41,2024,""March"",,01-2345-000,", export)
                    Assert.Contains("JANE", export)
                    ' The deed's date is the date of the sale and comes before the date it was recorded; the fee is one field.
                    Assert.Contains(",2/28/2024,3/5/2024,""WD"",""Warranty Deed"",""$1,500.00"",", export)
                    Assert.DoesNotContain("09-9999-000", export)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' View Details lists the document's history with who did what.
        <Fact>
        Public Sub DocumentHistoryListsItsEventsAndTheirDetails()
            Using db = TestDatabase.Create("Jobs_doc_history")
                Dim office As New Office(db, _root, "doc_view_details")
                Dim docID = office.AddDocument(db, "D-16", New Date(2024, 3, 5, 10, 30, 0))
                Try
                    Dim f = office.Open(docID)
                    f.tbbUnlock.PerformClick()
                    f.txtNotes.Text = "Checked"
                    f.tbbSave.PerformClick()
                    Application.DoEvents()

                    Dim shown As String = Nothing
                    Dim rows As String()() = Nothing
                    Using answers As New Dialogs
                        answers.Answer(Of frmDocInfo)(Sub(d)
                                                          shown = d.lblDocNumber.Text
                                                          rows = d.lvwHistory.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(c) c.Text).ToArray).ToArray
                                                          d.lvwHistory.Items(0).Selected = True
                                                          shown &= " | " & d.txtDetails.Text
                                                          d.btnOK.PerformClick()
                                                      End Sub)
                        f.tbbViewDetails.PerformClick()
                        answers.AllAnswered()
                    End Using

                    Assert.Equal("Document Number: D-16 | Document D-16 was modified by user.", shown)
                    Assert.Single(rows)
                    Assert.Equal({"Modified", "admin", modMain.GetMachineName()}, rows(0).Skip(1).ToArray)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' The tool code "DocumentReport" (no menu sends it) previews the report of the open document.
        <Fact>
        Public Sub DocumentReportToolCodePreviewsTheOpenDocument()
            Using db = TestDatabase.Create("Jobs_doc_report")
                Dim office As New Office(db, _root)
                Dim docID = office.AddDocument(db, "D-17", New Date(2024, 3, 5, 10, 30, 0))
                office.AddDocument(db, "D-99", New Date(2024, 3, 6, 10, 30, 0))
                Try
                    Dim f = office.Open(docID)
                    f.ToolCode("DocumentReport")
                    Dim text = PreviewText("Document Report Preview")

                    Assert.Contains("D-17", text)
                    Assert.Contains("Warranty Deed", text)
                    Assert.Contains("SMITH JOHN", text)
                    Assert.Contains("JONES MARY", text)
                    Assert.DoesNotContain("D-99", text)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' A document opened from the validation queue has its re-key field cleared; the value keyed again is
        ' compared with the first entry, the clerk keeps the original, and saving marks the document validated.
        <Fact>
        Public Sub RekeyedConsiderationIsComparedAndTheDocumentIsValidated()
            Using db = TestDatabase.Create("Jobs_doc_validate")
                Dim office As New Office(db, _root)
                db.Execute("INSERT INTO WorkflowSchemas (SchemaName) VALUES (?)", "Deeds")
                Dim schema = CInt(db.Scalar("SELECT SchemaID FROM WorkflowSchemas WHERE SchemaName = ?", "Deeds"))
                Dim consider = CInt(db.Scalar("SELECT FieldID FROM WorkflowFields WHERE FieldKey = ?", "consider"))
                db.Execute("INSERT INTO WorkflowSchemaFields (SchemaID, FieldID, Required, ReKey, Warning) VALUES (?, ?, ?, ?, ?)", schema, consider, False, True, False)
                db.Execute("UPDATE Instruments SET WorkflowSchemaID = ? WHERE InstrumentID = ?", schema, office.Deed)
                Dim docID = office.AddDocument(db, "D-15", New Date(2024, 3, 5, 10, 30, 0))
                db.Execute("UPDATE Documents SET Consideration = ? WHERE DocID = ?", 1500D, docID)
                Dim validate = CInt(db.Scalar("SELECT TaskID FROM WorkflowTasks WHERE TaskName = ?", "Validated"))
                db.Execute("INSERT INTO UserWorkflowTasks (UserID, TaskID, DefaultView) VALUES (?, ?, ?)", 1, validate, False)
                db.Execute("INSERT INTO EventLog (ItemID, ItemType, WorkflowTaskID, Title, DueDateTime, UserID) VALUES (?, ?, ?, ?, ?, ?)", docID, EventLogItemType.Document, validate, "Validated", Now.AddDays(1), 1)
                Try
                    ' The "Need to be Validated" queue of the workflow pane, its row double-clicked.
                    office.Main.tbbViewWorkflow.PerformClick()
                    Application.DoEvents()
                    Dim start = office.Main.fStart
                    start.tvwWorkflowTasks.SelectedNode = start.tvwWorkflowTasks.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "Need to be Validated")
                    Application.DoEvents()
                    start.gvWorkflow.SelectRow(0)
                    GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(start.gridWorkflow, New Object() {EventArgs.Empty})
                    Application.DoEvents()
                    Dim f = office.Documents.Single
                    Assert.True(f.IsUnlocked)
                    Assert.Equal("", f.txtConsideration.Text)

                    Dim offered As String = Nothing
                    Using answers As New Dialogs
                        answers.Answer(Of frmValidate)(Sub(v)
                                                           offered = v.btnUseOriginal.Text & " | " & v.btnUseNew.Text
                                                           v.btnUseOriginal.PerformClick()
                                                       End Sub)
                        f.txtConsideration.Text = "1550"
                        GetType(Control).GetMethod("OnLeave", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.txtConsideration, New Object() {EventArgs.Empty})
                        answers.AllAnswered()
                    End Using
                    Assert.Equal("Use &original value:" & Environment.NewLine & "$1,500.00 | Use &new value:" & Environment.NewLine & "$1,550.00", offered)
                    Assert.Equal("$1,500.00", f.txtConsideration.Text)

                    Using answers As New Dialogs
                        answers.Press("Document Workflow", "Yes")
                        f.tbbSave.PerformClick()
                        answers.AllAnswered()
                    End Using
                    Assert.True(f.IsDisposed)
                    Assert.Equal(1500D, CDec(db.Scalar("SELECT Consideration FROM Documents WHERE DocID = ?", docID)))
                    Assert.Equal(Today, CDate(db.Scalar("SELECT ValidatedDate FROM Documents WHERE DocID = ?", docID)).Date)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' Tools ▸ Government Lot Display shows the lots of the open document's section, and follows the
        ' township/range/section the clerk then types.
        <Fact>
        Public Sub GovernmentLotWindowFollowsTheDocumentsSection()
            Using db = TestDatabase.Create("Jobs_doc_gov_lots")
                Dim office As New Office(db, _root)
                For Each section In {"12", "13"}
                    db.Execute("INSERT INTO SectionTemplates (Name, NE1, NE2) VALUES (?, ?, ?)", "Section " & section & " lots", "L" & section, "M" & section)
                    Dim template = db.Scalar("SELECT MAX(SectionTemplateID) FROM SectionTemplates")
                    db.Execute("INSERT INTO TRS (Township, Range, Section, SectionTemplateID) VALUES (?, ?, ?, ?)", "101", "50", section, template)
                Next
                Dim docID = office.AddDocument(db, "D-20", New Date(2024, 3, 5, 10, 30, 0))
                db.Execute("INSERT INTO Legals (DocID, Lot, Block, Twp, Rge, Sec, Legal, Sort) VALUES (?, ?, ?, ?, ?, ?, ?, ?)", docID, "", "", "101", "50", "13", "", 1)
                Try
                    Dim f = office.Open(docID)
                    f.Activate()
                    f.tabSections.SelectedTabPage = f.tabLegal
                    f.lvwLegals.SelectedItems.Clear()
                    f.lvwLegals.Items(0).Selected = True
                    Assert.Equal("13", f.txtSec.Text)
                    office.Main.tbbGovernmentLotDisplay.PerformClick()
                    Application.DoEvents()
                    Dim lots = Application.OpenForms.OfType(Of frmGovernmentLotLookup).Single
                    Dim shown = Function() lots.GovLotLookup.TableNE.Controls.OfType(Of Label).Select(Function(l) l.Text).Where(Function(t) t <> "").OrderBy(Function(t) t).ToArray
                    Assert.Equal("Section 13 lots", lots.lblCaption.Text)
                    Assert.Equal({"L13", "M13"}, shown())

                    f.tbbUnlock.PerformClick()
                    f.tabSections.SelectedTabPage = f.tabLegal
                    f.btnLegalEdit.PerformClick()
                    f.txtSec.Text = "12"
                    Assert.Equal("Section 12 lots", lots.lblCaption.Text)
                    Assert.Equal({"L12", "M12"}, shown())
                    lots.Close()
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        ' View ▸ Save Default Zoom keeps the zoom of the open document for this workstation; the next
        ' document opens at it.
        <Fact>
        Public Sub SavedDefaultZoomIsUsedByTheNextDocument()
            Using db = TestDatabase.Create("Jobs_doc_zoom")
                Dim office As New Office(db, _root, "doc_add")
                Dim docID = office.AddDocument(db, "D-21", New Date(2024, 3, 5, 10, 30, 0))
                Try
                    Dim f = office.Open(docID)
                    f.Activate()
                    f.tscZoom.SelectedItem = "75%"
                    office.Main.tbbSetDefaultZoom.PerformClick()
                    Assert.Equal("75%", modMain.GetOptionByWorkstation("default_zoom"))
                    f.Close()

                    modMain.NewDoc()
                    Assert.Equal("75%", office.Documents.Last.tscZoom.Text)
                Finally
                    office.Close()
                End Try
            End Using
        End Sub

        Private Shared Function PartyNames(db As TestDatabase, docID As Integer, type As Integer) As String()
            Dim names As New List(Of String)
            Using cmd = modMain.conMain.CreateCommand()
                cmd.CommandText = "SELECT PartyName FROM Parties WHERE DocID = ? AND PartyType = ? ORDER BY SortOrder"
                cmd.Parameters.AddWithValue("?", docID)
                cmd.Parameters.AddWithValue("?", type)
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        names.Add(r.GetString(0))
                    End While
                End Using
            End Using
            Return names.ToArray
        End Function

    End Class
End Namespace
