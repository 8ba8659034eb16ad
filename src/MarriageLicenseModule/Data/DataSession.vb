Imports System.Data.SqlClient

Namespace MarriageLicenseModule.Data
    ''' <summary>
    ''' One SqlClient connection to the program's database, with a transaction when one is asked
    ''' for. Values always travel as parameters: the SQL names them @p0, @p1 ... in the order they
    ''' are passed. The marriage licence module and the Torrens module both reach the database
    ''' through this class.
    ''' </summary>
    Public Class DataSession
        Implements IDisposable

        Private _connection As SqlConnection
        Private _transaction As SqlTransaction
        Private _committed As Boolean = False

        Public Sub New(ByVal connectionString As String, Optional ByVal useTransaction As Boolean = False)
            _connection = New SqlConnection(connectionString)
            _connection.Open()
            If useTransaction Then
                _transaction = _connection.BeginTransaction()
            End If
        End Sub

#Region "Commands"

        Private Function CreateCommand(ByVal sql As String, ByVal values() As Object) As SqlCommand
            Dim cmd As New SqlCommand(sql, _connection)
            ' A lone Nothing argument arrives as the array itself; it stands for one NULL value.
            If values Is Nothing Then values = New Object() {Nothing}
            If _transaction IsNot Nothing Then cmd.Transaction = _transaction
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(values(i) Is Nothing, CObj(DBNull.Value), values(i)))
            Next
            Return cmd
        End Function

        Public Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim table As New DataTable
            Using cmd As SqlCommand = CreateCommand(sql, values)
                Dim adapter As New SqlDataAdapter
                adapter.SelectCommand = cmd
                adapter.Fill(table)
                adapter.Dispose()
            End Using
            Return table
        End Function

        ''' <summary>
        ''' The first column of the first row, or Nothing when there is no row or the value is NULL.
        ''' </summary>
        Public Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
            Using cmd As SqlCommand = CreateCommand(sql, values)
                Dim result As Object = cmd.ExecuteScalar()
                If result Is DBNull.Value Then Return Nothing
                Return result
            End Using
        End Function

        Public Function Execute(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
            Using cmd As SqlCommand = CreateCommand(sql, values)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>
        ''' Runs an INSERT and returns the identity it created, read on the same connection.
        ''' </summary>
        Public Function Insert(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
            Execute(sql, values)
            Return CInt(Scalar("SELECT @@IDENTITY"))
        End Function

        Public Sub Commit()
            If _transaction IsNot Nothing Then _transaction.Commit()
            _committed = True
        End Sub

        ''' <summary>
        ''' A transaction that was not committed is rolled back here, so an exception between
        ''' Begin and Commit leaves the database as it was.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            If _transaction IsNot Nothing Then
                If Not _committed Then _transaction.Rollback()
                _transaction.Dispose()
                _transaction = Nothing
            End If
            If _connection IsNot Nothing Then
                _connection.Close()
                _connection.Dispose()
                _connection = Nothing
            End If
        End Sub

#End Region

#Region "Options, numbering and the event log"

        ''' <summary>
        ''' Program-wide option rows belong to no user, department or workstation.
        ''' </summary>
        Private Const GlobalOptionRow As String = " AND UserID = 0 AND DeptID = 0 AND (Workstation IS NULL OR Workstation = '')"

        ''' <summary>
        ''' Reads a program-wide option. A missing key gives an empty string.
        ''' </summary>
        Public Function GetOption(ByVal key As String) As String
            Return Scalar("SELECT OptionValue FROM Options WHERE OptionKey = @p0" & GlobalOptionRow, key) & ""
        End Function

        Public Sub SetOption(ByVal key As String, ByVal value As String)
            If Scalar("SELECT COUNT(*) FROM Options WHERE OptionKey = @p0" & GlobalOptionRow, key) > 0 Then
                Execute("UPDATE Options SET OptionValue = @p1 WHERE OptionKey = @p0" & GlobalOptionRow, key, value)
            Else
                Execute("INSERT INTO Options (OptionKey, OptionValue) VALUES (@p0, @p1)", key, value)
            End If
        End Sub

        ''' <summary>
        ''' Takes the next number from the counter option and stores the one after it, inside this
        ''' session's transaction. The format option's [inc] is replaced by the number, so "[inc]"
        ''' gives "17" and "ML-[inc]" gives "ML-17"; an empty format gives the plain number.
        ''' </summary>
        Public Function NextNumber(ByVal formatKey As String, ByVal counterKey As String) As String
            Dim counter As Integer = CInt(Val(GetOption(counterKey)))
            If counter <= 0 Then counter = 1
            SetOption(counterKey, CStr(counter + 1))
            Dim format As String = GetOption(formatKey)
            If String.IsNullOrEmpty(format) Then Return CStr(counter)
            Return format.Replace("[inc]", CStr(counter))
        End Function

        ''' <summary>
        ''' Writes one history entry of the kind frmDocInfo lists for an item.
        ''' </summary>
        Public Sub LogEvent(ByVal title As String, ByVal details As String, ByVal itemType As Integer, ByVal itemId As Integer, ByVal userId As Long)
            Execute("INSERT INTO EventLog ([Title], [UserID], [EventDateTime], [Details], [ItemType], [ItemID], [Workstation]) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6)",
                    title, userId, Now, details, itemType, itemId, BrateNo.modMain.GetMachineName())
        End Sub

