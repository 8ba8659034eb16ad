' Stand-in for the state's receiving end of the marriage licence export (see FtpReceiver.vb and HttpReceiver.vb):
' listens for FTP uploads and web service posts at the Address and ports of its settings and keeps what it receives
' in ReceivedFolder, until Enter is pressed.
Imports System.Configuration

Namespace StateExport

    Public Module Program

        Public Sub Main()
            Dim settings = ConfigurationManager.AppSettings
            Dim address As String = settings("Address")
            Dim folder As String = IO.Path.GetFullPath(settings("ReceivedFolder"))

            Using ftp As New FtpReceiver(folder), http As New HttpReceiver(folder)
                ftp.Start(address, CInt(settings("FtpPort")))
                http.Start(address, CInt(settings("HttpPort")))
                Console.WriteLine("Receiving FTP on {0}:{1} and HTTP on http://{0}:{2}/ into {3}", address, settings("FtpPort"), settings("HttpPort"), folder)
                If Console.ReadLine() Is Nothing Then Threading.Thread.Sleep(Threading.Timeout.Infinite)
            End Using
        End Sub

    End Module

End Namespace
