' User control header whose Caption text lives in a WPF dependency property, so XAML can set or
' bind it.
Imports System.Windows

Namespace BrateNo
Public Class eRecSectionHeader

    ''' <summary>
    ''' Registered as "Caption"; XAML binding calls GetValue/SetValue directly and skips the CLR
    ''' wrapper below.
    ''' </summary>
    Public Shared ReadOnly CaptionProperty As DependencyProperty = DependencyProperty.Register("Caption", GetType(String), GetType(eRecSectionHeader))

    Public Property Caption As String
        Get
            Return GetValue(CaptionProperty)
        End Get
        Set(value As String)
            SetValue(CaptionProperty, value)
        End Set
    End Property

    Public Sub New()

        InitializeComponent()

    End Sub

End Class
End Namespace
