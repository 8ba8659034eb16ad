Imports System.Windows.Forms
Imports BrateNo

Namespace LogicTests
    ''' <summary>
    ''' The ListView column sorters the lists of the program hand to ListViewItemSorter, on rows
    ''' that mix numbers, text, dates and blank or missing cells.
    ''' </summary>
    Public Class ListViewSorterTests

        Private Shared Function Rows(ParamArray cells As String()) As ListViewItem()
            ' Column 0 names the row, column 1 holds the cell under test; Nothing leaves it out.
            Dim list As New List(Of ListViewItem)
            For i As Integer = 0 To cells.Length - 1
                Dim li As New ListViewItem("row" & i)
                If cells(i) IsNot Nothing Then li.SubItems.Add(cells(i))
                list.Add(li)
            Next
            Return list.ToArray
        End Function

        Private Shared Function Order(ByVal items As ListViewItem(), ByVal sorter As IComparer) As String()
            Array.Sort(items, sorter)
            Return items.Select(Function(li) If(li.SubItems.Count > 1, li.SubItems(1).Text, "<none>")).ToArray
        End Function

        <Fact>
        Public Sub NumericSortOrdersByValueNotText()
            Dim items = Rows("10", "9", "", "10A", "abc", "100")

            ' Blank and text count as 0; "10" and "10A" are both 10 and fall back to text order.
            Assert.Equal({"", "abc", "9", "10", "10A", "100"}, Order(items, New ListViewItemComparerInt(1)))
            Assert.Equal({"100", "10A", "10", "9", "abc", ""}, Order(items, New ListViewItemComparerIntDesc(1)))
        End Sub

        <Fact>
        Public Sub DateSortOrdersByDateWithBlanksFirst()
            Dim items = Rows("2019-12-01", "n/a", "2020-02-03", "2019-01-15", Nothing)

            ' A row without the column reads as blank, and blank and other text come before dates.
            Assert.Equal({"<none>", "n/a", "2019-01-15", "2019-12-01", "2020-02-03"}, Order(items, New ListViewItemComparerDate(1)))
            Assert.Equal({"2020-02-03", "2019-12-01", "2019-01-15", "n/a", "<none>"}, Order(items, New ListViewItemComparerDateDesc(1)))
        End Sub

        <Fact>
        Public Sub TextSortIgnoresCase()
            Dim items = Rows("beta", "Alpha", "alpha2", Nothing, "Gamma")

            Assert.Equal({"<none>", "Alpha", "alpha2", "beta", "Gamma"}, Order(items, New ListViewItemComparer(1)))
            Assert.Equal({"Gamma", "beta", "alpha2", "Alpha", "<none>"}, Order(items, New ListViewItemComparerDesc(1)))
        End Sub

    End Class
End Namespace
