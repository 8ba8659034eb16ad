' Party roles valued Grantor 0, Grantee 1, Both 2.
Namespace BrateNo
Public Enum PartyType
    Grantor
    Grantee
    Both
End Enum
End Namespace
