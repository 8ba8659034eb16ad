' Hooks a Sorting handler onto whichever RadGridView is assigned to the Target dependency
' property. The property-changed callback attaches the handler whenever a non-null grid is set,
' including through a binding. The CLR setter also attaches it. Because AttachEvents removes
' before adding, one sorter stays subscribed once to its grid. The handler lets every sort
' proceed.
Imports System.Windows
Imports Telerik.Windows.Controls

Namespace BrateNo
Public Class GridSorter
    Inherits DependencyObject

    ''' <summary>
    ''' Registered with a default of Nothing, so OnTargetChanged runs only once a grid is actually
    ''' assigned.
    ''' </summary>
    Public Shared TargetProperty As DependencyProperty = DependencyProperty.Register(
   "Target",
   GetType(RadGridView),
   GetType(GridSorter),
   New PropertyMetadata(Nothing, AddressOf OnTargetChanged))

    Public Property SpecialColumns As New List(Of ColumnInfo)
    Public Property Target As RadGridView
        Get
            Return CType(GetValue(TargetProperty), RadGridView)
        End Get
        Set(value As RadGridView)
            ' A binding sets the value directly and skips this code; OnTargetChanged attaches then.
            SetValue(TargetProperty, value)
            ' If the value is Nothing, AttachEvents throws on the null Target and the empty Catch
            ' absorbs it.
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
        ' Removing first keeps a single subscription even though both the setter and
        ' OnTargetChanged call this for the same assignment.
        RemoveHandler Target.Sorting, AddressOf Sorting
        AddHandler Target.Sorting, AddressOf Sorting
    End Sub

    Private Shared Sub OnTargetChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)
        Dim sorter As GridSorter = CType(d, GridSorter)
        Dim oldGrid As RadGridView = TryCast(e.OldValue, RadGridView)
        If oldGrid IsNot Nothing Then
            ' AddressOf on the same instance and method yields an equal delegate, so this removes
            ' the handler that was added earlier.
            RemoveHandler oldGrid.Sorting, AddressOf sorter.Sorting
        End If
        If e.NewValue IsNot Nothing Then
            sorter.AttachEvents()
        End If
    End Sub

    Private Sub DetachEvents()
        RemoveHandler Target.Sorting, AddressOf Sorting
    End Sub

    Private Sub Sorting(sender As Object, e As GridViewSortingEventArgs)
        Debug.WriteLine("Sorting...")
        ' Leaving Cancel False lets the grid carry out its own sort unchanged.
        e.Cancel = False
    End Sub


End Class
End Namespace
