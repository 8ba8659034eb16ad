' Stand-in for the notification server (see NotifierService.vb).
' NotificationServer.exe                  runs the server at the Address and Port of its settings; each line typed
'                                         on the console is sent to the registered clients as a received package
'                                         (its ePackageID), "quit" stops it.
' NotificationServer.exe send TEXT        sends the notification TEXT ("PackageReceived:42") to the running server.
Imports System.Configuration

Namespace NotificationServer

    Public Module Program

        Public Function Main(ByVal args As String()) As Integer
            Dim address As String = ConfigurationManager.AppSettings("Address")
            Dim port As Integer = CInt(ConfigurationManager.AppSettings("Port"))

            If args.Length = 2 AndAlso args(0) = "send" Then
                NotifierHost.Send(address, port, args(1))
                Return 0
            End If

            Using host As New NotifierHost()
                host.Start(address, port)
                Console.WriteLine("Notification server listening on net.tcp://{0}:{1}/", address, port)

                Do
                    Dim line As String = Console.ReadLine()
                    If line Is Nothing Then
                        ' No console input (started in the background): serve until ended.
                        Threading.Thread.Sleep(Threading.Timeout.Infinite)
                    ElseIf line.Trim().ToLowerInvariant() = "quit" Then
                        Exit Do
                    ElseIf line.Trim() <> "" Then
                        NotifierHost.Send(address, port, "PackageReceived:" & line.Trim())
                    End If
                Loop
            End Using
            Return 0
        End Function

    End Module

End Namespace
