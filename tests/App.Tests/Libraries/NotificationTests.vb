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
