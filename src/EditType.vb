' Edit states numbered from 1, so 0 matches no named member.
Namespace BrateNo
Public Enum EditType
    IsNew = 1
    Edit = 2
    Locked = 3
    Unknown = 4
End Enum
End Namespace
