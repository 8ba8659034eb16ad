' An ordered list of tag and value pairs; ReplaceTags applies them in this order.
Namespace BrateNo.CustomLayouts

    Public Class LayoutDataRow
        Inherits List(Of KeyValuePair(Of String, String))

        Public Overloads Sub Add(ByVal key As String, ByVal value As String)
            Dim cell As New KeyValuePair(Of String, String)(key, value)
            MyBase.Add(cell)
        End Sub
    End Class
End Namespace
