Imports System.Windows.Forms
Imports BrateNo

Namespace Forms
    ''' <summary>
    ''' The document form, opened on a saved document the way the program opens one, shows its
    ''' parties and legals.
    ''' </summary>
    <Collection("Database")>
    Public Class DocumentFormTests

        <Fact>
        Public Sub SavedDocumentOpensWithItsPartiesAndLegals()
            Using db = TestDatabase.Create("Forms_document")
                Assert.True(db.LogIn())
                Dim instrumentID = AddInstrument(db, "WD", "Warranty Deed")
                db.Execute("INSERT INTO Documents (DocNumber, DepartmentID, RecordDateTime, Pages, ReceiptID) VALUES (?, ?, ?, ?, ?)",
                           "D-1001", 1, New Date(2024, 3, 5, 10, 30, 0), 2, 0)
                Dim docID = CInt(db.Scalar("SELECT DocID FROM Documents WHERE DocNumber = ?", "D-1001"))
                db.Execute("INSERT INTO DocInstruments (DocID, InstrumentID, Book, Page, IsPrimary) VALUES (?, ?, ?, ?, ?)", docID, instrumentID, "12", "34", True)
                db.Execute("INSERT INTO Parties (DocID, PartyName, PartyType, SortOrder) VALUES (?, ?, ?, ?)", docID, "SMITH JOHN", 1, 1)
                db.Execute("INSERT INTO Parties (DocID, PartyName, PartyType, SortOrder) VALUES (?, ?, ?, ?)", docID, "JONES MARY", 2, 1)
                db.Execute("INSERT INTO Legals (DocID, Lot, Block, Twp, Rge, Sec, Legal, Sort) VALUES (?, ?, ?, ?, ?, ?, ?, ?)", docID, "5", "2", "101", "50", "12", "NE4", 1)

                Dim main As New frmMain
                modMain.MainForm = main
                Dim f As frmDocument = Nothing
                Try
                    f = modMain.OpenDocument(docID, modMain.DocOpenSource.Search)
                    Application.DoEvents()

                    Assert.NotNull(f)
                    Assert.Equal("D-1001", f.txtDocID.Text)
                    Assert.Equal("SMITH JOHN", CStr(f.pleGrantors.DataSource.Rows(0)("PartyName")))
                    Assert.Equal("JONES MARY", CStr(f.pleGrantees.DataSource.Rows(0)("PartyName")))
                    Assert.Equal(1, f.lvwLegals.Items.Count)
                    Dim legal As ListViewItem = f.lvwLegals.Items(0)
                    Assert.Equal("5", legal.SubItems(f.chLot.Index).Text)
                    Assert.Equal("NE4", legal.SubItems(f.chLegal.Index).Text)
                Finally
                    If f IsNot Nothing Then f.Dispose()
                    main.Dispose()
                    modMain.MainForm = Nothing
                End Try
            End Using
        End Sub

    End Class
End Namespace
