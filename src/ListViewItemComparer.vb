Namespace BrateNo
''' <summary>
''' ListView column sorters for ListViewItemSorter. Each compares the text of one column; a row
''' without that column sorts as blank. The Desc classes give the reverse order and do not inherit
''' from their ascending twins, since the forms tell the direction apart with TypeOf.
''' </summary>
Public Class ListViewItemComparer
    Implements IComparer

    Private _column As Integer

    Public Sub New(ByVal column As Integer)
        _column = column
    End Sub

    ''' <summary>
    ''' Plain text order of the column, ignoring case.
    ''' </summary>
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Return String.Compare(ColumnText(x, _column), ColumnText(y, _column), StringComparison.CurrentCultureIgnoreCase)
    End Function

    Friend Shared Function ColumnText(ByVal item As Object, ByVal column As Integer) As String
        Dim li As ListViewItem = CType(item, ListViewItem)
        If column < li.SubItems.Count Then
            Return li.SubItems(column).Text & ""
        Else
            Return ""
        End If
    End Function

End Class

Public Class ListViewItemComparerDesc
    Implements IComparer

    Private _ascending As ListViewItemComparer

    Public Sub New(ByVal column As Integer)
        _ascending = New ListViewItemComparer(column)
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Return _ascending.Compare(y, x)
    End Function

End Class

Public Class ListViewItemComparerInt
    Implements IComparer

    Private _column As Integer

    Public Sub New(ByVal column As Integer)
        _column = column
    End Sub

    ''' <summary>
    ''' Numeric order of the column as Val reads it, so "9" comes before "10" and blank or text
    ''' counts as 0. Equal numbers ("10" and "10A") fall back to text order.
    ''' </summary>
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim sX As String = ListViewItemComparer.ColumnText(x, _column)
        Dim sY As String = ListViewItemComparer.ColumnText(y, _column)
        Dim result As Integer = Val(sX).CompareTo(Val(sY))
        If result = 0 Then result = String.Compare(sX, sY, StringComparison.CurrentCultureIgnoreCase)
        Return result
    End Function

End Class

Public Class ListViewItemComparerIntDesc
    Implements IComparer

    Private _ascending As ListViewItemComparerInt

    Public Sub New(ByVal column As Integer)
        _ascending = New ListViewItemComparerInt(column)
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Return _ascending.Compare(y, x)
    End Function

End Class

Public Class ListViewItemComparerDate
    Implements IComparer

    Private _column As Integer

    Public Sub New(ByVal column As Integer)
        _column = column
    End Sub

    ''' <summary>
    ''' Date order of the column. Text that is not a date (a blank cell) comes before every date;
    ''' two such cells keep text order.
    ''' </summary>
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim sX As String = ListViewItemComparer.ColumnText(x, _column)
        Dim sY As String = ListViewItemComparer.ColumnText(y, _column)
        Dim bX As Boolean = IsDate(sX)
        Dim bY As Boolean = IsDate(sY)

        If bX And bY Then
            Return Date.Compare(CDate(sX), CDate(sY))
        ElseIf bX Then
            Return 1
        ElseIf bY Then
            Return -1
        Else
            Return String.Compare(sX, sY, StringComparison.CurrentCultureIgnoreCase)
        End If
    End Function

End Class

Public Class ListViewItemComparerDateDesc
    Implements IComparer

    Private _ascending As ListViewItemComparerDate

    Public Sub New(ByVal column As Integer)
        _ascending = New ListViewItemComparerDate(column)
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Return _ascending.Compare(y, x)
    End Function

End Class
End Namespace
