Namespace BrateNo.Automation.Documents
    ''' <summary>
    ''' The values are those stored in Parties.PartyType.
    ''' </summary>
    Public Enum PartyType
        Grantor = 1
        Grantee = 2
    End Enum
End Namespace
