Namespace BrateNo
    Partial Public Class BrateNoSqlService
    End Class
End Namespace
