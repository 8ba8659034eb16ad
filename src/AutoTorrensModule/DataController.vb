Imports MarriageLicenseModule.Data
Imports AutoTorrensModule.Domain
Imports AutoTorrensModule.Domain.TypeDefinition

Namespace AutoTorrensModule
    ''' <summary>
    ''' Reads and writes the Torrens tables (TorrensCertificates, TorrensMemorials,
    ''' TorrensTransfers), their lookups and the Torrens options, through the same data session
    ''' as the marriage licence module. Options, Torrens and Documents group the calls.
    ''' </summary>
    Public NotInheritable Class DataController

        Private Shared ReadOnly _options As New OptionData
        Private Shared ReadOnly _torrens As New TorrensData
        Private Shared ReadOnly _documents As New DocumentData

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

        Public Shared ReadOnly Property Options As OptionData
            Get
                Return _options
            End Get
        End Property

        Public Shared ReadOnly Property Torrens As TorrensData
            Get
                Return _torrens
            End Get
        End Property

        Public Shared ReadOnly Property Documents As DocumentData
            Get
                Return _documents
            End Get
        End Property

        Friend Shared Function OpenSession(Optional ByVal useTransaction As Boolean = False) As DataSession
            Return New DataSession(ConnectionString, useTransaction)
        End Function

        Public Shared Function Lookup(ByVal type As ValidationType) As LookupTable
            Return New LookupTable("Consideration Type", "TorrensConsiderationTypes", "ConsiderationID", "[Name]", "Active")
        End Function

#Region "Options"

        ''' <summary>
        ''' The Torrens options (torrens_*) with their meaning.
        ''' </summary>
        Public Class OptionData

            Private Function GetValue(ByVal key As String) As String
                Using session As DataSession = OpenSession()
                    Return session.GetOption(key)
                End Using
            End Function

            Private Function IsTrue(ByVal key As String) As Boolean
                Return GetValue(key).Equals("True", StringComparison.OrdinalIgnoreCase)
            End Function

            Public Function ShouldUseAttachedRecording() As Boolean
                Return IsTrue("torrens_attach_recording")
            End Function

            Public Function ShouldUseDeedDateAsRecordedDate() As Boolean
                Return IsTrue("torrens_use_deeddate")
            End Function

            ''' <summary>
            ''' The certificate number is typed by the clerk instead of given out by the counter.
            ''' </summary>
            Public Function IsCustomNumber() As Boolean
                Return IsTrue("torrens_is_custom_number")
            End Function

            ''' <summary>
            ''' A new certificate's owner stays blank instead of taking the deed's grantees.
            ''' </summary>
            Public Function OwnerNameIsBlank() As Boolean
                Return IsTrue("torrens_ownerName_isblank")
            End Function

            Public Function GetDefaultReportId() As Integer
                Return CInt(Val(GetValue("torrens_default_report")))
            End Function

            Public Function GetRecordingInstrument() As Integer
                Return CInt(Val(GetValue("torrens_recording_instrument")))
            End Function

            Public Function GetRecordingDepartment() As Integer
                Return CInt(Val(GetValue("torrens_recording_department")))
            End Function

            Public Function DefaultGrantorName() As String
                Return GetValue("torrens_grantor_name")
            End Function

            Public Function MemorialSignature() As String
                Return GetValue("torrens_memorial_signature")
            End Function

            Public Function NotesHeader() As String
                Dim header As String = GetValue("torrens_notes_header")
                Return If(String.IsNullOrEmpty(header), "Notes", header)
            End Function

        End Class

#End Region

#Region "Certificates"

        Public Class TorrensData

            ''' <summary>
            ''' Every certificate with its memorials and transfers.
            ''' </summary>
            Public Function GetAll() As IEnumerable(Of ITorrensCertificate)
                Using session As DataSession = OpenSession()
                    Return ReadCertificates(session, String.Empty)
                End Using
            End Function

            ''' <summary>
            ''' The certificate with that number, or Nothing.
            ''' </summary>
            Public Function GetSingle(ByVal number As String) As ITorrensCertificate
                If String.IsNullOrEmpty(number) Then Return Nothing
                Using session As DataSession = OpenSession()
                    Return ReadCertificates(session, " WHERE CertificateNumber = @p0", number.Trim).FirstOrDefault
                End Using
            End Function

            Public Function GetById(ByVal certificateId As Integer) As ITorrensCertificate
                Using session As DataSession = OpenSession()
                    Return ReadCertificates(session, " WHERE CertificateID = @p0", certificateId).FirstOrDefault
                End Using
            End Function

            ''' <summary>
            ''' The number of the certificate with that id; empty for 0 or an unknown id.
            ''' </summary>
            Public Function GetTorrensNumber(ByVal certificateId As Integer) As String
                If certificateId <= 0 Then Return String.Empty
                Using session As DataSession = OpenSession()
                    Return session.Scalar("SELECT CertificateNumber FROM TorrensCertificates WHERE CertificateID = @p0", certificateId) & ""
                End Using
            End Function

            Public Function GetCertificateTypes() As DataTable
                Using session As DataSession = OpenSession()
                    Return session.Query("SELECT CertificateTypeID AS ID, CertificateTypeName AS [Name] FROM TorrensCertificateTypes WHERE Active = 1 OR Active IS NULL ORDER BY CertificateTypeID")
                End Using
            End Function

            Public Function GetConsiderationTypes() As DataTable
                Using session As DataSession = OpenSession()
                    Return session.GetLookupRows(Lookup(ValidationType.Consideration), False)
                End Using
            End Function

            Public Function GetStates() As DataTable
                Using session As DataSession = OpenSession()
                    Return session.Query("SELECT StateID AS ID, [Name], Abbreviation FROM States ORDER BY [Name]")
                End Using
            End Function

            Private Function ReadCertificates(ByVal session As DataSession, ByVal where As String, ByVal ParamArray values() As Object) As List(Of ITorrensCertificate)
                Dim certificates As New List(Of ITorrensCertificate)
                Dim ids As String = "SELECT CertificateID FROM TorrensCertificates" & where
                Dim types As DataTable = session.Query("SELECT CertificateTypeID, CertificateTypeName FROM TorrensCertificateTypes")
                Dim considerations As DataTable = session.Query("SELECT ConsiderationID, [Name] FROM TorrensConsiderationTypes")
                Dim states As DataTable = session.Query("SELECT StateID, [Name], Abbreviation FROM States")

                For Each row As DataRow In session.Query("SELECT c.*, d.DocNumber AS DeedNumber, d.RecordDateTime AS DeedRecorded FROM TorrensCertificates c " &
                                                         "LEFT JOIN Documents d ON d.DocID = c.DeedDocID WHERE c.CertificateID IN (" & ids & ") ORDER BY c.CertificateID", values).Rows
                    Dim certificate As New TorrensCertificate
                    certificate.Id = DbValue.Int(row, "CertificateID")
                    certificate.Number = DbValue.Str(row, "CertificateNumber")
                    certificate.RecordDate = DbValue.NDate(row, "CertificateDate")
                    certificate.CertificateTypeId = DbValue.Int(row, "CertificateType")
                    certificate.CertificateType = LookupName(types, "CertificateTypeID", certificate.CertificateTypeId, "CertificateTypeName")
                    certificate.OwnerName = DbValue.Str(row, "Owner")
                    certificate.Owner.Address = DbValue.Str(row, "OwnerAddress")
                    certificate.Owner.City = DbValue.Str(row, "OwnerCity")
                    certificate.Owner.County = DbValue.Str(row, "OwnerCounty")
                    certificate.Owner.StateId = DbValue.Int(row, "OwnerState")
                    certificate.Owner.StateName = LookupName(states, "StateID", certificate.Owner.StateId, "Name")
                    certificate.Owner.StateAbbreviation = LookupName(states, "StateID", certificate.Owner.StateId, "Abbreviation")
                    certificate.Owner.Zip = DbValue.Str(row, "OwnerZip")
                    certificate.Owner.OwnerType = DbValue.Str(row, "OwnerType")
                    certificate.ConsiderationTypeId = CInt(Val(DbValue.Str(row, "ConsiderationType")))
                    certificate.ConsiderationType = LookupName(considerations, "ConsiderationID", certificate.ConsiderationTypeId, "Name")
                    certificate.Consideration = DbValue.NDec(row, "Consideration")
                    certificate.LegalDescription = DbValue.Str(row, "Legal")
                    certificate.Notes = DbValue.Str(row, "Notes")
                    certificate.Status = CType(DbValue.Int(row, "Status"), TorrensStatus)
                    certificate.CancelledDate = DbValue.NDate(row, "CancelledDate")
                    certificate.CancelledByCertificateId = DbValue.Int(row, "CancelledByCertifcateID")
                    certificate.RecordedDocumentId = DbValue.Int(row, "RecordedDocID")
                    certificate.FileNumber = DbValue.Str(row, "FileNumber")
                    certificate.Volume = DbValue.Str(row, "Volume")
                    certificate.Page = DbValue.Str(row, "Page")
                    certificate.DeedDocumentId = DbValue.Int(row, "DeedDocID")
                    If certificate.DeedDocumentId > 0 Then
                        certificate.DeedDocument = New TorrensDocument With {.Id = certificate.DeedDocumentId, .Number = DbValue.Str(row, "DeedNumber"),
                                                                             .Recorded = DbValue.NDate(row, "DeedRecorded")}
                    End If
                    certificates.Add(certificate)
                Next

                Dim byId As Dictionary(Of Integer, TorrensCertificate) = certificates.Cast(Of TorrensCertificate).ToDictionary(Function(c) c.Id)
                For Each row As DataRow In session.Query("SELECT * FROM TorrensMemorials WHERE CertificateID IN (" & ids & ") ORDER BY SortOrder, MemorialID", values).Rows
                    Dim memorial As New TorrensMemorial
                    memorial.Id = DbValue.Int(row, "MemorialID")
                    memorial.TorrensCertificateId = DbValue.Int(row, "CertificateID")
                    memorial.DocumentId = DbValue.Int(row, "DocumentID")
                    memorial.DocumentNumber = DbValue.Str(row, "DocumentNumber")
                    memorial.InstrumentType = DbValue.Str(row, "InstrumentType")
                    memorial.RecordDate = DbValue.NDate(row, "RecordDateTime")
                    memorial.DocumentDate = DbValue.NDate(row, "DocumentDate")
                    memorial.Consideration = DbValue.NDec(row, "Consideration")
                    memorial.RunningFavor = DbValue.Str(row, "RunningFavor")
                    memorial.Signature = DbValue.Str(row, "Signature")
                    memorial.SortOrder = DbValue.Int(row, "SortOrder")
                    memorial.Notes = DbValue.Str(row, "Notes")
                    If byId.ContainsKey(memorial.TorrensCertificateId) Then byId(memorial.TorrensCertificateId).MemorialList.Add(memorial)
                Next
                For Each row As DataRow In session.Query("SELECT * FROM TorrensTransfers WHERE TransferToID IN (" & ids & ") ORDER BY TransferID", values).Rows
                    Dim transfer As New TorrensTransfer
                    transfer.Id = DbValue.Int(row, "TransferID")
                    transfer.TransferredToCertificateId = DbValue.Int(row, "TransferToID")
                    transfer.TransferredFromCertificateNumber = DbValue.Str(row, "TransferredFromCertificateNumber")
                    transfer.TransferDate = DbValue.NDate(row, "TransferDate")
                    transfer.TransferredFromBook = DbValue.Str(row, "TransferredFromBook")
                    transfer.TransferredFromPage = DbValue.Str(row, "TransferredFromPage")
                    If byId.ContainsKey(transfer.TransferredToCertificateId) Then byId(transfer.TransferredToCertificateId).TransferList.Add(transfer)
                Next
                Return certificates
            End Function

            Private Shared Function LookupName(ByVal table As DataTable, ByVal idColumn As String, ByVal id As Integer, ByVal nameColumn As String) As String
                For Each row As DataRow In table.Rows
                    If DbValue.Int(row, idColumn) = id Then Return DbValue.Str(row, nameColumn)
                Next
                Return String.Empty
            End Function

            ''' <summary>
            ''' Stores the certificate with its memorials and transfers in one transaction.
            ''' SaveAndProcess then gives it the next number (unless numbers are typed) and cancels
            ''' each certificate it was transferred from, naming it as the one that cancelled them.
            ''' </summary>
            Public Sub Save(ByVal certificate As TorrensCertificate, ByVal saveType As TorrensSaveType)
                Dim isNew As Boolean = certificate.Id <= 0
                Dim userId As Long = EventManager.CurrentUser.UserId
                Using session As DataSession = OpenSession(True)
                    If saveType = TorrensSaveType.SaveAndProcess AndAlso Not certificate.IsNumberAssigned AndAlso
                       Not session.GetOption("torrens_is_custom_number").Equals("True", StringComparison.OrdinalIgnoreCase) Then
                        certificate.Number = session.NextNumber("torrens_format", "torrens_nextnumber")
                    End If
                    If Not certificate.RecordDate.HasValue Then certificate.RecordDate = Now

                    Dim values() As Object = {DbValue.Key(certificate.DeedDocumentId), DbValue.Text(certificate.Number), certificate.RecordDate,
                                              DbValue.Key(certificate.CertificateTypeId), DbValue.Text(certificate.OwnerName), DbValue.Text(certificate.Owner.Address),
                                              DbValue.Text(certificate.Owner.City), DbValue.Text(certificate.Owner.County), DbValue.Key(certificate.Owner.StateId),
                                              DbValue.Text(certificate.Owner.OwnerType), DbValue.Key(certificate.ConsiderationTypeId), certificate.Consideration,
                                              DbValue.Text(certificate.LegalDescription), CInt(certificate.Status), DbValue.Text(certificate.Owner.Zip),
                                              certificate.RecordedDocumentId, DbValue.Text(certificate.FileNumber), DbValue.Text(certificate.Volume),
                                              DbValue.Text(certificate.Page), DbValue.Text(certificate.Notes), certificate.Id}
                    If isNew Then
                        certificate.Id = session.Insert("INSERT INTO TorrensCertificates (DeedDocID, CertificateNumber, CertificateDate, CertificateType, [Owner], OwnerAddress, " &
                                                        "OwnerCity, OwnerCounty, OwnerState, OwnerType, ConsiderationType, Consideration, Legal, [Status], OwnerZip, RecordedDocID, " &
                                                        "FileNumber, Volume, [Page], Notes) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, " &
                                                        "@p14, @p15, @p16, @p17, @p18, @p19)", values)
                    Else
                        session.Execute("UPDATE TorrensCertificates SET DeedDocID = @p0, CertificateNumber = @p1, CertificateDate = @p2, CertificateType = @p3, [Owner] = @p4, " &
                                        "OwnerAddress = @p5, OwnerCity = @p6, OwnerCounty = @p7, OwnerState = @p8, OwnerType = @p9, ConsiderationType = @p10, " &
                                        "Consideration = @p11, Legal = @p12, [Status] = @p13, OwnerZip = @p14, RecordedDocID = @p15, FileNumber = @p16, Volume = @p17, " &
                                        "[Page] = @p18, Notes = @p19 WHERE CertificateID = @p20", values)
                    End If

                    SaveMemorials(session, certificate)
                    SaveTransfers(session, certificate)

                    If saveType = TorrensSaveType.SaveAndProcess Then
                        For Each transfer As ITorrensTransfer In certificate.Transfers
                            If transfer.TransferredFromCertificate Is Nothing OrElse transfer.TransferredFromCertificate.Id <= 0 Then Continue For
                            session.Execute("UPDATE TorrensCertificates SET [Status] = @p0, CancelledDate = @p1, CancelledByUser = @p2, CancelledByCertifcateID = @p3 " &
                                            "WHERE CertificateID = @p4 AND [Status] = @p5", CInt(TorrensStatus.Cancelled), Now, userId, certificate.Id,
                                            transfer.TransferredFromCertificate.Id, CInt(TorrensStatus.Active))
                            session.LogEvent("Torrens Certificate Cancelled", "Transferred to certificate " & certificate.Number, CInt(BrateNo.EventLogItemType.Torrens),
                                             transfer.TransferredFromCertificate.Id, userId)
                        Next
                    End If

                    session.LogEvent(If(saveType = TorrensSaveType.SaveAndProcess, "Torrens Certificate Processed", If(isNew, "Torrens Certificate Created", "Torrens Certificate Saved")),
                                     "Torrens Certificate " & certificate.Number, CInt(BrateNo.EventLogItemType.Torrens), certificate.Id, userId)
                    session.Commit()
                End Using
            End Sub

            Private Sub SaveMemorials(ByVal session As DataSession, ByVal certificate As TorrensCertificate)
                Dim kept As New List(Of Integer)(From m In certificate.Memorials Where m.Id > 0 Select m.Id)
                For Each row As DataRow In session.Query("SELECT MemorialID FROM TorrensMemorials WHERE CertificateID = @p0", certificate.Id).Rows
                    If Not kept.Contains(DbValue.Int(row, "MemorialID")) Then
                        session.Execute("DELETE FROM TorrensMemorials WHERE MemorialID = @p0", DbValue.Int(row, "MemorialID"))
                    End If
                Next
                For Each memorial As ITorrensMemorial In certificate.Memorials
                    memorial.TorrensCertificateId = certificate.Id
                    Dim values() As Object = {certificate.Id, memorial.DocumentId, DbValue.Text(memorial.DocumentNumber), DbValue.Text(memorial.InstrumentType),
                                              memorial.RecordDate, memorial.DocumentDate, memorial.Consideration, DbValue.Text(memorial.RunningFavor),
                                              DbValue.Text(memorial.Signature), memorial.SortOrder, DbValue.Text(memorial.Notes), memorial.Id}
                    If memorial.Id <= 0 Then
                        memorial.Id = session.Insert("INSERT INTO TorrensMemorials (CertificateID, DocumentID, DocumentNumber, InstrumentType, RecordDateTime, DocumentDate, " &
                                                     "Consideration, RunningFavor, Signature, SortOrder, Notes) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10)", values)
                    Else
                        session.Execute("UPDATE TorrensMemorials SET CertificateID = @p0, DocumentID = @p1, DocumentNumber = @p2, InstrumentType = @p3, RecordDateTime = @p4, " &
                                        "DocumentDate = @p5, Consideration = @p6, RunningFavor = @p7, Signature = @p8, SortOrder = @p9, Notes = @p10 WHERE MemorialID = @p11", values)
                    End If
                Next
            End Sub

            Private Sub SaveTransfers(ByVal session As DataSession, ByVal certificate As TorrensCertificate)
                Dim kept As New List(Of Integer)(From t In certificate.Transfers Where t.Id > 0 Select t.Id)
                For Each row As DataRow In session.Query("SELECT TransferID FROM TorrensTransfers WHERE TransferToID = @p0", certificate.Id).Rows
                    If Not kept.Contains(DbValue.Int(row, "TransferID")) Then
                        session.Execute("DELETE FROM TorrensTransfers WHERE TransferID = @p0", DbValue.Int(row, "TransferID"))
                    End If
                Next
                For Each transfer As ITorrensTransfer In certificate.Transfers
                    transfer.TransferredToCertificateId = certificate.Id
                    Dim fromId As Object = Nothing
                    If transfer.TransferredFromCertificate IsNot Nothing Then fromId = DbValue.Key(transfer.TransferredFromCertificate.Id)
                    Dim values() As Object = {fromId, certificate.Id, DbValue.Text(transfer.TransferredFromCertificateNumber), transfer.TransferDate,
                                              DbValue.Text(transfer.TransferredFromBook), DbValue.Text(transfer.TransferredFromPage), transfer.Id}
                    If transfer.Id <= 0 Then
                        transfer.Id = session.Insert("INSERT INTO TorrensTransfers (TransferFromID, TransferToID, TransferredFromCertificateNumber, TransferDate, " &
                                                     "TransferredFromBook, TransferredFromPage) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)", values)
                    Else
                        session.Execute("UPDATE TorrensTransfers SET TransferFromID = @p0, TransferToID = @p1, TransferredFromCertificateNumber = @p2, TransferDate = @p3, " &
                                        "TransferredFromBook = @p4, TransferredFromPage = @p5 WHERE TransferID = @p6", values)
                    End If
                Next
            End Sub

            ''' <summary>
            ''' The certificates a list filter finds (table Certificates) and their memorials
            ''' (table Memorials), related by CertificateID as "CertificateMemorials".
            ''' </summary>
            Public Function Search(ByVal filter As Filter) As DataSet
                Dim where As String = String.Empty
                Dim value As Object = Nothing
                Select Case filter.Type
                    Case TorrensFilterType.ThisMonth
                        where = " WHERE c.CertificateDate >= @p0"
                        value = New Date(Today.Year, Today.Month, 1)
                    Case TorrensFilterType.Active, TorrensFilterType.Cancelled
                        where = " WHERE c.[Status] = @p0"
                        value = If(filter.Type = TorrensFilterType.Active, CInt(TorrensStatus.Active), CInt(TorrensStatus.Cancelled))
                    Case TorrensFilterType.SearchByNumber
                        where = " WHERE c.CertificateNumber = @p0"
                        value = (filter.SearchValue & "").Trim
                    Case TorrensFilterType.SearchByOwner
                        where = " WHERE c.[Owner] LIKE @p0"
                        value = (filter.SearchValue & "").Trim & "%"
                End Select

                Dim result As New DataSet
                Using session As DataSession = OpenSession()
                    Dim certificates As DataTable = session.Query("SELECT c.CertificateID, c.CertificateNumber, c.CertificateDate, c.[Owner], c.[Status], c.Volume, c.[Page], " &
                                                                  "c.FileNumber, c.CancelledDate FROM TorrensCertificates c" & where & " ORDER BY c.CertificateDate DESC", value)
                    certificates.TableName = "Certificates"
                    certificates.Columns.Add("StatusText", GetType(String))
                    For Each row As DataRow In certificates.Rows
                        row("StatusText") = CType(DbValue.Int(row, "Status"), TorrensStatus).ToString
                    Next
                    certificates.Columns.Remove("Status")

                    Dim memorials As DataTable = session.Query("SELECT m.CertificateID, m.MemorialID, m.DocumentNumber, m.InstrumentType, m.RecordDateTime, m.RunningFavor " &
                                                               "FROM TorrensMemorials m WHERE m.CertificateID IN (SELECT c.CertificateID FROM TorrensCertificates c" & where & ") " &
                                                               "ORDER BY m.SortOrder", value)
                    memorials.TableName = "Memorials"
                    result.Tables.Add(certificates)
                    result.Tables.Add(memorials)
                    result.Relations.Add("CertificateMemorials", certificates.Columns("CertificateID"), memorials.Columns("CertificateID"), False)
                End Using
                Return result
            End Function

        End Class

#End Region

#Region "Documents"

        ''' <summary>
        ''' The program's recorded documents a certificate refers to.
        ''' </summary>
        Public Class DocumentData

            ''' <summary>
            ''' The id of the document with that number; 0 when there is none.
            ''' </summary>
            Public Function GetDocumentIdFromNumber(ByVal number As String) As Integer
                Using session As DataSession = OpenSession()
                    Return CInt(Val(session.Scalar("SELECT MIN(DocID) FROM Documents WHERE DocNumber = @p0", (number & "").Trim) & ""))
                End Using
            End Function

            ''' <summary>
            ''' A memorial filled from the recorded document with that number: its date, primary
            ''' instrument, consideration and grantees; Nothing when there is no such document.
            ''' </summary>
            Public Function GetMemorialForDocument(ByVal number As String) As TorrensMemorial
                Using session As DataSession = OpenSession()
                    Dim rows As DataTable = session.Query("SELECT d.DocID, d.DocNumber, d.RecordDateTime, d.DocumentDate, d.Consideration, i.Name AS InstrumentName " &
                                                          "FROM Documents d LEFT JOIN DocInstruments di ON di.DocID = d.DocID AND di.IsPrimary = 1 " &
                                                          "LEFT JOIN Instruments i ON i.InstrumentID = di.InstrumentID WHERE d.DocNumber = @p0 ORDER BY d.DocID", (number & "").Trim)
                    If rows.Rows.Count = 0 Then Return Nothing
                    Dim row As DataRow = rows.Rows(0)
                    Dim memorial As New TorrensMemorial
                    memorial.DocumentId = DbValue.Int(row, "DocID")
                    memorial.DocumentNumber = DbValue.Str(row, "DocNumber")
                    memorial.RecordDate = DbValue.NDate(row, "RecordDateTime")
                    memorial.DocumentDate = DbValue.NDate(row, "DocumentDate")
                    memorial.Consideration = DbValue.NDec(row, "Consideration")
                    memorial.InstrumentType = DbValue.Str(row, "InstrumentName")
                    memorial.RunningFavor = GetGrantees(session, memorial.DocumentId)
                    Return memorial
                End Using
            End Function

            ''' <summary>
            ''' The deed with that number, with its grantees as the owner's name; Nothing when there
            ''' is no such document.
            ''' </summary>
            Public Function GetDeed(ByVal number As String, ByRef grantees As String) As TorrensDocument
                Dim memorial As TorrensMemorial = GetMemorialForDocument(number)
                If memorial Is Nothing Then Return Nothing
                grantees = memorial.RunningFavor
                Return New TorrensDocument With {.Id = memorial.DocumentId, .Number = memorial.DocumentNumber, .Recorded = memorial.RecordDate}
            End Function

            Private Function GetGrantees(ByVal session As DataSession, ByVal docId As Integer) As String
                Dim names As New List(Of String)
                For Each row As DataRow In session.Query("SELECT PartyName FROM Parties WHERE DocID = @p0 AND PartyType = 2 ORDER BY SortOrder", docId).Rows
                    names.Add(DbValue.Str(row, "PartyName"))
                Next
                Return String.Join(", ", names.ToArray)
            End Function

        End Class

#End Region

    End Class
End Namespace
