Namespace BrateNo
''' <summary>
''' Payment lines of rptReceiptLetter: the payment or refund type and its total.
''' </summary>
Public Class rptSubReceiptPayments

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

End Class
End Namespace
