' Explicit values start at 1, so no member has the default value 0.
Namespace BrateNo
Public Enum PartyFormatType
    eRecorded = 1
    Document = 2
    MarriageLicesne = 3
    Other = 4
End Enum
End Namespace
