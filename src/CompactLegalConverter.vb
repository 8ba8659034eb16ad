' Converts a Legal into one space-separated line for WPF binding, in fixed order: city,
' subdivision, block, lot, Twp, Rge, Sec, nh; conversion is one-way.
Imports System.Windows.Data
Imports BrateNo.CoreObjectsModule

Namespace BrateNo
Public Class CompactLegalConverter
    Implements IValueConverter

    ''' <summary>
    ''' A value that is not a Legal makes DirectCast throw. Example: city "Oak", Block "3", blank
    ''' Lot, Twp "12" gives "Oak Block 3 T12".
    ''' </summary>
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        Dim retVal As String = String.Empty
        Dim legal As Legal = DirectCast(value, Legal)

        If legal.City IsNot Nothing Then AddChunk(legal.City.CityName, retVal)
        If legal.Subdivision IsNot Nothing Then AddChunk(legal.Subdivision.SubdivisionName, retVal)

        AddChunk(legal.Block, retVal, "Block ")
        AddChunk(legal.Lot, retVal, "Lot ")

        AddChunk(legal.Twp, retVal, "T")
        AddChunk(legal.Rge, retVal, "R")
        AddChunk(legal.Sec, retVal, "S")

        AddChunk(legal.nh, retVal)
        Return retVal
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Return Nothing
    End Function

    Private Sub AddChunk(chunk As String, ByRef container As String, Optional prefix As String = "")
        ' Blank or whitespace-only chunks add nothing, not even their prefix; a separating space
        ' is added only after an earlier chunk.
        If Not String.IsNullOrEmpty(chunk) AndAlso chunk.Trim.Length > 0 Then
            If container <> "" Then container &= " "
            container &= prefix & chunk
        End If
    End Sub

End Class
End Namespace
