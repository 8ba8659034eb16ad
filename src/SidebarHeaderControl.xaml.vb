' Stores header text and pushes each new value into the HeaderLabel element.
Namespace BrateNo
Partial Public Class SidebarHeaderControl

    Dim _Text As String
    Public Property Text() As String
        Get
            Return _Text
        End Get
        Set(ByVal value As String)
            _Text = value
            ' The getter returns the stored field, not the label's text.
            Me.HeaderLabel.Text = _Text
        End Set
    End Property
End Class
End Namespace
