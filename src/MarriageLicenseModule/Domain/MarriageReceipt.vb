Namespace MarriageLicenseModule.Domain
    ''' <summary>
    ''' The return address of the receipt the licence was paid on (Receipts).
    ''' </summary>
    <Serializable()> _
    Public Class MarriageReceipt
        Public Property ReceiptId As Integer
        Public Property ReceiptNumber As String = String.Empty
        Public Property ReturnName As String = String.Empty
        Public Property ReturnAddress1 As String = String.Empty
        Public Property ReturnAddress2 As String = String.Empty
        Public Property ReturnCity As String = String.Empty
        Public Property ReturnState As String = String.Empty
        Public Property ReturnZip As String = String.Empty
    End Class
End Namespace
