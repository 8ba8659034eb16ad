Namespace BrateNo.Automation.Documents
    ''' <summary>
    ''' A grantor or grantee of an automation Document; Document.Save writes it to Parties.
    ''' </summary>
    Public Class Party
        Public Property Name() As String
        Public Property Type() As PartyType

        Public Sub New(ByVal name As String, ByVal type As PartyType)
            Me.Name = name
            Me.Type = type
        End Sub
    End Class
End Namespace
