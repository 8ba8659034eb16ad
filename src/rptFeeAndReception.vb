Imports DataDynamics.ActiveReports

Namespace BrateNo
''' <summary>
''' The fee and reception report on letter paper: one entry per row of the "Documents" table of the
''' DataSet the caller binds, with the parts the Show flags ask for taken from its child tables, and
''' the document, page and fee totals. The flags must be set before Run.
''' </summary>
Public Class rptFeeAndReception

    Public ShowAllParties As Boolean
    Public ShowLegals As Boolean
    Public ShowRelated As Boolean
    Public ShowNotes As Boolean
    Public ShowExtendedFields As Boolean
    Public ShowAssessorInfo As Boolean
    Public ShowCollateralInfo As Boolean
    Public ShowAddresses As Boolean
    Public ShowFullReturnTo As Boolean
    Public ShowDisclaimer As Boolean
    Public ShowClasses As Boolean
    Public ShowAcctBreakdown As Boolean
    Public DoShading As Boolean
    ''' <summary>
    ''' Set when the range found nothing: the report then says so instead of listing documents.
    ''' </summary>
    Public NoResults As Boolean
    Public CriteriaString As String

    Private mRow As Integer
    Private iDocCount As Integer
    Private iPageCount As Integer
    Private dFeeTotal As Decimal

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub rptFeeAndReception_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        lblCountyName.Text = GetOption("county_name")
        lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
        lblCriteria.Text = CriteriaString
        ReportHeader.Visible = NoResults
        mRow = 0
        iDocCount = 0
        iPageCount = 0
        dFeeTotal = 0

        If ShowFullReturnTo Then txtReturnTo.DataField = "FullReturnTo"

        ' With addresses, the PrimaryGrantor/PrimaryGrantee tables hold every party to list (all of
        ' them when ShowAllParties is set as well). Without, the first party prints from the
        ' document row and the Grantors/Grantees tables hold the others.
        If ShowAddresses Then
            subGrantorInfo.Report = New rptSubFNRPartyWithAddress
            subGranteeInfo.Report = New rptSubFNRPartyWithAddress
            subGrantorInfo.Visible = True
            subGranteeInfo.Visible = True
            txtGrantor.Visible = False
            txtGrantee.Visible = False
        ElseIf ShowAllParties Then
            subGrantors.Report = New rptSubFNRParty
            subGrantees.Report = New rptSubFNRParty
        End If

        If ShowLegals Then
            subLegals.Report = NewLegals(IIf(GetOption("legal_custom1_label") = "", "Custom1", GetOption("legal_custom1_label")),
                                         IIf(GetOption("legal_custom2_label") = "", "Custom2", GetOption("legal_custom2_label")),
                                         IIf(GetOption("legal_custom3_label") = "", "Custom3", GetOption("legal_custom3_label")))
        End If
        If ShowRelated Then
            Dim oRelTo As New rptSubFNRRelated
            oRelTo.SetTitle("Relates To:")
            subRelateTo.Report = oRelTo
            Dim oRelFrom As New rptSubFNRRelated
            oRelFrom.SetTitle("Relates From:")
            subRelateFrom.Report = oRelFrom
        End If
        If ShowAcctBreakdown Then subAcctBreakdown.Report = New rptSubFNRDocAccountBreakdown

        If GetOption("assessor_tab_label") <> "" Then lblAssessor.Text = GetOption("assessor_tab_label") & ":"

        If ShowDisclaimer Then
            txtDisclaimer.Text = GetOption("fnr_disclaimer")
            txtDisclaimer.Visible = txtDisclaimer.Text <> ""
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim ds As DataSet = CType(DataSource, DataSet)
        Dim rows() As DataRow
        Dim rowsFrom() As DataRow
        Dim y As Single = 0.40625!

        If ds.Tables("Documents").Rows.Count > mRow Then
            Dim row As DataRow = ds.Tables("Documents").Rows(mRow)
            iDocCount += 1
            iPageCount += Val(row("Pages") & "")
            dFeeTotal += Val(row("Fees") & "")

            If ShowAddresses Then
                subGrantorInfo.Report.DataSource = ChildRows(row, "DocPrimaryGrantor")
                subGranteeInfo.Report.DataSource = ChildRows(row, "DocPrimaryGrantee")
            ElseIf ShowAllParties Then
                rows = ChildRows(row, "DocGrantors")
                subGrantors.Report.DataSource = rows
                subGrantors.Visible = rows.Length > 0
                rows = ChildRows(row, "DocGrantees")
                subGrantees.Report.DataSource = rows
                subGrantees.Visible = rows.Length > 0
                If subGrantors.Visible Or subGrantees.Visible Then y = y + subGrantors.Height
            End If

            ' The optional parts are stacked one under the other, so that a part left out leaves no gap.
            rows = ChildRows(row, "DocLegals")
            If ShowLegals Then subLegals.Report.DataSource = rows
            y = PlaceRow(ShowLegals AndAlso rows.Length > 0, y, subLegals)

            rows = ChildRows(row, "DocRelateTo")
            rowsFrom = ChildRows(row, "DocRelateFrom")
            If ShowRelated Then
                subRelateTo.Report.DataSource = rows
                subRelateFrom.Report.DataSource = rowsFrom
            End If
            ' Relates To and Relates From share one row, side by side.
            PlaceRow(ShowRelated AndAlso rows.Length > 0, y, subRelateTo)
            PlaceRow(ShowRelated AndAlso rowsFrom.Length > 0, y, subRelateFrom)
            If subRelateTo.Visible Or subRelateFrom.Visible Then y = y + subRelateTo.Height

            y = PlaceRow(ShowNotes AndAlso (row("Notes") & "") <> "", y, lblNotes, txtNotes)
            y = PlaceRow(ShowAssessorInfo AndAlso (row("AssessorNumbers") & "") <> "", y, lblAssessor, txtAssessor)
            y = PlaceRow(ShowCollateralInfo AndAlso (row("Collateral") & "") <> "", y, lblCollateral, txtCollateral)
            y = PlaceRow(ShowClasses AndAlso (row("Classes") & "") <> "", y, lblClasses, txtClasses)

            ' RTF must be set before Text is read, because Text comes from the RTF content.
            rtfExtended.RTF = row("Extended") & ""
            y = PlaceRow(ShowExtendedFields AndAlso rtfExtended.Text.Trim <> "", y, rtfExtended)

            rows = ChildRows(row, "RevAcctBreakdown")
            If ShowAcctBreakdown Then subAcctBreakdown.Report.DataSource = rows
            y = PlaceRow(ShowAcctBreakdown AndAlso rows.Length > 0, y, subAcctBreakdown)

            mRow += 1
        End If

        ' mRow has already been advanced, so the first row is white and the second gray.
        ShadeRow(Detail, Line1, DoShading, mRow)
    End Sub

    ''' <summary>
    ''' The sub-report of a document's legals, with the captions of its custom fields.
    ''' </summary>
    Protected Overridable Function NewLegals(ByVal Custom1 As String, ByVal Custom2 As String, ByVal Custom3 As String) As ActiveReport
        Dim oLegals As New rptSubFNRLegals
        oLegals.SetCustom1Label(Custom1)
        oLegals.SetCustom2Label(Custom2)
        oLegals.SetCustom3Label(Custom3)
        Return oLegals
    End Function

    ''' <summary>
    ''' Shows or hides the controls of one row, puts them at y, and returns where the next row starts.
    ''' </summary>
    Private Function PlaceRow(ByVal Show As Boolean, ByVal y As Single, ByVal ParamArray Controls() As ARControl) As Single
        For Each c As ARControl In Controls
            c.Visible = Show
            c.Top = y
        Next
        If Show Then Return y + Controls(Controls.Length - 1).Height
        Return y
    End Function

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        txtTotalDocs.Text = iDocCount
        txtTotalPages.Text = iPageCount
        txtTotalFees.Value = dFeeTotal
    End Sub

    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text
    End Sub

End Class
End Namespace
