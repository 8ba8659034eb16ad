' Holds the name, server, database and default flag of a database connection.
Namespace BrateNo

Public Class DatabaseConnectionInfo

    Public Property Name() As String

    Public Property Server() As String

    Public Property Database() As String

    Public Property IsDefault() As Boolean

End Class
End Namespace
