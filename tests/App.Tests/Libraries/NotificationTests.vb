Imports System.Net
Imports System.Windows.Threading
Imports BrateNo
Imports BrateNo.ViewModel

Namespace Libraries
    ''' <summary>
    ''' The notification server stand-in (stubs/NotificationServer) and the program's side of it:
    ''' NotificationConnectionManager registers through the proxy client, and the server's
    ''' notifications come back through NotifcationCallback into the notification log.
    ''' </summary>
    Public Class NotificationTests

        <Fact>
        Public Sub NotificationSentToTheServerReachesTheNotificationLog()
            Dim port As Integer = FreePort()
            UiThread.LogMessages()

            Using server As New NotificationServer.NotifierHost()
                server.Start("127.0.0.1", port)

                Dim manager As New NotificationConnectionManager("127.0.0.1", port)
                manager.RegisterClient()
                NotificationServer.NotifierHost.Send("127.0.0.1", port, "PackageReceived:42")

                Assert.True(WaitFor(Function() UiThread.LogMessages().Any(Function(m) m.StartsWith("BrateNo server sent a message of type PackageReceived"))),
                            "The notification did not reach the log: " & String.Join(" | ", UiThread.LogMessages()))
            End Using

            Assert.Contains(UiThread.LogMessages(), Function(m) m.StartsWith("Registered with BrateNo server"))
        End Sub

        <Fact>
        Public Sub UnreachableServerIsLoggedAndRegisteringDoesNotThrow()
            Dim port As Integer = FreePort()
            UiThread.LogMessages()

            ' Nothing listens on the port: the manager logs that it could not connect.
            Dim manager As New NotificationConnectionManager("127.0.0.1", port)
            manager.RegisterClient()

            Assert.True(WaitFor(Function() UiThread.LogMessages().Any(Function(m) m.StartsWith("Errors occurred while connecting"))))
            Assert.DoesNotContain(UiThread.LogMessages(), Function(m) m.Contains("net.tcp://127.0.0.1:" & port))
        End Sub

        <Fact>
        Public Sub FailedRegistrationsAreLoggedAndCountedToTheLimit()
            Dim port As Integer = FreePort()
            Dim manager As NotificationConnectionManager

            ' The server is reachable when the manager is made, and stopped before registering.
            Using server As New NotificationServer.NotifierHost()
                server.Start("127.0.0.1", port)
                manager = New NotificationConnectionManager("127.0.0.1", port)
            End Using
            Dim before As Integer = UiThread.LogMessages().Count
            Dim logged = Function() UiThread.LogMessages().Skip(before)

            For attempt As Integer = 1 To 3
                manager.RegisterClient()
            Next
            Assert.Equal(3, logged().Count(Function(m) m.StartsWith("Registering with BrateNo server failed")))
            Assert.DoesNotContain(logged(), Function(m) m.StartsWith("Attempts to reconnect to BrateNo server have been stopped"))

            ' The fourth failure passes the limit, though no channel fault was raised.
            manager.RegisterClient()
            Assert.Contains(logged(), Function(m) m.StartsWith("Attempts to reconnect to BrateNo server have been stopped"))
        End Sub

        ''' <summary>
        ''' The collection behind the notification log and the eRecording queue: an index out of range
        ''' throws, and the collection stays usable from other threads afterwards.
        ''' </summary>
        <Fact>
        Public Sub BadIndexThrowsAndLeavesTheCollectionUsable()
            ' Made on this thread, so its writes here run at once, as on the program's UI thread.
            Dim entries As New SafeObservableCollection(Of String)
            entries.Add("Registered")
            Dim stillUsable = Sub(what As String)
                                  ' The Item setter takes the writer lock on the calling thread.
                                  Assert.True(Threading.Tasks.Task.Run(Sub() entries.Item(0) = "Registered").Wait(5000), what & " left the collection locked")
                              End Sub

            Assert.Throws(Of ArgumentOutOfRangeException)(Function() entries.Item(1))
            stillUsable("Reading index 1")
            Assert.Throws(Of ArgumentOutOfRangeException)(Sub() entries.Insert(2, "Errored"))
            stillUsable("Inserting at 2")
            Assert.Throws(Of ArgumentOutOfRangeException)(Sub() entries.Item(-1) = "Errored")
            stillUsable("Setting index -1")
            Assert.Throws(Of ArgumentOutOfRangeException)(Sub() entries.RemoveAt(-1))
            stillUsable("Removing index -1")
            Assert.Throws(Of ArgumentException)(Sub() entries.CopyTo(New String(-1) {}, 0))
            stillUsable("Copying into an empty array")

            Assert.Equal(New String() {"Registered"}, entries.ToArray())
        End Sub

        ''' <summary>
        ''' A view bound to the collection hears of an item put in the place of another.
        ''' </summary>
        <Fact>
        Public Sub ReplacedItemIsToldToBoundViews()
            Dim entries As New SafeObservableCollection(Of String)
            entries.Add("Registered")
            Dim told As Specialized.NotifyCollectionChangedEventArgs = Nothing
            AddHandler entries.CollectionChanged, Sub(sender, e) told = e

            entries.Item(0) = "Errored"

            Assert.Equal(Specialized.NotifyCollectionChangedAction.Replace, told.Action)
            Assert.Equal({"Registered"}, told.OldItems.Cast(Of String))
            Assert.Equal({"Errored"}, told.NewItems.Cast(Of String))
        End Sub

    End Class

    ''' <summary>
    ''' The program's shared collections (the notification log, the eRecording queue) hand changes
    ''' made on other threads to the dispatcher of the thread that made them, as the views bound to
    ''' them need. This thread makes them and runs its dispatcher, as the program's UI thread would.
    ''' </summary>
    Friend NotInheritable Class UiThread

        Private Shared ReadOnly _dispatcher As Dispatcher = Start()

        Private Shared Function Start() As Dispatcher
            Dim made As Dispatcher = Nothing
            Dim ready As New Threading.ManualResetEvent(False)
            Dim thread As New Threading.Thread(Sub()
                                                   made = Dispatcher.CurrentDispatcher
                                                   ready.Set()
                                                   Dispatcher.Run()
                                               End Sub) With {.IsBackground = True}
            thread.Start()
            ready.WaitOne()
            Return made
        End Function

        Public Shared Function Invoke(Of T)(ByVal getter As Func(Of T)) As T
            Dim result As T
            Dim done As New Threading.ManualResetEvent(False)
            _dispatcher.BeginInvoke(DispatcherPriority.Normal, New Action(Sub()
                                                                              result = getter()
                                                                              done.Set()
                                                                          End Sub))
            done.WaitOne()
            Return result
        End Function

        ''' <summary>
        ''' The notification log's messages, read on this thread (the log is made here on first use).
        ''' </summary>
        Public Shared Function LogMessages() As List(Of String)
            Return Invoke(Function() NotificationServiceLogViewModel.Log.Select(Function(entry) entry.Message).ToList())
        End Function

    End Class
End Namespace
