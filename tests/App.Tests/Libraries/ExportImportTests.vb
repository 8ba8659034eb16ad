Imports System.IO
Imports System.Windows.Forms
Imports BrateNo

Namespace Libraries
    ''' <summary>
    ''' Export.Exporter and Import.Importer, one file format: a document exported from one database
    ''' (as frmExport does) and imported into another through frmImport; a deleted document archived
    ''' by RecycleDocument and brought back by frmRestoreDeletedDocs.
    ''' </summary>
    <Collection("Database")>
    Public Class ExportImportTests
        Implements IDisposable

        Private ReadOnly _root As String = Path.Combine(Path.GetTempPath(), "brateno-export-" & Guid.NewGuid().ToString("N"))

        Public Sub Dispose() Implements IDisposable.Dispose
            If Directory.Exists(_root) Then Directory.Delete(_root, True)
        End Sub

        ' A deed with two parties, a legal and one page image, in department 1 "Recorder".
        Private Function AddDocument(db As TestDatabase, resources As String) As Integer
            modMain.SetOption("resource_path", resources)
            db.Execute("INSERT INTO Instruments (Name, Code, Active, IsDocumentType) VALUES (?, ?, ?, ?)", "Warranty Deed", "WD", True, True)
            db.Execute("INSERT INTO Cities (CityName) VALUES (?)", "Springfield")
            db.Execute("INSERT INTO Documents (DocNumber, DepartmentID, RecordDateTime, Pages, Consideration, ReceiptID) VALUES (?, ?, ?, ?, ?, ?)",
                       "2024-000123", 1, New Date(2024, 3, 7, 10, 15, 0), 1, 1500.5D, 0)
            Dim docID = CInt(db.Scalar("SELECT DocID FROM Documents WHERE DocNumber = ?", "2024-000123"))
            db.Execute("INSERT INTO DocInstruments (DocID, InstrumentID, Book, Page, IsPrimary) VALUES (?, ?, ?, ?, ?)",
                       docID, CInt(db.Scalar("SELECT InstrumentID FROM Instruments WHERE Name = ?", "Warranty Deed")), "B12", "345", True)
            db.Execute("INSERT INTO Parties (DocID, PartyName, PartyType, SortOrder) VALUES (?, ?, ?, ?)", docID, "SMITH JOHN", 1, 1)
            db.Execute("INSERT INTO Parties (DocID, PartyName, PartyType, SortOrder) VALUES (?, ?, ?, ?)", docID, "DOE JANE", 2, 1)
            db.Execute("INSERT INTO Legals (DocID, CityID, SubdivisionID, Block, Lot, Legal, LegalCompare, Sort) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
                       docID, CInt(db.Scalar("SELECT CityID FROM Cities WHERE CityName = ?", "Springfield")), 0, "3", "4", "NE4", 204, 1)
            Directory.CreateDirectory(resources & "\Images\Recorder\2024\Mar\07")
            File.WriteAllBytes(resources & "\Images\Recorder\2024\Mar\07\2024-000123-0001.tif", New Byte() {73, 73, 42, 0, 1, 2, 3})
            db.Execute("INSERT INTO Images (DocID, RelativePath, Filename, PageNumber, ImageTypeID) VALUES (?, ?, ?, ?, ?)",
                       docID, "Recorder\2024\Mar\07", "2024-000123-0001.tif", 1, 1)
            Return docID
        End Function

        <Fact>
        Public Sub ExportedDocumentImportsIntoAnotherDatabase()
            Dim folder As String = Path.Combine(_root, "export") & "\"
            Directory.CreateDirectory(folder)

            Using source = TestDatabase.Create("Libraries_export_source")
                source.LogIn()
                Dim docID = AddDocument(source, Path.Combine(_root, "source"))

                ' As frmExport writes each document of its list.
                Dim exp As New Export.Exporter With {.ExportData = True, .ExportImages = True, .IncludeParties = True,
                                                     .IncludeLegals = True, .IncludeRelating = True, .IncludeExtended = True}
                Dim trans = modMain.conMain.BeginTransaction()
                exp.ExportDoc(docID, modMain.conMain, folder, trans)
                trans.Commit()
            End Using

            Using target = TestDatabase.Create("Libraries_import_target")
                target.LogIn()
                Dim resources As String = Path.Combine(_root, "target")
                modMain.SetOption("resource_path", resources)
                target.Execute("INSERT INTO Instruments (Name, Code, Active, IsDocumentType) VALUES (?, ?, ?, ?)", "Warranty Deed", "WD", True, True)
                target.Execute("INSERT INTO Cities (CityName) VALUES (?)", "Springfield")

                Dim import As New frmImport
                Find(Of TextBox)(import, "txtFilePath").Text = folder
                import.DoImport()

                Dim docID = CInt(target.Scalar("SELECT DocID FROM Documents WHERE DocNumber = ? AND DepartmentID = ?", "2024-000123", 1))
                Assert.Equal(New Date(2024, 3, 7, 10, 15, 0), CDate(target.Scalar("SELECT RecordDateTime FROM Documents WHERE DocID = ?", docID)))
                Assert.Equal(1500.5D, CDec(target.Scalar("SELECT Consideration FROM Documents WHERE DocID = ?", docID)))
                Assert.Equal("Warranty Deed", target.Scalar("SELECT Instruments.Name FROM DocInstruments INNER JOIN Instruments ON Instruments.InstrumentID = DocInstruments.InstrumentID WHERE DocID = ? AND IsPrimary = ?", docID, True))
                Assert.Equal("SMITH JOHN", target.Scalar("SELECT PartyName FROM Parties WHERE DocID = ? AND PartyType = ?", docID, 1))
                Assert.Equal("DOE JANE", target.Scalar("SELECT PartyName FROM Parties WHERE DocID = ? AND PartyType = ?", docID, 2))
                Assert.Equal("NE4", target.Scalar("SELECT Legal FROM Legals WHERE DocID = ?", docID))
                Assert.Equal("Springfield", target.Scalar("SELECT Cities.CityName FROM Legals INNER JOIN Cities ON Cities.CityID = Legals.CityID WHERE DocID = ?", docID))

                ' The image is filed under the record date in the target's resource path.
                Assert.Equal("Recorder\2024\Mar\07", target.Scalar("SELECT RelativePath FROM Images WHERE DocID = ?", docID))
                Dim image As String = modMain.GetImageNames(docID)(1)
                Assert.Equal(New Byte() {73, 73, 42, 0, 1, 2, 3}, File.ReadAllBytes(image))
            End Using
        End Sub

        <Fact>
        Public Sub ExistingDocumentIsSkippedOrReplacedAsTheImportFormSays()
            Dim folder As String = Path.Combine(_root, "export") & "\"
            Directory.CreateDirectory(folder)

            Using db = TestDatabase.Create("Libraries_import_existing")
                db.LogIn()
                Dim docID = AddDocument(db, Path.Combine(_root, "resources"))
                Dim trans = modMain.conMain.BeginTransaction()
                Dim exp As New Export.Exporter With {.ExportData = True, .IncludeParties = True}
                exp.ExportDoc(docID, modMain.conMain, folder, trans)
                trans.Commit()
                db.Execute("UPDATE Parties SET PartyName = ? WHERE DocID = ? AND PartyType = ?", "CHANGED", docID, 1)

                Dim import As New frmImport
                Find(Of TextBox)(import, "txtFilePath").Text = folder

                Find(Of RadioButton)(import, "radOverwrite").Checked = False
                Find(Of RadioButton)(import, "radSkipExisting").Checked = True
                import.DoImport()
                Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM Documents WHERE DocNumber = ?", "2024-000123")))
                Assert.Equal("CHANGED", db.Scalar("SELECT PartyName FROM Parties WHERE DocID = ? AND PartyType = ?", docID, 1))

                Find(Of RadioButton)(import, "radSkipExisting").Checked = False
                Find(Of RadioButton)(import, "radOverwrite").Checked = True
                import.DoImport()
                Dim newID = CInt(db.Scalar("SELECT DocID FROM Documents WHERE DocNumber = ?", "2024-000123"))
                Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM Documents WHERE DocNumber = ?", "2024-000123")))
                Assert.Equal("SMITH JOHN", db.Scalar("SELECT PartyName FROM Parties WHERE DocID = ? AND PartyType = ?", newID, 1))
                Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM Parties WHERE DocID = ?", docID)))
            End Using
        End Sub

        <Fact>
        Public Sub DeletedDocumentIsRestoredWithItsHistory()
            Using db = TestDatabase.Create("Libraries_restore_deleted")
                db.LogIn()
                Dim resources As String = Path.Combine(_root, "resources")
                Dim docID = AddDocument(db, resources)
                modMain.MainForm = New Form With {.IsMdiContainer = True}

                Dim deleted = Now.AddSeconds(-1)
                Assert.True(modMain.RecycleDocument(docID, False))
                Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM Documents WHERE DocID = ?", docID)))

                ' The restore form lists the folders RecycleDocument wrote and restores the chosen one.
                Dim folder As String = Directory.GetDirectories(modMain.GetOption("resource_path") & "\DeletedDocs\").Single()
                Using restore As New frmRestoreDeletedDocs
                    restore.Show()
                    ' The list shows the time of the deletion, which the folder's name keeps (before 10:00 too).
                    Assert.InRange(CDate(restore.lvwDeletedDocs.Items(0).SubItems(3).Text), deleted, Now)
                    Assert.True(restore.RestoreDocument(folder))
                End Using

                Dim newID = CInt(db.Scalar("SELECT DocID FROM Documents WHERE DocNumber = ?", "2024-000123"))
                Assert.Equal(2, CInt(db.Scalar("SELECT COUNT(*) FROM Parties WHERE DocID = ?", newID)))
                Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM Legals WHERE DocID = ?", newID)))
                Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM Images WHERE DocID = ?", newID)))
                Assert.True(File.Exists(modMain.GetImageNames(newID)(1)))
                ' The deletion's log entry now belongs to the restored document, and the archive is gone.
                Assert.Equal(newID, CInt(db.Scalar("SELECT ItemID FROM EventLog WHERE Title = ?", "Document Deleted")))
                Assert.False(Directory.Exists(folder))
            End Using
        End Sub

        ' The user works in "Recorder"; the deleted document is of "Treasurer", as the list shows, and goes back there.
        <Fact>
        Public Sub DeletedDocumentOfAnotherDepartmentIsRestoredToIt()
            Using db = TestDatabase.Create("Libraries_restore_other_dept")
                db.LogIn()
                Dim docID = AddDocument(db, Path.Combine(_root, "resources"))
                db.Execute("INSERT INTO Departments (DeptName) VALUES (?)", "Treasurer")
                Dim treasurer = CInt(db.Scalar("SELECT DeptID FROM Departments WHERE DeptName = ?", "Treasurer"))
                db.Execute("UPDATE Documents SET DepartmentID = ? WHERE DocID = ?", treasurer, docID)
                modMain.MainForm = New Form With {.IsMdiContainer = True}
                Assert.True(modMain.RecycleDocument(docID, False))

                Using restore As New frmRestoreDeletedDocs, answers As New Dialogs
                    restore.Show()
                    Assert.Equal("Treasurer", restore.lvwDeletedDocs.Items(0).SubItems(2).Text)
                    restore.lvwDeletedDocs.Items(0).Checked = True
                    answers.Press("Restore Documents", "OK")
                    restore.btnRestore.PerformClick()
                    answers.AllAnswered()
                End Using

                Dim newID = CInt(db.Scalar("SELECT DocID FROM Documents WHERE DocNumber = ?", "2024-000123"))
                Assert.Equal(treasurer, CInt(db.Scalar("SELECT DepartmentID FROM Documents WHERE DocID = ?", newID)))
                Assert.Equal(newID, CInt(db.Scalar("SELECT ItemID FROM EventLog WHERE Title = ?", "Document Deleted")))
            End Using
        End Sub

    End Class
End Namespace
