' Sidebar user control whose code only loads its XAML layout.
Namespace BrateNo
Public Class eRecSidebar

    Public Sub New()

        InitializeComponent()

    End Sub

End Class
End Namespace
