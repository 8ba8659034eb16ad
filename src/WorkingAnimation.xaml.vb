' Holds the code-behind class for the WorkingAnimation XAML view, which defines no members.
Namespace BrateNo
Public Class WorkingAnimation

End Class
End Namespace
