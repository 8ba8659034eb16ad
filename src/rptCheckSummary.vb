Namespace BrateNo
''' <summary>
''' Lists the check payments of the selected receipts with their count and total. CheckSummaryBuilder
''' sets DataSource to its list of rows before the report runs.
''' </summary>
Public Class rptCheckSummary

    Public CriteriaSelected As String
    Public DoShading As Boolean
    Private mRow As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub rptCheckSummary_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        lblCountyName.Text = GetOption("county_name")
        lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
        lblCriteria.Text = CriteriaSelected
        mRow = 0
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        mRow += 1
        ShadeRow(Detail, Line1, DoShading, mRow)
    End Sub

    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text
    End Sub

End Class
End Namespace
