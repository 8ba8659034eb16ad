Imports BrateNo
Imports AutoTorrensModule
Imports AutoTorrensModule.ControlHandler
Imports AutoTorrensModule.Domain
Imports AutoTorrensModule.Domain.TypeDefinition

Namespace TorrensTests
    ''' <summary>
    ''' The Torrens module: a certificate entered in the certificate editor with a memorial, a
    ''' transfer to a new certificate, locking in the certificate window, and the list's search.
    ''' </summary>
    <Collection("Database")>
    Public Class TorrensCertificateTests

        ''' <summary>
        ''' Enters a certificate in a new editor and processes it.
        ''' </summary>
        Private Shared Function Processed(ByVal owner As String, ByVal ParamArray memorials() As TorrensMemorial) As ITorrensCertificate
            Dim editor As ITorrensCertificateControl = GetTorrensControl()
            editor.LoadTorrensForm(New TorrensCertificate With {.OwnerName = owner, .LegalDescription = "Lot 1, Block 2", .Volume = "12", .Page = "34"},
                                   TorrensTypeOfNumberWearing.BothWearNumber)
            For Each memorial As TorrensMemorial In memorials
                editor.SaveMemorial(memorial)
            Next
            Assert.True(editor.Save(TorrensSaveType.SaveAndProcess))
            Return editor.TorrensCertificate
        End Function

        <Fact>
        Public Sub CertificateIsSavedWithAMemorialAndReadBack()
            Using db = TestDatabase.Create("Torrens_saved")
                SignInTorrens(db)
                Dim certificate As ITorrensCertificate = Processed("Ann Owner", New TorrensMemorial With {.DocumentNumber = "D-100", .InstrumentType = "Mortgage",
                    .RecordDate = New Date(2024, 2, 3), .Consideration = 1500.5D, .RunningFavor = "First Bank", .SortOrder = 1})

                Dim stored As ITorrensCertificate = DataController.Torrens.GetById(certificate.Id)
                Assert.Equal("1", stored.Number)
                Assert.Equal(TorrensStatus.Active, stored.Status)
                Assert.Equal("Ann Owner", stored.OwnerName)
                Assert.Equal("Lot 1, Block 2", stored.LegalDescription)
                Dim memorial As ITorrensMemorial = stored.Memorials.Single
                Assert.Equal("D-100", memorial.DocumentNumber)
                Assert.Equal("First Bank", memorial.RunningFavor)
                Assert.Equal(New Date(2024, 2, 3), memorial.RecordDate.Value)
                Assert.Equal(certificate.Id, memorial.TorrensCertificateId)

                ' The certificate report reads the same certificate.
                Dim report As ReportDesigner.TorrensReport = CType(ReportDesigner.TorrensReport.Convert({stored}).Item(0), ReportDesigner.TorrensReport)
                Assert.Equal("$1500.50", CType(report.Memorials(0), ReportDesigner.TorrensMemorialReport).ConsiderationText)
                Assert.Equal("Active", report.Status)
            End Using
        End Sub

        <Fact>
        Public Sub TransferCancelsTheOldCertificateAndCreatesTheNewOne()
            Using db = TestDatabase.Create("Torrens_transfer")
                SignInTorrens(db)
                Dim old As ITorrensCertificate = Processed("Old Owner", New TorrensMemorial With {.DocumentNumber = "D-7", .InstrumentType = "Easement", .SortOrder = 1})

                ' What the transfer window hands back: the source and the memorial chosen to carry over.
                Dim editor As ITorrensCertificateControl = GetTorrensControl()
                editor.LoadTorrensForm(New TorrensCertificate With {.OwnerName = "New Owner"}, TorrensTypeOfNumberWearing.BothWearNumber)
                Dim transfer As New TorrensTransfer With {.TransferredFromCertificateNumber = old.Number, .TransferDate = Today,
                                                          .TransferredFromCertificate = DataController.Torrens.GetSingle(old.Number)}
                transfer.CarriedMemorials.Add(transfer.TransferredFromCertificate.Memorials.Single)
                editor.TransferCompleting(transfer, True)
                Assert.True(editor.Save(TorrensSaveType.SaveAndProcess))

                Dim created As ITorrensCertificate = DataController.Torrens.GetById(editor.TorrensCertificate.Id)
                Assert.Equal("2", created.Number)
                Assert.Equal(TorrensStatus.Active, created.Status)
                Assert.Equal(old.Number, created.Transfers.Single.TransferredFromCertificateNumber)
                Assert.Equal("D-7", created.Memorials.Single.DocumentNumber)
                Assert.Equal("Lot 1, Block 2", created.LegalDescription)

                Dim cancelled As ITorrensCertificate = DataController.Torrens.GetById(old.Id)
                Assert.Equal(TorrensStatus.Cancelled, cancelled.Status)
                Assert.True(cancelled.CancelledDate.HasValue)
                Assert.Equal(created.Id, cancelled.CancelledByCertificateId)
                Assert.Equal("2", DataController.Torrens.GetTorrensNumber(cancelled.CancelledByCertificateId))
                ' The old certificate keeps its own memorial.
                Assert.Equal("D-7", cancelled.Memorials.Single.DocumentNumber)
            End Using
        End Sub

        <Fact>
        Public Sub LockedCertificateRefusesEditsUntilUnlocked()
            Using db = TestDatabase.Create("Torrens_locked")
                db.AddUser("clerk", "", "at_edit_torrens")
                SignInTorrens(db, "clerk")
                Dim stored As ITorrensCertificate = DataController.Torrens.GetById(Processed("Ann Owner").Id)

                Using window As New frmTorrensCertificate
                    window.LoadTorrensCertificate(stored)
                    Dim editor As TorrensCertificateControl = window.Controls.OfType(Of TorrensCertificateControl).Single
                    Assert.NotEmpty(editor.ControlsToLock)
                    Assert.All(editor.ControlsToLock, Sub(c) Assert.False(c.Enabled))

                    window.toolcode("Unlock")
                    Assert.All(editor.ControlsToLock, Sub(c) Assert.True(c.Enabled))

                    window.toolcode("Lock")
                    Assert.All(editor.ControlsToLock, Sub(c) Assert.False(c.Enabled))
                End Using
            End Using
        End Sub

        <Fact>
        Public Sub ProcessingWithoutAnOwnerIsRefused()
            Using db = TestDatabase.Create("Torrens_no_owner")
                SignInTorrens(db)
                Dim editor As ITorrensCertificateControl = GetTorrensControl()
                Dim reported As ValidationErrorEventArgs = Nothing
                AddHandler editor.ValidationError, Sub(sender, e) reported = e
                editor.LoadTorrensForm(New TorrensCertificate, TorrensTypeOfNumberWearing.BothWearNumber)

                Assert.False(editor.Save(TorrensSaveType.SaveAndProcess))
                Assert.Equal({"The owner's name is required to process the certificate."}, reported.Criticals.ToArray)
                Assert.Equal("0", db.Scalar("SELECT COUNT(*) FROM TorrensCertificates").ToString)

                ' Saved without processing, it keeps no number.
                Assert.True(editor.Save(TorrensSaveType.SaveOnly))
                Assert.False(DataController.Torrens.GetById(editor.TorrensCertificate.Id).IsNumberAssigned)
            End Using
        End Sub

        <Fact>
        Public Sub CertificateIsFoundByNumber()
            Using db = TestDatabase.Create("Torrens_search")
                SignInTorrens(db)
                Processed("First Owner")
                Dim second As ITorrensCertificate = Processed("Second Owner", New TorrensMemorial With {.DocumentNumber = "D-9", .SortOrder = 1})

                Dim found As DataSet = DataController.Torrens.Search(New Filter(TorrensFilterType.SearchByNumber, "Torrens Certificate " & second.Number, second.Number))
                Dim row As DataRow = found.Tables("Certificates").Rows.Cast(Of DataRow).Single
                Assert.Equal(second.Id, CInt(row("CertificateID")))
                Assert.Equal("Second Owner", CStr(row("Owner")))
                Assert.Equal("D-9", CStr(row.GetChildRows("CertificateMemorials").Single()("DocumentNumber")))
                Assert.Equal(second.Id, DataController.Torrens.GetSingle(second.Number).Id)
                Assert.Null(DataController.Torrens.GetSingle("999"))
            End Using
        End Sub

    End Class
End Namespace
