Namespace BrateNo
''' <summary>
''' Lists the pay orders (receipt items of the instrument named by the pay_order_inst option) with
''' their count and total. The caller binds the rows.
''' </summary>
Public Class rptPayOrders

    Public CriteriaString As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub rptPayOrders_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim sPayOrderName As String = GetPayOrderInstrumentName(Val(GetOption("pay_order_inst") & ""))

        ' The title follows the menu caption, e.g. "Warrant Report" when the option names that
        ' instrument.
        If sPayOrderName <> "" Then lblTitle.Text = Trim(sPayOrderName) & " Report"
        lblCountyName.Text = GetOption("county_name")
        lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
        lblCriteria.Text = CriteriaString
    End Sub

    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text
    End Sub

End Class
End Namespace
