Namespace MarriageLicenseModule
    ''' <summary>
    ''' The signed-in user as the module sees it. The program hands over a new one at sign-in and
    ''' whenever the user changes; the module stamps it on what it saves.
    ''' </summary>
    Public Class BrateNoUser

        Public Sub New(ByVal userName As String, ByVal userId As Long, ByVal fullName As String, ByVal department As String, ByVal departmentId As Long, ByVal cashDrawerId As Integer)
            Me.UserName = userName
            Me.UserId = userId
            Me.FullName = fullName
            Me.Department = department
            Me.DepartmentId = departmentId
            Me.CashDrawerId = cashDrawerId
        End Sub

        Public ReadOnly Property UserName As String
        Public ReadOnly Property UserId As Long
        Public ReadOnly Property FullName As String
        Public ReadOnly Property Department As String
        Public ReadOnly Property DepartmentId As Long
        Public ReadOnly Property CashDrawerId As Integer

    End Class
End Namespace
