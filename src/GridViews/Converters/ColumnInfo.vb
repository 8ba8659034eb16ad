' Holds one grid column's field name, width, visible position and visibility flag.
Namespace BrateNo.GridViews.Converters
    Public Structure ColumnInfo
        Public FieldName As String
        Public Width As Integer
        Public VisibleIndex As Integer
        Public IsVisible As Boolean
    End Structure
End Namespace
