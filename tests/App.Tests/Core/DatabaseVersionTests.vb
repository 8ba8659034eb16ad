Imports System.Reflection
Imports System.Windows.Forms
Imports BrateNo

Namespace Core
    ''' <summary>
    ''' DatabaseVersion's list of updates, the ones it picks for a stored version (as CheckDBVersion hands them to
    ''' frmDBUpdate) and how frmDBUpdate runs them, version by version.
    ''' </summary>
    <Collection("Database")>
    Public Class DatabaseVersionTests

        Private Shared Function Updates(ByVal method As String, ParamArray args As Object()) As List(Of DatabaseVersion.DataCommand)
            Dim found = GetType(DatabaseVersion).GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic)
            Return CType(found.Invoke(New DatabaseVersion, args), Collection).Cast(Of DatabaseVersion.DataCommand).ToList
        End Function

        <Fact>
        Public Sub AStoredVersionGetsTheLaterUpdatesInListOrder()
            Dim all = Updates("GetAllUpdates")
            Dim from215 = Updates("GetRequiredUpdates", 215)
            Assert.Equal({"Add GridView table", "Add GridViewTypes table", "Add default GridViewTypes", "Add PK to InstrumentGroupInstruments"},
                         from215.Select(Function(c) c.Description).ToArray)
            Assert.Equal({216, 216, 216, 217}, from215.Select(Function(c) c.Version).ToArray)
            Assert.Equal(all.Where(Function(c) c.Version > 100).ToList, Updates("GetRequiredUpdates", 100))
            Assert.Equal(all, Updates("GetRequiredUpdates", 0))
            Assert.Empty(Updates("GetRequiredUpdates", 217))
        End Sub

        <Fact>
        Public Sub EveryVersionUpToTheNewestIsInTheListOnceAndInOrder()
            Dim all = Updates("GetAllUpdates")
            Dim versions = all.Select(Function(c) c.Version).ToList
            For i = 1 To versions.Count - 1
                Assert.True(versions(i) >= versions(i - 1), "Update " & all(i).Description & " (" & versions(i) & ") comes after version " & versions(i - 1))
            Next
            ' Numbering goes on from 202 at 204.
            Assert.Equal(Enumerable.Range(1, 217).Where(Function(v) v <> 203), versions.Distinct)
            ' No step is there twice.
            Dim repeated = all.GroupBy(Function(c) c.SQL).Where(Function(g) g.Count > 1).Select(Function(g) String.Join(", ", g.Select(Function(c) c.Version & " " & c.Description)))
            Assert.Empty(repeated)
        End Sub

        <Fact>
        Public Sub FailedUpdateStopsAfterTheLastVersionThatWentThrough()
            Using db = TestDatabase.Create("Core_failed_update")
                ' A database at 214 whose tables of 216 are already there.
                db.Execute("UPDATE Options SET OptionValue = ? WHERE OptionKey = ?", "214", "db_ver")
                Assert.Equal(5, New DatabaseVersion().RequiredUpdateCount())

                ' As CheckDBVersion and the OK button of frmDBUpdate run them.
                Using f As New frmDBUpdate
                    f.colCommands = CType(GetType(DatabaseVersion).GetMethod("GetRequiredUpdates", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(New DatabaseVersion, New Object() {214}), Collection)
                    f.LoadTaskItems()
                    Assert.False(f.DoUpdate())
                    Dim states = CType(f.Controls.Find("lvwCommands", True)(0), ListView).Items.Cast(Of ListViewItem).Select(Function(i) i.ImageKey).ToArray
                    Assert.Equal({"ok", "error", "db", "db", "db"}, states)
                End Using
                Assert.Equal(215, db.Version)
                Assert.Equal(3, CInt(db.Scalar("SELECT COUNT(*) FROM GridViewTypes")))
            End Using
        End Sub

    End Class
End Namespace
