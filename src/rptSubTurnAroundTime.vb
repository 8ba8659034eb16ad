Namespace BrateNo
''' <summary>
''' Lists the documents of the range that have not been returned yet, with their count. It runs as a
''' report of its own, and its pages follow those of rptTurnAroundTime.
''' </summary>
Public Class rptSubTurnAroundTime

    Public CriteriaString As String
    Public DoShading As Boolean

    Private mRow As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub rptSubTurnAroundTime_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        lblCountyName.Text = GetOption("county_name")
        lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
        lblCriteria.Text = CriteriaString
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
