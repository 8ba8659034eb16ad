' Defines an ActiveReports report class whose constructor calls InitializeComponent to set it up.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Namespace BrateNo
Public Class rptSubFNRReceiptList
    Inherits ActiveReport

    Public Sub New()
        ' The base ActiveReport is constructed before InitializeComponent runs.
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub rptSubFNRReceiptList_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

    End Sub

End Class
End Namespace
