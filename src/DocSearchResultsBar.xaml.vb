' User control with no behavior beyond loading its XAML layout.
Namespace BrateNo
Partial Public Class DocSearchResultsBar
    Inherits System.Windows.Controls.UserControl

    Public Sub New()

        ' Required to initialize variables
        InitializeComponent()
    End Sub

End Class
End Namespace
