' Value converters for data binding that turn bound values into currency text, a "Book/Page"
' label, booleans or a Visibility state. Each class implements IValueConverter on its own and
' keeps no state, so one instance can serve many bindings. The binding engine calls Convert when
' it pushes a source value to the view and ConvertBack when an edit flows back. CurrencyConverter
' is the only one whose ConvertBack yields a value, and the others return Nothing.
Imports System.Globalization
Imports System.Windows.Data


Namespace BrateNo
Public Class CurrencyConverter

    Implements IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        Dim var As String = String.Empty
        If Not value Is Nothing Then
            ' Val reads only the leading numeric part, so "12.5 kg" becomes 12.5 and non-numeric
            ' text becomes 0. Writing the number with the invariant culture keeps "." as the
            ' decimal point, so the second Val reads it back unchanged.
            var = Val(value).ToString(CultureInfo.InvariantCulture)
            ' {0:C2} uses the current thread culture, not the culture argument: 1234.5 gives
            ' "$1,234.50" under en-US.
            var = String.Format("{0:C2}", Val(var))
        End If
        ' A Nothing source gives an empty string rather than a formatted zero.
        Return (var)
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Dim var As Object
        Try
            ' Any value CDec cannot convert yields Nothing instead of throwing back into the
            ' binding.
            var = CDec(value)
        Catch ex As System.Exception
            var = Nothing
        End Try
        Return (var)
    End Function
End Class  'CurrencyConverter

''' <summary>
''' Builds a label such as "Book: 12 Page: 7" from whatever object is bound, reading its Book and
''' Page properties by reflection.
''' </summary>
Public Class BookPageConverter

    Implements IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert

        Dim var As String = String.Empty
        Dim ver As Object = value
        Dim bookVar As String = String.Empty
        Dim pageVer As String = String.Empty
        Dim prop As Reflection.PropertyInfo
        If ver Is Nothing Then
            Return var
        End If
        ' The lookup uses the runtime type, so any object with a Book or Page property works. If a
        ' property is missing, that part stays empty and is left out.
        prop = ver.GetType.GetProperty("Book")
        If Not prop Is Nothing Then
            bookVar = prop.GetValue(ver, Nothing)
        End If
        prop = ver.GetType.GetProperty("Page")
        If Not prop Is Nothing Then
            pageVer = prop.GetValue(ver, Nothing)
        End If

        AddChunk(bookVar, var, "Book: ")
        ' A page of "0" counts as no page: Book "12" with Page "0" gives "Book: 12", while Page
        ' "7" gives "Book: 12 Page: 7".
        If Not pageVer = "0" Then
            AddChunk(pageVer, var, "Page: ")
        End If
        Return var
    End Function

    ''' <summary>
    ''' Appends prefix and chunk to the caller's string, which is passed ByRef, adding a space
    ''' separator only after the first part. Null, empty or all-blank chunks are skipped, prefix
    ''' included.
    ''' </summary>
    Private Sub AddChunk(ByVal chunk As String, ByRef container As String, Optional ByVal prefix As String = "")
        If Not String.IsNullOrEmpty(chunk) AndAlso chunk.Trim.Length > 0 Then
            If Not container = "" Then
                container &= " "
            End If
            container &= prefix & chunk
        End If
    End Sub

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Return Nothing
    End Function
End Class  'BookPageConverter

Public Class DocRejectedConverter

    Implements IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ' Comparing a Boolean? with False gives Nothing when value is Nothing, and If treats that
        ' as false. So this returns True only when value is exactly False.
        Dim var As Boolean? = CType(value, Boolean?) = False
        If var Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Return Nothing
    End Function
End Class  'DocRejectedConverter

Public Class DocApprovedVisibilityConverter

    Implements IValueConverter


    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ' A Nothing value counts as false here, so it gives Collapsed.
        Dim var As Boolean? = CType(value, Boolean?)
        If var Then
            Return System.Windows.Visibility.Visible
        Else
            Return System.Windows.Visibility.Collapsed
        End If
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Return Nothing
    End Function
End Class  'DocApprovedVisibilityConverter

Public Class DocApprovedConverter

    Implements IValueConverter


    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ' Nothing maps to False, and True passes through unchanged.
        Dim var As Boolean? = CType(value, Boolean?)
        If var Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Return Nothing
    End Function
End Class  'DocApprovedConverter

Public Class DateOnlyConverter
    Implements IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert

    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack

    End Function

End Class  'DateOnlyConverter
End Namespace
