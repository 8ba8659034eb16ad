Namespace BrateNo
''' <summary>
''' Sub-report of rptFNRReceipts: one block per receipt of the "Receipts" table, with its totals, and
''' under it the receipt's items and payments as the parent's detail options ask.
''' </summary>
Public Class rptSubFNRReceiptItems

    Private mRow As Integer
    Private bShowMemo As Boolean
    Private bDoShading As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub rptSubFNRReceiptItems_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim bItems As Boolean = False
        Dim bPayments As Boolean = False
        Dim bDocInfo As Boolean = False

        mRow = 0
        If TypeOf ParentReport Is rptFNRReceipts Then
            With CType(ParentReport, rptFNRReceipts)
                bItems = .ShowDetail Or .ShowDocInfo Or .ShowItemAndPayment
                bPayments = .ShowPaymentDetail Or .ShowItemAndPayment
                bDocInfo = .ShowDocInfo
                bShowMemo = .ShowMemo
                bDoShading = .DoShading
            End With
        End If

        If bItems Then
            Dim oList As New rptSubFNRReceiptList
            ' Book, page and parties are only in the data of the "with document info" layout.
            oList.txtBook.Visible = bDocInfo
            oList.txtPage.Visible = bDocInfo
            oList.txtGrantor.Visible = bDocInfo
            oList.txtGrantee.Visible = bDocInfo
            oList.txtReturnTo.Visible = bDocInfo
            subItems.Report = oList
        Else
            subItems.Visible = False
        End If

        If bPayments Then
            subPayments.Report = New rptSubCustPayments
        Else
            subPayments.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim ds As DataSet = CType(DataSource, DataSet)
        Dim y As Single = 0.21875!

        If ds.Tables("Receipts").Rows.Count > mRow Then
            Dim row As DataRow = ds.Tables("Receipts").Rows(mRow)
            Dim sFilter As String = "ReceiptID = " & row("ReceiptID")

            lblVoid.Visible = Not IsDBNull(row("Void")) AndAlso CBool(row("Void"))
            lblMemo.Visible = bShowMemo And (row("Memo") & "") <> ""
            txtMemo.Visible = lblMemo.Visible
            lblVoid.Top = y
            lblMemo.Top = y
            txtMemo.Top = y
            If lblVoid.Visible Or lblMemo.Visible Then y = y + 0.1875!

            ' The item and payment rows are looked up by ReceiptID: the builder's relations are
            ' missing whenever an item belongs to a receipt that is not in this table.
            If subItems.Visible Then
                subItems.Top = y
                subItems.Report.DataSource = ds.Tables("Items").Select(sFilter)
                y = y + subItems.Height
            End If
            If subPayments.Visible Then
                ' rptSubCustPayments prints PaymentType and Amount; each payment line gives its total.
                Dim dtPayments As New DataTable
                dtPayments.Columns.Add("PaymentType")
                dtPayments.Columns.Add("Amount")
                For Each drPayment As DataRow In ds.Tables("PaymentInfo").Select(sFilter)
                    dtPayments.Rows.Add(drPayment("PaymentType"), drPayment("Total"))
                Next
                subPayments.Top = y
                subPayments.Report.DataSource = dtPayments
            End If
            mRow += 1
        End If

        ShadeRow(Detail, Line1, bDoShading, mRow)
    End Sub

End Class
End Namespace
