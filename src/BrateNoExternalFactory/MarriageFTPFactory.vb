Imports System.Net
Imports System.Text

Namespace BrateNoExternalFactory

''' <summary>
''' Uploads the licences as an XML file to the state's FTP server: the options
''' license_export_address (host, host:port or an ftp:// address), license_FTP_directory,
''' license_export_username and license_export_password.
''' </summary>
Public Class MarriageFTPFactory
    Inherits AExternalFactory

    Public Sub New(ByVal serverName As String)
        MyBase.New(serverName)
    End Sub

    Protected Overrides Function Transmit(ByVal content As String, ByVal fileName As String) As AExportResult
        Dim address As String = GetOption("license_export_address").Trim()
        If address = "" Then Return New ExportResult(False)
        If Not address.StartsWith("ftp://", StringComparison.OrdinalIgnoreCase) Then address = "ftp://" & address

        Dim target As String = address.TrimEnd("/"c) & "/"
        Dim directory As String = GetOption("license_FTP_directory").Trim().Trim("/"c, "\"c)
        If directory <> "" Then target &= directory & "/"
        target &= fileName

        Dim request As FtpWebRequest = CType(WebRequest.Create(target), FtpWebRequest)
        request.Method = WebRequestMethods.Ftp.UploadFile
        request.UseBinary = True
        request.Credentials = New NetworkCredential(GetOption("license_export_username"), GetOption("license_export_password"))

        Dim bytes As Byte() = Encoding.UTF8.GetBytes(content)
        request.ContentLength = bytes.Length
        Using stream As IO.Stream = request.GetRequestStream()
            stream.Write(bytes, 0, bytes.Length)
        End Using
        Using response As FtpWebResponse = CType(request.GetResponse(), FtpWebResponse)
            Return New ExportResult(True)
        End Using
    End Function

End Class

End Namespace
