Namespace AutoTorrensModule.Domain
    ''' <summary>
    ''' Module-wide state: the current user, and the error event through which any part of the
    ''' module reports a failure to the program.
    ''' </summary>
    Public Class EventManager

        Private Shared _currentUser As BrateNoUser = New BrateNoUser(String.Empty, 0, String.Empty, String.Empty, 0, 0)

        Public Shared Event TorrensApplicationError(ByVal sender As Object, ByVal e As TorrensApplicationErrorEventArgs)

        Public Shared Property CurrentUser As BrateNoUser
            Get
                Return _currentUser
            End Get
            Set(ByVal value As BrateNoUser)
                _currentUser = value
            End Set
        End Property

        Public Shared Sub ReportError(ByVal sender As Object, ByVal ex As Exception)
            RaiseEvent TorrensApplicationError(sender, New TorrensApplicationErrorEventArgs(ex.Message, True))
        End Sub

    End Class
End Namespace
