' Builds a receipt audit log report. At report start it fills the header labels, attaches the
' details subreport and picks date formats from an option. Each detail band then binds the next
' EventLogs row and passes that row's child ReceiptEventDetails rows to the subreport. mRow is the
' shared cursor, so rows bind in table order.
Namespace BrateNo
Public Class rptReceiptAuditLog
    ''' <summary>
    ''' Index of the next EventLogs row to bind, advanced once per formatted detail band.
    ''' </summary>
    Private mRow As Integer = 0
    Public CriteriaString As String
    Public DoShading As Boolean
    Private Sub PageFooter1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.BeforePrint
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text
    End Sub

    Private Sub rptReceiptAuditLog_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        lblCountyName.Text = GetOption("county_name")
        lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
        lblCriteria.Text = CriteriaString
        SubDetails.Report = New rptSubReceiptAuditLogDetails
        ' Any value other than exactly "yes" gives the format without seconds.
        If GetOption("use_long_time_format") = "yes" Then
            txtRecDate.OutputFormat = "M/d/yyyy h:mm:ss tt"
            txtCreateDate.OutputFormat = "M/d/yyyy h:mm:ss tt"
            txtEventDate.OutputFormat = "M/d/yyyy h:mm:ss tt"
        Else
            txtRecDate.OutputFormat = "M/d/yyyy h:mm tt"
            txtCreateDate.OutputFormat = "M/d/yyyy h:mm tt"
            txtEventDate.OutputFormat = "M/d/yyyy h:mm tt"
        End If
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Dim row As DataRow

        ' Once mRow reaches the row count, nothing in the band is changed.
        If CType(DataSource, DataSet).Tables("EventLogs").Rows.Count > mRow Then

            row = CType(DataSource, DataSet).Tables("EventLogs").Rows(mRow)

            ' Appending "" turns DBNull into an empty string, so null and blank memos both hide
            ' the memo and move the subreport up into its space.
            If row("Memo") & "" = "" Then
                lblMemo.Visible = False
                txtMemo.Visible = False
                SubDetails.Top = 0.208!
            Else
                lblMemo.Visible = True
                txtMemo.Visible = True
                SubDetails.Top = 0.396!
            End If

            SubDetails.Report.DataSource = row.GetChildRows("ReceiptEventDetails")
            mRow = mRow + 1

            If DoShading Then


                ' mRow is already incremented, so the first row (mRow 1) is white and the second
                ' (mRow 2) grey; shading replaces the separator line.
                If (mRow / 2) = Int(mRow / 2) Then
                    Detail1.BackColor = System.Drawing.Color.FromArgb(220, 220, 220)
                Else
                    Detail1.BackColor = Color.White
                End If

                Line1.Visible = False

            Else
                Line1.Visible = True
            End If

        End If
    End Sub
End Class
End Namespace
