' Stands in for: System.Data.SqlClient (the program's own SqlClient code on My.Settings.PrimaryConnectionString,
' and LINQ to SQL, which ServerDataDC hands a SqlConnection). Mono's own SqlClient speaks TDS to a SQL Server this
' machine lacks; these classes reach the local MariaDB of stubs/sqlserver through the SqlServerStandIn classes
' (MySqlConnector). Parameters bind by their @names.
Imports System.Data.Common
Imports MySqlConnector
Imports SqlServerStandIn

Namespace System.Data.SqlClient

    Public NotInheritable Class SqlConnection
        Inherits StandInConnection

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Shadows Function BeginTransaction() As SqlTransaction
            Return CType(BeginDbTransaction(IsolationLevel.Unspecified), SqlTransaction)
        End Function

        Public Shadows Function CreateCommand() As SqlCommand
            Return New SqlCommand("", Me)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        Friend Overrides Function NewTransaction(inner As MySqlTransaction) As StandInTransaction
            Return New SqlTransaction(Me, inner)
        End Function
    End Class

    Public NotInheritable Class SqlCommand
        Inherits StandInCommand

        Public Sub New()
            MyBase.New(New SqlParameterCollection)
        End Sub

        Public Sub New(cmdText As String)
            Me.New()
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As SqlConnection)
            Me.New(cmdText)
            Me.Connection = connection
        End Sub

        Public Shadows Property Connection As SqlConnection
            Get
                Return CType(DbConnection, SqlConnection)
            End Get
            Set(value As SqlConnection)
                DbConnection = value
            End Set
        End Property

        Public Shadows Property Transaction As SqlTransaction
            Get
                Return CType(DbTransaction, SqlTransaction)
            End Get
            Set(value As SqlTransaction)
                DbTransaction = value
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As SqlParameterCollection
            Get
                Return CType(DbParameterCollection, SqlParameterCollection)
            End Get
        End Property

        Public Shadows Function ExecuteReader() As SqlDataReader
            Return CType(ExecuteDbDataReader(CommandBehavior.Default), SqlDataReader)
        End Function

        Friend Overrides ReadOnly Property Positional As Boolean
            Get
                Return False
            End Get
        End Property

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
        Inherits DbDataAdapter

        Public Sub New()
        End Sub

        Public Shadows Property SelectCommand As SqlCommand
            Get
                Return CType(MyBase.SelectCommand, SqlCommand)
            End Get
            Set(value As SqlCommand)
                MyBase.SelectCommand = value
            End Set
        End Property
    End Class

End Namespace
