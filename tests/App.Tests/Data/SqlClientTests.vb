Imports BrateNo

Namespace DataTests
    ''' <summary>The program's own SqlClient code, on My.Settings.PrimaryConnectionString.</summary>
    <Collection("Database")>
    Public Class SqlClientTests

        <Fact>
        Public Sub LastValidatedDayIsTheNewestDayWithEveryDocumentValidated()
            Using db = TestDatabase.Create("SqlClient_validated_day")
                Dim add = Sub(number As String, recorded As Date, validated As Object)
                              db.Execute("INSERT INTO Documents (DocNumber, DepartmentID, RecordDateTime, ValidatedDate) VALUES (?, ?, ?, ?)",
                                         number, 1, recorded, validated)
                          End Sub
                add("1", New Date(2024, 3, 1, 9, 30, 0), New Date(2024, 3, 2))
                add("2", New Date(2024, 3, 1, 16, 5, 0), New Date(2024, 3, 2))
                add("3", New Date(2024, 3, 4, 8, 0, 0), New Date(2024, 3, 5))
                add("4", New Date(2024, 3, 4, 11, 0, 0), DBNull.Value)
                add("5", New Date(2024, 2, 28, 10, 0, 0), New Date(2024, 3, 1))

                ' 4 March still has an unvalidated document, so the answer is 1 March, at midnight.
                Assert.Equal(CStr(New Date(2024, 3, 1)), modMain.GetLastValidatedRecordDate(1))
                Assert.Equal("", modMain.GetLastValidatedRecordDate(2))
            End Using
        End Sub

    End Class
End Namespace
