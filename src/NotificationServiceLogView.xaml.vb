Imports System.Windows.Controls

Namespace BrateNo
''' <summary>
''' Interaction logic for NotificationServiceLogView.xaml
''' </summary>
Partial Public Class NotificationServiceLogView
    Inherits UserControl


    ''' <summary>
    ''' InitializeComponent loads the XAML; the named controls are Nothing until it has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()


    End Sub


End Class
End Namespace
