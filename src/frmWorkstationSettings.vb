' Lets the user edit the options stored for this workstation: display DPI, default zoom, five
' printer definitions, print-on-save and print-on-edit flags, receipt and POA layouts, login
' requirements and the blank page threshold. On load, the combo lists are filled first and
' LoadSettings runs last. This order is needed because LoadSettings maps stored receipt values
' back to names through mReceipts. Each printer button opens frmPrinter on the current definition
' and keeps the result only on OK. OK writes the options back through SetOptionByWorkstation,
' while Cancel closes without writing.
Imports DevExpress.XtraEditors.Controls

Namespace BrateNo
Public Class frmWorkstationSettings

    ''' <summary>
    ''' Filled by LoadReceipts with NameValuePair items: Name is shown in the combos and Value is
    ''' what gets stored. If GetReceiptList throws, this stays an empty collection, so stored
    ''' receipt values are shown unmapped.
    ''' </summary>
    Dim mReceipts As New Collection
    ''' <summary>
    ''' Each printer field holds the definition for one printer role. SetValue and GetValue convert
    ''' it to and from the stored option string, and a dialog OK replaces the field with the
    ''' dialog's PrinterDef.
    ''' </summary>
    Dim mDocLabelPrinter As New PrinterDefinition
    Dim mDocLabelPrinterSecondary As New PrinterDefinition
    Dim mReturnLabelPrinter As New PrinterDefinition
    Dim mReceiptPrinter As New PrinterDefinition
    Dim mEndorsementPrinter As New PrinterDefinition

    ''' <summary>
    ''' A receipt load failure is reported but the form still opens, and the settings are then read
    ''' with an empty receipt list.
    ''' </summary>
    Private Sub frmWorkstationSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadMonitorPresets()
        LoadZoomValues()

        Try
            LoadReceipts()
        Catch ex As Exception
            MessageBox.Show("Could not load receipts from resource folder.  Please check security permissions and try again." & Environment.NewLine & Environment.NewLine & ex.Message, "Error Loading Receipts", MessageBoxButtons.OK)
        End Try

        LoadSettings()
    End Sub

    Public Sub LoadZoomValues()
        cboDefaultZoom.Items.Add("Page Width")
        cboDefaultZoom.Items.Add("Whole Page")
        cboDefaultZoom.Items.Add("100%")
        cboDefaultZoom.Items.Add("75%")
        cboDefaultZoom.Items.Add("50%")
        cboDefaultZoom.Items.Add("25%")
        cboDefaultZoom.Items.Add("10%")
    End Sub

    Public Sub LoadSettings()
        Dim sSetting As String
        Dim nvp As NameValuePair

        sSetting = GetOptionByWorkstation("display_dpi")
        ' Val yields 0 for an empty or non-numeric setting, which leaves the trackbar at its
        ' designer value.
        If Val(sSetting) > 0 Then tbDPI.Value = Val(sSetting)

        sSetting = GetOptionByWorkstation("default_zoom")
        ' The stored text is shown as is, so a typed percentage that is not among the listed items
        ' still appears.
        cboDefaultZoom.Text = sSetting

        sSetting = GetOptionByWorkstation("doc_label_printer")
        ' An unset printer leaves the field's fresh definition in place and the text box blank.
        If sSetting <> "" Then
            mDocLabelPrinter.SetValue(sSetting)
            txtDocLabelPrinter.Text = mDocLabelPrinter.GetDisplayText()
        End If

        sSetting = GetOptionByWorkstation("doc_label_printer_secondary")
        If sSetting <> "" Then
            mDocLabelPrinterSecondary.SetValue(sSetting)
            txtSecondaryDocPrinter.Text = mDocLabelPrinterSecondary.GetDisplayText()
        End If

        sSetting = GetOptionByWorkstation("return_label_printer")
        If sSetting <> "" Then
            mReturnLabelPrinter.SetValue(sSetting)
            txtReturnLabelPrinter.Text = mReturnLabelPrinter.GetDisplayText()
        End If

        sSetting = GetOptionByWorkstation("receipt_printer")
        If sSetting <> "" Then
            mReceiptPrinter.SetValue(sSetting)
            txtReceiptPrinter.Text = mReceiptPrinter.GetDisplayText()
        End If

        sSetting = GetOptionByWorkstation("endorse_printer")
        If sSetting <> "" Then
            mEndorsementPrinter.SetValue(sSetting)
            txtEndorsementPrinter.Text = mEndorsementPrinter.GetDisplayText()
        End If

        ' These flags default to checked: only the exact text "no" clears them, so a missing
        ' option reads as on.
        chkPrintLabelOnSave.Checked = IIf(GetOptionByWorkstation("print_label_onnew") = "no", False, True)
        chkPrintLabelOnEdit.Checked = IIf(GetOptionByWorkstation("print_label_onedit") = "no", False, True)
        chkPrintReceiptOnSave.Checked = IIf(GetOptionByWorkstation("print_receipt_onnew") = "no", False, True)
        chkPrintReceiptOnEdit.Checked = IIf(GetOptionByWorkstation("print_receipt_onedit") = "no", False, True)
        chkPrintPOAOnSave.Checked = IIf(GetOptionByWorkstation("print_poa_onnew") = "no", False, True)

        ' The endorsement flag and the two login flags below default to off, because only the
        ' exact text "yes" checks them.
        chkEndorseChecks.Checked = IIf(GetOptionByWorkstation("print_endorsement") = "yes", True, False)

        sSetting = GetOptionByWorkstation("receipt_size")
        If sSetting <> "" Then
            ' "Continuous" and "Letter" are stored literally. Other sizes are stored as a receipt
            ' Value and turned back into its Name by a linear scan; with no match, the raw stored
            ' value is shown.
            If sSetting <> "Continuous" And sSetting <> "Letter" Then
                For Each nvp In mReceipts
                    If nvp.Value = sSetting Then
                        sSetting = nvp.Name
                        Exit For
                    End If
                Next
            End If
            cboReceiptSize.Text = sSetting
        End If

        ' POA types have no fixed entries, so every stored value goes through the same
        ' Value-to-Name scan.
        sSetting = GetOptionByWorkstation("poa_type")
        If sSetting <> "" Then
            For Each nvp In mReceipts
                If nvp.Value = sSetting Then
                    sSetting = nvp.Name
                    Exit For
                End If
            Next
            cboPOAType.Text = sSetting
        End If

        chkScan.Checked = IIf(GetOptionByWorkstation("require_login_batchscan") = "yes", True, False)
        chkReceipt.Checked = IIf(GetOptionByWorkstation("require_login_addreceipt") = "yes", True, False)

        sSetting = GetOptionByWorkstation("blank_page_threshold")
        If sSetting <> "" Then
            txtBlankPageThreshold.Text = sSetting
        Else
            ' Used when the option has never been saved.
            txtBlankPageThreshold.Text = "0.30"
        End If
    End Sub

    Public Sub SaveSettings()
        Dim sSetting As String
        Dim nvp As NameValuePair

        SetOptionByWorkstation("display_dpi", tbDPI.Value)
        SetOptionByWorkstation("default_zoom", cboDefaultZoom.Text)

        ' Every printer is written, including ones never chosen, using whatever GetValue returns
        ' for the untouched definition.
        SetOptionByWorkstation("doc_label_printer", mDocLabelPrinter.GetValue())
        SetOptionByWorkstation("doc_label_printer_secondary", mDocLabelPrinterSecondary.GetValue())
        SetOptionByWorkstation("return_label_printer", mReturnLabelPrinter.GetValue())
        SetOptionByWorkstation("receipt_printer", mReceiptPrinter.GetValue())
        SetOptionByWorkstation("endorse_printer", mEndorsementPrinter.GetValue())

        SetOptionByWorkstation("print_label_onnew", IIf(chkPrintLabelOnSave.Checked, "yes", "no"))
        SetOptionByWorkstation("print_label_onedit", IIf(chkPrintLabelOnEdit.Checked, "yes", "no"))
        SetOptionByWorkstation("print_receipt_onnew", IIf(chkPrintReceiptOnSave.Checked, "yes", "no"))
        SetOptionByWorkstation("print_receipt_onedit", IIf(chkPrintReceiptOnEdit.Checked, "yes", "no"))
        SetOptionByWorkstation("print_poa_onnew", IIf(chkPrintPOAOnSave.Checked, "yes", "no"))
        SetOptionByWorkstation("print_endorsement", IIf(chkEndorseChecks.Checked, "yes", "no"))

        sSetting = cboReceiptSize.Text
        ' An empty selection skips the write, leaving the previously stored receipt_size
        ' unchanged. The fixed names are stored literally, and other names are converted back to
        ' their Value.
        If sSetting <> "" Then
            If sSetting <> "Continuous" And sSetting <> "Letter" And mReceipts.Contains(sSetting) Then
                nvp = mReceipts.Item(sSetting)
                sSetting = nvp.Value
            End If
            SetOptionByWorkstation("receipt_size", sSetting)
        End If

        sSetting = cboPOAType.Text
        If sSetting <> "" Then
            ' Item with a string looks up by key, so this needs mReceipts to be keyed by receipt
            ' name. A name that is not a key is stored as it is shown.
            If mReceipts.Contains(sSetting) Then
                nvp = mReceipts.Item(sSetting)
                sSetting = nvp.Value
            End If
            SetOptionByWorkstation("poa_type", sSetting)
        End If

        SetOptionByWorkstation("require_login_batchscan", IIf(chkScan.Checked, "yes", "no"))
        SetOptionByWorkstation("require_login_addreceipt", IIf(chkReceipt.Checked, "yes", "no"))

        ' Written as typed text. The Validating handler has normally clamped and formatted it to
        ' two decimals already.
        sSetting = txtBlankPageThreshold.Text
        SetOptionByWorkstation("blank_page_threshold", sSetting)
    End Sub

    ''' <summary>
    ''' Builds the preset table of display text and viewable diagonal in inches. The rows with value
    ''' "0" ("- Select a preset" and "Custom") are ignored by the SelectedIndexChanged handler, so
    ''' picking them leaves the DPI alone.
    ''' </summary>
    Public Sub LoadMonitorPresets()
        Dim dt As New DataTable
        dt.Columns.Add("Monitor")
        dt.Columns.Add("ViewableSize")
        Dim dr As DataRow

        dr = dt.NewRow()
        dr("Monitor") = "- Select a preset"
        dr("ViewableSize") = "0"
        dt.Rows.Add(dr)

        dr = dt.NewRow()
        dr("Monitor") = "15"" CRT (14"" Viewable)"
        dr("ViewableSize") = "14"
        dt.Rows.Add(dr)

        dr = dt.NewRow()
        dr("Monitor") = "17"" CRT (16"" Viewable)"
        dr("ViewableSize") = "16"
        dt.Rows.Add(dr)

        dr = dt.NewRow()
        dr("Monitor") = "19"" CRT (18"" Viewable)"
        dr("ViewableSize") = "18"
        dt.Rows.Add(dr)

        dr = dt.NewRow()
        dr("Monitor") = "21"" CRT (20"" Viewable)"
        dr("ViewableSize") = "20"
        dt.Rows.Add(dr)

        dr = dt.NewRow()
        dr("Monitor") = "15"" LCD (15"" Viewable)"
        dr("ViewableSize") = "15"
        dt.Rows.Add(dr)

        dr = dt.NewRow()
        dr("Monitor") = "17"" LCD (17"" Viewable)"
        dr("ViewableSize") = "17"
        dt.Rows.Add(dr)

        dr = dt.NewRow()
        dr("Monitor") = "19"" LCD (19"" Viewable)"
        dr("ViewableSize") = "19"
        dt.Rows.Add(dr)

        dr = dt.NewRow()
        dr("Monitor") = "20"" LCD (20"" Viewable)"
        dr("ViewableSize") = "20"
        dt.Rows.Add(dr)

        dr = dt.NewRow()
        dr("Monitor") = "Custom"
        dr("ViewableSize") = "0"
        dt.Rows.Add(dr)

        cboMonitorPresets.DataSource = dt
        cboMonitorPresets.DisplayMember = "Monitor"
        cboMonitorPresets.ValueMember = "ViewableSize"
    End Sub

    Public Sub LoadReceipts()
        Dim nvp As NameValuePair

        ' Clearing first keeps repeated calls from duplicating entries. The fixed sizes come
        ' first, then each receipt name goes into both lists in collection order.
        cboReceiptSize.Items.Clear()
        cboPOAType.Items.Clear()

        mReceipts = GetReceiptList()
        cboReceiptSize.Items.Add("Continuous")
        cboReceiptSize.Items.Add("Letter")

        For Each nvp In mReceipts
            cboReceiptSize.Items.Add(nvp.Name)
            cboPOAType.Items.Add(nvp.Name)
        Next

    End Sub

    Private Sub tbDPI_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDPI.Scroll
        ' Marks a manual DPI change as custom. If that selects the Custom row, its 0 value keeps
        ' the preset handler from overwriting the DPI.
        cboMonitorPresets.Text = "Custom"
    End Sub

    Private Sub cboMonitorPresets_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMonitorPresets.SelectedIndexChanged
        ' Only a real diagonal triggers a recalculation. The new value is passed through
        ' tbDPI.Value, whose ValueChanged handler updates the label and ruler.
        If Val(cboMonitorPresets.SelectedValue.ToString()) > 0 Then
            Dim dpi As Double = CalculateDPI(Val(cboMonitorPresets.SelectedValue.ToString()))
            tbDPI.Value = dpi
        End If
    End Sub

    Private Sub tbDPI_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDPI.ValueChanged
        ' Runs on every value change, including those from LoadSettings and presets, so the label
        ' and ruler always match the trackbar.
        lblScreenDPI.Text = "DPI: " & tbDPI.Value
        dpiRuler.DPI = tbDPI.Value
    End Sub

    Private Sub txtDocLabelPrinter_ButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles txtDocLabelPrinter.ButtonClick
        ' Hands the current definition to the dialog. On OK the field is replaced and the text
        ' refreshed, while on cancel the field is kept as it was. A form shown with ShowDialog is
        ' not disposed on close, hence the explicit Dispose.
        Dim frmPrinter As New frmPrinter
        Dim lResult As DialogResult

        frmPrinter.PrinterDef = mDocLabelPrinter
        lResult = (frmPrinter.ShowDialog(Me))
        If lResult = Windows.Forms.DialogResult.OK Then
            mDocLabelPrinter = frmPrinter.PrinterDef
            txtDocLabelPrinter.Text = mDocLabelPrinter.GetDisplayText()
        Else
            'Cancel
        End If
        frmPrinter.Dispose()
    End Sub

    Private Sub txtSecondaryDocLabelPrinter_ButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles txtSecondaryDocPrinter.ButtonClick
        ' Same dialog pattern as the document label printer, for the secondary document printer.
        Dim frmPrinter As New frmPrinter
        Dim lResult As DialogResult

        frmPrinter.PrinterDef = mDocLabelPrinterSecondary
        lResult = (frmPrinter.ShowDialog(Me))
        If lResult = Windows.Forms.DialogResult.OK Then
            mDocLabelPrinterSecondary = frmPrinter.PrinterDef
            txtSecondaryDocPrinter.Text = mDocLabelPrinterSecondary.GetDisplayText()
        Else
            'Cancel
        End If
        frmPrinter.Dispose()
    End Sub

    Private Sub txtReceiptPrinter_ButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles txtReceiptPrinter.ButtonClick
        ' Same dialog pattern, for the receipt printer.
        Dim frmPrinter As New frmPrinter
        Dim lResult As DialogResult

        frmPrinter.PrinterDef = mReceiptPrinter
        lResult = (frmPrinter.ShowDialog(Me))
        If lResult = Windows.Forms.DialogResult.OK Then
            mReceiptPrinter = frmPrinter.PrinterDef
            txtReceiptPrinter.Text = mReceiptPrinter.GetDisplayText()
        Else
            'Cancel
        End If
        frmPrinter.Dispose()
    End Sub

    Private Sub txtReturnLabelPrinter_ButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles txtReturnLabelPrinter.ButtonClick
        ' Same dialog pattern, for the return label printer.
        Dim frmPrinter As New frmPrinter
        Dim lResult As DialogResult

        frmPrinter.PrinterDef = mReturnLabelPrinter
        lResult = (frmPrinter.ShowDialog(Me))
        If lResult = Windows.Forms.DialogResult.OK Then
            mReturnLabelPrinter = frmPrinter.PrinterDef
            txtReturnLabelPrinter.Text = mReturnLabelPrinter.GetDisplayText()
        Else
            'Cancel
        End If
        frmPrinter.Dispose()

    End Sub

    ''' <summary>
    ''' Divides the primary screen's diagonal in pixels by the diagonal in inches. The assignment to
    ''' a Long rounds the result. Example: 1920x1080 at 17 inches gives sqrt(4852800) ≈ 2202.9, and
    ''' 2202.9 / 17 ≈ 129.58, which rounds to 130.
    ''' </summary>
    Public Function CalculateDPI(ByVal dMonitorDiag As Double) As Double
        Dim dWidth As Long
        Dim dHeight As Long
        Dim dResult As Long

        dWidth = Screen.PrimaryScreen.Bounds.Width
        dHeight = Screen.PrimaryScreen.Bounds.Height
        dResult = Math.Sqrt(dWidth * dWidth + dHeight * dHeight) / dMonitorDiag
        Return dResult

    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Nothing is saved, so printers picked in the dialogs during this session are discarded.
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Settings are written before closing. Closing first would dispose the controls
        ' SaveSettings reads.
        SaveSettings()
        Me.Close()
    End Sub

    Private Sub cboDefaultZoom_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDefaultZoom.Leave
        Dim sValue As String
        Dim dValue As Integer

        ' Normalizes typed zoom values. Numeric text is rounded to an Integer, clamped to 10..500
        ' and given a "%" suffix, so "5" becomes "10%", "900" becomes "500%" and "150" becomes
        ' "150%". Non-numeric text is kept only if it matches a list item such as "Page Width";
        ' otherwise it is cleared.
        sValue = cboDefaultZoom.Text
        dValue = Val(sValue)
        If dValue > 0 Then
            dValue = Math.Max(dValue, 10)
            dValue = Math.Min(dValue, 500)
            sValue = dValue & "%"
            cboDefaultZoom.Text = sValue
        Else
            If cboDefaultZoom.SelectedIndex >= 0 Then
                Return
            Else
                cboDefaultZoom.Text = ""
            End If
        End If

    End Sub

    Private Sub txtBlankPageThreshold_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBlankPageThreshold.Validating
        Dim dValue As Decimal

        ' Clamps the threshold to 0..100 and formats it with two decimals, so "abc" becomes
        ' "0.00", ".3" becomes "0.30" and "150" becomes "100.00".
        dValue = Val(txtBlankPageThreshold.Text)
        If dValue > 100 Then
            dValue = 100
        ElseIf dValue < 0 Then
            dValue = 0
        End If
        txtBlankPageThreshold.Text = Format(dValue, "0.00")

    End Sub

    Private Sub txtEndorsementPrinter_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtEndorsementPrinter.ButtonClick
        ' Same dialog pattern as the other printers, for the endorsement printer.
        Dim frmPrinter As New frmPrinter
        Dim lResult As DialogResult

        frmPrinter.PrinterDef = mEndorsementPrinter
        lResult = (frmPrinter.ShowDialog(Me))
        If lResult = Windows.Forms.DialogResult.OK Then
            mEndorsementPrinter = frmPrinter.PrinterDef
            txtEndorsementPrinter.Text = mEndorsementPrinter.GetDisplayText()
        Else
            'Cancel
        End If
        frmPrinter.Dispose()
    End Sub
End Class
End Namespace
