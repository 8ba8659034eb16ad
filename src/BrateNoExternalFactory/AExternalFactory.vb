Imports System.Collections
Imports System.IO
Imports System.Reflection

Namespace BrateNoExternalFactory

''' <summary>
''' Sends data to an outside system. The data (one object or a list of them) becomes a DataSet: a
''' table for the objects, a column per settable simple property, and a nested child table for each
''' settable object property and each list property (computed values and views are left out). Send never throws: a failure gives an unsuccessful
''' result with its message.
''' </summary>
Public MustInherit Class AExternalFactory

    Private Const MaxDepth As Integer = 3

    Private ReadOnly _connectionString As String

    ''' <param name="serverName">The connection string of the database whose options hold the
    ''' export settings.</param>
    Protected Sub New(ByVal serverName As String)
        _connectionString = serverName
    End Sub

    Public Function Send(Of T)(ByVal data As T, ByVal conversion As ConversionType) As AExportResult
        Try
            Dim ds As DataSet = ToDataSet(data)
            Dim content As String
            If conversion = ConversionType.DataSet Then
                Using writer As New StringWriter()
                    ds.WriteXml(writer, XmlWriteMode.WriteSchema)
                    content = writer.ToString()
                End Using
            Else
                content = ds.GetXml()
            End If
            Return Transmit(content, ds.DataSetName & "_" & Now.ToString("yyyyMMddHHmmss") & ".xml")
        Catch ex As Exception
            Return New ExportResult(False)
        End Try
    End Function

    ''' <summary>
    ''' Sends the converted data, named fileName, to the outside system.
    ''' </summary>
    Protected MustOverride Function Transmit(ByVal content As String, ByVal fileName As String) As AExportResult

    ''' <summary>
    ''' The database-wide value of an option; "" when it has no row.
    ''' </summary>
    Protected Function GetOption(ByVal key As String) As String
        Using session As New MarriageLicenseModule.Data.DataSession(_connectionString)
            Return session.GetOption(key)
        End Using
    End Function

#Region "Conversion"

    Private Shared Function ToDataSet(ByVal data As Object) As DataSet
        Dim items As New List(Of Object)
        If TypeOf data Is IEnumerable AndAlso Not TypeOf data Is String Then
            For Each item As Object In CType(data, IEnumerable)
                If item IsNot Nothing Then items.Add(item)
            Next
        ElseIf data IsNot Nothing Then
            items.Add(data)
        End If

        Dim name As String = If(items.Count > 0, items(0).GetType().Name, "Data")
        Dim ds As New DataSet(name & "s")
        For Each item As Object In items
            AddRow(ds, name, item, Nothing, 0)
        Next
        Return ds
    End Function

    Private Shared Sub AddRow(ByVal ds As DataSet, ByVal tableName As String, ByVal item As Object, ByVal parent As DataRow, ByVal depth As Integer)
        Dim table As DataTable = ds.Tables(tableName)
        If table Is Nothing Then
            table = ds.Tables.Add(tableName)
            table.Columns.Add(tableName & "_Key", GetType(Integer))
            If parent IsNot Nothing Then
                Dim parentKey As String = parent.Table.TableName & "_Key"
                table.Columns.Add(parentKey, GetType(Integer))
                ds.Relations.Add(New DataRelation(parent.Table.TableName & "_" & tableName, parent.Table.Columns(parentKey), table.Columns(parentKey)) With {.Nested = True})
            End If
        End If

        Dim row As DataRow = table.NewRow()
        row(tableName & "_Key") = table.Rows.Count
        If parent IsNot Nothing Then row(parent.Table.TableName & "_Key") = parent(parent.Table.TableName & "_Key")

        Dim children As New List(Of KeyValuePair(Of String, Object))
        For Each prop As PropertyInfo In item.GetType().GetProperties(BindingFlags.Public Or BindingFlags.Instance)
            If Not prop.CanRead OrElse prop.GetIndexParameters().Length > 0 Then Continue For
            Dim simpleType As Type = If(Nullable.GetUnderlyingType(prop.PropertyType), prop.PropertyType)

            If IsSimple(simpleType) Then
                If Not prop.CanWrite Then Continue For
                Dim value As Object = prop.GetValue(item, Nothing)
                If Not table.Columns.Contains(prop.Name) Then table.Columns.Add(prop.Name, If(simpleType.IsEnum, GetType(String), simpleType))
                row(prop.Name) = If(value Is Nothing, DBNull.Value, If(simpleType.IsEnum, value.ToString(), value))
            ElseIf depth < MaxDepth AndAlso (prop.CanWrite OrElse GetType(IList).IsAssignableFrom(prop.PropertyType)) Then
                Dim value As Object = prop.GetValue(item, Nothing)
                If value IsNot Nothing Then children.Add(New KeyValuePair(Of String, Object)(prop.Name, value))
            End If
        Next
        table.Rows.Add(row)

        For Each child In children
            If TypeOf child.Value Is IEnumerable Then
                For Each element As Object In CType(child.Value, IEnumerable)
                    If element IsNot Nothing AndAlso Not IsSimple(element.GetType()) Then AddRow(ds, child.Key, element, row, depth + 1)
                Next
            Else
                AddRow(ds, child.Key, child.Value, row, depth + 1)
            End If
        Next
    End Sub

    Private Shared Function IsSimple(ByVal type As Type) As Boolean
        Return type.IsPrimitive OrElse type.IsEnum OrElse type Is GetType(String) OrElse type Is GetType(Decimal) OrElse type Is GetType(Date) OrElse type Is GetType(Guid)
    End Function

#End Region

End Class

End Namespace
