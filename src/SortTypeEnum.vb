' Standard is 0, so it is the default; Padded is 1.
Namespace BrateNo
Public Enum SortTypeEnum
    Standard = 0
    Padded = 1
End Enum
End Namespace
