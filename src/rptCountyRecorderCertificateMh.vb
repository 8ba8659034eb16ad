' Copies county and clerk options plus the caller-set date, counts and monthly flag into a
' manufactured-home recorder certificate when the report starts; the public fields must be set
' before the report runs.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Namespace BrateNo
Public Class rptCountyRecorderCertificateMh

    Public dtRecordDate As DateTime
    Public iExemptCount As Integer
    Public iFullCount As Integer
    Public iScheduleACount As Integer
    Public iScheduleBxCount As Integer
    Public bMonthly As Boolean

    Private Sub rptCountyRecorderCertificateMh_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        'Recording offices information
        Dim strCountyName As String = GetOption("county_name")
        ' Removes every "County", so "Adams County" shows as "Adams " with its trailing space.
        Me.txtCounty.Text = strCountyName.Replace("County", "")
        txtClerk.Text = GetOption("clerk_name")

        If bMonthly Then
            Label3.Text = "Monthly Report Of The County Recorder - Manufactured Homes"
            Label5.Text = "for the Month of"
            txtMonth.Text = Format$(dtRecordDate, "MMMM")
        Else
            Label3.Text = "Report Of The County Recorder - Manufactured Homes"
            Label5.Text = "for the Date of"
            ' Non-monthly reports add the day, e.g. "March 5".
            txtMonth.Text = Format$(dtRecordDate, "MMMM d")
        End If
        ' Two-digit year only: 2024 prints as "24".
        txtYear.Text = Format$(dtRecordDate, "yy")

        ' The counts are converted implicitly to text.
        txtExempt.Text = iExemptCount
        txtFull.Text = iFullCount
        txtScheduleA.Text = iScheduleACount
        txtScheduleBx.Text = iScheduleBxCount

    End Sub

End Class
End Namespace
