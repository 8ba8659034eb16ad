Namespace BrateNo
''' <summary>
''' Sub-report of rptFNRReceipts: the customer account activity (POA and ROA receipts) of the "POAs"
''' table with the amounts posted, applied and refunded, and under each the items paid from it and
''' its payments as the parent's detail options ask.
''' </summary>
Public Class rptSubFNRReceiptPOAs

    Private mRow As Integer
    Private bDoShading As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub rptSubFNRReceiptPOAs_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim bItems As Boolean = False
        Dim bPayments As Boolean = False

        mRow = 0
        If TypeOf ParentReport Is rptFNRReceipts Then
            With CType(ParentReport, rptFNRReceipts)
                bItems = .ShowDetail Or .ShowDocInfo Or .ShowItemAndPayment
                bPayments = .ShowPaymentDetail Or .ShowItemAndPayment
                bDoShading = .DoShading
            End With
        End If

        If bItems Then
            subItems.Report = New rptSubFNRReceiptPOAList
        Else
            subItems.Visible = False
        End If
        If bPayments Then
            subPayments.Report = New rptSubCustPOAPayments
        Else
            subPayments.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim ds As DataSet = CType(DataSource, DataSet)
        Dim y As Single = 0.1875!

        If ds.Tables("POAs").Rows.Count > mRow Then
            Dim row As DataRow = ds.Tables("POAs").Rows(mRow)
            Dim sFilter As String = "ReceiptID = " & row("ReceiptID")

            If subItems.Visible Then
                subItems.Top = y
                subItems.Report.DataSource = ds.Tables("POAItems").Select(sFilter)
                y = y + subItems.Height
            End If
            If subPayments.Visible Then
                subPayments.Top = y
                subPayments.Report.DataSource = ds.Tables("POAPayments").Select(sFilter)
            End If
            mRow += 1
        End If

        ShadeRow(Detail, Line1, bDoShading, mRow)
    End Sub

End Class
End Namespace
