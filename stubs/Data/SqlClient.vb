' Stands in for: System.Data.SqlClient (the program's own SqlClient code on My.Settings.PrimaryConnectionString,
' and LINQ to SQL, which ServerDataDC hands a SqlConnection). Mono's own SqlClient speaks TDS to a SQL Server this
' machine lacks; these classes reach the local MariaDB of stubs/sqlserver through the SqlServerStandIn classes
' (MySqlConnector). Parameters bind by their @names.
Imports System.Data.Common
Imports MySqlConnector
Imports SqlServerStandIn

Namespace System.Data.SqlClient

    Public NotInheritable Class SqlConnection
        Inherits StandInConnection(Of SqlCommand, SqlTransaction)

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Friend Overrides Function NewTransaction(inner As MySqlTransaction) As StandInTransaction
            Return New SqlTransaction(Me, inner)
        End Function
    End Class

    Public NotInheritable Class SqlCommand
        Inherits StandInCommand(Of SqlConnection, SqlTransaction, SqlParameterCollection, SqlDataReader)

        Public Sub New()
            MyBase.New(New SqlParameterCollection, False)
        End Sub

        Public Sub New(cmdText As String)
            Me.New()
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As SqlConnection)
            Me.New(cmdText)
            Me.Connection = connection
        End Sub

        Friend Overrides Function NewReader(inner As MySqlDataReader) As StandInDataReader
            Return New SqlDataReader(inner)
        End Function
    End Class

    Public NotInheritable Class SqlParameter
        Inherits StandInParameter

        ''' <summary>Set by LINQ to SQL for each parameter; MariaDB takes the value's own type.</summary>
        Public Property SqlDbType As SqlDbType = SqlDbType.NVarChar
    End Class

    Public NotInheritable Class SqlParameterCollection
        Inherits StandInParameterCollection

        Friend Sub New()
        End Sub

        Public Function AddWithValue(parameterName As String, value As Object) As SqlParameter
            Return CType(AddNew(parameterName, value), SqlParameter)
        End Function

        Friend Overrides Function NewParameter() As StandInParameter
            Return New SqlParameter
        End Function
    End Class

    Public NotInheritable Class SqlDataReader
        Inherits StandInDataReader

        Friend Sub New(inner As MySqlDataReader)
            MyBase.New(inner)
        End Sub
    End Class

    Public NotInheritable Class SqlTransaction
        Inherits StandInTransaction

        Friend Sub New(connection As SqlConnection, inner As MySqlTransaction)
            MyBase.New(connection, inner)
        End Sub

        Public Shadows ReadOnly Property Connection As SqlConnection
            Get
                Return CType(DbConnection, SqlConnection)
            End Get
        End Property
    End Class

    Public NotInheritable Class SqlDataAdapter
        Inherits StandInDataAdapter(Of SqlCommand)

        Public Sub New()
        End Sub
    End Class

End Namespace
