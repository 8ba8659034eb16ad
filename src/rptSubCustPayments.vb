' Attaches a handler to this class's own ActiveReports ReportStart event.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Namespace BrateNo
Public Class rptSubCustPayments

    ''' <summary>
    ''' The body is empty, so starting the report runs no extra code here.
    ''' </summary>
    Private Sub rptSubCustPayments_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

    End Sub

End Class
End Namespace
