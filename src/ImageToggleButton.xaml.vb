' A WPF toggle control that wraps a checkbox and re-raises its Checked event as a parameterless
' Checked event. IsChecked is a registered dependency property, so it can be bound or styled.
' CheckedImage and UncheckedImage are plain CLR properties, so setting them raises no change
' notification.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media
Namespace BrateNo
Partial Public Class ImageToggleButton

    Public Event Checked()

   
#Region "CheckedImage Property"
    Public Property CheckedImage() As ImageSource
        Get
            Return _CheckedImage
        End Get
        Set(ByVal value As ImageSource)
            _CheckedImage = value
        End Set
    End Property
    Private _CheckedImage As ImageSource
#End Region

#Region "UncheckedImage Property"
    Public Property UncheckedImage() As ImageSource
        Get
            Return _UncheckedImage
        End Get
        Set(ByVal value As ImageSource)
            _UncheckedImage = value
        End Set
    End Property
    Private _UncheckedImage As ImageSource
#End Region

    ''' <summary>
    ''' It is registered without metadata, so the default is False and no change callback runs.
    ''' </summary>
    Public Shared ReadOnly IsCheckedProperty As DependencyProperty = DependencyProperty.Register("IsChecked", GetType(Boolean), GetType(ImageToggleButton))
    Public Property IsChecked() As Boolean
        Get
            Return GetValue(IsCheckedProperty)
        End Get
        Set(ByVal value As Boolean)
            SetValue(IsCheckedProperty, value)
        End Set
    End Property
   
    Public Sub New()
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' WPF raises Checked only on the transition to checked, and the forwarded event carries
    ''' neither sender nor state.
    ''' </summary>
    Private Sub checkBox_Checked(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles checkBox.Checked
        RaiseEvent Checked()
    End Sub

End Class
End Namespace
