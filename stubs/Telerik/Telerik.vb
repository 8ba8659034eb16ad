' Stands in for Telerik UI for WPF (Telerik.Windows.Controls): the grid, column, masked text box and event
' data that the program's WPF code and XAML name. WPF does not run under Mono, so these only compile.

Imports System.Collections.ObjectModel

<Assembly: System.Windows.Markup.XmlnsDefinition("http://schemas.telerik.com/2008/xaml/presentation", "Telerik.Windows.Controls")>

Namespace Telerik.Windows

    Public Class RadRoutedEventArgs
        Inherits System.Windows.RoutedEventArgs
    End Class

End Namespace

Namespace Telerik.Windows.Controls

    Public Class GridViewColumn
        Public Property Header As Object
        Public Property Width As Double = Double.NaN
        Public Property DisplayIndex As Integer
        Public Property IsVisible As Boolean = True
    End Class

    Public Class GridViewSortingEventArgs
        Inherits EventArgs

        Public Property Cancel As Boolean
    End Class

    Public Class RadGridView
        Inherits System.Windows.Controls.Control

        Public ReadOnly Property Columns As New ObservableCollection(Of GridViewColumn)

        Public Event Sorting As EventHandler(Of GridViewSortingEventArgs)
    End Class

    ''' <summary>A text box whose Value is its text; ValueChanged is raised when the text changes.</summary>
    Public Class RadMaskedTextBox
        Inherits System.Windows.Controls.TextBox

        Public Event ValueChanged As EventHandler(Of RadRoutedEventArgs)

        Public Property MaskedText As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Public Property Value As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As System.Windows.Controls.TextChangedEventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent ValueChanged(Me, New RadRoutedEventArgs)
        End Sub
    End Class

End Namespace
