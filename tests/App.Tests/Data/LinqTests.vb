Imports BrateNo

Namespace DataTests
    ''' <summary>LINQ to SQL through ServerDataDC: the login query, SubmitChanges, and a projection with a sub-query.</summary>
    <Collection("Database")>
    Public Class LinqTests

        <Fact>
        Public Sub LoginChecksThePasswordAndSetsTheDepartment()
            Using db = TestDatabase.Create("Linq_login")
                db.AddUser("clerk", "secret", "doc_add")
                Assert.False(db.LogIn("clerk", "wrong"))
                Assert.True(db.LogIn("clerk", "secret"))
                Assert.Equal("clerk", modMain.CurrentUser.UserName)
                Assert.Equal("Recorder", modMain.CurrentUser.CurrentDept)
                Assert.True(modMain.CurrentUser.HasRights("doc_add"))
                Assert.False(modMain.CurrentUser.HasRights("doc_delete"))

                ' An inactive user does not get in.
                db.Execute("UPDATE Users SET Active = ? WHERE UserName = ?", False, "clerk")
                Assert.False(db.LogIn("clerk", "secret"))
            End Using
        End Sub

        <Fact>
        Public Sub SubmitChangesInsertsThenUpdatesTheSameRow()
            Using db = TestDatabase.Create("Linq_submit")
                Assert.True(db.LogIn())
                Dim entry As EventLog
                Using dc As New ServerDataDC
                    modMain.LogEvent(dc, "Document added", "2024-1", 0, 7)
                    dc.SubmitChanges()
                    entry = dc.EventLogs.Where(Function(e) e.ItemID = 7).First()
                    Assert.True(entry.EntryID > 0)
                    ' The UPDATE compares every column with what was read, the time included.
                    entry.Details = "2024-2"
                    dc.SubmitChanges()
                End Using
                Assert.Equal("2024-2", db.Scalar("SELECT Details FROM EventLog WHERE EntryID = ?", entry.EntryID))
                Assert.Equal(1, CInt(db.Scalar("SELECT UserID FROM EventLog WHERE EntryID = ?", entry.EntryID)))
            End Using
        End Sub

        <Fact>
        Public Sub RelatedDocumentsReadTheirPrimaryBookAndPage()
            Using db = TestDatabase.Create("Linq_related")
                Assert.True(db.LogIn())
                db.Execute("INSERT INTO Documents (DocNumber, DepartmentID) VALUES (?, ?)", "2024-1", 1)
                db.Execute("INSERT INTO Documents (DocNumber, DepartmentID) VALUES (?, ?)", "2024-2", 1)
                Dim first = CInt(db.Scalar("SELECT DocID FROM Documents WHERE DocNumber = ?", "2024-1"))
                Dim second = CInt(db.Scalar("SELECT DocID FROM Documents WHERE DocNumber = ?", "2024-2"))
                db.Execute("INSERT INTO DocInstruments (DocID, InstrumentID, Book, Page, IsPrimary) VALUES (?, ?, ?, ?, ?)", first, 1, "B9", "10", False)
                db.Execute("INSERT INTO DocInstruments (DocID, InstrumentID, Book, Page, IsPrimary) VALUES (?, ?, ?, ?, ?)", first, 2, "B12", "34", True)
                db.Execute("INSERT INTO RelatedDocs (DocID, RelatedDocID, RelatedDocNumber) VALUES (?, ?, ?)", first, second, "2024-2")

                ' Seen from the second document, the link is stored the other way round: book and page come from
                ' the first document's primary instrument.
                Dim related = New DocSearchEngine().GetRelatedDocs(second)
                Assert.Single(related)
                Assert.Equal("2024-1", related(0).DocNumber)
                Assert.Equal("B12", related(0).Book)
                Assert.Equal("34", related(0).Page)
                Assert.Equal(first, related(0).DocID)
            End Using
        End Sub

    End Class
End Namespace
