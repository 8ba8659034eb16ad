' WPF user control code-behind whose constructor builds the layout declared in XAML.
Imports System.Windows
Imports System.Windows.Controls

Namespace BrateNo
    Partial Public Class GridColumnChooser
        Inherits UserControl
        Public Sub New()
            Me.InitializeComponent()
        End Sub
    End Class
End Namespace
