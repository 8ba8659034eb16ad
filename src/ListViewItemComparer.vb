Namespace BrateNo
''' <summary>
''' ListView column sorters for ListViewItemSorter. Each compares the text of one column; a row
''' without that column sorts as blank. The Desc classes give the reverse order and do not inherit
''' from their ascending twins, since the forms tell the direction apart with TypeOf.
''' </summary>
Public MustInherit Class ListViewColumnComparer
    Implements IComparer

    Private _column As Integer
    Private _order As Comparison(Of String)

    Protected Sub New(ByVal column As Integer, ByVal order As Comparison(Of String))
        _column = column
        _order = order
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Return _order(ColumnText(x), ColumnText(y))
    End Function

    Private Function ColumnText(ByVal item As Object) As String
        Dim li As ListViewItem = CType(item, ListViewItem)
        If _column < li.SubItems.Count Then
            Return li.SubItems(_column).Text & ""
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Plain text order, ignoring case.
    ''' </summary>
    Protected Shared Function TextOrder(ByVal sX As String, ByVal sY As String) As Integer
        Return String.Compare(sX, sY, StringComparison.CurrentCultureIgnoreCase)
    End Function

    ''' <summary>
    ''' Numeric order as Val reads it, so "9" comes before "10" and blank or text counts as 0.
    ''' Equal numbers ("10" and "10A") fall back to text order.
    ''' </summary>
    Protected Shared Function NumberOrder(ByVal sX As String, ByVal sY As String) As Integer
        Dim result As Integer = Val(sX).CompareTo(Val(sY))
        If result = 0 Then result = TextOrder(sX, sY)
        Return result
    End Function

    ''' <summary>
    ''' Date order. Text that is not a date (a blank cell) comes before every date; two such cells
    ''' keep text order.
    ''' </summary>
    Protected Shared Function DateOrder(ByVal sX As String, ByVal sY As String) As Integer
        Dim bX As Boolean = IsDate(sX)
        Dim bY As Boolean = IsDate(sY)

        If bX And bY Then
            Return Date.Compare(CDate(sX), CDate(sY))
        ElseIf bX Then
            Return 1
        ElseIf bY Then
            Return -1
        Else
            Return TextOrder(sX, sY)
        End If
    End Function

End Class

Public Class ListViewItemComparer
    Inherits ListViewColumnComparer

    Public Sub New(ByVal column As Integer)
        MyBase.New(column, AddressOf TextOrder)
    End Sub

End Class

Public Class ListViewItemComparerDesc
    Inherits ListViewColumnComparer

    Public Sub New(ByVal column As Integer)
        MyBase.New(column, Function(sX, sY) TextOrder(sY, sX))
    End Sub

End Class

Public Class ListViewItemComparerInt
    Inherits ListViewColumnComparer

    Public Sub New(ByVal column As Integer)
        MyBase.New(column, AddressOf NumberOrder)
    End Sub

End Class

Public Class ListViewItemComparerIntDesc
    Inherits ListViewColumnComparer

    Public Sub New(ByVal column As Integer)
        MyBase.New(column, Function(sX, sY) NumberOrder(sY, sX))
    End Sub

End Class

Public Class ListViewItemComparerDate
    Inherits ListViewColumnComparer

    Public Sub New(ByVal column As Integer)
        MyBase.New(column, AddressOf DateOrder)
    End Sub

End Class

Public Class ListViewItemComparerDateDesc
    Inherits ListViewColumnComparer

    Public Sub New(ByVal column As Integer)
        MyBase.New(column, Function(sX, sY) DateOrder(sY, sX))
    End Sub

End Class
End Namespace
