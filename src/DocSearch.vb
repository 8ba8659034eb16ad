' Declares an empty public class in the BrateNo namespace, with no members.
Namespace BrateNo
    Public Class DocSearch

    End Class
End Namespace
