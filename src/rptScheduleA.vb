' ActiveReports report class whose only active logic sets the page header's county text box each
' time that header prints.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Namespace BrateNo
Public Class rptScheduleA

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub

    Private Sub rptScheduleA_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

    End Sub

    Private Sub PageHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.BeforePrint
        ' Joins the county_name and office_name option values with one space, reading both again
        ' through GetOption on every page header.
        txtCounty.Text = GetOption("county_name") & " " & GetOption("office_name")
    End Sub
End Class
End Namespace
