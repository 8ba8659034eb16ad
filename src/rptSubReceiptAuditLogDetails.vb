Namespace BrateNo
''' <summary>
''' Sub-report of rptReceiptAuditLog: the field changes logged for one receipt event (the child rows of
''' the "ReceiptEventDetails" relation).
''' </summary>
Public Class rptSubReceiptAuditLogDetails

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

End Class
End Namespace
