Imports AutoTorrensModule.Domain.TypeDefinition

Namespace AutoTorrensModule.Domain
    ''' <summary>
    ''' What the certificate list shows, and the heading above it. A new one shows the
    ''' certificates dated this month.
    ''' </summary>
    Public Class Filter

        Public Sub New()
            Me.New(TorrensFilterType.ThisMonth, "Torrens Certificates - This Month", String.Empty)
        End Sub

        Public Sub New(ByVal type As TorrensFilterType, ByVal headerText As String, ByVal searchValue As String)
            Me.Type = type
            Me.HeaderText = headerText
            Me.SearchValue = searchValue
        End Sub

        Public Property Type As TorrensFilterType
        Public Property HeaderText As String
        ''' <summary>
        ''' The certificate number or the start of the owner's name searched for.
        ''' </summary>
        Public Property SearchValue As String

    End Class
End Namespace
