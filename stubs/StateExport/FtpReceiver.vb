' Stand-in for the state's FTP server that receives the marriage licence export. It accepts any user and password,
' and stores each file uploaded (STOR, passive mode) in its folder; it offers nothing else of an FTP server.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Namespace StateExport

    Public Class FtpReceiver
        Implements IDisposable

        Private ReadOnly _folder As String
        Private _listener As TcpListener

        ''' <summary>
        ''' The files received, as full paths, in the order they arrived.
        ''' </summary>
        Public ReadOnly Property Received As New List(Of String)

        Public Sub New(ByVal folder As String)
            _folder = folder
            Directory.CreateDirectory(folder)
        End Sub

        Public Sub Start(ByVal address As String, ByVal port As Integer)
            _listener = New TcpListener(IPAddress.Parse(address), port)
            _listener.Start()
            Dim acceptThread As New Thread(AddressOf AcceptLoop) With {.IsBackground = True}
            acceptThread.Start()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If _listener IsNot Nothing Then _listener.Stop()
            _listener = Nothing
        End Sub

        Private Sub AcceptLoop()
            Try
                Do
                    Dim client As TcpClient = _listener.AcceptTcpClient()
                    Dim session As New Thread(Sub() Serve(client)) With {.IsBackground = True}
                    session.Start()
                Loop
            Catch ex As Exception
                ' The listener was stopped.
            End Try
        End Sub

        Private Sub Serve(ByVal client As TcpClient)
            Using client
                Dim stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Dim writer As New StreamWriter(stream, Encoding.ASCII) With {.AutoFlush = True, .NewLine = vbCrLf}
                Dim passive As TcpListener = Nothing
                Dim directoryName As String = "/"

                writer.WriteLine("220 State export stand-in ready")
                Do
                    Dim line As String = reader.ReadLine()
                    If line Is Nothing Then Exit Do
                    Dim space As Integer = line.IndexOf(" "c)
                    Dim command As String = If(space < 0, line, line.Substring(0, space)).ToUpperInvariant()
                    Dim argument As String = If(space < 0, "", line.Substring(space + 1))

                    Select Case command
                        Case "USER" : writer.WriteLine("331 Password required")
                        Case "PASS" : writer.WriteLine("230 Logged in")
                        Case "SYST" : writer.WriteLine("215 UNIX Type: L8")
                        Case "PWD" : writer.WriteLine("257 """ & directoryName & """")
                        Case "CWD" : directoryName = argument : writer.WriteLine("250 Directory changed")
                        Case "TYPE", "OPTS", "MODE", "STRU", "NOOP" : writer.WriteLine("200 OK")
                        Case "PASV"
                            passive = New TcpListener(CType(client.Client.LocalEndPoint, IPEndPoint).Address, 0)
                            passive.Start()
                            Dim endPoint As IPEndPoint = CType(passive.LocalEndpoint, IPEndPoint)
                            Dim port As Integer = endPoint.Port
                            writer.WriteLine("227 Entering Passive Mode (" & endPoint.Address.ToString().Replace("."c, ","c) & "," & (port \ 256) & "," & (port Mod 256) & ")")
                        Case "EPSV"
                            passive = New TcpListener(CType(client.Client.LocalEndPoint, IPEndPoint).Address, 0)
                            passive.Start()
                            writer.WriteLine("229 Entering Extended Passive Mode (|||" & CType(passive.LocalEndpoint, IPEndPoint).Port & "|)")
                        Case "STOR"
                            If passive Is Nothing Then
                                writer.WriteLine("425 Use PASV first")
                            Else
                                writer.WriteLine("150 Opening data connection")
                                Dim file As String = Path.Combine(_folder, Path.GetFileName(argument.Replace("\"c, "/"c)))
                                Using data As TcpClient = passive.AcceptTcpClient(), output As FileStream = IO.File.Create(file)
                                    data.GetStream().CopyTo(output)
                                End Using
                                passive.Stop()
                                passive = Nothing
                                SyncLock Received
                                    Received.Add(file)
                                End SyncLock
                                Console.WriteLine("{0:T} received {1} by FTP", DateTime.Now, file)
                                writer.WriteLine("226 Transfer complete")
                            End If
                        Case "QUIT"
                            writer.WriteLine("221 Bye")
                            Exit Do
                        Case Else
                            writer.WriteLine("502 Command not implemented")
                    End Select
                Loop
                If passive IsNot Nothing Then passive.Stop()
            End Using
        End Sub

    End Class

End Namespace
