' Assembly-internal pair of start and end dates; their order is never checked.
Namespace BrateNo
Friend Class DateRangeFilter
    Public Property StartDate As Date
    Public Property EndDate As Date
End Class
End Namespace
