' Declares a form whose Load handler does nothing.
Namespace BrateNo
Public Class TestForm

    Private Sub TestForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
End Namespace
