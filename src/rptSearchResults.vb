' Lays out a search-results report in which each detail pass reads the next document row from the
' "Documents" table of the DataSet bound as DataSource. The report start handler runs first and
' uses the public Show flags to decide which party, legal and related subreports exist and which
' are visible. The detail handler binds each document's child rows to those subreports, hides
' empty sections and pulls the controls below them upward. It also keeps running document and page
' totals, which the group footer prints. The Show flags, CriteriaString, DoShading and sTitle must
' be set before the report runs, because both handlers read them.
Imports System.Drawing.Printing
Imports DataDynamics.ActiveReports.Toc
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Namespace BrateNo
Public Class rptSearchResults
    ''' <summary>
    ''' Zero-based index of the next "Documents" row. Only the detail handler advances it, and its
    ''' parity also drives the row shading.
    ''' </summary>
    Dim mRow As Integer = 0
    ''' <summary>
    ''' These flags are read both when the report starts and on every detail pass, so changing them
    ''' after the run begins would leave the layout and the data binding out of step.
    ''' </summary>
    Public ShowAllParties As Boolean
    Public ShowLegals As Boolean
    Public ShowRelated As Boolean
    Public ShowNotes As Boolean
    Public ShowFullReturnTo As Boolean
    Public ShowExtendedFields As Boolean
    Public ShowCollateralInfo As Boolean
    Public ShowAssessorInfo As Boolean
    Public ShowAddresses As Boolean
    ''' <summary>
    ''' Copied into the criteria label once, when the report starts.
    ''' </summary>
    Public CriteriaString As String

    ''' <summary>
    ''' When true, rows alternate between gray and white; when false, the separator line is shown
    ''' instead.
    ''' </summary>
    Public DoShading As Boolean
    Public sTitle As String = "Search Results Report"
    ''' <summary>
    ''' Running totals that grow once per bound document row and are written out in
    ''' GroupFooter1_Format.
    ''' </summary>
    Dim iDocCount As Integer
    Dim iPageCount As Integer

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' The guard stops the handler from indexing past the last row. When it fails, nothing is
        ' rebound and mRow stays the same, but shading is still applied.
        If CType(DataSource, DataSet).Tables("Documents").Rows.Count > mRow Then
            Dim oRow As DataRow = CType(DataSource, DataSet).Tables("Documents").Rows(mRow)
            Dim oColWidth As Double
            iDocCount = iDocCount + 1
            ' Appending "" turns a null Pages value into an empty string, which Val reads as 0. A
            ' value of "12" adds 12 to the total.
            iPageCount = iPageCount + Val(oRow.Item("Pages") & "")
            ' The party subreports bound here match the ones ReportStart created and left visible
            ' for the same pair of flags. The name-only subreports are bound only when all parties
            ' are shown.
            If ShowAllParties Then
                If ShowAddresses Then
                    Me.subGrantorInfo.Report.DataSource = oRow.GetChildRows("DocPrimaryGrantor")
                    Me.subGranteeInfo.Report.DataSource = oRow.GetChildRows("DocPrimaryGrantee")
                Else
                    Me.subGrantors.Report.DataSource = oRow.GetChildRows("DocGrantors")
                    Me.subGrantees.Report.DataSource = oRow.GetChildRows("DocGrantees")
                End If
            Else
                If ShowAddresses Then
                    Me.subGrantorInfo.Report.DataSource = oRow.GetChildRows("DocPrimaryGrantor")
                    Me.subGranteeInfo.Report.DataSource = oRow.GetChildRows("DocPrimaryGrantee")
                End If
            End If

            ' oColWidth is the amount the lower controls move up when the legals area is empty or
            ' turned off.
            If ShowLegals Then
                Dim oaData() As DataRow = oRow.GetChildRows("DocLegals")
                Me.subLegals.Report.DataSource = oaData
                If oaData.Length > 0 Then
                    Me.subLegals.Visible = True
                    oColWidth = 0
                Else
                    Me.subLegals.Visible = False
                    ' These offsets move the lower controls up over the empty space of the
                    ' hidden legals.
                    oColWidth = 0.125
                End If
            Else
                oColWidth = 0.125
            End If

            If ShowRelated Then
                Dim oaData As DataRow()
                oaData = oRow.GetChildRows("DocRelateTo")
                Me.subRelateTo.Report.DataSource = oaData
                If oaData.Length > 0 Then
                    Me.subRelateTo.Visible = True
                Else
                    Me.subRelateTo.Visible = False
                End If
                oaData = oRow.GetChildRows("DocRelateFrom")
                Me.subRelateFrom.Report.DataSource = oaData
                If oaData.Length > 0 Then
                    Me.subRelateFrom.Visible = True
                Else
                    Me.subRelateFrom.Visible = False
                End If
            End If
            Dim oExtendedColWidth As Double
            ' Visible here reflects what was set for this row, or by ReportStart when ShowRelated
            ' is off. In that case both related subreports are hidden, so the 0.125 shift applies.
            If Me.subRelateTo.Visible Or Me.subRelateFrom.Visible Then
                oExtendedColWidth = 0
            Else
                oExtendedColWidth = 0.125
            End If


            If ShowNotes Then
                Me.txtNotes.Visible = True
                Me.lblNotes.Visible = True
            Else
                Me.txtNotes.Visible = False
                Me.lblNotes.Visible = False
            End If

            Dim oAssessorColWidth As Double
            ' Appending "" makes a null AssessorNumbers value compare equal to an empty string, so
            ' the label is hidden.
            If ShowAssessorInfo And oRow.Item("AssessorNumbers") & "" <> "" Then
                Me.txtAssessor.Visible = True
                Me.lblAssessor.Visible = True
                oAssessorColWidth = 0
            Else
                Me.txtAssessor.Visible = False
                Me.lblAssessor.Visible = False
                oAssessorColWidth = 0.188
            End If
            Dim oCollateralColWidth As Double
            If ShowCollateralInfo And oRow.Item("Collateral") & "" <> "" Then
                Me.txtCollateral.Visible = True
                Me.lblCollateral.Visible = True
                oCollateralColWidth = 0
            Else
                Me.txtCollateral.Visible = False
                Me.lblCollateral.Visible = False
                oCollateralColWidth = 0.187
            End If

            ' The RTF is loaded before the check so that Text holds this row's plain text. An
            ' empty result hides the control even when ShowExtendedFields is on.
            Me.rtfExtended.RTF = oRow.Item("Extended") & ""
            If ShowExtendedFields And Me.rtfExtended.Text <> "" Then
                Me.rtfExtended.Visible = True
            Else
                Me.rtfExtended.Visible = False
            End If

            ' Each control subtracts the shifts of every hidden part above it. For example, with
            ' legals hidden, no related rows, no assessor and collateral shown, rtfExtended.Top =
            ' 1.125 - 0.125 - 0.125 - 0.188 - 0 = 0.687.
            Me.subRelateTo.Top = 0.625 - oColWidth
            Me.subRelateFrom.Top = 0.625 - oColWidth

            Me.txtAssessor.Top = 0.75 - oColWidth - oExtendedColWidth
            Me.lblAssessor.Top = 0.75 - oColWidth - oExtendedColWidth

            Me.txtCollateral.Top = 0.938 - oColWidth - oExtendedColWidth - oAssessorColWidth
            Me.lblCollateral.Top = 0.938 - oColWidth - oExtendedColWidth - oAssessorColWidth


            Me.rtfExtended.Top = 1.125 - oColWidth - oExtendedColWidth - oAssessorColWidth - oCollateralColWidth
            mRow = mRow + 1
        End If
        If DoShading Then
            ' The parity is tested after the increment. The first row gives mRow = 1 and is white,
            ' and the second gives 2 and is gray.
            If mRow / 2 = Int(mRow / 2) Then
                Me.Detail1.BackColor = Color.FromArgb(220, 220, 220)
            Else
                Me.Detail1.BackColor = Color.White
            End If
        Else
            Me.Line1.Visible = True
        End If
    End Sub

    Private Sub rptSearchResults_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' Header labels are filled once per run, and the date combines the long date with the
        ' short time.
        lblCountyName.Text = GetOption("county_name")
        lblDate.Text = Format(Now, "Long Date") & " " & _
                       (Format(Now, "Short Time"))
        lblCriteria.Text = CriteriaString
        Me.Label5.Text = Me.sTitle

        ' Four layouts result. With addresses, the address subreports are used and
        ' TextBox3/TextBox4 are hidden. Without addresses, TextBox3/TextBox4 are shown, and the
        ' name-only subreports are used only when all parties are requested.
        If ShowAllParties Then
            If ShowAddresses Then
                subGrantorInfo.Report = New rptSubPartyWithAddress
                subGranteeInfo.Report = New rptSubPartyWithAddress
                Me.subGrantors.Visible = False
                Me.subGrantees.Visible = False
                Me.TextBox3.Visible = False
                Me.TextBox4.Visible = False


            Else
                Me.TextBox4.Visible = True
                Me.TextBox3.Visible = True
                Me.subGrantorInfo.Visible = False
                Me.subGranteeInfo.Visible = False
                subGrantors.Report = New rptSubParty
                ' Both name-only subreports are placed at the same top, at 0.375.
                subGrantors.Top = 0.375
                subGrantees.Report = New rptSubParty
                subGrantees.Top = 0.375


            End If

        Else
            If ShowAddresses Then
                Me.subGrantorInfo.Visible = True
                Me.subGranteeInfo.Visible = True
                subGrantorInfo.Report = New rptSubPartyWithAddress


                subGranteeInfo.Report = New rptSubPartyWithAddress
                Me.TextBox3.Visible = False
                Me.TextBox4.Visible = False
            Else
                Me.TextBox3.Visible = True
                Me.TextBox4.Visible = True
                Me.subGranteeInfo.Visible = False
                Me.subGrantorInfo.Visible = False
            End If
            Me.subGrantors.Visible = False
            Me.subGrantees.Visible = False

        End If

        ' oLegals is only assigned when ShowLegals is true, and the label block below uses the
        ' same test, so it is never used while unassigned.
        Dim oLegals As rptSubFNRLegals
        If ShowLegals Then
            oLegals = New rptSubFNRLegals
            Me.subLegals.Report = oLegals
        Else
            Me.subLegals.Visible = False
        End If
        If ShowRelated Then
            Dim oRelTo As New rptSubFNRRelated
            oRelTo.SetTitle("Relates To:")
            Me.subRelateTo.Report = oRelTo
            Dim oRelFrom As New rptSubFNRRelated
            oRelFrom.SetTitle("Relates From:")
            Me.subRelateFrom.Report = oRelFrom
        Else
            Me.subRelateTo.Visible = False
            Me.subRelateFrom.Visible = False
        End If

        If ShowLegals Then
            ' Each custom legal label falls back to "Custom1", "Custom2" or "Custom3" when the
            ' option is empty.
            Dim sCustom1 As String = GetOption("legal_custom1_label")
            If sCustom1 = "" Then
                sCustom1 = "Custom1"
            End If
            oLegals.SetCustom1Label(sCustom1)
            Dim sCustom2 As String = GetOption("legal_custom2_label")
            If sCustom2 = "" Then
                sCustom2 = "Custom2"
            End If
            oLegals.SetCustom2Label(sCustom2)
            Dim sCustom3 As String = GetOption("legal_custom3_label")
            If sCustom3 = "" Then
                sCustom3 = "Custom3"
            End If
            oLegals.SetCustom3Label(sCustom3)
        End If


        ' An empty option gives "Assessor #:". Otherwise a colon is appended, so an option of
        ' "Parcel" becomes "Parcel:".
        Dim sTemp As String = GetOption("assessor_tab_label")
        If sTemp = "" Then
            sTemp = "Assessor #:"
        Else
            sTemp = sTemp & ":"
        End If
        lblAssessor.Text = sTemp
        ' Turning the flag off hides the extended text at the start, and the detail handler also
        ' hides it on every row.
        If ShowExtendedFields Then
        Else
            Me.rtfExtended.Visible = False
        End If
    End Sub

    Private Sub PageFooter1_AfterPrint( _
       ByVal sender As System.Object, _
       ByVal e As System.EventArgs) _
       Handles PageFooter1.AfterPrint
    End Sub

    Private Sub PageFooter1_BeforePrint(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter1.BeforePrint
        ' The text is built just before printing so that the page number and page count controls
        ' already hold their values, for example "Page 3 of 10".
        Me.txtPageOf.Text = "Page " & Me.txtPage.Text & " of " & Me.txtPageCount.Text
    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        ' The Integer totals are implicitly converted to text. They hold whatever the detail
        ' passes have added up before this footer is formatted.
        Me.txtTotalDocs.Text = iDocCount
        Me.txtTotalPages.Text = iPageCount
    End Sub

    Private Sub rtfExtended_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtfExtended.Disposed

    End Sub

    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        ' The disclaimer is only made visible and filled when the option is non-empty. Otherwise
        ' its designed visibility is left unchanged.
        If GetOption("locate_disclaimer") & "" <> "" Then
            Me.txtDisclaimer.Visible = True
            Me.txtDisclaimer.Text = GetOption("locate_disclaimer")
        End If
    End Sub
End Class
End Namespace
