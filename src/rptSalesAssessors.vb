' Fills the report header from stored options and the caller-set criteria text, and attaches the
' party and legal subreports. On each detail band it gives the next Documents row's child rows to
' those subreports and shades alternate bands grey. mRow tracks which row the current band shows,
' so bands must format in row order.
Namespace BrateNo
Partial Public Class rptSalesAssessors

    Dim mRow As Integer = 0
    ''' <summary>
    ''' Must be set before the report starts, since ReportStart copies it into lblCriteria.
    ''' </summary>
    Public CriteriaString As String


    Private Sub PageFooter1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.BeforePrint
        Me.txtPageOf.Text = "Page " & Me.txtPage.Text & " of " & Me.txtPageCount.Text
    End Sub

    Private Sub rptSalesAssessors_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        lblCountyName.Text = GetOption("county_name")
        lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
        lblCriteria.Text = CriteriaString
        Me.subGrantors.Report = New rptSubParty
        Me.subGrantees.Report = New rptSubPartyWithAddress()
        Dim legaltext As String

        Dim oLegal As New rptSubFNRLegals
        Me.SubLegals.Report = oLegal

        legaltext = GetOption("legal_custom1_label")
        ' An empty option falls back to a default label; the same holds for the other two labels.
        If legaltext = "" Then legaltext = "Custom1"
        oLegal.SetCustom1Label(legaltext)
        legaltext = GetOption("legal_custom2_label")
        If legaltext = "" Then legaltext = "Custom2"
        oLegal.SetCustom2Label(legaltext)
        legaltext = GetOption("legal_custom3_label")
        If legaltext = "" Then legaltext = "Custom3"
        oLegal.SetCustom3Label(legaltext)

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

        ' Past the last row, the subreports keep the previous row's data.
        If CType(Me.DataSource, DataSet).Tables("Documents").Rows.Count > mRow Then
            Dim drow As DataRow = CType(Me.DataSource, DataSet).Tables("Documents").Rows(mRow)

            Me.subGrantors.Report.DataSource = drow.GetChildRows("AdditionalGrantors")
            Me.subGrantees.Report.DataSource = drow.GetChildRows("AdditionalGrantees")
            Me.SubLegals.Report.DataSource = drow.GetChildRows("SubLegals")
            mRow += 1
        End If
        ' Tested after the increment: the first band (mRow 1) is white, the second (mRow 2) is
        ' grey.
        If mRow / 2 = Int(mRow / 2) Then
            Me.Detail1.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Else
            Me.Detail1.BackColor = System.Drawing.Color.White
        End If
    End Sub
End Class
End Namespace
