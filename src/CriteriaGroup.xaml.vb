' User control whose Text property keeps the assigned string and copies it into GroupLabel.
Namespace BrateNo
Partial Public Class CriteriaGroup
    Inherits System.Windows.Controls.UserControl

    Private _Text As String

    Public Property Text() As String
        Get
            Return _Text
        End Get
        Set(ByVal value As String)
            _Text = value
            ' The label is refreshed on every assignment, not on reads.
            GroupLabel.Text = _Text
        End Set
    End Property

    Public Sub New()
        ' Required to initialize variables
        InitializeComponent()
    End Sub

End Class
End Namespace
