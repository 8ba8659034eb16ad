' Holds a column's name and sort type as plain data.
Namespace BrateNo
Public Class ColumnInfo
    Public Property ColumnName As String
    Public Property SortType As SortTypeEnum
End Class
End Namespace
