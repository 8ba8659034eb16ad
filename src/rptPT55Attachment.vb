' Builds an ActiveReports PT55 attachment: report start sets the county text and creates three
' subreports, then each detail pass binds the next PT55Docs row's grantor, grantee and legal child
' rows to them.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Namespace BrateNo
Public Class rptPT55Attachment

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Index of the next PT55Docs row to bind; it advances once per detail pass that finds a row.
    ''' </summary>
    Private mRow As Integer = 0
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        '// Add any parties to the PT55 
        If CType(DataSource, DataSet).Tables("PT55Docs").Rows.Count > mRow Then
            Dim DRow As DataRow = CType(DataSource, DataSet).Tables("PT55Docs").Rows(mRow)
            Dim rows As DataRow() = DRow.GetChildRows("AttachedGrantors")

            subGrantors.Report.DataSource = rows
            ' Parties show only when there are two or more, so one grantor (1 > 1 is false) hides
            ' the subreport.
            If rows.Length > 1 Then
                subGrantors.Visible = True
            Else
                subGrantors.Visible = False
            End If

            rows = DRow.GetChildRows("AttachedGrantees")

            subGrantees.Report.DataSource = rows
            If rows.Length > 1 Then
                subGrantees.Visible = True
            Else
                subGrantees.Visible = False
            End If

            rows = DRow.GetChildRows("AttachedLegals")
            subLegals.Report.DataSource = rows
            ' Legals, unlike parties, show with a single row.
            If rows.Length > 0 Then
                subLegals.Visible = True
            Else
                subLegals.Visible = False
            End If
            mRow += 1

        End If

    End Sub

    Private Sub rptPT55Attachment_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        TextBox5.Text = GetOption("county_name")

        ' The subreports must exist before Detail1_Format assigns their DataSource.
        subGrantors.Report = New rptSubPT55Parties
        subGrantees.Report = New rptSubPT55Parties
        subLegals.Report = New rptSubPT55Legals

    End Sub


    Private Sub PageHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.BeforePrint
        ' With page 2 of 5 this yields "2 of 5".
        txtAttachments.Text = "" & txtPages.Text & " of " & txtPageCount.Text

    End Sub
End Class
End Namespace
