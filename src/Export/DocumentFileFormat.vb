Imports System.Data.OleDb
Imports System.Globalization

Namespace BrateNo.Export
''' <summary>
''' The document file that Exporter writes and Importer reads, one per document, named after its
''' number (DocNumber.xml), with the page images beside it:
''' <code>
''' &lt;Document DocNumber="…" Type="primary instrument" Department="department name"&gt;
'''   &lt;Data&gt;one element per column of the Documents row&lt;/Data&gt;
'''   &lt;Instruments&gt;&lt;Instrument Name="…"&gt;Book, Page, IsPrimary&lt;/Instrument&gt;&lt;/Instruments&gt;
'''   &lt;Parties&gt;&lt;Party&gt;PartyName, PartyType, SortOrder, &lt;Address&gt;…&lt;/Address&gt;&lt;/Party&gt;&lt;/Parties&gt;
'''   &lt;Legals&gt;&lt;Legal City="…" Subdivision="…"&gt;the Legals columns&lt;/Legal&gt;&lt;/Legals&gt;
'''   &lt;RelatedDocs&gt;&lt;RelatedDoc&gt;…&lt;/RelatedDoc&gt;&lt;/RelatedDocs&gt;
'''   &lt;Classes&gt;&lt;Class Name="…"/&gt;&lt;/Classes&gt;  &lt;CustomFields&gt;&lt;Field Name="…"&gt;value&lt;/Field&gt;&lt;/CustomFields&gt;
'''   &lt;AssessorNumbers&gt;…&lt;/AssessorNumbers&gt;  &lt;Collateral&gt;…&lt;/Collateral&gt;
'''   &lt;Images&gt;&lt;Image File="file beside the XML" Filename="stored name"&gt;PageNumber, ImageTypeID&lt;/Image&gt;&lt;/Images&gt;
''' &lt;/Document&gt;
''' </code>
''' IDs are left out and joined again by name (department, instrument, city, subdivision, class,
''' custom field, related document number), so a document can move to another database. A column
''' whose value is NULL has no element. Values are written in the invariant culture; dates as
''' yyyy-MM-ddTHH:mm:ss.fff. The eRecording storage runs its SQL through the same helpers.
''' </summary>
Friend Module DocumentFileFormat

    Private Const DateFormat As String = "yyyy-MM-ddTHH:mm:ss.fff"

    ''' <summary>
    ''' A command on the connection and transaction; values bind in order to the ? markers.
    ''' </summary>
    Public Function NewCommand(ByVal con As OleDbConnection, ByVal trans As OleDbTransaction, ByVal sql As String, ByVal ParamArray values() As Object) As OleDbCommand
        Dim cmd As New OleDbCommand(sql, con)
        cmd.Transaction = trans
        For Each value As Object In values
            cmd.Parameters.AddWithValue("?", If(value, DBNull.Value))
        Next
        Return cmd
    End Function

    Public Function Query(ByVal con As OleDbConnection, ByVal trans As OleDbTransaction, ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim table As New DataTable
        Using cmd As OleDbCommand = NewCommand(con, trans, sql, values), adapter As New OleDbDataAdapter(cmd)
            adapter.Fill(table)
        End Using
        Return table
    End Function

    Public Function Scalar(ByVal con As OleDbConnection, ByVal trans As OleDbTransaction, ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using cmd As OleDbCommand = NewCommand(con, trans, sql, values)
            Dim result As Object = cmd.ExecuteScalar()
            Return If(IsDBNull(result), Nothing, result)
        End Using
    End Function

    Public Sub Execute(ByVal con As OleDbConnection, ByVal trans As OleDbTransaction, ByVal sql As String, ByVal ParamArray values() As Object)
        Using cmd As OleDbCommand = NewCommand(con, trans, sql, values)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' The database-wide resource_path option of the connection's database.
    ''' </summary>
    Public Function ResourcePath(ByVal con As OleDbConnection, ByVal trans As OleDbTransaction) As String
        Return Scalar(con, trans, "SELECT OptionValue FROM Options WHERE OptionKey = ?", "resource_path") & ""
    End Function

    ''' <summary>
    ''' An element holding one child per column of the row, except the columns named in excluded.
    ''' </summary>
    Public Function RowElement(ByVal name As String, ByVal row As DataRow, ByVal ParamArray excluded() As String) As XElement
        Dim element As New XElement(name)
        For Each column As DataColumn In row.Table.Columns
            If Array.Exists(excluded, Function(x) String.Equals(x, column.ColumnName, StringComparison.OrdinalIgnoreCase)) Then Continue For
            If IsDBNull(row(column)) OrElse TypeOf row(column) Is Byte() Then Continue For
            element.Add(New XElement(column.ColumnName, FormatValue(row(column))))
        Next
        Return element
    End Function

    Public Function FormatValue(ByVal value As Object) As String
        If TypeOf value Is Date Then Return CDate(value).ToString(DateFormat, CultureInfo.InvariantCulture)
        Return Convert.ToString(value, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' The text of an element as a value of the column's type.
    ''' </summary>
    Public Function ParseValue(ByVal text As String, ByVal type As Type) As Object
        If type Is GetType(String) Then Return text
        If type Is GetType(Date) Then Return Date.ParseExact(text, DateFormat, CultureInfo.InvariantCulture)
        If type Is GetType(Boolean) Then
            Dim number As Double
            If Double.TryParse(text, NumberStyles.Any, CultureInfo.InvariantCulture, number) Then Return number <> 0
            Return Boolean.Parse(text)
        End If
        If type Is GetType(Byte) OrElse type Is GetType(SByte) Then
            ' A bit column that the database reads as a number.
            If text.Equals("True", StringComparison.OrdinalIgnoreCase) Then Return Convert.ChangeType(1, type)
            If text.Equals("False", StringComparison.OrdinalIgnoreCase) Then Return Convert.ChangeType(0, type)
        End If
        Return Convert.ChangeType(text, type, CultureInfo.InvariantCulture)
    End Function

End Module
End Namespace
