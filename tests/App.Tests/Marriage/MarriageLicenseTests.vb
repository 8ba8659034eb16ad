Imports BrateNo
Imports MarriageLicenseModule
Imports MarriageLicenseModule.Data
Imports MarriageLicenseModule.Domain
Imports MarriageLicenseModule.Domain.TypeDefinition

Namespace MarriageTests
    ''' <summary>
    ''' The marriage licence module: an application entered in the licence editor and saved,
    ''' its validation, the licence list's searches and the lookup lists.
    ''' </summary>
    <Collection("Database")>
    Public Class MarriageLicenseTests

        ''' <summary>
        ''' A complete application: both applicants with their parents, a witness and the officiant.
        ''' </summary>
        Private Shared Function Application(ByVal groomLast As String, ByVal brideLast As String) As MarriageLicense
            Dim license As MarriageLicense = MarriageDataFactory.NewLicense()
            license.MarriageDate = Today.AddDays(10)
            license.CeremonyCity = "Fargo"
            With license.PartyToLicense(MarriagePartyType.Groom)
                .FirstName = "John"
                .LastName = groomLast
                .DOB = New Date(1990, 5, 1)
                .SSN = "111-22-3333"
                .Street = "1 Main St"
                .City = "Fargo"
                .MarriageCount = 1
                .Parents.Add(New MarriagePartyParent With {.Type = ParentType.Father, .FirstName = "Frank", .LastName = groomLast})
                .Parents.Add(New MarriagePartyParent With {.Type = ParentType.Mother, .FirstName = "Mary", .LastName = groomLast, .MaidenName = "Olson"})
            End With
            With license.PartyToLicense(MarriagePartyType.Bride)
                .FirstName = "Jane"
                .LastName = brideLast
                .DOB = New Date(1992, 8, 15)
                .SSN = "444-55-6666"
                .MarriageCount = 2
                .PrevEndReasonId = 3
                .DateEnded = New Date(2015, 1, 10)
                .Parents.Add(New MarriagePartyParent With {.Type = ParentType.Mother, .FirstName = "Ruth", .LastName = brideLast, .Location = "Oslo"})
            End With
            license.Witnesses.Add(New MarriageWitness With {.FirstName = "Wendy", .LastName = "Witness"})
            license.Witnesses.Add(New MarriageWitness With {.FirstName = "Otto", .LastName = "Officiant", .Title = "Judge", .Type = MarriageWitness.OfficiantType})
            Return license
        End Function

        <Fact>
        Public Sub LicenseIsSavedAndReadBackWithItsParties()
            Using db = TestDatabase.Create("Marriage_saved")
                SignInMarriage(db)
                db.Execute("UPDATE Options SET OptionValue = ? WHERE OptionKey = ?", "ML-[inc]", "license_format")

                ' The editor shows the application and saves what it shows.
                Dim editor As New MarriageLicenseControl
                editor.LoadLicense(Application("Smith", "Jones"))
                Assert.True(editor.Save())

                Dim saved As MarriageLicense = MarriageDataFactory.GetLicense(editor.License.Id)
                Assert.Equal("ML-1", saved.Number)
                Assert.Equal("2", db.Scalar("SELECT OptionValue FROM Options WHERE OptionKey = ?", "license_nextnumber").ToString)
                Assert.Equal("Fargo", saved.CeremonyCity)
                Assert.Equal(Today.AddDays(10), saved.MarriageDate.Value)

                Dim groom As MarriageParty = saved.PartyToLicense(MarriagePartyType.Groom)
                Assert.Equal("John Smith", groom.FullName("[first] [last]"))
                Assert.Equal(New Date(1990, 5, 1), groom.DOB.Value)
                Assert.Equal("1 Main St", groom.Street)
                Assert.Equal("Olson", groom.ParentOfParty(ParentType.Mother).MaidenName)
                Assert.Equal("Frank Smith", groom.ParentOfParty(ParentType.Father).FullName())

                Dim bride As MarriageParty = saved.PartyToLicense(MarriagePartyType.Bride)
                Assert.Equal("Jones", bride.LastName)
                Assert.Equal("2nd", bride.MarriageCountSuffixed)
                Assert.Equal("Divorce", bride.EndReasonName())
                Assert.Equal(New Date(2015, 1, 10), bride.DateEnded.Value)
                Assert.Equal("Oslo", bride.ParentOfParty(ParentType.Mother).POBName)
                Assert.Null(bride.ParentOfParty(ParentType.Father))

                Assert.Equal("Wendy Witness", saved.WitnessesToLicense.Single.Name)
                Assert.Equal("Judge", saved.Witnesses.Single(Function(w) w.Type = MarriageWitness.OfficiantType).Title)

                ' Saving the shown licence again updates its rows instead of adding others.
                Assert.True(editor.Save())
                Assert.Equal("ML-1", editor.License.Number)
                Assert.Equal("2", db.Scalar("SELECT COUNT(*) FROM MarriageParties WHERE LicenseID = ?", saved.Id).ToString)
                Assert.Equal("3", db.Scalar("SELECT COUNT(*) FROM MarriagePartyParents").ToString)
                Assert.Equal("2", db.Scalar("SELECT COUNT(*) FROM MarriageWitnesses WHERE LicenseID = ?", saved.Id).ToString)
            End Using
        End Sub

        <Fact>
        Public Sub MissingRequiredFieldIsReportedAndNothingIsSaved()
            Using db = TestDatabase.Create("Marriage_required")
                SignInMarriage(db)
                Dim license As MarriageLicense = Application("Brown", "White")
                license.PartyToLicense(MarriagePartyType.Groom).LastName = ""

                Dim editor As New MarriageLicenseControl
                Dim reported As ValidationErrorEventArgs = Nothing
                AddHandler editor.ValidationError, Sub(sender, e) reported = e
                editor.LoadLicense(license)

                Assert.False(editor.Save())
                Assert.NotNull(reported)
                Assert.Equal({"The groom's last name is required."}, reported.Criticals.ToArray)
                Assert.Equal("0", db.Scalar("SELECT COUNT(*) FROM MarriageLicenses").ToString)
            End Using
        End Sub

        <Fact>
        Public Sub UnderageApplicantIsAWarningAndTheLicenseIsSaved()
            Using db = TestDatabase.Create("Marriage_underage")
                SignInMarriage(db)
                Dim license As MarriageLicense = Application("Green", "Black")
                license.PartyToLicense(MarriagePartyType.Bride).DOB = Today.AddYears(-17)

                Dim editor As New MarriageLicenseControl
                Dim reported As ValidationErrorEventArgs = Nothing
                AddHandler editor.ValidationError, Sub(sender, e) reported = e
                editor.LoadLicense(license)

                Assert.True(editor.Save())
                Assert.Empty(reported.Criticals)
                Assert.Contains("The bride is under 18; consent is required.", reported.Warnings)
                Assert.Equal("1", db.Scalar("SELECT COUNT(*) FROM MarriageLicenses").ToString)
            End Using
        End Sub

        <Fact>
        Public Sub LicensesAreFoundByNumberAndByName()
            Using db = TestDatabase.Create("Marriage_search")
                SignInMarriage(db)
                Dim first As MarriageLicense = Application("Kowalski", "Nowak")
                Dim second As MarriageLicense = Application("Miller", "Baker")
                MarriageDataFactory.SaveLicense(first)
                MarriageDataFactory.SaveLicense(second)

                ' The task pane's search by number; the start page then opens the licence found.
                Dim byNumber As New FilterParameters(LicenseFilterType.SearchByLicense, "Marriage License " & second.Number)
                byNumber.Parameter(ParameterType.SearchValue) = second.Number
                Dim found As DataTable = MarriageDataFactory.GetLicenseList(byNumber).Tables("Licenses")
                Assert.Equal(second.Id, CInt(found.Rows.Cast(Of DataRow).Single()("LicenseID")))
                Assert.Equal("John Miller", CStr(found.Rows(0)("Groom")))
                Assert.Equal(second.Id, MarriageDataFactory.GetSingleLicense(second.Number).Id)
                Assert.Equal(0, MarriageDataFactory.GetSingleLicense("no such number").Id)

                ' By name: the start of any applicant's name.
                Dim byName As New FilterParameters(LicenseFilterType.SearchByName, "Marriage Licenses - Name now")
                byName.Parameter(ParameterType.SearchValue) = "now"
                Dim list As DataSet = MarriageDataFactory.GetLicenseList(byName)
                Assert.Equal(first.Id, CInt(list.Tables("Licenses").Rows.Cast(Of DataRow).Single()("LicenseID")))
                Assert.Equal(2, list.Tables("Licenses").Rows(0).GetChildRows("LicenseParties").Length)
            End Using
        End Sub

        <Fact>
        Public Sub LookupValueIsAddedEditedAndDisabled()
            Using db = TestDatabase.Create("Marriage_lookup")
                SignInMarriage(db)
                ' As the lookup dialog saves (LookupValueControl.Save) and the list disables (LookupListControl).
                Dim races As LookupTable = MarriageDataFactory.Lookup(ValidationType.Race)
                Using session As New DataSession(MarriageDataFactory.ConnectionString)
                    Dim id As Integer = session.SaveLookup(races, 0, "Test Race", "9")
                    Dim license As MarriageLicense = Application("Lee", "Park")
                    license.PartyToLicense(MarriagePartyType.Groom).RaceId = id
                    MarriageDataFactory.SaveLicense(license)

                    session.SaveLookup(races, id, "Edited Race", "10")
                    MarriageDataFactory.ClearLookupCache()
                    Assert.Equal("Edited Race", MarriageDataFactory.GetLicense(license.Id).PartyToLicense(MarriagePartyType.Groom).RaceName())
                    Assert.Equal("10", db.Scalar("SELECT ExportValue FROM MarriageRaces WHERE RaceID = ?", id).ToString)

                    ' A disabled value is no longer offered, but licences that use it still show it.
                    session.SetLookupActive(races, id, False)
                    MarriageDataFactory.ClearLookupCache()
                    Assert.DoesNotContain(id, MarriageDataFactory.GetLookupValues(ValidationType.Race, False).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("ID"))))
                    Assert.Equal("Edited Race", MarriageDataFactory.LookupText(ValidationType.Race, id))

                    ' States have no identity key: a new one takes the next free id.
                    Dim highest As Integer = CInt(db.Scalar("SELECT MAX(StateID) FROM States"))
                    Dim stateId As Integer = session.SaveLookup(MarriageDataFactory.Lookup(ValidationType.State), 0, "Test State", "TS")
                    Assert.Equal(highest + 1, stateId)
                    Assert.Equal("TS", db.Scalar("SELECT Abbreviation FROM States WHERE StateID = ?", stateId).ToString)
                End Using
            End Using
        End Sub

    End Class
End Namespace
