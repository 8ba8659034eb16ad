' Builds and previews the fee and reception reports from this form's filter controls, in two
' modes: documents and receipts. btnPreview_Click checks the range fields and locks the form. It
' saves the current control state under a per-mode key and then sends control to one of four
' report routines, which bind data, copy the option check boxes onto a report object, run it and
' show it in an frmPreview window. The radDocument and radReceipt handlers read that saved state
' back when a mode is chosen, and SetControlStatus switches which options apply to each mode. The
' receipt filter helpers each return an SQL condition and add readable text to the shared
' sCriteria string, which the reports print as their criteria.
Option Explicit On 

Imports BrateNo.ABuilder

Namespace BrateNo
Partial Public Class frmFeeAndReceptionReport
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Merges rows that share both AccountNumber and Name into one row whose Total, POAApp and
    ''' RecPaid are the sums of the merged rows. For example, two input rows for account 100 / Smith
    ''' with Totals 5 and 7 come out as one row with Total 12. Every input row is compared with
    ''' every row already kept.
    ''' </summary>
    Public Function CombineAccountRows(ByVal tbl As DataTable) As DataTable

        Dim retTable As New DataTable()
        ' Clone copies only the schema, so the result starts empty but has the same columns and
        ' types as the input.
        retTable = tbl.Clone()

        For Each row As DataRow In tbl.Rows
            Dim bRowExists As Boolean = False

            For Each R2 As DataRow In retTable.Rows
                ' A row kept or read with a null AccountNumber or Name is never matched, so rows
                ' with those values are added as separate rows.
                If R2("AccountNumber") IsNot DBNull.Value And _
                   R2("Name") IsNot DBNull.Value And _
                   row("AccountNumber") IsNot DBNull.Value And _
                   row("Name") IsNot DBNull.Value Then
                    ' Kept rows with non-null keys are unique by AccountNumber and Name, so at
                    ' most one kept row matches here and each input row is counted once.
                    If R2("AccountNumber") = row("AccountNumber") And _
                       R2("Name") = row("Name") Then

                        ' The summed columns must hold values, because CDec on DBNull raises an
                        ' InvalidCastException.
                        R2("Total") = CDec(R2("Total")) + CDec(row("Total"))
                        R2("POAApp") = CDec(R2("POAApp")) + CDec(row("POAApp"))
                        R2("RecPaid") = CDec(R2("RecPaid")) + CDec(row("RecPaid"))
                        bRowExists = True
                    End If
                End If
            Next

            ' When nothing matched, only the five known columns are copied, and any other column
            ' in the new row stays null.
            If Not bRowExists Then
                Dim NewRow As DataRow = retTable.NewRow()
                NewRow("AccountNumber") = row("AccountNumber")
                NewRow("Name") = row("Name")
                NewRow("Total") = row("Total")
                NewRow("POAApp") = row("POAApp")
                NewRow("RecPaid") = row("RecPaid")
                retTable.Rows.Add(NewRow)
            End If

        Next
        Return retTable
    End Function

    ''' <summary>
    ''' Runs the report for the selected mode and then closes this form. The preview windows are
    ''' parented to this form's Owner, so they stay open after it closes.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        Me.Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor paint before the slower work begins.
        Application.DoEvents()

        Dim json As String

        ' Each end of the range needs either a date or a number, so a start date paired with an
        ' end document number passes this check. Mixed input like that is accepted here, and the
        ' report routines decide how to use it.
        If (txtDateStart.Text = "" And txtDocStart.Text = "") Or (txtDateEnd.Text = "" And txtDocEnd.Text = "") Then
            MsgBox("Please enter a number or date range")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The form stays locked from here to Close, so the options cannot change while a report is
        ' built.
        SetFormLockState(True)

        If radDocument.Checked Then
            ' The state is saved before the report runs, under the key that
            ' radDocument_CheckedChanged reads back next time.
            json = css.GetState
            SetOptionByUser("fnr_state_doc", CurrentUser.UserID, json)

            If radLetter.Checked = True Then
                DoDocReport(True)
            Else
                DoDocReportLegal(True)
            End If

        ElseIf radReceipt.Checked Then

            ' Receipt mode keeps its own saved state key, which radReceipt_CheckedChanged reads
            ' back, so the two modes do not overwrite each other's options.
            json = css.GetState
            SetOptionByUser("fnr_state_rec", CurrentUser.UserID, json)

            If radCheckSummary.Checked Then
                DoCheckSummaryReport(True)
            Else
                DoReceiptReport(True)
            End If

        End If

        Me.Cursor = Cursors.Default
        Application.DoEvents()

        Me.Close()

    End Sub

    ''' <summary>
    ''' Turns mode-specific controls on or off for the document or receipt mode. It is called from
    ''' both mode handlers, so it runs when either radio button changes.
    ''' </summary>
    Public Sub SetControlStatus()

        popBookTypes.Enabled = radDocument.Checked
        popClasses.Enabled = radDocument.Checked
        cboCashDrawers.Enabled = radReceipt.Checked
        ' The non-document filter applies only to the receipt item summary.
        chkNonDoc.Enabled = radReceipt.Checked And radItemSummary.Checked

        If radDocument.Checked Then
            gbDateRange.Text = "Record Date Range"
            gbNumberRange.Text = "Document Number Range"
            radCustom.Visible = True
            ' The document reports do not use totals-only, check summary, memo, detail options or
            ' accrual and cash basis. Accrual and cash are cleared as well as disabled, so a stale
            ' choice cannot reach a later receipt run.
            radTotalsOnly.Enabled = False
            radCheckSummary.Enabled = False
            chkMemo.Enabled = False
            Label10.ForeColor = Color.Silver
            cboDetailOptions.Enabled = False
            clbBookTypes.Enabled = True
            clbClasses.Enabled = True
            cboDepartments.Enabled = True
            radLegal.Enabled = True
            radAccrual.Enabled = False
            radAccrual.Checked = False
            radCash.Enabled = False
            radCash.Checked = False
            chkShowAllParties.Visible = True
            chkShowLegals.Visible = True
            chkShowNotes.Visible = True
            chkShowRelating.Visible = True
            chkShowExtended.Visible = True
            chkShowAssessorCollateral.Visible = True
            chkShowCollateral.Visible = True
            chkShowAddresses.Visible = True
            chkShowClasses.Visible = True


        ElseIf radReceipt.Checked Then
            gbDateRange.Text = "Receipt Date Range"
            gbNumberRange.Text = "Receipt Number Range"
            radCustom.Visible = False
            radTotalsOnly.Enabled = True
            radCheckSummary.Enabled = True
            ' Receipt reports have no legal-size layout, so radLegal is cleared. radLetter should
            ' be chosen as well, so that switching back to documents does not leave radLegal
            ' selected.
            radLegal.Checked = False
            radLegal.Enabled = False
            radAccrual.Enabled = False
            radCash.Enabled = False
            clbBookTypes.Enabled = False
            clbClasses.Enabled = False
            cboDepartments.Enabled = True
            cboCashDrawers.Enabled = True
            cboUsers.Enabled = True
            chkShowAllParties.Visible = False
            chkShowLegals.Visible = False
            chkShowNotes.Visible = False
            chkShowRelating.Visible = False
            chkShowExtended.Visible = False
            chkShowAssessorCollateral.Visible = False
            chkShowCollateral.Visible = False
            chkShowAddresses.Visible = False
            chkShowClasses.Visible = False

        End If

        ' Every mode change resets the layout to summary, and this fires radSummary_CheckedChanged
        ' when the value actually changes.
        radSummary.Checked = True

    End Sub

    ''' <summary>
    ''' Enables or disables every filter and option control together. btnPrint is disabled whether
    ''' Locked is True or False.
    ''' </summary>
    Public Sub SetFormLockState(ByVal Locked As Boolean)

        radDocument.Enabled = Not Locked
        radReceipt.Enabled = Not Locked
        txtDateStart.Enabled = Not Locked
        txtDateEnd.Enabled = Not Locked
        txtDocStart.Enabled = Not Locked
        txtDocEnd.Enabled = Not Locked
        popClasses.Enabled = Not Locked
        popBookTypes.Enabled = Not Locked
        cboDepartments.Enabled = Not Locked
        cboCashDrawers.Enabled = Not Locked
        cboUsers.Enabled = Not Locked
        radSummary.Enabled = Not Locked
        radDetail.Enabled = Not Locked
        radTotalsOnly.Enabled = Not Locked
        radCheckSummary.Enabled = Not Locked
        radItemSummary.Enabled = Not Locked
        chkNonDoc.Enabled = Not Locked
        radCustom.Enabled = Not Locked
        chkShowLegals.Enabled = Not Locked
        chkShowAllParties.Enabled = Not Locked
        chkShowRelating.Enabled = Not Locked
        chkShowNotes.Enabled = Not Locked
        chkShowExtended.Enabled = Not Locked
        chkShowAddresses.Enabled = Not Locked
        chkShowAssessorCollateral.Enabled = Not Locked
        chkShowCollateral.Enabled = Not Locked
        chkShowExtended.Enabled = Not Locked
        chkShowClasses.Enabled = Not Locked
        chkDisclaimer.Enabled = Not Locked
        chkMemo.Enabled = Not Locked
        Label10.Enabled = Not Locked
        cboDetailOptions.Enabled = Not Locked
        radLetter.Enabled = Not Locked
        radLegal.Enabled = Not Locked
        radShade.Enabled = Not Locked
        radLine.Enabled = Not Locked
        radAccrual.Enabled = Not Locked
        radCash.Enabled = Not Locked
        btnPrint.Enabled = False
        btnPreview.Enabled = Not Locked
        btnCancel.Enabled = Not Locked
        ' DoEvents repaints the controls right away, since the report work that follows runs on
        ' the UI thread.
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Fills the receipt detail options. DoReceiptReport compares cboDetailOptions.Text with these
    ''' exact strings, so renaming one here without changing it there drops that detail layout.
    ''' </summary>
    Public Sub LoadDetailOptions()

        Dim tbl As New DataTable
        tbl.Columns.Add("OptionName")
        Dim row As DataRow = tbl.NewRow
        row("OptionName") = "Receipt Item"
        tbl.Rows.Add(row)

        row = tbl.NewRow
        row("OptionName") = "Payment Info"
        tbl.Rows.Add(row)

        row = tbl.NewRow
        row("OptionName") = "Receipt Item and Payment Info"
        tbl.Rows.Add(row)

        row = tbl.NewRow
        row("OptionName") = "Receipt Item with Document Info"
        tbl.Rows.Add(row)

        cboDetailOptions.DataSource = tbl
        cboDetailOptions.DisplayMember = "OptionName"

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the checked book type values as one comma-separated text in popBookTypes. For example,
    ''' with A and B checked it shows "A, B".
    ''' </summary>
    Private Sub clbBookTypes_ItemCheck(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles clbBookTypes.ItemCheck
        Dim bookTypes As String
        For Each bt As DevExpress.XtraEditors.Controls.CheckedListBoxItem In clbBookTypes.CheckedItems
            ' bookTypes starts as Nothing, and VB treats Nothing as equal to "", so the first
            ' value is taken without a leading separator. With no items checked, the text is set
            ' to Nothing, which leaves it empty.
            If bookTypes = "" Then
                bookTypes = CType(bt.Value, String)
            Else
                bookTypes = bookTypes & ", " & bt.Value
            End If
        Next
        popBookTypes.Text = bookTypes
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the button being cleared as well as the one being checked, so the
    ''' saved state is applied only when this mode became checked.
    ''' </summary>
    Private Sub radDocument_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDocument.CheckedChanged
        SetControlStatus()
        Dim json As String = GetOptionByUser("fnr_state_doc", CurrentUser.UserID)
        ' An empty result means no state has been saved for this user yet, and the current control
        ' values are left as they are.
        If json <> "" And radDocument.Checked Then
            css.SetState(json)
        End If

    End Sub
    Private Sub radReceipt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radReceipt.CheckedChanged
        SetControlStatus()
        Dim json As String = GetOptionByUser("fnr_state_rec", CurrentUser.UserID)
        If json <> "" And radReceipt.Checked Then
            css.SetState(json)
        End If

    End Sub

    Private Sub txtDateStart_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateStart.Leave
        ' The entered date is normalized when focus leaves the field, before the report helpers
        ' parse it.
        txtDateStart.Text = AutoFormatDate(txtDateStart.Text)
    End Sub

    Private Sub txtDateEnd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateEnd.LostFocus
        txtDateEnd.Text = AutoFormatDate(txtDateEnd.Text)
    End Sub

    Private Sub radSummary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSummary.CheckedChanged
        ReportOptionsStatus()
    End Sub
    Private Sub radDetail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDetail.CheckedChanged
        ReportOptionsStatus()
    End Sub
    Private Sub radCustom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCustom.CheckedChanged
        ReportOptionsStatus()
    End Sub

    ''' <summary>
    ''' Builds the letter-size document report from the IDs that GetDocList returns, or the receipt
    ''' item summary when radItemSummary is selected. It shows a message and no preview when no
    ''' documents match.
    ''' </summary>
    Public Sub DoDocReport(ByVal Preview As Boolean)

        Dim r As New rptFeeAndReception
        Dim r2 As New rptFNRItemSummary
        Dim frmP As New frmPreview
        Dim ids As Collection = GetDocList()

        If ids.Count > 0 Then

            r.DataSource = GetDocReportData(ids)

            Debug.WriteLine("Binding...")

            r.DataMember = "Documents"

            r.ShowAllParties = chkShowAllParties.Checked
            r.ShowLegals = chkShowLegals.Checked
            r.ShowRelated = chkShowRelating.Checked
            r.ShowNotes = chkShowNotes.Checked
            r.ShowExtendedFields = chkShowExtended.Checked
            r.ShowAssessorInfo = chkShowAssessorCollateral.Checked
            r.ShowCollateralInfo = chkShowCollateral.Checked
            r.ShowAddresses = chkShowAddresses.Checked
            r.DoShading = radShade.Checked
            r.ShowDisclaimer = chkDisclaimer.Checked
            r.ShowClasses = chkShowClasses.Checked

            ' The item summary fetches the document data a second time and binds the Instruments
            ' table. The options already set on r are not used in this branch.
            If radItemSummary.Checked Then
                r2.CriteriaString = sCriteria
                r2.DataSource = GetDocReportData(ids)
                r2.DataMember = "Instruments"
                r2.DoShading = radShade.Checked
                r2.Run()
                Application.DoEvents()
                frmP.arView.Document = r2.Document
                frmP.Text = "Receipt Item Summary"
                frmP.MdiParent = Me.Owner
                frmP.Show()

            Else

                ' The full return-to block is shown for the detail and custom layouts only.
                If radCustom.Checked Or radDetail.Checked Then
                    r.ShowFullReturnTo = True
                Else
                    r.ShowFullReturnTo = False
                End If

                r.CriteriaString = sCriteria
                r.Run()
                Application.DoEvents()


                frmP.arView.Document = r.Document

                frmP.Text = "Fee and Reception Preview"
                frmP.MdiParent = Me.Owner
                frmP.Show()

            End If
        Else
            MessageBox.Show("No records found")
        End If

    End Sub

    ''' <summary>
    ''' The legal-size version of DoDocReport, with the same options and data but no item summary
    ''' branch.
    ''' </summary>
    Public Sub DoDocReportLegal(ByVal Preview As Boolean)

        Dim r As New rptFeeAndReceptionLglSize
        Dim frmP As New frmPreview
        Dim ids As Collection = GetDocList()

        If ids.Count > 0 Then

            r.DataSource = GetDocReportData(ids)
            r.DataMember = "Documents"

            r.ShowAllParties = chkShowAllParties.Checked
            r.ShowLegals = chkShowLegals.Checked
            r.ShowRelated = chkShowRelating.Checked
            r.ShowNotes = chkShowNotes.Checked
            r.ShowExtendedFields = chkShowExtended.Checked
            r.ShowAssessorInfo = chkShowAssessorCollateral.Checked
            r.ShowCollateralInfo = chkShowCollateral.Checked
            r.ShowAddresses = chkShowAddresses.Checked
            r.DoShading = radShade.Checked
            r.ShowDisclaimer = chkDisclaimer.Checked
            r.ShowClasses = chkShowClasses.Checked

            If radCustom.Checked Or radDetail.Checked Then
                r.ShowFullReturnTo = True
            Else
                r.ShowFullReturnTo = False
            End If

            r.CriteriaString = sCriteria
            r.Run()
            Application.DoEvents()


            frmP.arView.Document = r.Document
            frmP.Text = "Fee and Reception Preview"
            frmP.MdiParent = Me.Owner
            frmP.Show()

        Else
            MessageBox.Show("No records found")
        End If

    End Sub
    ''' <summary>
    ''' Builds the check summary through CheckSummaryBuilder. Unlike the document reports, it runs
    ''' without first checking whether any rows matched.
    ''' </summary>
    Public Sub DoCheckSummaryReport(ByVal preview As Boolean)

        Dim rpt As New rptCheckSummary
        Dim frm As New frmPreview
        Dim sb As New CheckSummaryBuilder

        'Set up the string-building operators
        sb.AddOperator(CheckStartDate())
        ' The order in which operators are added is the order in which each Check function appends
        ' to sCriteria. This gives text like "By Date: 1/1/2020 - 1/31/2020 Receipt Range: 5 - 9
        ' Drawer: Main".
        sb.AddOperator(CheckEndDate())
        sb.AddOperator(CheckStartReceiptNumber())
        sb.AddOperator(CheckEndReceiptNumber())
        sb.AddOperator(CheckDrawer())
        sb.AddOperator(CheckUser())

        ' The builder gets the report before GetCheckSummaries, and DataMember is set afterwards
        ' to the table that call is expected to provide.
        sb.Report = rpt
        sb.GetCheckSummaries()
        rpt.DataMember = "CheckSummary"

        rpt.CriteriaSelected = sCriteria

        rpt.DoShading = radShade.Checked

        rpt.Run()

        frm.arView.Document = rpt.Document
        frm.Text = "Check Summary"
        frm.MdiParent = Me.Owner
        frm.Show()

    End Sub

    ''' <summary>
    ''' Returns an SQL condition on the receipt date, or an empty string when the field is empty or
    ''' not a date. The date is parsed and written back as a current-culture short date.
    ''' </summary>
    Private Function CheckStartDate() As String
        Dim tval As String
        Dim dval As DateTime
        If txtDateStart.TextLength > 0 And DateTime.TryParse(txtDateStart.Text, dval) Then
            tval = DateTime.Parse(txtDateStart.Text).ToShortDateString
            sCriteria = sCriteria & "By Date: " & tval
            Return "(Receipts.ReceiptDateTime >= '" & tval & "')"
        End If
        Return String.Empty
    End Function

    Private Function CheckEndDate() As String
        Dim tval As String
        Dim dval As DateTime
        If txtDateEnd.TextLength > 0 And DateTime.TryParse(txtDateEnd.Text, dval) Then
            tval = DateTime.Parse(txtDateEnd.Text).ToShortDateString
            sCriteria = sCriteria & " - " & tval
            ' Adding 1 to a SQL Server datetime adds one day, so an end date of 1/31 compares
            ' against midnight on 2/1, and receipts at any time on 1/31 are included.
            Return "(Receipts.ReceiptDateTime <= CONVERT(DATETIME, '" & tval & "', 102)+ 1)"
        End If
        Return String.Empty
    End Function

    Private Function CheckStartReceiptNumber() As String
        Dim num As Long
        ' The number is parsed as a Long, so only digits reach the SQL. The criteria text shows
        ' the field as typed, so "007" appears as 007 while the SQL uses 7.
        If txtDocStart.TextLength > 0 And Long.TryParse(txtDocStart.Text, num) Then
            sCriteria = sCriteria & " Receipt Range: " & txtDocStart.Text
            Return "(Receipts.ReceiptNumber >= " & num.ToString() & ")"
        End If
        Return String.Empty
    End Function

    Private Function CheckEndReceiptNumber() As String
        Dim num As Long
        If txtDocEnd.TextLength > 0 And Long.TryParse(txtDocEnd.Text, num) Then
            sCriteria = sCriteria & " - " & txtDocEnd.Text
            Return "(Receipts.ReceiptNumber <= " & num.ToString() & ")"
        End If
        Return String.Empty
    End Function

    ''' <summary>
    ''' Index 0 of the drawer list is treated as no filter. Any other selection adds a condition on
    ''' that item's Value.
    ''' </summary>
    Private Function CheckDrawer() As String
        Dim val As NameValuePair = cboCashDrawers.SelectedItem
        If cboCashDrawers.SelectedIndex > 0 And val IsNot Nothing Then
            sCriteria = sCriteria & " Drawer: " & val.Name
            Return "(CashDrawers.CashDrawerID = " & val.Value & ")"
        End If
        Return String.Empty
    End Function

    Private Function CheckUser() As String
        Dim val As NameValuePair = cboUsers.SelectedItem
        ' As with drawers, the first user entry adds no filter.
        If cboUsers.SelectedIndex > 0 And val IsNot Nothing Then
            sCriteria = sCriteria & " User: " & val.Name
            Return "(Users.UserID = " & val.Value & ")"
        End If
        Return String.Empty
    End Function

    ''' <summary>
    ''' Builds the receipt report or the receipt item summary from one receipt data set.
    ''' </summary>
    Public Sub DoReceiptReport(ByVal Preview As Boolean)

        Dim r As New rptFNRReceipts
        Dim r2 As New rptFNRItemSummary
        Dim ds As DataSet
        Dim firstTable As New DataTable()
        Dim row As DataRow
        Dim frmP As New frmPreview

        ' The main report is bound to this one-row table, and the receipt data is passed
        ' separately through dsPrimary.
        firstTable.Columns.Add("Row")
        row = firstTable.NewRow()
        row("Row") = 1
        firstTable.Rows.Add(row)


        ds = GetReceiptReportData()

        If radItemSummary.Checked Then

            r2.DataSource = ds
            r2.DataMember = "Instruments"
            r2.DoShading = radShade.Checked
            ' The non-document note goes only into the printed criteria. Any filtering it implies
            ' has to come from GetReceiptReportData.
            If chkNonDoc.Checked Then sCriteria = sCriteria & "; Non-document items only."
            r2.CriteriaString = sCriteria
            r2.Run()

            Application.DoEvents()

            frmP.arView.Document = r2.Document
            frmP.Text = "Receipt Item Summary"
            frmP.MdiParent = Me.Owner
            frmP.Show()

        Else
            r.DataSource = firstTable
            r.dsPrimary = ds

            ' Each detail option sets its own set of display flags. A flag that an option does not
            ' set keeps the report's default, and when radDetail is not checked none of these
            ' blocks run.
            If radDetail.Checked And cboDetailOptions.Text = "Receipt Item" Then
                r.ShowDetail = True
                r.ShowDocInfo = False
                r.ShowPaymentDetail = False
            End If

            If radDetail.Checked And cboDetailOptions.Text = "Payment Info" Then
                r.ShowPaymentDetail = True
                r.ShowDetail = False
            End If

            If radDetail.Checked And cboDetailOptions.Text = "Receipt Item and Payment Info" Then
                r.ShowPaymentDetail = False
                r.ShowDetail = False
                r.ShowDocInfo = False
                r.ShowItemAndPayment = True
            End If

            If radDetail.Checked And cboDetailOptions.Text = "Receipt Item with Document Info" Then
                r.ShowDetail = False
                r.ShowDocInfo = True
                r.ShowPaymentDetail = False
            End If

            r.DoShading = radShade.Checked
            r.TotalsOnly = radTotalsOnly.Checked
            r.CriteriaString = sCriteria
            r.ShowDisclaimer = chkDisclaimer.Checked
            r.DoAccruals = radAccrual.Checked
            r.DoCashBased = radCash.Checked
            ' dTotalApplied is passed to the report as it stands when the report runs.
            r.dAppliedTotal = dTotalApplied
            r.ShowMemo = chkMemo.Checked


            r.Run()

            Application.DoEvents()
            frmP.arView.Document = r.Document

            frmP.Text = "Fee and Reception Receipts"
            frmP.MdiParent = Me.Owner
            frmP.Show()

        End If

    End Sub

End Class
End Namespace
