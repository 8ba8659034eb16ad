Imports BrateNo

Namespace DataTests
    ''' <summary>modMain's option and document-number helpers on the program's connection.</summary>
    <Collection("Database")>
    Public Class OptionsAndNumbersTests

        <Fact>
        Public Sub SetOptionWritesOneRowThatGetOptionReads()
            Using db = TestDatabase.Create("Options_set_get")
                ' SQLSafe only doubles quotes, so a backslash must reach the database as itself.
                Dim path = "C:\new\tab's"
                modMain.SetOption("resource_path", path)
                Assert.Equal(path, modMain.GetOption("resource_path"))

                modMain.SetOption("resource_path", "D:\images")
                Assert.Equal("D:\images", modMain.GetOption("resource_path"))
                Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM Options WHERE OptionKey = ?", "resource_path")))
                Assert.Equal("", modMain.GetOption("no_such_option"))
            End Using
        End Sub

        <Fact>
        Public Sub NextDocumentNumberCountsOnWithinTheTransaction()
            Using db = TestDatabase.Create("Options_doc_number")
                db.Execute("UPDATE Departments SET UseAutoNumber = ?, NextAvailNumber = ?, DocNumberFormat = ? WHERE DeptID = ?", True, 100, "[year]-[inc:6]", 1)
                Dim book As modMain.AutoBookInfo
                Dim trans = modMain.conMain.BeginTransaction()
                Dim first = modMain.GetNextDocNumber(modMain.conMain, trans, 1, 0, 1, book, True, 0)
                Dim preview = modMain.GetNextDocNumber(modMain.conMain, trans, 1, 0, 1, book, False, 0)
                Dim second = modMain.GetNextDocNumber(modMain.conMain, trans, 1, 0, 1, book, True, 0)
                trans.Commit()

                Assert.Equal(Now.Year & "-000100", first)
                Assert.Equal(Now.Year & "-000101", preview)
                Assert.Equal(Now.Year & "-000101", second)
                Assert.Equal(102, CInt(db.Scalar("SELECT NextAvailNumber FROM Departments WHERE DeptID = ?", 1)))
                Assert.False(book.AutoEnabled)
            End Using
        End Sub

        <Fact>
        Public Sub DepartmentWithoutAutoNumberGivesNoNumber()
            Using db = TestDatabase.Create("Options_no_auto_number")
                Dim book As modMain.AutoBookInfo
                Assert.Equal("", modMain.GetNextDocNumber(modMain.conMain, Nothing, 1, 0, 1, book, True, 0))
                Assert.Equal(1, CInt(db.Scalar("SELECT NextAvailNumber FROM Departments WHERE DeptID = ?", 1)))
            End Using
        End Sub

    End Class
End Namespace
