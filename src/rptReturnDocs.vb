' Switches the report between a grouped and an ungrouped layout using bGroup, a public flag the
' caller sets, together with CriteriaString. Detail and group-header formatting read the flag to
' show either the group-level return field or the per-row one. The page header stamps the current
' date and time, the criteria text and the two options, and the footer builds the page text.
Imports DataDynamics.ActiveReports
Namespace BrateNo
Public Class rptReturnDocs

    Public bGroup As Boolean
    Public CriteriaString As String

    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format
        If bGroup Then
            gf2.Visible = True
            txtGroupReturnTo.Visible = True
            txtReturnTo.Visible = False
        Else
            gf2.Visible = False
            txtGroupReturnTo.Visible = False
            txtReturnTo.Visible = True
        End If
    End Sub

    Private Sub gf2_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gf2.Format
        ' When TextBox1 holds 1 the label is singular; any other value makes it plural.
        If TextBox1.Text = 1 Then
            TextBox2.Text = "Document"
        Else
            TextBox2.Text = "Documents"
        End If
    End Sub

    Private Sub gh2_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gh2.Format
        If bGroup Then
            gh2.Visible = True
        Else
            gh2.Visible = False
        End If
    End Sub

    Private Sub PageHeader1_BeforePrint(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader1.BeforePrint
        lblDate.Text = Now.ToLongDateString & " " & Now.ToShortTimeString
        lblCriteria.Text = CriteriaString
        lblCounty.Text = GetOption("county_name") & " " & GetOption("Office_name")

    End Sub

    Private Sub PageHeader1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader1.Format
    End Sub

    Private Sub PageFooter1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.BeforePrint
        ' Builds text such as "Page 2 of 5" from the two page fields.
        txtPageOf.Text = "Page " & TxtPage.Text & " of " & txtPageCount.Text
    End Sub


End Class
End Namespace
