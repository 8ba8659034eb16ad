' WPF user control that turns its two buttons into UseNew and UseOld events, which carry no data,
' so the host handles the choice. Key releases are only traced to debug output.
Imports System.Windows.Controls
Imports System.Windows.Input

Namespace BrateNo
Public Partial Class ValidationPrompt
    Inherits UserControl
    Public Event UseNew()
    Public Event UseOld()

    Private Sub btnNew_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnNew.Click
        RaiseEvent UseNew()
    End Sub

    Private Sub btnOriginal_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnOriginal.Click
        RaiseEvent UseOld()
    End Sub

    Private Sub ValidationPrompt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Input.KeyEventArgs) Handles Me.KeyDown
    End Sub

    Private Sub ValidationPrompt_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Input.KeyEventArgs) Handles Me.KeyUp
        ' Debug.WriteLine runs in debug builds only.
        Debug.WriteLine("Up " & e.Key.ToString)
    End Sub

End Class
End Namespace
