' Assembly-internal start and end numbers, kept as strings and not parsed.
Namespace BrateNo
Friend Class DocNumberFilter
    Public Property StartNumber As String
    Public Property EndNumber As String
End Class
End Namespace
