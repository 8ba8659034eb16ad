' Stands in for: System.Data.Odbc with the Microsoft dBase driver, as frmImportTRS opens it
' ("Driver={Microsoft dBase Driver (*.dbf)};…;DefaultDir=folder"). There is no ODBC driver manager or dBase driver
' here (Mono's OdbcConnection needs both): opening the connection reads each .dbf table of DefaultDir into a table of
' a scratch database on the local MariaDB of stubs/sqlserver, and the commands run there through the SqlServerStandIn
' classes, so that [names] read as the driver reads them. Closing the connection drops the scratch database.
Imports System.Data.Common
Imports System.Globalization
Imports System.IO
Imports MySqlConnector
Imports SqlServerStandIn

Namespace System.Data.Odbc

    Public NotInheritable Class OdbcConnection
        Inherits StandInConnection(Of OdbcCommand, OdbcTransaction)

        Private mScratch As String

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Sub Open()
            Dim given As New DbConnectionStringBuilder(True)
            given.ConnectionString = ConnectionString
            Dim folder As Object = Nothing
            If Not given.TryGetValue("DefaultDir", folder) OrElse Not Directory.Exists(CStr(folder)) Then
                Throw New InvalidOperationException("ERROR [HY024] [Microsoft][ODBC dBase Driver] '" & CStr(folder) & "' is not a valid path.")
            End If
            MyBase.Open()
            mScratch = "dbase_" & Guid.NewGuid.ToString("N")
            Run("CREATE DATABASE `" & mScratch & "`")
            ChangeDatabase(mScratch)
            For Each file In Directory.GetFiles(CStr(folder))
                If Path.GetExtension(file).Equals(".dbf", StringComparison.OrdinalIgnoreCase) Then LoadTable(file)
            Next
        End Sub

        Public Overrides Sub Close()
            If mScratch IsNot Nothing AndAlso State = ConnectionState.Open Then Run("DROP DATABASE `" & mScratch & "`")
            mScratch = Nothing
            MyBase.Close()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Private Sub Run(sql As String, ParamArray values As Object())
            Using cmd As New MySqlCommand(sql, Inner)
                For Each v In values
                    cmd.Parameters.Add(New MySqlParameter With {.Value = v})
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        ' A dBase III-5 table: a 32-byte header (record count at 4, header size at 8, record size at 10), 32-byte field
        ' descriptors up to a 0x0D byte (name, type at 11, length at 16, decimals at 17), then the fixed-size records,
        ' each led by a deletion flag ("*" for a deleted one).
        Private Sub LoadTable(file As String)
            Dim bytes = IO.File.ReadAllBytes(file)
            Dim count = BitConverter.ToInt32(bytes, 4)
            Dim headerSize As Integer = BitConverter.ToUInt16(bytes, 8)
            Dim recordSize As Integer = BitConverter.ToUInt16(bytes, 10)
            Dim latin = Text.Encoding.GetEncoding(28591)
            Dim names As New List(Of String), types As New List(Of Char), lengths As New List(Of Integer), places As New List(Of Integer)
            Dim p = 32
            While p + 32 <= headerSize AndAlso bytes(p) <> &HD
                names.Add(latin.GetString(bytes, p, 11).Split(ChrW(0))(0).Trim)
                types.Add(Char.ToUpperInvariant(ChrW(bytes(p + 11))))
                lengths.Add(bytes(p + 16))
                places.Add(bytes(p + 17))
                p += 32
            End While

            Dim table = "`" & Path.GetFileNameWithoutExtension(file).Replace("`", "``") & "`"
            Dim columns = names.Select(Function(n, i) "`" & n.Replace("`", "``") & "` " & SqlType(types(i), lengths(i), places(i)))
            Run("CREATE TABLE " & table & " (" & String.Join(", ", columns) & ")")
            Dim insert = "INSERT INTO " & table & " VALUES (" & String.Join(", ", names.Select(Function(n) "?")) & ")"
            For r = 0 To count - 1
                Dim start = headerSize + r * recordSize
                If start + recordSize > bytes.Length Then Exit For
                If bytes(start) = AscW("*"c) Then Continue For
                Dim values As New List(Of Object)
                Dim offset = start + 1
                For i = 0 To names.Count - 1
                    values.Add(FieldValue(types(i), latin.GetString(bytes, offset, lengths(i)).Trim))
                    offset += lengths(i)
                Next
                Run(insert, values.ToArray)
            Next
        End Sub

        Private Shared Function SqlType(type As Char, length As Integer, places As Integer) As String
            Select Case type
                Case "N"c, "F"c
                    Return "DECIMAL(" & Math.Max(length, 1) & "," & Math.Min(places, 30) & ")"
                Case "D"c
                    Return "DATE"
                Case "L"c
                    Return "TINYINT(1)"
                Case Else
                    Return "VARCHAR(" & Math.Max(length, 1) & ")"
            End Select
        End Function

        ' A blank field is NULL, as the driver reads it.
        Private Shared Function FieldValue(type As Char, text As String) As Object
            If text = "" Then Return DBNull.Value
            Select Case type
                Case "N"c, "F"c
                    Dim d As Decimal
                    If Decimal.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return d
                    Return DBNull.Value
                Case "D"c
                    Dim d As Date
                    If Date.TryParseExact(text, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
                    Return DBNull.Value
                Case "L"c
                    If "TtYy".Contains(text(0)) Then Return True
                    If "FfNn".Contains(text(0)) Then Return False
                    Return DBNull.Value
                Case Else
                    Return text
            End Select
        End Function

        Friend Overrides Function NewTransaction(inner As MySqlTransaction) As StandInTransaction
            Return New OdbcTransaction(Me, inner)
        End Function
    End Class

    Public NotInheritable Class OdbcCommand
        Inherits StandInCommand(Of OdbcConnection, OdbcTransaction, OdbcParameterCollection, OdbcDataReader)

        Public Sub New()
            MyBase.New(New OdbcParameterCollection, True)
        End Sub

        Friend Overrides Function NewReader(inner As MySqlDataReader) As StandInDataReader
            Return New OdbcDataReader(inner)
        End Function
    End Class

    Public NotInheritable Class OdbcParameter
        Inherits StandInParameter
    End Class

    Public NotInheritable Class OdbcParameterCollection
        Inherits StandInParameterCollection

        Friend Sub New()
        End Sub

        Friend Overrides Function NewParameter() As StandInParameter
            Return New OdbcParameter
        End Function
    End Class

    Public NotInheritable Class OdbcDataReader
        Inherits StandInDataReader

        Friend Sub New(inner As MySqlDataReader)
            MyBase.New(inner)
        End Sub
    End Class

    Public NotInheritable Class OdbcTransaction
        Inherits StandInTransaction

        Friend Sub New(connection As OdbcConnection, inner As MySqlTransaction)
            MyBase.New(connection, inner)
        End Sub
    End Class

End Namespace
