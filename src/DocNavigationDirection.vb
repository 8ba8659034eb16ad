' Names four document navigation steps; Next is bracketed because it is a keyword.
Namespace BrateNo
Public Enum DocNavigationDirection
    First
    Previous
    [Next]
    Last
End Enum
End Namespace
