' Declares a public class in the BrateNo namespace, with no members.
Namespace BrateNo
Public Class rptSubFNRParty

End Class
End Namespace
