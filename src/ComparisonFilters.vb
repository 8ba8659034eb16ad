' Holds plain data for search filters and for related-document and extended-field details, turns a
' related-document record into one display string for WPF bindings, and wraps search text in
' asterisk wildcards through string extensions. The converter builds its text by appending
' non-blank parts one at a time, with a space between them and an optional label on each. The
' filter and detail classes carry no logic of their own.
Namespace BrateNo
Public Class ExtendedFieldFilter
    Public Property ID As Integer
    Public Property Value As String
End Class
Public Class ExtendedFieldDetail
    Public Property FieldID As Integer
    Public Property Name As String
    Public Property Value As String

End Class
Public Class ExtendedFieldSetDetail
    Public Property FieldSetID As Integer
    Public Property FieldSetName As String

End Class
Public Class RelatedFilter
    Public Property DocNumber As String
    Public Property Book As String
    Public Property Page As String

End Class
Public Class RelatedDetails
    Public Property DocID As Integer
    Public Property DocNumber As String
    Public Property Book As String
    Public Property Page As String
End Class
Public Class RelatedConverter
    Implements System.Windows.Data.IValueConverter

    ''' <summary>
    ''' A null input gives an empty string. Example: DocNumber "123", Book "A", Page "0" gives "123
    ''' Book: A". The page is dropped only when it is exactly "0", and AddChunk skips blank parts.
    ''' </summary>
    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        Dim objString As String = String.Empty
        If value IsNot Nothing Then
            ' Any non-null value must be a RelatedDetails, or DirectCast throws
            ' InvalidCastException.
            Dim objValue As RelatedDetails = DirectCast(value, RelatedDetails)
            AddChunk(objValue.DocNumber, objString)
            AddChunk(objValue.Book, objString, "Book: ")
            If objValue.Page <> "0" Then AddChunk(objValue.Page, objString, "Page: ")
        End If
        Return objString
    End Function

    ''' <summary>
    ''' Conversion back always returns Nothing.
    ''' </summary>
    Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Return Nothing
    End Function
    ''' <summary>
    ''' Appends prefix and chunk to container, with one space after any earlier text. A null, empty
    ''' or whitespace-only chunk leaves container unchanged, so a label never appears on its own.
    ''' </summary>
    Private Sub AddChunk(ByVal chunk As String, ByRef container As String, Optional ByVal prefix As String = "")
        If Not String.IsNullOrEmpty(chunk) AndAlso chunk.Trim.Length > 0 Then
            If container <> "" Then container &= " "
            container &= prefix & chunk
        End If
    End Sub
End Class
Public Class TRSFilter
    Public Property Township As String
    Public Property Range As String
    Public Property Section As String

End Class
Public Class MetesFilter
    Public Property Section As String
    Public Property AbstractNumber As String
    Public Property SurveyName As String

End Class
Module SearchExtensions
    <System.Runtime.CompilerServices.Extension()>
    Public Function ToSearchContains(ByVal source As String) As String
        ' Example: "Smith" becomes "*Smith*". A null source gives "**" because & treats Nothing as
        ' an empty string.
        Return "*" & source & "*"
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Public Function ToSearchBeginsWith(ByVal source As String) As String
        Return source & "*"
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Public Function ToSearchEndsWith(ByVal source As String) As String
        Return "*" & source
    End Function

End Module
End Namespace
