' Wraps a non-empty string's UTF-8 bytes in a memory stream and returns an XmlReader over it; null
' or empty input gives Nothing.
Imports System.IO
Imports System.Xml

Namespace BrateNo
Public Class XmlUtility
    Public Shared Function GetXmlReader(ByVal xmlDocument As String) As XmlReader
        If (Not String.IsNullOrEmpty(xmlDocument)) Then
            Dim xmlMemoryStream As New MemoryStream(System.Text.Encoding.UTF8.GetBytes(xmlDocument))
            Return XmlReader.Create(xmlMemoryStream)
        End If

        Return Nothing
    End Function
End Class
End Namespace
