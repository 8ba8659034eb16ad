' Keeps a header caption and mirrors it into the lblContent label each time Caption is set.
Option Explicit On
Option Strict On

Namespace BrateNo
Public Class OptionHeader

    Private _Text As String
    <System.ComponentModel.Browsable(True)> _
    Public Property Caption As String
        Get
            Return _Text
        End Get
        Set(ByVal value As String)
            _Text = value
            Me.lblContent.Text = _Text
        End Set
    End Property


End Class
End Namespace
