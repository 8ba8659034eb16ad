' Builds a receipts summary report from a DataSet and settings that the caller fills in before the
' report runs. ReportStart binds four subreports to named tables, fills the summary boxes from the
' single Totals row, and hides sections according to the flags. With TotalsOnly set, the receipts
' and POAs sections are hidden, ReportEnd removes the first two rendered pages, and the footer
' subtracts two from both the page number and the page count so that numbering starts at one.
Namespace BrateNo
Public Class rptFNRReceipts

    ''' <summary>
    ''' dsPrimary must hold the tables Receipts, POAs, PaymentTypeTotals, AccountTotals and Totals,
    ''' because ReportStart looks each one up by name.
    ''' </summary>
    Public dsPrimary As DataSet
    Public ShowDetail As Boolean
    Public ShowPaymentDetail As Boolean
    Public ShowMemo As Boolean
    Public TotalsOnly As Boolean
    Public CriteriaString As String
    Public DoShading As Boolean
    Public ShowDocInfo As Boolean
    Public ShowItemAndPayment As Boolean
    Public DoAccruals As Boolean
    Public DoAccrualDetail As Boolean
    Public DoCashBased As Boolean
    ''' <summary>
    ''' dAppliedTotal is supplied by the caller; the report shows it as the applied amount and
    ''' subtracts it from the posted total to get the unposted amount.
    ''' </summary>
    Public dAppliedTotal As Decimal

    Public ShowDisclaimer As Boolean


    Private Sub rptFNRReceipts_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        If TotalsOnly Then
            ' The same index is removed twice, because after the first removal the second page
            ' moves to index 0.
            Document.Pages.RemoveAt(0)
            Document.Pages.RemoveAt(0)
        End If
    End Sub

    Private Sub rptFNRReceipts_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        lblCountyName.Text = GetOption("county_name")
        lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
        lblCriteria.Text = CriteriaString

        subItems.Report = New rptSubFNRReceiptItems
        subItems.Report.DataSource = dsPrimary
        subItems.Report.DataMember = "Receipts"

        subPOAs.Report = New rptSubFNRReceiptPOAs
        subPOAs.Report.DataSource = dsPrimary
        subPOAs.Report.DataMember = "POAs"

        ' The POA section is hidden and pbReceipts disabled only when there are no POAs and the
        ' full report is being printed; in totals-only mode that section is hidden further down.
        If dsPrimary.Tables("POAs").Rows.Count = 0 And Me.TotalsOnly = False Then
            lblPOAs.Visible = False
            linePOAs.Visible = False
            subPOAs.Visible = False
            pbReceipts.Enabled = False
        End If

        subPayTypeTotals.Report = New rptSubFNRPayTypeTotals
        subPayTypeTotals.Report.DataSource = dsPrimary
        subPayTypeTotals.Report.DataMember = "PaymentTypeTotals"

        ' DoCashBased only chooses which subreport type renders AccountTotals, since both branches
        ' use the same position and width.
        If Me.DoCashBased Then
            subAccountTotals.Report = New rptSubFNRAccountAccruals
            subAccountTotals.Left = 1.35
            subAccountTotals.Width = 7.4
        Else
            subAccountTotals.Report = New rptSubFNRAccountTotals
            subAccountTotals.Left = 1.35
            subAccountTotals.Width = 7.4
        End If
        subAccountTotals.Report.DataSource = dsPrimary
        subAccountTotals.Report.DataMember = "AccountTotals"

        'handle totals
        Dim dtTotals As DataTable = dsPrimary.Tables("Totals")
        ' Only the first Totals row is read, so an empty Totals table throws an exception here.
        Dim drTotals As DataRow = dtTotals.Rows(0)

        Dim dDocPaid As Double = CDbl(drTotals("DocPaid"))
        Dim dDocCharged As Double = CDbl(drTotals("DocCharged"))
        Dim dDocDebited As Decimal = CDec(drTotals("DocDebited"))

        Dim dNonDocPaid As Double = CDbl(drTotals("NonDocPaid"))
        Dim dNonDocCharged As Double = CDbl(drTotals("NonDocCharged"))
        Dim dNonDocDebited As Decimal = CDec(drTotals("NonDocDebited"))

        Dim dTotalPosted As Double = CDbl(drTotals("TotalPosted"))
        Dim dTotalRefunded As Decimal = CDec(drTotals("TotalRefunded"))

        ' For example, TotalPosted 500 and TotalRefunded 50 give a net posted amount of 550.
        Dim dNetPosted As Decimal = Val(drTotals("TotalPosted")) + Val(drTotals("TotalRefunded"))

        txtDocPaid.Value = dDocPaid
        txtDocCharged.Value = dDocCharged
        txtDocDebited.Value = dDocDebited
        txtDocTotal.Value = dDocPaid + dDocCharged + dDocDebited

        txtNonDocPaid.Value = dNonDocPaid
        txtNonDocCharged.Value = dNonDocCharged
        txtNonDocDebited.Value = dNonDocDebited
        txtNonDocTotal.Value = dNonDocPaid + dNonDocCharged + dNonDocDebited

        txtSubPaid.Value = dDocPaid + dNonDocPaid
        txtSubCharged.Value = dDocCharged + dNonDocCharged
        txtSubDebited.Value = dDocDebited + dNonDocDebited
        ' Each total adds paid, charged and debited, so document values 100, 20 and 5 with
        ' non-document values 40, 0 and 0 give 125, 40 and a subtotal of 165.
        txtSubTotal.Value = dDocPaid + dDocCharged + dDocDebited + dNonDocPaid + dNonDocCharged + dNonDocDebited

        txtPosted.Value = dNetPosted
        txtRefund.Value = dTotalRefunded
        ' For example, 1000 posted with 750 applied leaves 250 unposted.
        txtUnposted.Value = dTotalPosted - dAppliedTotal

        txtPaidTotal.Value = dDocPaid + dNonDocPaid + dTotalPosted + dTotalRefunded
        txtApplied.Value = dAppliedTotal

        If TotalsOnly = True Then
            lblReceipts.Visible = False
            subItems.Visible = False
            lblPOAs.Visible = False
            subPOAs.Visible = False
            lineReceipts.Visible = False
            linePOAs.Visible = False
        End If


        If ShowDisclaimer Then
            txtDisclaimer.Text = GetOption("fnr_disclaimer")
        Else
            txtDisclaimer.Visible = False
        End If

    End Sub

    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint

        If Me.TotalsOnly Then
            ' Because ReportEnd drops two pages, page 3 of 5 is printed as "Page 1 of 3".
            txtPageOf.Text = "Page " & Val(txtPage.Text) - 2 & " of " & Val(txtPageCount.Text) - 2
        Else
            txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text
        End If

    End Sub

End Class
End Namespace
