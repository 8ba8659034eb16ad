' Details panel that reports clicks on related-document entries as RelatedClick with that entry's
' DocID. When its Grip is clicked, it collapses to the grip's width or restores the width it had
' before.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Ink
Imports System.Windows.Input
Imports System.Windows.Media.Animation

Namespace BrateNo
Partial Public Class DocDetailsControl
    Inherits System.Windows.Controls.UserControl

    ''' <summary>
    ''' Starts true, so the first grip click collapses the panel.
    ''' </summary>
    Dim _expanded As Boolean = True
    ''' <summary>
    ''' Holds the width saved just before collapsing and is read back only when expanding.
    ''' </summary>
    Dim _expandedWidth As Integer

    Public Event RelatedClick(ByVal docID As Integer)

    Public Sub New()

        ' Required to initialize variables
        InitializeComponent()
    End Sub

    Private Sub Related_MouseLeftButtonDown(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)
        Dim builder As TextBlock = sender
        ' The clicked TextBlock's DataContext is expected to be a RelatedDetails item.
        Dim rel As RelatedDetails = builder.DataContext

        RaiseEvent RelatedClick(rel.DocID)

    End Sub

    Private Sub Grip_GripClicked() Handles Grip.GripClicked

        If _expanded Then
            _expandedWidth = Me.Width
            Me.ContentPanel.Visibility = Windows.Visibility.Collapsed
            Me.Width = Grip.Width
            _expanded = False
        Else
            Me.ContentPanel.Visibility = Windows.Visibility.Visible
            Me.Width = _expandedWidth
            _expanded = True
        End If

    End Sub

End Class
End Namespace
