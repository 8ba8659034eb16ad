Namespace BrateNo
''' <summary>
''' Sub-report of rptFNRReceipts: the accrual totals by account from the "AccountTotals" table. The
''' paid, debited and charged columns show only for the accrual-detail run, which fills them.
''' </summary>
Public Class rptSubFNRAccountTotals

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub rptSubFNRAccountTotals_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim bDetail As Boolean = False
        If TypeOf ParentReport Is rptFNRReceipts Then bDetail = CType(ParentReport, rptFNRReceipts).DoAccrualDetail
        For Each c As DataDynamics.ActiveReports.ARControl In New DataDynamics.ActiveReports.ARControl() {lblPaid, lblDebited, lblCharged, txtPaid, txtDebited, txtCharged, txtTotalPaid, txtTotalDebited, txtTotalCharged}
            c.Visible = bDetail
        Next
    End Sub

End Class
End Namespace
