' Declares a second public class in BrateNo, also with no members.
Namespace BrateNo
Public Class rptSubFNRPartyWithAddress

End Class
End Namespace
