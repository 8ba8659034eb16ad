Imports MarriageLicenseModule.Domain.TypeDefinition

Namespace MarriageLicenseModule.Domain
    ''' <summary>
    ''' One criterion of a marriage report, as the clerk typed it.
    ''' </summary>
    Public Class MarriageSearchParameter

        Public Sub New(ByVal type As ParameterType, ByVal value As String)
            Me.Type = type
            Me.Value = value
        End Sub

        Public ReadOnly Property Type As ParameterType
        Public ReadOnly Property Value As String

    End Class
End Namespace
