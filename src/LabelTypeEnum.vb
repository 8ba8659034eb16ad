' Label kinds numbered from 0 in declaration order.
Namespace BrateNo
Public Enum LabelTypeEnum
    DocumentLabel
    DocumentLabelSecondary
    ReturnLabel
End Enum
End Namespace
