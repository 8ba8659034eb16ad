Imports MarriageLicenseModule.Domain.TypeDefinition

Namespace MarriageLicenseModule.Domain
    ''' <summary>
    ''' What the licence list shows: a filter type, the values it needs, and the heading above the
    ''' list. A new one shows this month's applications.
    ''' </summary>
    Public Class FilterParameters

        Private _values As New Dictionary(Of ParameterType, Object)

        Public Sub New()
            Me.Type = LicenseFilterType.ThisMonth
            Me.HeaderText = "Marriage Licenses - This Month"
        End Sub

        Public Sub New(ByVal type As LicenseFilterType, ByVal headerText As String)
            Me.Type = type
            Me.HeaderText = headerText
        End Sub

        Public Property Type As LicenseFilterType
        Public Property HeaderText As String

        ''' <summary>
        ''' A value the filter was given; Nothing when it was not.
        ''' </summary>
        Public Property Parameter(ByVal type As ParameterType) As Object
            Get
                If _values.ContainsKey(type) Then Return _values(type)
                Return Nothing
            End Get
            Set(ByVal value As Object)
                _values(type) = value
            End Set
        End Property

    End Class
End Namespace
