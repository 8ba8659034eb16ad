Imports System.IO
Imports System.Net
Imports BrateNo
Imports BrateNo.ViewModel

Namespace Libraries
    ''' <summary>
    ''' The eRecording queue filled by the notification server's package notifications, over the
    ''' eRecording tables; and the marriage licence export to the state's FTP server.
    ''' </summary>
    <Collection("Database")>
    Public Class ERecordingAndExportTests

        <Fact>
        Public Sub PackageNotificationPutsThePackageInTheQueue()
            Using db = TestDatabase.Create("Libraries_erecording_queue")
                db.LogIn()
                db.Execute(New eRecordingDatabaseUpdate().GetSQLInstallScripts())
                db.Execute("INSERT INTO eRejectionReasons (Reason, SortOrder) VALUES (?, ?)", "Illegible", 1)
                db.Execute("INSERT INTO ePackage (eVendorID, StatusID, PackageNumber, SubmitterName, DateTimeReceived) VALUES (?, ?, ?, ?, ?)",
                           1, 1, "PKG-2024-17", "Title Company", New Date(2024, 3, 7, 9, 30, 0))
                Dim packageID = CInt(db.Scalar("SELECT ePackageID FROM ePackage WHERE PackageNumber = ?", "PKG-2024-17"))

                ' The queue view model attaches to the program's notifier, as the queue view does.
                Dim queueView = UiThread.Invoke(Function()
                                                    Dim vm As New ERecordingQueueModelView()
                                                    vm.AttachEvent(modMain.BrateNoNotifier)
                                                    Return ERecordingQueueModelView.ERecordingQueue
                                                End Function)
                Dim port As Integer = FreePort()
                Using server As New NotificationServer.NotifierHost()
                    server.Start("127.0.0.1", port)
                    Dim manager As New NotificationConnectionManager("127.0.0.1", port)
                    manager.RegisterClient()
                    NotificationServer.NotifierHost.Send("127.0.0.1", port, "PackageReceived:" & packageID)

                    Assert.True(WaitFor(Function() UiThread.Invoke(Function() queueView.Any(Function(p) p IsNot Nothing AndAlso p.PackageNumber = "PKG-2024-17"))))
                End Using

                Dim package = UiThread.Invoke(Function() queueView.First(Function(p) p IsNot Nothing AndAlso p.PackageNumber = "PKG-2024-17"))
                Assert.Equal("Received", package.Status.Name)
                Assert.Equal("Title Company", package.SubmitterName)
                Assert.Equal("Illegible", ERecordingModule.DataController.Rejections.GetRejectionReasons().Single().Message)
            End Using
        End Sub

        <Fact>
        Public Sub MarriageLicensesAreUploadedToTheStateServer()
            Dim folder As String = Path.Combine(Path.GetTempPath(), "brateno-state-" & Guid.NewGuid().ToString("N"))
            Using db = TestDatabase.Create("Libraries_marriage_export")
                db.LogIn()
                Dim port As Integer = FreePort()
                modMain.SetOption("license_export_type", "1")
                modMain.SetOption("license_export_address", "127.0.0.1:" & port)
                modMain.SetOption("license_FTP_directory", "licenses")
                modMain.SetOption("license_export_username", "county")
                modMain.SetOption("license_export_password", "secret")

                Dim license As New MarriageLicenseModule.Domain.MarriageLicense With {.Number = "ML-2024-0042", .ApplicationDate = New Date(2024, 3, 7)}
                license.Parties(0).LastName = "SMITH"
                license.Parties(1).LastName = "DOE"

                Using state As New StateExport.FtpReceiver(folder)
                    state.Start("127.0.0.1", port)
                    Dim result = ExternalExportProxy.SendMarriageLicense(license)

                    Assert.True(result.Successful)
                    Dim received As String = File.ReadAllText(state.Received.Single())
                    Assert.Contains("<Number>ML-2024-0042</Number>", received)
                    Assert.Contains("<LastName>DOE</LastName>", received)
                End Using

                ' With the server gone the export reports its failure instead of throwing.
                Assert.False(ExternalExportProxy.SendMarriageLicense(license).Successful)
            End Using
            Directory.Delete(folder, True)
        End Sub

    End Class
End Namespace
