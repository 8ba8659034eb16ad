' Hides or shows the report's first group header when the report starts, following ShowHeader.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Namespace BrateNo
Public Class rptSubFNRRelated

    Private Sub rptSubFNRRelated_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        GroupHeader1.Visible = ShowHeader

    End Sub
End Class
End Namespace
