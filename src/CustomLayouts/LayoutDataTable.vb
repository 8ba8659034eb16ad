' A set of rows; adding the same row object twice keeps only one.
Namespace BrateNo.CustomLayouts

    Public Class LayoutDataTable
        Inherits HashSet(Of LayoutDataRow)
    End Class
End Namespace
