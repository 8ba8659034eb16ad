Namespace BrateNo
''' <summary>
''' Fee lines of rptReceiptLetter: one row per receipt item, with the text already formatted by
''' rptReceiptLetter.GetReportData.
''' </summary>
Public Class rptSubReceiptItems

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

End Class
End Namespace
