Imports System.Windows
Imports Telerik.Windows.Controls

Namespace BrateNo
''' <summary>
''' Hooks the Sorting event of the grid set as Target.
''' </summary>
Public Class GridSorter
    Inherits DependencyObject

    Public Shared TargetProperty As DependencyProperty = DependencyProperty.Register(
   "Target",
   GetType(RadGridView),
   GetType(GridSorter))

    Public Property SpecialColumns As New List(Of ColumnInfo)
    Public Property Target As RadGridView
        Get
            Return CType(GetValue(TargetProperty), RadGridView)
        End Get
        Set(value As RadGridView)
            ' Only sets through this property attach; a binding sets the value directly and skips
            ' this code.
            SetValue(TargetProperty, value)
            ' Errors while attaching, such as a Nothing target, are ignored.
            Try
                Debug.WriteLine("Attaching...")
                AttachEvents()
            Catch ex As Exception

            End Try
        End Set
    End Property

    Public Sub New()
        Debug.WriteLine("New GridSorter")
    End Sub

    Private Sub AttachEvents()
        AddHandler Target.Sorting, AddressOf Sorting
    End Sub

    Private Sub DetachEvents()
        RemoveHandler Target.Sorting, AddressOf Sorting
    End Sub

    Private Sub Sorting(sender As Object, e As GridViewSortingEventArgs)
        Debug.WriteLine("Sorting...")
        ' Sorting always goes ahead.
        e.Cancel = False
    End Sub


End Class
End Namespace
