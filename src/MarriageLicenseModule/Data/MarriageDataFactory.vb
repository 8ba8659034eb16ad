Imports MarriageLicenseModule.Domain
Imports MarriageLicenseModule.Domain.TypeDefinition

Namespace MarriageLicenseModule.Data
    ''' <summary>
    ''' Reads and writes the marriage licence tables (MarriageLicenses, MarriageParties,
    ''' MarriagePartyParents, MarriageWitnesses), their lookups and the licence options.
    ''' </summary>
    Public NotInheritable Class MarriageDataFactory

        Private Shared _lookupCache As New Dictionary(Of ValidationType, Dictionary(Of Integer, String))

        Private Const LicenseReportsKey As String = "license_reports"
        Public Const LicenseReportId As Integer = 1
        Public Const OptionalReportId As Integer = 2
        Public Const ApplicationsReportId As Integer = 11
        Public Const ErrorsReportId As Integer = 12

        Private Sub New()
        End Sub

        ''' <summary>
        ''' The program's own database: My.Settings.PrimaryConnectionString, which
        ''' modMain.SetDatabase sets at each connect.
        ''' </summary>
        Public Shared ReadOnly Property ConnectionString As String
            Get
                Return My.Settings.PrimaryConnectionString
            End Get
        End Property

        Friend Shared Function OpenSession(Optional ByVal useTransaction As Boolean = False) As DataSession
            Return New DataSession(ConnectionString, useTransaction)
        End Function

#Region "Options"

        Public Shared Function GetOption(ByVal key As String) As String
            Using session As DataSession = OpenSession()
                Return session.GetOption(key)
            End Using
        End Function

        Public Shared Sub SetOption(ByVal key As String, ByVal value As String)
            Using session As DataSession = OpenSession()
                session.SetOption(key, value)
            End Using
        End Sub

        ''' <summary>
        ''' True when the licence number is typed by the clerk (license_is_docnumber) instead of
        ''' being given out from license_nextnumber.
        ''' </summary>
        Public Shared ReadOnly Property IsNumberTyped As Boolean
            Get
                Return GetOption("license_is_docnumber").Equals("True", StringComparison.OrdinalIgnoreCase)
            End Get
        End Property

        ''' <summary>
        ''' The application date plus license_expiration_days, as a short date; empty without a
        ''' date.
        ''' </summary>
        Public Shared Function GetExpirationDate(ByVal applicationDate As Date?) As String
            If Not applicationDate.HasValue Then Return String.Empty
            Return applicationDate.Value.Date.AddDays(Val(GetOption("license_expiration_days"))).ToShortDateString
        End Function

        ''' <summary>
        ''' The first day the licence may be used: the application date plus license_daysuntil_valid.
        ''' </summary>
        Public Shared Function GetValidDateForLicense(ByVal applicationDate As Date) As Date
            Return applicationDate.Date.AddDays(Val(GetOption("license_daysuntil_valid")))
        End Function

        Public Shared ReadOnly Property GetExportType As BrateNoExternalFactory.ExportType
            Get
                Return CType(CInt(Val(GetOption("license_export_type"))), BrateNoExternalFactory.ExportType)
            End Get
        End Property

        Public Shared Function GetExportServiceEndpoint() As String
            Return GetOption("license_export_address")
        End Function

#End Region

#Region "Lookups"

        Public Shared Function Lookup(ByVal type As ValidationType) As LookupTable
            Select Case type
                Case ValidationType.Race
                    Return New LookupTable("Race", "MarriageRaces", "RaceID", "Race", "Active", "ExportValue", "Export Value", True)
                Case ValidationType.EndReason
                    Return New LookupTable("End Reason", "MarriageEndReasons", "ReasonID", "Reason", "Active", "ExportValue", "Export Value", True)
                Case ValidationType.Proof
                    Return New LookupTable("Proof Type", "MarriageProofTypes", "ProofTypeID", "Proof", "Active")
                Case Else
                    Return New LookupTable("State", "States", "StateID", "[Name]", "", "Abbreviation", "Abbreviation", False, False)
            End Select
        End Function

        Public Shared Function GetLookupValues(ByVal type As ValidationType, ByVal includeInactive As Boolean) As DataTable
            Using session As DataSession = OpenSession()
                Return session.GetLookupRows(Lookup(type), includeInactive)
            End Using
        End Function

        ''' <summary>
        ''' The text of a lookup value, read once per list and kept until a value is edited; an
        ''' unknown or missing id gives an empty string.
        ''' </summary>
        Public Shared Function LookupText(ByVal type As ValidationType, ByVal id As Integer) As String
            If id <= 0 Then Return String.Empty
            SyncLock _lookupCache
                If Not _lookupCache.ContainsKey(type) Then
                    Dim values As New Dictionary(Of Integer, String)
                    For Each row As DataRow In GetLookupValues(type, True).Rows
                        values(DbValue.Int(row, "ID")) = DbValue.Str(row, "Name")
                    Next
                    _lookupCache(type) = values
                End If
                If _lookupCache(type).ContainsKey(id) Then Return _lookupCache(type)(id)
            End SyncLock
            Return String.Empty
        End Function

        Public Shared Sub ClearLookupCache()
            SyncLock _lookupCache
                _lookupCache.Clear()
            End SyncLock
        End Sub

#End Region

#Region "Licences"

        ''' <summary>
        ''' The ceremony types entered on licences so far, offered for the next one.
        ''' </summary>
        Public Shared Function GetCeremonyTypes() As List(Of String)
            Dim types As New List(Of String)
            Using session As DataSession = OpenSession()
                For Each row As DataRow In session.Query("SELECT DISTINCT CeremonyType FROM MarriageLicenses WHERE CeremonyType IS NOT NULL ORDER BY CeremonyType").Rows
                    If DbValue.Str(row, "CeremonyType").Trim <> String.Empty Then types.Add(DbValue.Str(row, "CeremonyType"))
                Next
            End Using
            Return types
        End Function

        ''' <summary>
        ''' A new application dated now, issued by the current user with the county option.
        ''' </summary>
        Public Shared Function NewLicense() As MarriageLicense
            Dim license As New MarriageLicense
            Dim user As BrateNoUser = EventManager.CurrentUser
            license.ApplicationDate = Now
            license.IssuedBy = user.UserId
            license.IssuedByName = user.FullName
            Using session As DataSession = OpenSession()
                license.IssuedByTitle = session.Scalar("SELECT Title FROM Users WHERE UserID = @p0", user.UserId) & ""
                license.IssuedByCounty = session.GetOption("license_issuing_county")
                If session.GetOption("license_is_docnumber").Equals("True", StringComparison.OrdinalIgnoreCase) Then
                    license.Number = String.Empty
                End If
            End Using
            Return license
        End Function

        ''' <summary>
        ''' The licence with its parties, parents and witnesses, or Nothing when the id is unknown.
        ''' </summary>
        Public Shared Function GetLicense(ByVal licenseId As Integer) As MarriageLicense
            Using session As DataSession = OpenSession()
                Return ReadLicense(session, licenseId)
            End Using
        End Function

        ''' <summary>
        ''' The licence with that number; an empty licence (Id 0) when there is none.
        ''' </summary>
        Public Shared Function GetSingleLicense(ByVal licenseNumber As String) As MarriageLicense
            Using session As DataSession = OpenSession()
                Dim id As Integer = CInt(Val(session.Scalar("SELECT MIN(LicenseID) FROM MarriageLicenses WHERE LicenseNumber = @p0", licenseNumber) & ""))
                Dim license As MarriageLicense = ReadLicense(session, id)
                If license Is Nothing Then Return New MarriageLicense
                Return license
            End Using
        End Function

        Public Shared Function GetLicenseNumber(ByVal licenseId As Integer) As String
            Using session As DataSession = OpenSession()
                Return session.Scalar("SELECT LicenseNumber FROM MarriageLicenses WHERE LicenseID = @p0", licenseId) & ""
            End Using
        End Function

        Private Shared Function ReadLicense(ByVal session As DataSession, ByVal licenseId As Integer) As MarriageLicense
            Dim rows As DataTable = session.Query("SELECT * FROM MarriageLicenses WHERE LicenseID = @p0", licenseId)
            If rows.Rows.Count = 0 Then Return Nothing
            Dim row As DataRow = rows.Rows(0)
            Dim license As New MarriageLicense
            license.Parties.Clear()
            license.Id = DbValue.Int(row, "LicenseID")
            license.Number = DbValue.Str(row, "LicenseNumber")
            license.ApplicationDate = DbValue.NDate(row, "ApplicationDate")
            license.MarriageDate = DbValue.NDate(row, "MarriageDate")
            license.IssuedBy = DbValue.Int(row, "IssuedBy")
            license.IssuedByTitle = DbValue.Str(row, "IssuedByTitle")
            license.IssuedByCounty = DbValue.Str(row, "IssuedByCounty")
            license.PrintStats = DbValue.Bool(row, "PrintStats")
            license.DocId = DbValue.Int(row, "DocID")
            license.ReceiptId = DbValue.Int(row, "ReceiptID")
            license.RecordedDocId = DbValue.Int(row, "RecordedDocID")
            license.CeremonyType = DbValue.Str(row, "CeremonyType")
            license.CeremonyCity = DbValue.Str(row, "CeremonyCity")
            license.CeremonyCounty = DbValue.Str(row, "CeremonyCounty")
            license.CeremonyStateId = DbValue.Int(row, "CeremonyState")
            license.AreApplicantsRelated = DbValue.Bool(row, "AreApplicantsRelated")
            license.HowRelated = DbValue.Str(row, "HowRelated")
            license.MaritalStatus = DbValue.Str(row, "MaritalStatus")
            license.IssuedByName = session.Scalar("SELECT FullName FROM Users WHERE UserID = @p0", license.IssuedBy) & ""

            For Each partyRow As DataRow In session.Query("SELECT * FROM MarriageParties WHERE LicenseID = @p0 ORDER BY [Type]", licenseId).Rows
                license.Parties.Add(ReadParty(partyRow))
            Next
            For Each parentRow As DataRow In session.Query("SELECT pp.* FROM MarriagePartyParents pp INNER JOIN MarriageParties p ON pp.PartyID = p.PartyID WHERE p.LicenseID = @p0 ORDER BY pp.ParentID", licenseId).Rows
                Dim partyId As Integer = DbValue.Int(parentRow, "PartyID")
                Dim party As MarriageParty = license.Parties.FirstOrDefault(Function(p) p.Id = partyId)
                If party IsNot Nothing Then party.Parents.Add(ReadParent(parentRow))
            Next
            For Each witnessRow As DataRow In session.Query("SELECT * FROM MarriageWitnesses WHERE LicenseID = @p0 ORDER BY WitnessID", licenseId).Rows
                license.Witnesses.Add(ReadWitness(witnessRow))
            Next

            If license.ReceiptId > 0 Then
                Dim receiptRows As DataTable = session.Query("SELECT ReceiptNumber, ReturnName, ReturnAdd1, ReturnAdd2, ReturnCity, ReturnState, ReturnZip FROM Receipts WHERE ReceiptID = @p0", license.ReceiptId)
                If receiptRows.Rows.Count > 0 Then
                    Dim r As DataRow = receiptRows.Rows(0)
                    license.Receipt = New MarriageReceipt With {.ReceiptId = license.ReceiptId, .ReceiptNumber = DbValue.Str(r, "ReceiptNumber"),
                        .ReturnName = DbValue.Str(r, "ReturnName"), .ReturnAddress1 = DbValue.Str(r, "ReturnAdd1"), .ReturnAddress2 = DbValue.Str(r, "ReturnAdd2"),
                        .ReturnCity = DbValue.Str(r, "ReturnCity"), .ReturnState = DbValue.Str(r, "ReturnState"), .ReturnZip = DbValue.Str(r, "ReturnZip")}
                End If
            End If
            Return license
        End Function

        Private Shared Function ReadParty(ByVal row As DataRow) As MarriageParty
            Dim party As New MarriageParty(CType(DbValue.Int(row, "Type"), MarriagePartyType))
            party.Id = DbValue.Int(row, "PartyID")
            party.LicenseId = DbValue.Int(row, "LicenseID")
            party.FirstName = DbValue.Str(row, "FirstName")
            party.MiddleName = DbValue.Str(row, "MiddleName")
            party.LastName = DbValue.Str(row, "LastName")
            party.MaidenName = DbValue.Str(row, "MaidenName")
            party.BirthName = DbValue.Str(row, "BirthName")
            party.SSN = DbValue.Str(row, "SSN")
            party.DOB = DbValue.NDate(row, "DOB")
            party.PobStateId = DbValue.Int(row, "POB")
            party.Birthplace = DbValue.Str(row, "Birthplace")
            party.RaceId = DbValue.Int(row, "RaceID")
            party.Education = If(row.IsNull("Education"), String.Empty, CStr(row("Education")))
            party.College = If(row.IsNull("College"), String.Empty, CStr(row("College")))
            party.Street = DbValue.Str(row, "Street")
            party.City = DbValue.Str(row, "City")
            party.County = DbValue.Str(row, "County")
            party.StateId = DbValue.Int(row, "State")
            party.Zip = DbValue.Str(row, "Zip")
            party.InCityLimits = DbValue.Bool(row, "InCityLimits")
            party.AlternateStreet = DbValue.Str(row, "AlternateStreet")
            party.AlternateCity = DbValue.Str(row, "AlternateCity")
            party.AlternateCounty = DbValue.Str(row, "AlternateCounty")
            party.AlternateStateId = DbValue.Int(row, "AlternateState")
            party.AlternateZip = DbValue.Str(row, "AlternateZip")
            party.AltInCityLimits = DbValue.Bool(row, "AltInCityLimits")
            party.MarriageCount = DbValue.Int(row, "MarriageCount")
            party.PrevEndReasonId = DbValue.Int(row, "PrevEndReasonID")
            party.DateEnded = DbValue.NDate(row, "DateEnded")
            party.CourtType = DbValue.Str(row, "CourtType")
            party.PrevMarriageLocation = DbValue.Str(row, "PrevMarriageLocation")
            party.ProofTypeId = DbValue.Int(row, "ProofTypeID")
            party.ProofDescription = DbValue.Str(row, "ProofDescription")
            Return party
        End Function

        Private Shared Function ReadParent(ByVal row As DataRow) As MarriagePartyParent
            Dim parent As New MarriagePartyParent
            parent.Id = DbValue.Int(row, "ParentID")
            parent.PartyId = DbValue.Int(row, "PartyID")
            parent.Type = CType(DbValue.Int(row, "Type"), ParentType)
            parent.FirstName = DbValue.Str(row, "FirstName")
            parent.MiddleName = DbValue.Str(row, "MiddleName")
            parent.LastName = DbValue.Str(row, "LastName")
            parent.MaidenName = DbValue.Str(row, "MaidenName")
            parent.Address = DbValue.Str(row, "Address")
            parent.City = DbValue.Str(row, "City")
            parent.StateId = DbValue.Int(row, "State")
            parent.Zip = DbValue.Str(row, "Zip")
            parent.PobStateId = DbValue.Int(row, "POB")
            parent.Location = DbValue.Str(row, "Location")
            Return parent
        End Function

        Private Shared Function ReadWitness(ByVal row As DataRow) As MarriageWitness
            Dim witness As New MarriageWitness
            witness.Id = DbValue.Int(row, "WitnessID")
            witness.LicenseId = DbValue.Int(row, "LicenseID")
            witness.Type = If(row.IsNull("Type"), MarriageWitness.WitnessType, CInt(row("Type")))
            witness.Name = DbValue.Str(row, "Name")
            witness.FirstName = DbValue.Str(row, "FirstName")
            witness.LastName = DbValue.Str(row, "LastName")
            witness.Title = DbValue.Str(row, "Title")
            witness.Street = DbValue.Str(row, "Street")
            witness.City = DbValue.Str(row, "City")
            witness.County = DbValue.Str(row, "County")
            witness.StateId = DbValue.Int(row, "State")
            witness.Zip = DbValue.Str(row, "Zip")
            Return witness
        End Function

        ''' <summary>
        ''' Stores the licence, its two parties with their parents, and its witnesses in one
        ''' transaction. A new licence whose number is not typed takes the next number from
        ''' license_format and license_nextnumber. Ids and the number are written back on the
        ''' objects.
        ''' </summary>
        Public Shared Sub SaveLicense(ByVal license As MarriageLicense)
            Dim isNew As Boolean = license.Id <= 0
            Using session As DataSession = OpenSession(True)
                If Not license.IsNumberAssigned AndAlso Not session.GetOption("license_is_docnumber").Equals("True", StringComparison.OrdinalIgnoreCase) Then
                    license.Number = session.NextNumber("license_format", "license_nextnumber")
                End If
                Dim values() As Object = {DbValue.Text(license.Number), license.ApplicationDate, license.MarriageDate, If(license.IssuedBy > 0, CObj(license.IssuedBy), Nothing),
                                          If(license.IssuedByTitle, String.Empty), DbValue.Text(license.IssuedByCounty), license.PrintStats,
                                          DbValue.Key(license.DocId), DbValue.Key(license.ReceiptId), DbValue.Text(license.CeremonyType),
                                          license.AreApplicantsRelated, DbValue.Text(license.MaritalStatus), DbValue.Text(license.HowRelated),
                                          DbValue.Text(license.CeremonyCity), DbValue.Text(license.CeremonyCounty), license.RecordedDocId,
                                          DbValue.Key(license.CeremonyStateId), license.Id}
                If isNew Then
                    license.Id = session.Insert("INSERT INTO MarriageLicenses (LicenseNumber, ApplicationDate, MarriageDate, IssuedBy, IssuedByTitle, IssuedByCounty, PrintStats, " &
                                                "DocID, ReceiptID, CeremonyType, AreApplicantsRelated, MaritalStatus, HowRelated, CeremonyCity, CeremonyCounty, RecordedDocID, CeremonyState) " &
                                                "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15, @p16)", values)
                Else
                    session.Execute("UPDATE MarriageLicenses SET LicenseNumber = @p0, ApplicationDate = @p1, MarriageDate = @p2, IssuedBy = @p3, IssuedByTitle = @p4, " &
                                    "IssuedByCounty = @p5, PrintStats = @p6, DocID = @p7, ReceiptID = @p8, CeremonyType = @p9, AreApplicantsRelated = @p10, " &
                                    "MaritalStatus = @p11, HowRelated = @p12, CeremonyCity = @p13, CeremonyCounty = @p14, RecordedDocID = @p15, CeremonyState = @p16 " &
                                    "WHERE LicenseID = @p17", values)
                End If

                For Each party As MarriageParty In license.Parties
                    SaveParty(session, license.Id, party)
                Next

                session.Execute("DELETE FROM MarriageWitnesses WHERE LicenseID = @p0", license.Id)
                For Each witness As MarriageWitness In license.Witnesses
                    witness.LicenseId = license.Id
                    witness.Id = session.Insert("INSERT INTO MarriageWitnesses (LicenseID, [Name], FirstName, LastName, Title, Street, City, County, [State], Zip, [Type]) " &
                                                "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10)",
                                                license.Id, DbValue.Text(witness.Name), DbValue.Text(witness.FirstName), DbValue.Text(witness.LastName), DbValue.Text(witness.Title),
                                                DbValue.Text(witness.Street), DbValue.Text(witness.City), DbValue.Text(witness.County), DbValue.Key(witness.StateId),
                                                DbValue.Text(witness.Zip), witness.Type)
                Next

                session.LogEvent(If(isNew, "Marriage License Created", "Marriage License Saved"), "Marriage License " & license.Number,
                                 CInt(BrateNo.EventLogItemType.Marriage), license.Id, EventManager.CurrentUser.UserId)
                session.Commit()
            End Using
        End Sub

        Private Shared Sub SaveParty(ByVal session As DataSession, ByVal licenseId As Integer, ByVal party As MarriageParty)
            party.LicenseId = licenseId
            Dim values() As Object = {licenseId, CInt(party.Type), DbValue.Text(party.FirstName), DbValue.Text(party.MiddleName), DbValue.Text(party.LastName),
                                      DbValue.Text(party.MaidenName), DbValue.Text(party.BirthName), DbValue.Text(party.SSN), party.DOB, DbValue.Key(party.PobStateId),
                                      DbValue.Text(party.Birthplace), DbValue.Key(party.RaceId), NumberOrNull(party.Education), NumberOrNull(party.College),
                                      DbValue.Text(party.Street), DbValue.Text(party.City), DbValue.Text(party.County), DbValue.Key(party.StateId), DbValue.Text(party.Zip),
                                      party.InCityLimits, DbValue.Text(party.AlternateStreet), DbValue.Text(party.AlternateCity), DbValue.Text(party.AlternateCounty),
                                      DbValue.Key(party.AlternateStateId), DbValue.Text(party.AlternateZip), party.AltInCityLimits,
                                      If(party.MarriageCount > 0, CObj(party.MarriageCount), Nothing), DbValue.Key(party.PrevEndReasonId), party.DateEnded,
                                      DbValue.Text(party.CourtType), DbValue.Text(party.PrevMarriageLocation), DbValue.Key(party.ProofTypeId),
                                      DbValue.Text(party.ProofDescription), party.Id}
            If party.Id <= 0 Then
                party.Id = session.Insert("INSERT INTO MarriageParties (LicenseID, [Type], FirstName, MiddleName, LastName, MaidenName, BirthName, SSN, DOB, POB, " &
                                          "Birthplace, RaceID, Education, College, Street, City, County, [State], Zip, InCityLimits, AlternateStreet, AlternateCity, " &
                                          "AlternateCounty, AlternateState, AlternateZip, AltInCityLimits, MarriageCount, PrevEndReasonID, DateEnded, CourtType, " &
                                          "PrevMarriageLocation, ProofTypeID, ProofDescription) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, " &
                                          "@p12, @p13, @p14, @p15, @p16, @p17, @p18, @p19, @p20, @p21, @p22, @p23, @p24, @p25, @p26, @p27, @p28, @p29, @p30, @p31, @p32)", values)
            Else
                session.Execute("UPDATE MarriageParties SET LicenseID = @p0, [Type] = @p1, FirstName = @p2, MiddleName = @p3, LastName = @p4, MaidenName = @p5, " &
                                "BirthName = @p6, SSN = @p7, DOB = @p8, POB = @p9, Birthplace = @p10, RaceID = @p11, Education = @p12, College = @p13, Street = @p14, " &
                                "City = @p15, County = @p16, [State] = @p17, Zip = @p18, InCityLimits = @p19, AlternateStreet = @p20, AlternateCity = @p21, " &
                                "AlternateCounty = @p22, AlternateState = @p23, AlternateZip = @p24, AltInCityLimits = @p25, MarriageCount = @p26, " &
                                "PrevEndReasonID = @p27, DateEnded = @p28, CourtType = @p29, PrevMarriageLocation = @p30, ProofTypeID = @p31, " &
                                "ProofDescription = @p32 WHERE PartyID = @p33", values)
            End If

            session.Execute("DELETE FROM MarriagePartyParents WHERE PartyID = @p0", party.Id)
            For Each parent As MarriagePartyParent In party.Parents
                If parent.IsEmpty Then Continue For
                parent.PartyId = party.Id
                parent.Id = session.Insert("INSERT INTO MarriagePartyParents (PartyID, [Type], FirstName, MiddleName, LastName, MaidenName, FullName, Address, City, " &
                                           "[State], Zip, POB, Location) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12)",
                                           party.Id, CInt(parent.Type), DbValue.Text(parent.FirstName), DbValue.Text(parent.MiddleName), DbValue.Text(parent.LastName),
                                           DbValue.Text(parent.MaidenName), DbValue.Text(parent.FullName), DbValue.Text(parent.Address), DbValue.Text(parent.City),
                                           DbValue.Key(parent.StateId), DbValue.Text(parent.Zip), DbValue.Key(parent.PobStateId), DbValue.Text(parent.Location))
            Next
        End Sub

        Private Shared Function NumberOrNull(ByVal digits As String) As Object
            If String.IsNullOrEmpty(digits) OrElse Not IsNumeric(digits) Then Return Nothing
            Return CInt(digits)
        End Function

#End Region

#Region "Searching"

        ''' <summary>
        ''' The WHERE clause (on MarriageLicenses aliased l) and its values for a list filter.
        ''' </summary>
        Private Shared Function FilterClause(ByVal filter As FilterParameters, ByVal values As List(Of Object)) As String
            Select Case filter.Type
                Case LicenseFilterType.Today
                    values.Add(Today)
                    Return " WHERE l.ApplicationDate >= @p0"
                Case LicenseFilterType.ThisWeek
                    values.Add(Today.AddDays(-CInt(Today.DayOfWeek)))
                    Return " WHERE l.ApplicationDate >= @p0"
                Case LicenseFilterType.ThisMonth
                    values.Add(New Date(Today.Year, Today.Month, 1))
                    Return " WHERE l.ApplicationDate >= @p0"
                Case LicenseFilterType.SearchByLicense
                    values.Add(CStr(filter.Parameter(ParameterType.SearchValue) & "").Trim)
                    Return " WHERE l.LicenseNumber = @p0"
                Case LicenseFilterType.SearchByName
                    values.Add(CStr(filter.Parameter(ParameterType.SearchValue) & "").Trim & "%")
                    Return " WHERE EXISTS (SELECT 1 FROM MarriageParties sp WHERE sp.LicenseID = l.LicenseID AND (sp.LastName LIKE @p0 " &
                           "OR sp.FirstName LIKE @p0 OR sp.MaidenName LIKE @p0 OR sp.BirthName LIKE @p0))"
                Case Else
                    Return String.Empty
            End Select
        End Function

        ''' <summary>
        ''' The licences a list filter finds (table Licenses) and their parties (table Parties),
        ''' related by LicenseID as "LicenseParties".
        ''' </summary>
        Public Shared Function GetLicenseList(ByVal filter As FilterParameters) As DataSet
            Dim values As New List(Of Object)
            Dim where As String = FilterClause(filter, values)
            Dim result As New DataSet
            Using session As DataSession = OpenSession()
                Dim licenses As DataTable = session.Query("SELECT l.LicenseID, l.LicenseNumber, l.ApplicationDate, l.MarriageDate, g.FirstName AS GroomFirst, " &
                                                          "g.LastName AS GroomLast, b.FirstName AS BrideFirst, b.LastName AS BrideLast, l.ReceiptID, l.RecordedDocID " &
                                                          "FROM MarriageLicenses l LEFT JOIN MarriageParties g ON g.LicenseID = l.LicenseID AND g.[Type] = 1 " &
                                                          "LEFT JOIN MarriageParties b ON b.LicenseID = l.LicenseID AND b.[Type] = 2" & where &
                                                          " ORDER BY l.ApplicationDate DESC", values.ToArray)
                licenses.TableName = "Licenses"
                licenses.Columns.Add("Groom", GetType(String))
                licenses.Columns.Add("Bride", GetType(String))
                For Each row As DataRow In licenses.Rows
                    row("Groom") = MarriagePartyParent.JoinNames(DbValue.Str(row, "GroomFirst"), DbValue.Str(row, "GroomLast"))
                    row("Bride") = MarriagePartyParent.JoinNames(DbValue.Str(row, "BrideFirst"), DbValue.Str(row, "BrideLast"))
                Next
                For Each column As String In {"GroomFirst", "GroomLast", "BrideFirst", "BrideLast"}
                    licenses.Columns.Remove(column)
                Next

                Dim parties As DataTable = session.Query("SELECT p.LicenseID, p.[Type], p.FirstName, p.MiddleName, p.LastName, p.MaidenName, p.DOB, p.Street, p.City, p.Zip " &
                                                         "FROM MarriageParties p WHERE p.LicenseID IN (SELECT l.LicenseID FROM MarriageLicenses l" & where & ")",
                                                         values.ToArray)
                parties.TableName = "Parties"
                parties.Columns.Add("Party", GetType(String))
                For Each row As DataRow In parties.Rows
                    row("Party") = If(DbValue.Int(row, "Type") = MarriagePartyType.Bride, "Bride", "Groom")
                Next
                parties.Columns.Remove("Type")

                result.Tables.Add(licenses)
                result.Tables.Add(parties)
                result.Relations.Add("LicenseParties", licenses.Columns("LicenseID"), parties.Columns("LicenseID"), False)
            End Using
            Return result
        End Function

        ''' <summary>
        ''' Licences applied for after the last export (license_export_date); all of them before
        ''' the first export.
        ''' </summary>
        Public Shared Function GetLicensesToExport() As List(Of MarriageLicense)
            Dim licenses As New List(Of MarriageLicense)
            Dim lastExport As Date
            Using session As DataSession = OpenSession()
                If Not Date.TryParse(session.GetOption("license_export_date"), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, lastExport) Then
                    lastExport = Date.MinValue.AddYears(1800)
                End If
                For Each row As DataRow In session.Query("SELECT LicenseID FROM MarriageLicenses WHERE ApplicationDate > @p0 ORDER BY LicenseNumber", lastExport).Rows
                    licenses.Add(ReadLicense(session, DbValue.Int(row, "LicenseID")))
                Next
            End Using
            Return licenses
        End Function

        ''' <summary>
        ''' Records that everything applied for until now has been sent to the state.
        ''' </summary>
        Public Shared Sub MarkLicensesExported()
            SetOption("license_export_date", Now.ToString("yyyy-MM-ddTHH:mm:ss.fff", Globalization.CultureInfo.InvariantCulture))
        End Sub

#End Region

#Region "Reports"

        ''' <summary>
        ''' One row per licence meeting the report criteria, with the names and addresses of both
        ''' applicants, ordered by licence number.
        ''' </summary>
        Public Shared Function GetReportTable(ByVal parameters As List(Of MarriageSearchParameter), ByVal descending As Boolean) As DataTable
            Dim conditions As New List(Of String)
            Dim values As New List(Of Object)
            For Each parameter As MarriageSearchParameter In parameters
                Dim name As String = "@p" & values.Count
                Select Case parameter.Type
                    Case ParameterType.ApplicationDateRangeStart
                        Dim first As Date? = DbValue.ParseDate(parameter.Value)
                        If Not first.HasValue Then Continue For
                        conditions.Add("l.ApplicationDate >= " & name)
                        values.Add(first.Value.Date)
                    Case ParameterType.ApplicationDateRangeEnd
                        Dim last As Date? = DbValue.ParseDate(parameter.Value)
                        If Not last.HasValue Then Continue For
                        conditions.Add("l.ApplicationDate < " & name)
                        values.Add(last.Value.Date.AddDays(1))
                    Case ParameterType.MLicNumberStart
                        conditions.Add("l.LicenseNumber >= " & name)
                        values.Add(parameter.Value)
                    Case ParameterType.MLicNumberEnd
                        conditions.Add("l.LicenseNumber <= " & name)
                        values.Add(parameter.Value)
                    Case ParameterType.SingleMarriageLicense
                        conditions.Add("l.LicenseID = " & name)
                        values.Add(CInt(Val(parameter.Value)))
                    Case ParameterType.SearchValue
                        conditions.Add("l.LicenseNumber = " & name)
                        values.Add(parameter.Value)
                End Select
            Next

            Dim partyColumns As String = "{0}.FirstName AS {0}First, {0}.MiddleName AS {0}Middle, {0}.LastName AS {0}Last, {0}.Street AS {0}Street, " &
                                         "{0}.City AS {0}City, {0}.[State] AS {0}State, {0}.Zip AS {0}Zip"
            Dim sql As String = "SELECT l.LicenseID, l.LicenseNumber, l.ApplicationDate, " & String.Format(partyColumns, "g") & ", " & String.Format(partyColumns, "b") &
                                " FROM MarriageLicenses l LEFT JOIN MarriageParties g ON g.LicenseID = l.LicenseID AND g.[Type] = 1" &
                                " LEFT JOIN MarriageParties b ON b.LicenseID = l.LicenseID AND b.[Type] = 2" &
                                If(conditions.Count > 0, " WHERE " & String.Join(" AND ", conditions), "") &
                                " ORDER BY l.LicenseNumber" & If(descending, " DESC", "")
            Dim table As DataTable
            Using session As DataSession = OpenSession()
                table = session.Query(sql, values.ToArray)
            End Using

            For Each column As String In {"GroomName", "GroomAddress", "BrideName", "BrideAddress"}
                table.Columns.Add(column, GetType(String))
            Next
            For Each row As DataRow In table.Rows
                For Each prefix As String In {"g", "b"}
                    Dim who As String = If(prefix = "g", "Groom", "Bride")
                    row(who & "Name") = MarriagePartyParent.JoinNames(DbValue.Str(row, prefix & "First"), DbValue.Str(row, prefix & "Middle"), DbValue.Str(row, prefix & "Last"))
                    Dim cityLine As String = MarriagePartyParent.JoinNames(DbValue.Str(row, prefix & "City") & ",",
                                                                          LookupText(ValidationType.State, DbValue.Int(row, prefix & "State")),
                                                                          DbValue.Str(row, prefix & "Zip")).TrimStart(","c).Trim
                    row(who & "Address") = MarriagePartyParent.JoinNames(DbValue.Str(row, prefix & "Street"), cityLine)
                Next
            Next
            Return table
        End Function

        ''' <summary>
        ''' One row per problem the validation rules find in each licence.
        ''' </summary>
        Public Shared Function GetErrorTable(ByVal licenses As IEnumerable(Of MarriageLicense)) As DataTable
            Dim table As New DataTable("Errors")
            table.Columns.Add("LicenseNumber", GetType(String))
            table.Columns.Add("Applicants", GetType(String))
            table.Columns.Add("Problem", GetType(String))
            Dim typed As Boolean = IsNumberTyped
            For Each license As MarriageLicense In licenses
                Dim result As ValidationErrorEventArgs = MarriageLicenseValidator.Validate(license, typed)
                Dim applicants As String = license.PartyToLicense(MarriagePartyType.Groom).FullName("[first] [last]") & " / " &
                                           license.PartyToLicense(MarriagePartyType.Bride).FullName("[first] [last]")
                For Each problem As String In result.Criticals.Concat(result.Warnings)
                    table.Rows.Add(license.Number, applicants, problem)
                Next
            Next
            Return table
        End Function

        ''' <summary>
        ''' The marriage report definitions: the licence, the optional licence form, the
        ''' applications report and the error list, followed by any custom reports. Names, layout
        ''' files and printers saved in license_reports replace the defaults.
        ''' </summary>
        Public Shared Function GetReportItems() As List(Of MarriageReportItem)
            Dim items As New List(Of MarriageReportItem)
            Dim stored As String
            Using session As DataSession = OpenSession()
                items.Add(New MarriageReportItem(LicenseReportId, "Marriage License", ReportType.Marriage_License, session.GetOption("license_custom_design_file")))
                items.Add(New MarriageReportItem(OptionalReportId, "Optional License Form", ReportType.Marriage_Optional, session.GetOption("license_optional_file")))
                items.Add(New MarriageReportItem(ApplicationsReportId, "Marriage Applications", ReportType.Marriage_Application, String.Empty))
                items.Add(New MarriageReportItem(ErrorsReportId, "Marriage License Errors", ReportType.Marriage_Errors, String.Empty))
                stored = session.GetOption(LicenseReportsKey)
            End Using
            If String.IsNullOrEmpty(stored) Then Return items

            For Each element As XElement In XElement.Parse(stored).Elements("Report")
                Dim id As Integer = CInt(Val(element.@Id))
                Dim item As MarriageReportItem = items.FirstOrDefault(Function(i) i.Id = id)
                If item Is Nothing Then
                    item = New MarriageReportItem(id, element.@Name, CType(CInt(Val(element.@Type)), ReportType), element.@DesignFile)
                    items.Add(item)
                Else
                    item.Name = element.@Name
                    If item.TypeOfReport = ReportType.Marriage_Custom Then item.DesignFile = element.@DesignFile
                End If
                For Each printer As XElement In element.Elements("Printer")
                    item.SetPrinterForWorkstation(printer.@Workstation, printer.@Setting)
                Next
            Next
            Return items
        End Function

        ''' <summary>
        ''' The report definition with that id; unknown ids give the licence definition.
        ''' </summary>
        Public Shared Function GetSingleReportItem(ByVal reportId As Integer) As MarriageReportItem
            Dim items As List(Of MarriageReportItem) = GetReportItems()
            Return If(items.FirstOrDefault(Function(i) i.Id = reportId), items(0))
        End Function

        ''' <summary>
        ''' Stores the definitions in license_reports, and the layout files of the licence and the
        ''' optional form in their own options as well, where the layout designer reads them.
        ''' </summary>
        Public Shared Sub SaveReportItems(ByVal items As IEnumerable(Of MarriageReportItem))
            Dim root As New XElement("Reports")
            For Each item As MarriageReportItem In items
                Dim element As New XElement("Report", New XAttribute("Id", item.Id), New XAttribute("Name", If(item.Name, String.Empty)),
                                            New XAttribute("Type", CInt(item.TypeOfReport)), New XAttribute("DesignFile", If(item.DesignFile, String.Empty)))
                For Each printer As KeyValuePair(Of String, String) In item.Printers
                    element.Add(New XElement("Printer", New XAttribute("Workstation", printer.Key), New XAttribute("Setting", printer.Value)))
                Next
                root.Add(element)
            Next
            Using session As DataSession = OpenSession(True)
                session.SetOption(LicenseReportsKey, root.ToString)
                For Each item As MarriageReportItem In items
                    If item.Id = LicenseReportId Then session.SetOption("license_custom_design_file", If(item.DesignFile, String.Empty))
                    If item.Id = OptionalReportId Then session.SetOption("license_optional_file", If(item.DesignFile, String.Empty))
                Next
                session.Commit()
            End Using
        End Sub

#End Region

    End Class
End Namespace
