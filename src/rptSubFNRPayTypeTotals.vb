Namespace BrateNo
''' <summary>
''' Sub-report of rptFNRReceipts: the totals by payment type from the "PaymentTypeTotals" table.
''' </summary>
Public Class rptSubFNRPayTypeTotals

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

End Class
End Namespace
