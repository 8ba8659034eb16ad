Namespace BrateNo
''' <summary>
''' Lists the sales (documents of instruments marked for the sales report) grouped by jurisdiction,
''' with the count and consideration of each jurisdiction and of the whole range. The caller binds the
''' rows, sorted by jurisdiction.
''' </summary>
Public Class rptSales

    Public CriteriaString As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub rptSales_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        lblCountyName.Text = GetOption("county_name")
        lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
        lblCriteria.Text = CriteriaString
    End Sub

    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text
    End Sub

End Class
End Namespace
