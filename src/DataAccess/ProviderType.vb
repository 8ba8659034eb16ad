' Names two data provider kinds, Sql and OleDb, numbered from one.
Namespace BrateNo.DataAccess
    Public Enum ProviderType
        Sql = 1
        OleDb = 2
    End Enum
End Namespace
