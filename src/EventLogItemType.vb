' Event log categories; Receipt and POA share 3, so they are numerically indistinguishable.
Namespace BrateNo
Public Enum EventLogItemType
    None = 0
    Receipt = 3
    POA = 3
    Document = 2
    Marriage = 5
    Errors = 4
    Torrens = 6
End Enum
End Namespace
