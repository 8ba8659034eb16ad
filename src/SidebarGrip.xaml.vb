' Relays a left mouse button release on the grip as a parameterless GripClicked event.
Namespace BrateNo
Partial Public Class SidebarGrip

    Public Event GripClicked()

    Private Sub UserControl_MouseLeftButtonUp(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles UserControl.MouseLeftButtonUp
        RaiseEvent GripClicked()
    End Sub
End Class
End Namespace
