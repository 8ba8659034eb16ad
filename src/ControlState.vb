' Combinations of checked and enabled states a control can take.
Namespace BrateNo
Public Enum ControlState
    UncheckedDisabled
    CheckedDisabled
    Disabled
    Checked
    Unchecked
End Enum
End Namespace
