Namespace BrateNo.Library
''' <summary>
''' Reads the users, for showing user names beside event log entries.
''' </summary>
Public Class UserProvider

    Public Function GetUsers() As List(Of BrateNo.User)
        Using ctx As New ServerDataDC
            Return ctx.Users.ToList()
        End Using
    End Function

End Class
End Namespace
