Namespace BrateNo
''' <summary>
''' Lists the returned documents of the range with the working days from recording to return, and the
''' document count and average days. The caller binds the "Documents" table.
''' </summary>
Public Class rptTurnAroundTime

    Public CriteriaString As String
    Public DoShading As Boolean

    Private mRow As Integer
    Private iDocCount As Integer
    Private iTotalDays As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub rptTurnAroundTime_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        lblCountyName.Text = GetOption("county_name")
        lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
        lblCriteria.Text = CriteriaString
        mRow = 0
        iDocCount = 0
        iTotalDays = 0
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        mRow += 1
        iDocCount += 1
        iTotalDays += Val(txtDays.Text)
        ShadeRow(Detail, Line1, DoShading, mRow)
    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        txtTotalDocs.Text = iDocCount
        ' For example, 3 documents taking 2, 3 and 7 working days average 4.00.
        If iDocCount > 0 Then txtAverageDays.Text = Format(iTotalDays / iDocCount, "0.00")
    End Sub

    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text
    End Sub

End Class
End Namespace
