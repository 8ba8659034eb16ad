Imports System.Net
Imports System.Text

Namespace BrateNoExternalFactory

''' <summary>
''' Posts the licences, as a DataSet written with its schema, to the state's web service at the
''' endpoint address, with the credentials of the options license_export_username and
''' license_export_password.
''' </summary>
Public Class MarriageServiceFactory
    Inherits AExternalFactory

    Private ReadOnly _endpoint As String

    Public Sub New(ByVal serverName As String, ByVal endpoint As String)
        MyBase.New(serverName)
        _endpoint = endpoint
    End Sub

    Protected Overrides Function Transmit(ByVal content As String, ByVal fileName As String) As AExportResult
        If String.IsNullOrEmpty(_endpoint) Then Return New ExportResult(False)

        Dim request As HttpWebRequest = CType(WebRequest.Create(_endpoint), HttpWebRequest)
        request.Method = "POST"
        request.ContentType = "text/xml; charset=utf-8"
        request.Headers.Add("Content-Disposition", "attachment; filename=""" & fileName & """")
        Dim user As String = GetOption("license_export_username")
        If user <> "" Then request.Credentials = New NetworkCredential(user, GetOption("license_export_password"))

        Dim bytes As Byte() = Encoding.UTF8.GetBytes(content)
        request.ContentLength = bytes.Length
        Using stream As IO.Stream = request.GetRequestStream()
            stream.Write(bytes, 0, bytes.Length)
        End Using
        ' A status outside 2xx throws a WebException, which Send turns into an unsuccessful result.
        Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)
            Return New ExportResult(True)
        End Using
    End Function

End Class

End Namespace
