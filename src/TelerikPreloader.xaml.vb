Imports System.Windows.Controls

Namespace BrateNo
Partial Public Class TelerikPreloader
    Inherits UserControl

    ''' <summary>
    ''' InitializeComponent creates the masked text box, so its Telerik assembly loads here.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

End Class
End Namespace
