' Stands in for: System.Data.OleDb (the SQLOLEDB provider the program opens with DBConStr). Mono's own
' OleDbConnection throws NotImplementedException; these classes reach the local MariaDB of stubs/sqlserver through
' the SqlServerStandIn classes (MySqlConnector). Parameters bind in order to the ? markers, as OLE DB binds them.
Imports System.Data.Common
Imports MySqlConnector
Imports SqlServerStandIn

Namespace System.Data.OleDb

    Public NotInheritable Class OleDbConnection
        Inherits StandInConnection(Of OleDbCommand, OleDbTransaction)

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ''' <summary>Updates State; the stand-in's State always reads the connection as it is.</summary>
        Public Sub ResetState()
        End Sub

        Friend Overrides Function NewTransaction(inner As MySqlTransaction) As StandInTransaction
            Return New OleDbTransaction(Me, inner)
        End Function
    End Class

    Public NotInheritable Class OleDbCommand
        Inherits StandInCommand(Of OleDbConnection, OleDbTransaction, OleDbParameterCollection, OleDbDataReader)

        Public Sub New()
            MyBase.New(New OleDbParameterCollection, True)
        End Sub

        Public Sub New(cmdText As String)
            Me.New()
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            Me.New(cmdText)
            Me.Connection = connection
        End Sub

        Friend Overrides Function NewReader(inner As MySqlDataReader) As StandInDataReader
            Return New OleDbDataReader(inner)
        End Function
    End Class

    Public NotInheritable Class OleDbParameter
        Inherits StandInParameter
    End Class

    Public NotInheritable Class OleDbParameterCollection
        Inherits StandInParameterCollection

        Friend Sub New()
        End Sub

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Return CType(AddNew(parameterName, value), OleDbParameter)
        End Function

        Friend Overrides Function NewParameter() As StandInParameter
            Return New OleDbParameter
        End Function
    End Class

    Public NotInheritable Class OleDbDataReader
        Inherits StandInDataReader

        Friend Sub New(inner As MySqlDataReader)
            MyBase.New(inner)
        End Sub
    End Class

    Public NotInheritable Class OleDbTransaction
        Inherits StandInTransaction

        Friend Sub New(connection As OleDbConnection, inner As MySqlTransaction)
            MyBase.New(connection, inner)
        End Sub

        Public Shadows ReadOnly Property Connection As OleDbConnection
            Get
                Return CType(DbConnection, OleDbConnection)
            End Get
        End Property
    End Class

    Public NotInheritable Class OleDbDataAdapter
        Inherits StandInDataAdapter(Of OleDbCommand)

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            Me.SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub
    End Class

End Namespace
