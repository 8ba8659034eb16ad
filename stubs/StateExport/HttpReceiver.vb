' Stand-in for the state's web service that receives the marriage licence export. Every POST to its address is
' answered 200 OK and its body stored as a file in its folder (named by the request's Content-Disposition file name
' when it has one).
Imports System.IO
Imports System.Net
Imports System.Threading

Namespace StateExport

    Public Class HttpReceiver
        Implements IDisposable

        Private ReadOnly _folder As String
        Private _listener As HttpListener

        Public ReadOnly Property Received As New List(Of String)

        Public Sub New(ByVal folder As String)
            _folder = folder
            Directory.CreateDirectory(folder)
        End Sub

        Public Sub Start(ByVal address As String, ByVal port As Integer)
            _listener = New HttpListener()
            _listener.Prefixes.Add("http://" & address & ":" & port & "/")
            _listener.Start()
            Dim loopThread As New Thread(AddressOf ServeLoop) With {.IsBackground = True}
            loopThread.Start()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If _listener IsNot Nothing Then _listener.Close()
            _listener = Nothing
        End Sub

        Private Sub ServeLoop()
            Try
                Do
                    Dim context As HttpListenerContext = _listener.GetContext()
                    Dim response As HttpListenerResponse = context.Response
                    If context.Request.HttpMethod = "POST" Then
                        Dim name As String = "request-" & DateTime.Now.ToString("yyyyMMddHHmmssfff") & ".xml"
                        Dim disposition As String = context.Request.Headers("Content-Disposition")
                        If disposition IsNot Nothing AndAlso disposition.Contains("filename=") Then
                            name = Path.GetFileName(disposition.Substring(disposition.IndexOf("filename=") + 9).Trim(""""c, " "c))
                        End If
                        Dim file As String = Path.Combine(_folder, name)
                        Using output As FileStream = IO.File.Create(file)
                            context.Request.InputStream.CopyTo(output)
                        End Using
                        SyncLock Received
                            Received.Add(file)
                        End SyncLock
                        Console.WriteLine("{0:T} received {1} by HTTP", DateTime.Now, file)
                        response.StatusCode = 200
                    Else
                        response.StatusCode = 405
                    End If
                    response.Close()
                Loop
            Catch ex As Exception
                ' The listener was closed.
            End Try
        End Sub

    End Class

End Namespace
