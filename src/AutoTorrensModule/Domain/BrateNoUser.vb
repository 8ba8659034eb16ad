Namespace AutoTorrensModule.Domain
    ''' <summary>
    ''' The signed-in user as the module sees it; the same as the marriage module's.
    ''' </summary>
    Public Class BrateNoUser
        Inherits MarriageLicenseModule.BrateNoUser

        Public Sub New(ByVal userName As String, ByVal userId As Long, ByVal fullName As String, ByVal department As String, ByVal departmentId As Long, ByVal cashDrawerId As Integer)
            MyBase.New(userName, userId, fullName, department, departmentId, cashDrawerId)
        End Sub
    End Class
End Namespace
