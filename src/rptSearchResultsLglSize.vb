' Builds an ActiveReports search-results listing from a DataSet whose "Documents" table supplies
' one detail band per row. ReportStart runs first: it fills the header from options and attaches
' subreports for parties, legals and related documents according to the Show flags, which callers
' must set before the run. Detail1_Format then steps through the Documents rows with the mRow
' cursor. For each row it binds that row's child relations to the subreports, hides empty blocks
' and moves later controls up to close the gap. It also keeps document and page totals, which
' GroupFooter1_Format prints.
Imports DataDynamics.ActiveReports.Document
Imports DataDynamics.ActiveReports

Namespace BrateNo
Public Class rptSearchResultsLglSize
    ''' <summary>
    ''' Index of the next Documents row to bind. It advances only in Detail1_Format, and its parity
    ''' also drives the alternate-row shading.
    ''' </summary>
    Dim mRow As Integer = 0

    Public ShowAllParties As Boolean
    Public ShowLegals As Boolean
    Public ShowRelated As Boolean
    Public ShowNotes As Boolean
    Public ShowFullReturnTo As Boolean
    Public ShowExtendedFields As Boolean
    Public ShowCollateralInfo As Boolean
    Public ShowAssessorInfo As Boolean
    Public ShowAddresses As Boolean
    Public CriteriaString As String
    Public DoShading As Boolean
    Public sTitle As String = "Search Results Report"
    ''' <summary>
    ''' Running totals added to once per bound detail and read by GroupFooter1_Format.
    ''' </summary>
    Private iDocCount As Integer
    Private iPageCount As Integer

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

        ' Once mRow reaches the row count, nothing is rebound and the controls keep their last
        ' values, but the shading step below still runs.
        If CType(DataSource, DataSet).Tables("Documents").Rows.Count > mRow Then

            ' Each offset is the height in inches reclaimed when its block is hidden, and zero
            ' when the block is shown.
            Dim dLegalsOffset, dRelatedOffset, dAssessorOffset, dCollateralOffset As Double

            With CType(DataSource, DataSet).Tables("Documents").Rows(mRow)
                iDocCount = iDocCount + 1
                ' Appending "" turns DBNull into an empty string, and Val returns 0 for empty or
                ' non-numeric text, so a missing page count adds nothing; "12" adds 12.
                iPageCount += Val(.Item("Pages") & "")

                ' When addresses are shown, only the primary grantor and grantee relations are
                ' bound, whatever ShowAllParties says. The plain party lists are bound only for
                ' all parties without addresses, which matches the subreport types ReportStart
                ' created.
                If ShowAllParties Then
                    If ShowAddresses Then
                        subGrantorInfo.Report.DataSource = .GetChildRows("DocPrimaryGrantor")
                        subGranteeInfo.Report.DataSource = .GetChildRows("DocPrimaryGrantee")
                    Else
                        subGrantors.Report.DataSource = .GetChildRows("DocGrantors")
                        subGrantees.Report.DataSource = .GetChildRows("DocGrantees")
                    End If
                Else
                    If ShowAddresses Then
                        subGrantorInfo.Report.DataSource = .GetChildRows("DocPrimaryGrantor")
                        subGranteeInfo.Report.DataSource = .GetChildRows("DocPrimaryGrantee")
                    End If
                End If

                Dim aChildRows() As DataRow
                If ShowLegals Then
                    aChildRows = .GetChildRows("DocLegals")
                    subLegals.Report.DataSource = aChildRows
                    If aChildRows.Length > 0 Then
                        subLegals.Visible = True
                        dLegalsOffset = 0.0#
                    Else
                        subLegals.Visible = False
                        dLegalsOffset = 0.125#
                    End If
                Else
                    dLegalsOffset = 0.125#
                End If

                If ShowRelated Then
                    aChildRows = .GetChildRows("DocRelateTo")
                    subRelateTo.Report.DataSource = aChildRows
                    If aChildRows.Length > 0 Then subRelateTo.Visible = True Else subRelateTo.Visible = False
                    aChildRows = .GetChildRows("DocRelateFrom")
                    subRelateFrom.Report.DataSource = aChildRows
                    If aChildRows.Length > 0 Then subRelateFrom.Visible = True Else subRelateFrom.Visible = False
                End If

                ' When ShowRelated is off, ReportStart already hid both subreports, so this takes
                ' the 0.125 branch.
                If subRelateTo.Visible Or subRelateFrom.Visible Then
                    dRelatedOffset = 0.0#
                Else
                    dRelatedOffset = 0.125#
                End If

                ' VB's And does not short-circuit, so the AssessorNumbers column is read even when
                ' ShowAssessorInfo is False, and the column must exist in the table.
                If ShowAssessorInfo And .Item("AssessorNumbers") & "" <> "" Then
                    txtAssessor.Visible = True
                    lblAssessor.Visible = True
                    dAssessorOffset = 0.0
                Else
                    txtAssessor.Visible = False
                    lblAssessor.Visible = False
                    dAssessorOffset = 0.188

                End If

                If ShowCollateralInfo And .Item("Collateral") & "" <> "" Then
                    txtCollateral.Visible = True
                    lblCollateral.Visible = True
                    dCollateralOffset = 0.0
                Else
                    txtCollateral.Visible = False
                    lblCollateral.Visible = False
                    dCollateralOffset = 0.187
                End If

                ' The RTF is loaded before the test so that Text gives its plain content; a value
                ' that holds only formatting counts as empty.
                rtfExtended.RTF = .Item("Extended") & ""
                If ShowExtendedFields And rtfExtended.Text <> "" Then
                    rtfExtended.Visible = True
                Else
                    rtfExtended.Visible = False

                End If

                ' Each top is its design position minus the offsets of the blocks above it. For
                ' example, with empty legals (0.125), related shown (0) and assessor hidden
                ' (0.188), collateral sits at 0.938 - 0.125 - 0 - 0.188 = 0.625.
                subRelateTo.Top = 0.625 - dLegalsOffset
                subRelateFrom.Top = 0.625 - dLegalsOffset
                txtAssessor.Top = 0.75 - dLegalsOffset - dRelatedOffset
                lblAssessor.Top = 0.75 - dLegalsOffset - dRelatedOffset
                txtCollateral.Top = 0.938 - dLegalsOffset - dRelatedOffset - dAssessorOffset
                lblCollateral.Top = 0.938 - dLegalsOffset - dRelatedOffset - dAssessorOffset
                rtfExtended.Top = 1.125 - dLegalsOffset - dRelatedOffset - dAssessorOffset - dCollateralOffset

                ' The cursor advances after binding, so the shading test sees a 1-based count: the
                ' first row (mRow 1) is white and the second is gray.
                mRow = mRow + 1

            End With
        End If

        If DoShading Then
            ' True exactly when mRow is even.
            If mRow / 2 = Int(mRow / 2) Then
                'Shade every other line
                Detail1.BackColor = Color.FromArgb(220, 220, 220)
            Else
                Detail1.BackColor = Color.White
            End If
        Else
            ' Without shading, the separator line is shown instead.
            Line1.Visible = True
        End If

    End Sub

    Private Sub rptSearchResultsLglSize_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        Dim sTabLabel As String
        ' Lgls stays Nothing unless ShowLegals is set, and the label block below is guarded by the
        ' same flag.
        Dim Lgls As rptSubFNRLegalsLglSize = Nothing

        lblCountyNameLgl.Text = GetOption("county_name")
        lblDateLgl.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
        lblCriteriaLgl.Text = CriteriaString
        Label5Lgl.Text = sTitle

        ' Picks which party controls are used: address subreports, plain party lists, or the
        ' TextBox3/TextBox4 pair. Whatever is not picked is hidden, so Detail1_Format binds only
        ' visible subreports.
        If ShowAllParties Then
            If ShowAddresses Then
                subGrantorInfo.Report = New rptSubPartyWithAddress()
                subGranteeInfo.Report = New rptSubPartyWithAddress()
                subGrantors.Visible = False
                subGrantees.Visible = False
                TextBox3.Visible = False
                TextBox4.Visible = False
            Else
                TextBox4.Visible = True
                TextBox3.Visible = True

                subGrantorInfo.Visible = False
                subGranteeInfo.Visible = False

                subGrantors.Report = New rptSubParty()
                subGrantors.Top = 0.375

                subGrantees.Report = New rptSubParty()
                subGrantees.Top = 0.375

            End If
        Else
            If ShowAddresses Then
                subGrantorInfo.Visible = True
                subGranteeInfo.Visible = True
                subGrantorInfo.Report = New rptSubPartyWithAddress()
                subGranteeInfo.Report = New rptSubPartyWithAddress()
                TextBox3.Visible = False
                TextBox4.Visible = False
            Else
                TextBox3.Visible = True
                TextBox4.Visible = True
                subGranteeInfo.Visible = False
                subGrantorInfo.Visible = False
            End If
            subGrantors.Visible = False
            subGrantees.Visible = False
        End If

        If ShowLegals Then
            Lgls = New rptSubFNRLegalsLglSize
            subLegals.Report = Lgls
            'set up the names of the three legal fields
        Else
            subLegals.Visible = False
        End If

        If ShowRelated Then
            Dim Related As New rptSubFNRRelated
            Related.SetTitle("Relates To:")
            subRelateTo.Report = Related
            ' A second instance is created so each subreport keeps its own title.
            Related = New rptSubFNRRelated
            Related.SetTitle("Relates From:")
            subRelateFrom.Report = Related
        Else
            subRelateTo.Visible = False
            subRelateFrom.Visible = False
        End If
        ' A blank option falls back to the generic names Custom1, Custom2 and Custom3.
        If ShowLegals Then
            sTabLabel = GetOption("legal_custom1_label")
            If sTabLabel = "" Then sTabLabel = "Custom1"
            Lgls.SetCustom1Label(sTabLabel)
            sTabLabel = GetOption("legal_custom2_label")
            If sTabLabel = "" Then sTabLabel = "Custom2"
            Lgls.SetCustom2Label(sTabLabel)
            sTabLabel = GetOption("legal_custom3_label")
            If sTabLabel = "" Then sTabLabel = "Custom3"
            Lgls.SetCustom3Label(sTabLabel)

        End If

        sTabLabel = GetOption("assessor_tab_label")
        ' An option of "Parcel" becomes "Parcel:", and a blank option gives "Assessor #:".
        If sTabLabel = "" Then sTabLabel = "Assessor #:" Else sTabLabel = sTabLabel & ":"
        lblAssessor.Text = sTabLabel

        If Not ShowExtendedFields Then
            rtfExtended.Visible = False
        End If
    End Sub

    Private Sub PageFooter1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.BeforePrint
        ' Joins the two page-number controls into a single "Page n of m" line.
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text
    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        ' The totals cover every detail formatted before this footer.
        txtTotalDocs.Text = iDocCount
        txtTotalPages.Text = iPageCount
    End Sub

    Private Sub rtfExtended_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtfExtended.Disposed

    End Sub

    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

        ' The disclaimer is shown only when the option is non-empty; otherwise txtDisclaimer keeps
        ' its design-time visibility.
        If modMain.GetOption("locate_disclaimer") & "" <> "" Then
            txtDisclaimer.Visible = True
            txtDisclaimer.Text = GetOption("locate_disclaimer")

        End If
    End Sub

End Class
End Namespace
