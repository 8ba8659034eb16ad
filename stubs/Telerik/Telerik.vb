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
        Public Property Width As New GridViewLength(Double.NaN)
        Public Property DisplayIndex As Integer
        Public Property IsVisible As Boolean = True
    End Class

    ''' <summary>A column width in pixels, or Auto (NaN); its text is the number or "Auto".</summary>
    <System.ComponentModel.TypeConverter(GetType(GridViewLengthConverter))>
    Public Structure GridViewLength
        Public ReadOnly Property Value As Double

        Public Sub New(value As Double)
            Me.Value = value
        End Sub

        Public Overrides Function ToString() As String
            Return If(Double.IsNaN(Value), "Auto", Value.ToString(Globalization.CultureInfo.InvariantCulture))
        End Function
    End Structure

    Public Class GridViewLengthConverter
        Inherits System.ComponentModel.TypeConverter

        Public Overrides Function ConvertFrom(context As System.ComponentModel.ITypeDescriptorContext, culture As Globalization.CultureInfo, value As Object) As Object
            Dim text = CStr(value)
            Return New GridViewLength(If(text = "Auto", Double.NaN, Double.Parse(text, Globalization.CultureInfo.InvariantCulture)))
        End Function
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
