Namespace BrateNo
''' <summary>
''' Counts, pages and fees per receipt item or instrument, from the "Instruments" table of the
''' DataSet the caller binds, with their totals.
''' </summary>
Public Class rptFNRItemSummary

    Public CriteriaString As String
    Public DoShading As Boolean
    ''' <summary>
    ''' Set when the range found nothing: the report then says so above its (empty) list.
    ''' </summary>
    Public NoResults As Boolean
    Private mRow As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub rptFNRItemSummary_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        lblCountyName.Text = GetOption("county_name")
        lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
        lblCriteria.Text = CriteriaString
        ReportHeader.Visible = NoResults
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
