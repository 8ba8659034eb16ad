' Holds a book and a page, both kept as plain strings.
Imports BrateNo.DocumentModule.Common.QueryManager

Namespace BrateNo
Public Class BookPageFilter

    Public Property Book As String
    Public Property Page As String

End Class
End Namespace
