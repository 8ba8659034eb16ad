' Code-behind for a details panel whose only behaviour is raising FeeDetailsRequested when its
' fee-details control is clicked.
Imports System.Windows


Namespace BrateNo
Partial Public Class eRecDocDetails
    Inherits System.Windows.Controls.UserControl

    Public Event FeeDetailsRequested()

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Private Sub FeeDetailsClick(sender As Object, e As RoutedEventArgs)
        RaiseEvent FeeDetailsRequested()
    End Sub
End Class
End Namespace