#End Region

#Region "Lookup lists"

        Public Function GetLookupRows(ByVal lookup As LookupTable, ByVal includeInactive As Boolean) As DataTable
            Dim sql As String = "SELECT " & lookup.IdColumn & " AS ID, " & lookup.TextColumn & " AS [Name], " &
                                If(lookup.HasActive, lookup.ActiveColumn, "1") & " AS Active, " &
                                If(lookup.HasExtra, lookup.ExtraColumn, "NULL") & " AS Extra FROM " & lookup.TableName
            If lookup.HasActive AndAlso Not includeInactive Then
                sql &= " WHERE " & lookup.ActiveColumn & " = 1 OR " & lookup.ActiveColumn & " IS NULL"
            End If
            Return Query(sql & " ORDER BY " & lookup.TextColumn)
        End Function

        ''' <summary>
        ''' Inserts a new value when id is 0 or less and returns its id. Tables whose key is not an
        ''' identity (States) take the next free key.
        ''' </summary>
        Public Function SaveLookup(ByVal lookup As LookupTable, ByVal id As Integer, ByVal text As String, ByVal extra As String) As Integer
            Dim extraValue As Object = Nothing
            If lookup.HasExtra AndAlso Not String.IsNullOrEmpty(extra) Then
                extraValue = If(lookup.ExtraIsNumber, CObj(CInt(Val(extra))), CObj(extra))
            End If
            If id > 0 Then
                Execute("UPDATE " & lookup.TableName & " SET " & lookup.TextColumn & " = @p0" &
                        If(lookup.HasExtra, ", " & lookup.ExtraColumn & " = @p2", "") &
                        " WHERE " & lookup.IdColumn & " = @p1", text, id, extraValue)
                Return id
            End If
            If lookup.IdIsIdentity Then
                Return Insert("INSERT INTO " & lookup.TableName & " (" & lookup.TextColumn &
                              If(lookup.HasExtra, ", " & lookup.ExtraColumn, "") & If(lookup.HasActive, ", " & lookup.ActiveColumn, "") &
                              ") VALUES (@p0" & If(lookup.HasExtra, ", @p1", "") & If(lookup.HasActive, ", 1", "") & ")", text, extraValue)
            End If
            Dim newId As Integer = CInt(Val(Scalar("SELECT MAX(" & lookup.IdColumn & ") FROM " & lookup.TableName) & "")) + 1
            Execute("INSERT INTO " & lookup.TableName & " (" & lookup.IdColumn & ", " & lookup.TextColumn &
                    If(lookup.HasExtra, ", " & lookup.ExtraColumn, "") & ") VALUES (@p0, @p1" & If(lookup.HasExtra, ", @p2", "") & ")",
                    newId, text, extraValue)
            Return newId
        End Function

        Public Sub SetLookupActive(ByVal lookup As LookupTable, ByVal id As Integer, ByVal active As Boolean)
            If lookup.HasActive Then
                Execute("UPDATE " & lookup.TableName & " SET " & lookup.ActiveColumn & " = @p0 WHERE " & lookup.IdColumn & " = @p1", active, id)
            End If
        End Sub

#End Region

    End Class
End Namespace
