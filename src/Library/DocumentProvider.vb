Imports System.Data.OleDb
Imports System.Reflection

Namespace BrateNo
''' <summary>
''' Reads documents for the forms that show or archive one (frmDocInfo, RecycleDocument).
''' </summary>
Public Class DocumentProvider

    ''' <summary>
    ''' Reads the first row of a reader not yet read into a Document; each column fills the
    ''' property of its name. The reader is closed afterwards, so its connection can run the next
    ''' command. No row gives Nothing.
    ''' </summary>
    Public Function GetDocumentFromReader(ByVal reader As OleDbDataReader) As BrateNo.Document
        Dim doc As BrateNo.Document = Nothing

        Try
            If reader.Read() Then
                doc = New BrateNo.Document
                For i As Integer = 0 To reader.FieldCount - 1
                    Dim prop As PropertyInfo = GetType(BrateNo.Document).GetProperty(reader.GetName(i), BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If prop Is Nothing OrElse Not prop.CanWrite OrElse reader.IsDBNull(i) Then Continue For
                    Dim target As Type = If(Nullable.GetUnderlyingType(prop.PropertyType), prop.PropertyType)
                    If target.IsPrimitive OrElse target Is GetType(String) OrElse target Is GetType(Date) OrElse target Is GetType(Decimal) Then
                        prop.SetValue(doc, Convert.ChangeType(reader.GetValue(i), target), Nothing)
                    End If
                Next
            End If
        Finally
            reader.Close()
        End Try

        Return doc
    End Function

    ''' <summary>
    ''' The document number of a DocID; "" when there is no such document.
    ''' </summary>
    Public Function GetDocumentNumber(ByVal docID As Integer) As String
        Using con As New OleDbConnection(modMain.DBConStr)
            con.Open()
            Using cmd As New OleDbCommand("SELECT DocNumber FROM Documents WHERE DocID = ?", con)
                cmd.Parameters.AddWithValue("?", docID)
                Return cmd.ExecuteScalar() & ""
            End Using
        End Using
    End Function

End Class
End Namespace
