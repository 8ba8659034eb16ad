' Label printer roles; None is the default value 0.
Namespace BrateNo
Public Enum LabelPrinterType
    None
    Primary
    Secondary
    [Return]
End Enum
End Namespace
