Namespace BrateNo
''' <summary>
''' The average working days from recording to return for each record date, by month, with the
''' totals of the range: iDocCount and iDays must be set before Run.
''' </summary>
Public Class rptTurnAroundTimeSummary

    Public CriteriaString As String
    Public DoShading As Boolean
    Public iDocCount As Integer
    Public iDays As Integer
    ''' <summary>
    ''' The page count of the finished document, including the pages the caller appends.
    ''' </summary>
    Public iPages As Integer

    Private mRow As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub rptTurnAroundTimeSummary_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        lblCountyName.Text = GetOption("county_name")
        lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
        lblCriteria.Text = CriteriaString
        mRow = 0
    End Sub

    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        mRow = 0
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        mRow += 1
        ShadeRow(Detail, Line1, DoShading, mRow)
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        txtTotalDocs.Text = iDocCount
        txtTotalDays.Text = iDays
        If iDocCount > 0 Then txtOverallAverage.Text = Format(iDays / iDocCount, "0.00")
    End Sub

    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text
    End Sub

End Class
End Namespace
