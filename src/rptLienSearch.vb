Imports DataDynamics.ActiveReports

Namespace BrateNo
''' <summary>
''' Lists the documents a lien search found (the "Documents" table of the DataSet the caller binds)
''' with all their grantors and grantees, their legals and the documents they relate to, and the lien
''' disclaimer from the options.
''' </summary>
Public Class rptLienSearch

    ''' <summary>
    ''' The party names searched for.
    ''' </summary>
    Public CriteriaString As String
    Public DateString As String
    ''' <summary>
    ''' Set when the search found nothing: the report then says so instead of listing documents.
    ''' </summary>
    Public NoResults As Boolean

    Private mRow As Integer
    Private iDocCount As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub rptLienSearch_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        lblCountyName.Text = GetOption("county_name")
        lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
        lblCriteria.Text = CriteriaString
        lblDates.Text = DateString
        ReportHeader.Visible = NoResults
        mRow = 0
        iDocCount = 0

        subGrantors.Report = New rptSubFNRParty
        subGrantees.Report = New rptSubFNRParty
        Dim oLegals As New rptSubFNRLegals
        oLegals.SetCustom1Label(IIf(GetOption("legal_custom1_label") = "", "Custom1", GetOption("legal_custom1_label")))
        oLegals.SetCustom2Label(IIf(GetOption("legal_custom2_label") = "", "Custom2", GetOption("legal_custom2_label")))
        oLegals.SetCustom3Label(IIf(GetOption("legal_custom3_label") = "", "Custom3", GetOption("legal_custom3_label")))
        subLegals.Report = oLegals
        Dim oRelTo As New rptSubFNRRelated
        oRelTo.SetTitle("Relates To:")
        subRelateTo.Report = oRelTo
        Dim oRelFrom As New rptSubFNRRelated
        oRelFrom.SetTitle("Relates From:")
        subRelateFrom.Report = oRelFrom

        txtDisclaimer.Text = GetOption("lien_disclaimer")
        txtDisclaimer.Visible = txtDisclaimer.Text <> ""
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim ds As DataSet = CType(DataSource, DataSet)
        Dim rows() As DataRow
        Dim rowsFrom() As DataRow
        Dim y As Single = 0.25!

        If ds.Tables("Documents").Rows.Count > mRow Then
            Dim row As DataRow = ds.Tables("Documents").Rows(mRow)
            iDocCount += 1

            ' PrimaryGrantor and PrimaryGrantee hold every party of each side.
            subGrantors.Report.DataSource = ChildRows(row, "DocPrimaryGrantor")
            subGrantees.Report.DataSource = ChildRows(row, "DocPrimaryGrantee")

            rows = ChildRows(row, "DocLegals")
            subLegals.Report.DataSource = rows
            subLegals.Visible = rows.Length > 0
            subLegals.Top = y
            If subLegals.Visible Then y = y + subLegals.Height

            rows = ChildRows(row, "DocRelateTo")
            rowsFrom = ChildRows(row, "DocRelateFrom")
            subRelateTo.Report.DataSource = rows
            subRelateFrom.Report.DataSource = rowsFrom
            subRelateTo.Visible = rows.Length > 0
            subRelateFrom.Visible = rowsFrom.Length > 0
            subRelateTo.Top = y
            subRelateFrom.Top = y

            mRow += 1
        End If
    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        txtTotalDocs.Text = iDocCount
    End Sub

    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text
    End Sub

End Class
End Namespace
