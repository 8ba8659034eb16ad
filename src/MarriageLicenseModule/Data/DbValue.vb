Namespace MarriageLicenseModule.Data
    ''' <summary>
    ''' Reads typed values from a DataRow; NULL becomes an empty string, 0, False or Nothing.
    ''' </summary>
    Public NotInheritable Class DbValue

        Private Sub New()
        End Sub

        Public Shared Function Str(ByVal row As DataRow, ByVal column As String) As String
            If row.IsNull(column) Then Return String.Empty
            Return CStr(row(column))
        End Function

        Public Shared Function Int(ByVal row As DataRow, ByVal column As String) As Integer
            If row.IsNull(column) Then Return 0
            Return CInt(row(column))
        End Function

        Public Shared Function Bool(ByVal row As DataRow, ByVal column As String) As Boolean
            If row.IsNull(column) Then Return False
            Return CBool(row(column))
        End Function

        Public Shared Function NDate(ByVal row As DataRow, ByVal column As String) As Date?
            If row.IsNull(column) Then Return Nothing
            Return CDate(row(column))
        End Function

        Public Shared Function NDec(ByVal row As DataRow, ByVal column As String) As Decimal?
            If row.IsNull(column) Then Return Nothing
            Return CDec(row(column))
        End Function

        ''' <summary>
        ''' The value to store for an optional key: 0 or less is stored as NULL.
        ''' </summary>
        Public Shared Function Key(ByVal id As Integer) As Object
            If id <= 0 Then Return Nothing
            Return id
        End Function

        ''' <summary>
        ''' The value to store for optional text: an empty string is stored as NULL.
        ''' </summary>
        Public Shared Function Text(ByVal value As String) As Object
            If String.IsNullOrEmpty(value) Then Return Nothing
            Return value
        End Function

        ''' <summary>
        ''' Parses the date a clerk typed; text that is not a date gives Nothing.
        ''' </summary>
        Public Shared Function ParseDate(ByVal value As String) As Date?
            If IsDate(value) Then Return CDate(value)
            Return Nothing
        End Function

    End Class
End Namespace
