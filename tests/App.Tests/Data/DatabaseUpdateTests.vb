Imports BrateNo

Namespace DataTests
    ''' <summary>
    ''' DatabaseVersion's updates, run by frmDBUpdate, on a database made from src/Database (version 0) in the SQL
    ''' Server stand-in.
    ''' </summary>
    <Collection("Database")>
    Public Class DatabaseUpdateTests

        <Fact>
        Public Sub UpdatesTakeANewDatabaseToTheCurrentVersion()
            Using db = TestDatabase.Create("Update_0_to_217")
                Assert.Equal(217, db.Version)
                Assert.Equal(0, New DatabaseVersion().RequiredUpdateCount())

                ' Update 1 adds its key under the Documents group of version 0.
                Assert.Equal("Documents", db.Scalar("SELECT g.GroupName FROM Keys k INNER JOIN KeyGroups g ON g.KeyGroupID = k.KeyGroupID WHERE k.KeyID = ?", "view_res"))
                ' Update 120 makes every 'n' input 'i', then '[Amount]' alone 'n' again.
                Assert.Equal("i", db.Scalar("SELECT Type FROM FeeInputs WHERE Code = ?", "[pages]"))
                Assert.Equal("n", db.Scalar("SELECT Type FROM FeeInputs WHERE Code = ?", "[Amount]"))
                ' Update 88 adds DC, update 149 the countries from 53 on.
                Assert.Equal(302, CInt(db.Scalar("SELECT COUNT(*) FROM States")))
                ' Update 216 runs three inserts in one batch.
                Assert.Equal("Receipts", db.Scalar("SELECT Name FROM GridViewTypes WHERE GridViewTypeID = ?", 3))
                ' The licence stays in force: update 13 makes the table and nothing fills it.
                Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM LicenseKeys")))
            End Using
        End Sub

        <Fact>
        Public Sub NewRowsTakeTheDefaultsTheUpdatesGave()
            ' Update 26 adds ShowCollateralTab DEFAULT 1, update 212 HasLabelsDefined NOT NULL DEFAULT 0, update 33
            ' gives Subdivisions.Twp the default '' by ADD CONSTRAINT … FOR.
            Using db = TestDatabase.Create("Update_defaults")
                db.Execute("INSERT INTO Instruments (Name, Active) VALUES (?, ?)", "Deed", True)
                Assert.Equal(True, db.Scalar("SELECT ShowCollateralTab FROM Instruments WHERE Name = ?", "Deed"))
                Assert.Equal(False, db.Scalar("SELECT HasLabelsDefined FROM Instruments WHERE Name = ?", "Deed"))
                db.Execute("INSERT INTO Subdivisions (SubdivisionName) VALUES (?)", "Original Townsite")
                Assert.Equal("", db.Scalar("SELECT Twp FROM Subdivisions WHERE SubdivisionName = ?", "Original Townsite"))
            End Using
        End Sub

    End Class
End Namespace
