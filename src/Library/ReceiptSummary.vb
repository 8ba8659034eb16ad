Namespace BrateNo.DataAccess
''' <summary>
''' One customer's line of the charge summary (rptReceiptCharges binds CustomerName, Charged,
''' TotalDebited and TotalPosted).
''' </summary>
Public Class ReceiptSummary

    Public Property CustomerName As String
    Public Property CustomerID As Integer
    Public Property Charged As Decimal
    Public Property TotalDebited As Decimal
    Public Property TotalPosted As Decimal
    ''' <summary>
    ''' The latest receipt date of the customer's receipts in the summary.
    ''' </summary>
    Public Property ReceiptDate As Date?

End Class
End Namespace
