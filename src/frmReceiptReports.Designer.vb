Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReceiptReports
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.bwProcessing = New System.ComponentModel.BackgroundWorker()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.gbRecordSep = New System.Windows.Forms.GroupBox()
        Me.radLine = New System.Windows.Forms.RadioButton()
        Me.radShade = New System.Windows.Forms.RadioButton()
        Me.gbBreakdown = New System.Windows.Forms.GroupBox()
        Me.radAccrualDetail = New System.Windows.Forms.RadioButton()
        Me.radCash = New System.Windows.Forms.RadioButton()
        Me.radAccrual = New System.Windows.Forms.RadioButton()
        Me.grpOptions = New System.Windows.Forms.GroupBox()
        Me.cboDetailOptions = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkMemo = New System.Windows.Forms.CheckBox()
        Me.chkDisclaimer = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cboCashDrawers = New System.Windows.Forms.ComboBox()
        Me.cboUsers = New System.Windows.Forms.ComboBox()
        Me.cboDepartments = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.gbNumberRange = New System.Windows.Forms.GroupBox()
        Me.txtDocEnd = New System.Windows.Forms.TextBox()
        Me.txtDocStart = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.gbDateRange = New System.Windows.Forms.GroupBox()
        Me.txtStartTime = New System.Windows.Forms.TextBox()
        Me.txtEndTime = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDateEnd = New System.Windows.Forms.TextBox()
        Me.txtDateStart = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbFormat = New System.Windows.Forms.GroupBox()
        Me.radChargeSummary = New System.Windows.Forms.RadioButton()
        Me.radAccountBreakdown = New System.Windows.Forms.RadioButton()
        Me.radCheckSummary = New System.Windows.Forms.RadioButton()
        Me.radItemSummary = New System.Windows.Forms.RadioButton()
        Me.chkNonDoc = New System.Windows.Forms.CheckBox()
        Me.radTotalsOnly = New System.Windows.Forms.RadioButton()
        Me.radDetail = New System.Windows.Forms.RadioButton()
        Me.radSummary = New System.Windows.Forms.RadioButton()
        Me.gbSort = New System.Windows.Forms.GroupBox()
        Me.radDate = New System.Windows.Forms.RadioButton()
        Me.radNumber = New System.Windows.Forms.RadioButton()
        Me.gbRecordSep.SuspendLayout()
        Me.gbBreakdown.SuspendLayout()
        Me.grpOptions.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.gbNumberRange.SuspendLayout()
        Me.gbDateRange.SuspendLayout()
        Me.gbFormat.SuspendLayout()
        Me.gbSort.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Enabled = False
        Me.btnPrint.Location = New System.Drawing.Point(285, 473)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(70, 23)
        Me.btnPrint.TabIndex = 2
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        Me.btnPrint.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(437, 473)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(70, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreview.Location = New System.Drawing.Point(361, 473)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(70, 23)
        Me.btnPreview.TabIndex = 8
        Me.btnPreview.Text = "Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'gbRecordSep
        '
        Me.gbRecordSep.Controls.Add(Me.radLine)
        Me.gbRecordSep.Controls.Add(Me.radShade)
        Me.gbRecordSep.Location = New System.Drawing.Point(270, 281)
        Me.gbRecordSep.Name = "gbRecordSep"
        Me.gbRecordSep.Size = New System.Drawing.Size(239, 78)
        Me.gbRecordSep.TabIndex = 6
        Me.gbRecordSep.TabStop = False
        Me.gbRecordSep.Text = "Record Separation"
        '
        'radLine
        '
        Me.radLine.AutoSize = True
        Me.radLine.Location = New System.Drawing.Point(20, 47)
        Me.radLine.Name = "radLine"
        Me.radLine.Size = New System.Drawing.Size(45, 17)
        Me.radLine.TabIndex = 1
        Me.radLine.TabStop = True
        Me.radLine.Text = "Line"
        Me.radLine.UseVisualStyleBackColor = True
        '
        'radShade
        '
        Me.radShade.AutoSize = True
        Me.radShade.Checked = True
        Me.radShade.Location = New System.Drawing.Point(20, 24)
        Me.radShade.Name = "radShade"
        Me.radShade.Size = New System.Drawing.Size(64, 17)
        Me.radShade.TabIndex = 0
        Me.radShade.TabStop = True
        Me.radShade.Text = "Shading"
        Me.radShade.UseVisualStyleBackColor = True
        '
        'gbBreakdown
        '
        Me.gbBreakdown.Controls.Add(Me.radAccrualDetail)
        Me.gbBreakdown.Controls.Add(Me.radCash)
        Me.gbBreakdown.Controls.Add(Me.radAccrual)
        Me.gbBreakdown.Location = New System.Drawing.Point(268, 365)
        Me.gbBreakdown.Name = "gbBreakdown"
        Me.gbBreakdown.Size = New System.Drawing.Size(239, 102)
        Me.gbBreakdown.TabIndex = 7
        Me.gbBreakdown.TabStop = False
        Me.gbBreakdown.Text = "Revenue Account Breakdown"
        '
        'radAccrualDetail
        '
        Me.radAccrualDetail.AutoSize = True
        Me.radAccrualDetail.Location = New System.Drawing.Point(22, 68)
        Me.radAccrualDetail.Name = "radAccrualDetail"
        Me.radAccrualDetail.Size = New System.Drawing.Size(123, 17)
        Me.radAccrualDetail.TabIndex = 2
        Me.radAccrualDetail.TabStop = True
        Me.radAccrualDetail.Text = "Accrual-based Detail"
        Me.radAccrualDetail.UseVisualStyleBackColor = True
        '
        'radCash
        '
        Me.radCash.AutoSize = True
        Me.radCash.Location = New System.Drawing.Point(22, 45)
        Me.radCash.Name = "radCash"
        Me.radCash.Size = New System.Drawing.Size(81, 17)
        Me.radCash.TabIndex = 1
        Me.radCash.Text = "Cash-based"
        Me.radCash.UseVisualStyleBackColor = True
        '
        'radAccrual
        '
        Me.radAccrual.AutoSize = True
        Me.radAccrual.Location = New System.Drawing.Point(22, 22)
        Me.radAccrual.Name = "radAccrual"
        Me.radAccrual.Size = New System.Drawing.Size(93, 17)
        Me.radAccrual.TabIndex = 0
        Me.radAccrual.Text = "Accrual-based"
        Me.radAccrual.UseVisualStyleBackColor = True
        '
        'grpOptions
        '
        Me.grpOptions.Controls.Add(Me.cboDetailOptions)
        Me.grpOptions.Controls.Add(Me.Label10)
        Me.grpOptions.Controls.Add(Me.chkMemo)
        Me.grpOptions.Controls.Add(Me.chkDisclaimer)
        Me.grpOptions.Location = New System.Drawing.Point(12, 313)
        Me.grpOptions.Name = "grpOptions"
        Me.grpOptions.Size = New System.Drawing.Size(247, 114)
        Me.grpOptions.TabIndex = 3
        Me.grpOptions.TabStop = False
        Me.grpOptions.Text = "Options"
        '
        'cboDetailOptions
        '
        Me.cboDetailOptions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDetailOptions.FormattingEnabled = True
        Me.cboDetailOptions.Location = New System.Drawing.Point(15, 80)
        Me.cboDetailOptions.Name = "cboDetailOptions"
        Me.cboDetailOptions.Size = New System.Drawing.Size(204, 21)
        Me.cboDetailOptions.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 13)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Detail Options"
        '
        'chkMemo
        '
        Me.chkMemo.AutoSize = True
        Me.chkMemo.Location = New System.Drawing.Point(15, 44)
        Me.chkMemo.Name = "chkMemo"
        Me.chkMemo.Size = New System.Drawing.Size(133, 17)
        Me.chkMemo.TabIndex = 1
        Me.chkMemo.Text = "Include Receipt Memo"
        Me.chkMemo.UseVisualStyleBackColor = True
        '
        'chkDisclaimer
        '
        Me.chkDisclaimer.AutoSize = True
        Me.chkDisclaimer.Location = New System.Drawing.Point(15, 21)
        Me.chkDisclaimer.Name = "chkDisclaimer"
        Me.chkDisclaimer.Size = New System.Drawing.Size(112, 17)
        Me.chkDisclaimer.TabIndex = 0
        Me.chkDisclaimer.Text = "Include Disclaimer"
        Me.chkDisclaimer.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cboCashDrawers)
        Me.GroupBox4.Controls.Add(Me.cboUsers)
        Me.GroupBox4.Controls.Add(Me.cboDepartments)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Location = New System.Drawing.Point(270, 104)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(239, 170)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Filter By"
        '
        'cboCashDrawers
        '
        Me.cboCashDrawers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCashDrawers.FormattingEnabled = True
        Me.cboCashDrawers.Location = New System.Drawing.Point(22, 131)
        Me.cboCashDrawers.Name = "cboCashDrawers"
        Me.cboCashDrawers.Size = New System.Drawing.Size(174, 21)
        Me.cboCashDrawers.TabIndex = 5
        '
        'cboUsers
        '
        Me.cboUsers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUsers.FormattingEnabled = True
        Me.cboUsers.Location = New System.Drawing.Point(22, 85)
        Me.cboUsers.Name = "cboUsers"
        Me.cboUsers.Size = New System.Drawing.Size(174, 21)
        Me.cboUsers.TabIndex = 3
        '
        'cboDepartments
        '
        Me.cboDepartments.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDepartments.FormattingEnabled = True
        Me.cboDepartments.Location = New System.Drawing.Point(22, 39)
        Me.cboDepartments.Name = "cboDepartments"
        Me.cboDepartments.Size = New System.Drawing.Size(174, 21)
        Me.cboDepartments.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(19, 115)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Cash Drawer:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(19, 69)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "User:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(19, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Department:"
        '
        'gbNumberRange
        '
        Me.gbNumberRange.Controls.Add(Me.txtDocEnd)
        Me.gbNumberRange.Controls.Add(Me.txtDocStart)
        Me.gbNumberRange.Controls.Add(Me.Label3)
        Me.gbNumberRange.Controls.Add(Me.Label4)
        Me.gbNumberRange.Location = New System.Drawing.Point(270, 12)
        Me.gbNumberRange.Name = "gbNumberRange"
        Me.gbNumberRange.Size = New System.Drawing.Size(239, 86)
        Me.gbNumberRange.TabIndex = 1
        Me.gbNumberRange.TabStop = False
        Me.gbNumberRange.Text = "Receipt Number Range"
        '
        'txtDocEnd
        '
        Me.txtDocEnd.Location = New System.Drawing.Point(127, 38)
        Me.txtDocEnd.Name = "txtDocEnd"
        Me.txtDocEnd.Size = New System.Drawing.Size(100, 20)
        Me.txtDocEnd.TabIndex = 3
        '
        'txtDocStart
        '
        Me.txtDocStart.Location = New System.Drawing.Point(22, 38)
        Me.txtDocStart.Name = "txtDocStart"
        Me.txtDocStart.Size = New System.Drawing.Size(100, 20)
        Me.txtDocStart.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(124, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "End:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Start:"
        '
        'gbDateRange
        '
        Me.gbDateRange.Controls.Add(Me.txtStartTime)
        Me.gbDateRange.Controls.Add(Me.txtEndTime)
        Me.gbDateRange.Controls.Add(Me.Label6)
        Me.gbDateRange.Controls.Add(Me.Label5)
        Me.gbDateRange.Controls.Add(Me.txtDateEnd)
        Me.gbDateRange.Controls.Add(Me.txtDateStart)
        Me.gbDateRange.Controls.Add(Me.Label2)
        Me.gbDateRange.Controls.Add(Me.Label1)
        Me.gbDateRange.Location = New System.Drawing.Point(12, 12)
        Me.gbDateRange.Name = "gbDateRange"
        Me.gbDateRange.Size = New System.Drawing.Size(250, 105)
        Me.gbDateRange.TabIndex = 0
        Me.gbDateRange.TabStop = False
        Me.gbDateRange.Text = "Receipt Date Range"
        '
        'txtStartTime
        '
        Me.txtStartTime.Location = New System.Drawing.Point(21, 77)
        Me.txtStartTime.Name = "txtStartTime"
        Me.txtStartTime.Size = New System.Drawing.Size(100, 20)
        Me.txtStartTime.TabIndex = 5
        '
        'txtEndTime
        '
        Me.txtEndTime.Location = New System.Drawing.Point(127, 77)
        Me.txtEndTime.Name = "txtEndTime"
        Me.txtEndTime.Size = New System.Drawing.Size(100, 20)
        Me.txtEndTime.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(124, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "End Time:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Start Time:"
        '
        'txtDateEnd
        '
        Me.txtDateEnd.Location = New System.Drawing.Point(127, 38)
        Me.txtDateEnd.Name = "txtDateEnd"
        Me.txtDateEnd.Size = New System.Drawing.Size(100, 20)
        Me.txtDateEnd.TabIndex = 3
        '
        'txtDateStart
        '
        Me.txtDateStart.Location = New System.Drawing.Point(21, 38)
        Me.txtDateStart.Name = "txtDateStart"
        Me.txtDateStart.Size = New System.Drawing.Size(100, 20)
        Me.txtDateStart.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(124, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "End:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Start:"
        '
        'gbFormat
        '
        Me.gbFormat.Controls.Add(Me.radChargeSummary)
        Me.gbFormat.Controls.Add(Me.radAccountBreakdown)
        Me.gbFormat.Controls.Add(Me.radCheckSummary)
        Me.gbFormat.Controls.Add(Me.radItemSummary)
        Me.gbFormat.Controls.Add(Me.chkNonDoc)
        Me.gbFormat.Controls.Add(Me.radTotalsOnly)
        Me.gbFormat.Controls.Add(Me.radDetail)
        Me.gbFormat.Controls.Add(Me.radSummary)
        Me.gbFormat.Location = New System.Drawing.Point(12, 123)
        Me.gbFormat.Name = "gbFormat"
        Me.gbFormat.Size = New System.Drawing.Size(250, 184)
        Me.gbFormat.TabIndex = 2
        Me.gbFormat.TabStop = False
        Me.gbFormat.Text = "Report Format"
        '
        'radChargeSummary
        '
        Me.radChargeSummary.AutoSize = True
        Me.radChargeSummary.Location = New System.Drawing.Point(18, 160)
        Me.radChargeSummary.Name = "radChargeSummary"
        Me.radChargeSummary.Size = New System.Drawing.Size(152, 17)
        Me.radChargeSummary.TabIndex = 7
        Me.radChargeSummary.TabStop = True
        Me.radChargeSummary.Text = "Customer Charge Summary"
        Me.radChargeSummary.UseVisualStyleBackColor = True
        '
        'radAccountBreakdown
        '
        Me.radAccountBreakdown.AutoSize = True
        Me.radAccountBreakdown.Location = New System.Drawing.Point(18, 140)
        Me.radAccountBreakdown.Name = "radAccountBreakdown"
        Me.radAccountBreakdown.Size = New System.Drawing.Size(169, 17)
        Me.radAccountBreakdown.TabIndex = 6
        Me.radAccountBreakdown.TabStop = True
        Me.radAccountBreakdown.Text = "Revenue Account Breakdown"
        Me.radAccountBreakdown.UseVisualStyleBackColor = True
        '
        'radCheckSummary
        '
        Me.radCheckSummary.AutoSize = True
        Me.radCheckSummary.Location = New System.Drawing.Point(18, 80)
        Me.radCheckSummary.Name = "radCheckSummary"
        Me.radCheckSummary.Size = New System.Drawing.Size(102, 17)
        Me.radCheckSummary.TabIndex = 3
        Me.radCheckSummary.TabStop = True
        Me.radCheckSummary.Text = "Check Summary"
        Me.radCheckSummary.UseVisualStyleBackColor = True
        '
        'radItemSummary
        '
        Me.radItemSummary.AutoSize = True
        Me.radItemSummary.Location = New System.Drawing.Point(18, 100)
        Me.radItemSummary.Name = "radItemSummary"
        Me.radItemSummary.Size = New System.Drawing.Size(131, 17)
        Me.radItemSummary.TabIndex = 4
        Me.radItemSummary.TabStop = True
        Me.radItemSummary.Text = "Receipt Item Summary"
        Me.radItemSummary.UseVisualStyleBackColor = True
        '
        'chkNonDoc
        '
        Me.chkNonDoc.AutoSize = True
        Me.chkNonDoc.Location = New System.Drawing.Point(37, 120)
        Me.chkNonDoc.Name = "chkNonDoc"
        Me.chkNonDoc.Size = New System.Drawing.Size(150, 17)
        Me.chkNonDoc.TabIndex = 5
        Me.chkNonDoc.Text = "Non-Document Items Only"
        Me.chkNonDoc.UseVisualStyleBackColor = True
        '
        'radTotalsOnly
        '
        Me.radTotalsOnly.AutoSize = True
        Me.radTotalsOnly.Location = New System.Drawing.Point(18, 60)
        Me.radTotalsOnly.Name = "radTotalsOnly"
        Me.radTotalsOnly.Size = New System.Drawing.Size(78, 17)
        Me.radTotalsOnly.TabIndex = 2
        Me.radTotalsOnly.TabStop = True
        Me.radTotalsOnly.Text = "Totals Only"
        Me.radTotalsOnly.UseVisualStyleBackColor = True
        '
        'radDetail
        '
        Me.radDetail.AutoSize = True
        Me.radDetail.Location = New System.Drawing.Point(18, 40)
        Me.radDetail.Name = "radDetail"
        Me.radDetail.Size = New System.Drawing.Size(52, 17)
        Me.radDetail.TabIndex = 1
        Me.radDetail.TabStop = True
        Me.radDetail.Text = "Detail"
        Me.radDetail.UseVisualStyleBackColor = True
        '
        'radSummary
        '
        Me.radSummary.AutoSize = True
        Me.radSummary.Checked = True
        Me.radSummary.Location = New System.Drawing.Point(18, 20)
        Me.radSummary.Name = "radSummary"
        Me.radSummary.Size = New System.Drawing.Size(68, 17)
        Me.radSummary.TabIndex = 0
        Me.radSummary.TabStop = True
        Me.radSummary.Text = "Summary"
        Me.radSummary.UseVisualStyleBackColor = True
        '
        'gbSort
        '
        Me.gbSort.Controls.Add(Me.radDate)
        Me.gbSort.Controls.Add(Me.radNumber)
        Me.gbSort.Location = New System.Drawing.Point(12, 431)
        Me.gbSort.Name = "gbSort"
        Me.gbSort.Size = New System.Drawing.Size(247, 65)
        Me.gbSort.TabIndex = 4
        Me.gbSort.TabStop = False
        Me.gbSort.Text = "Sort By"
        '
        'radDate
        '
        Me.radDate.AutoSize = True
        Me.radDate.Location = New System.Drawing.Point(18, 42)
        Me.radDate.Name = "radDate"
        Me.radDate.Size = New System.Drawing.Size(116, 17)
        Me.radDate.TabIndex = 1
        Me.radDate.Text = "Receipt Date/Time"
        Me.radDate.UseVisualStyleBackColor = True
        '
        'radNumber
        '
        Me.radNumber.AutoSize = True
        Me.radNumber.Checked = True
        Me.radNumber.Location = New System.Drawing.Point(18, 19)
        Me.radNumber.Name = "radNumber"
        Me.radNumber.Size = New System.Drawing.Size(102, 17)
        Me.radNumber.TabIndex = 0
        Me.radNumber.TabStop = True
        Me.radNumber.Text = "Receipt Number"
        Me.radNumber.UseVisualStyleBackColor = True
        '
        'frmReceiptReports
        '
        Me.AcceptButton = Me.btnPreview
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(517, 506)
        Me.Controls.Add(Me.gbSort)
        Me.Controls.Add(Me.gbRecordSep)
        Me.Controls.Add(Me.gbBreakdown)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.grpOptions)
        Me.Controls.Add(Me.gbNumberRange)
        Me.Controls.Add(Me.gbDateRange)
        Me.Controls.Add(Me.gbFormat)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnPreview)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReceiptReports"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Receipt Reports"
        Me.gbRecordSep.ResumeLayout(False)
        Me.gbRecordSep.PerformLayout()
        Me.gbBreakdown.ResumeLayout(False)
        Me.gbBreakdown.PerformLayout()
        Me.grpOptions.ResumeLayout(False)
        Me.grpOptions.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.gbNumberRange.ResumeLayout(False)
        Me.gbNumberRange.PerformLayout()
        Me.gbDateRange.ResumeLayout(False)
        Me.gbDateRange.PerformLayout()
        Me.gbFormat.ResumeLayout(False)
        Me.gbFormat.PerformLayout()
        Me.gbSort.ResumeLayout(False)
        Me.gbSort.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bwProcessing As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents gbRecordSep As System.Windows.Forms.GroupBox
    Friend WithEvents radLine As System.Windows.Forms.RadioButton
    Friend WithEvents radShade As System.Windows.Forms.RadioButton
    Friend WithEvents gbBreakdown As System.Windows.Forms.GroupBox
    Friend WithEvents radCash As System.Windows.Forms.RadioButton
    Friend WithEvents radAccrual As System.Windows.Forms.RadioButton
    Friend WithEvents grpOptions As System.Windows.Forms.GroupBox
    Friend WithEvents cboDetailOptions As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkMemo As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisclaimer As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cboCashDrawers As System.Windows.Forms.ComboBox
    Friend WithEvents cboUsers As System.Windows.Forms.ComboBox
    Friend WithEvents cboDepartments As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents gbNumberRange As System.Windows.Forms.GroupBox
    Friend WithEvents txtDocEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtDocStart As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents gbDateRange As System.Windows.Forms.GroupBox
    Friend WithEvents txtDateEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtDateStart As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbFormat As System.Windows.Forms.GroupBox
    Friend WithEvents radAccountBreakdown As System.Windows.Forms.RadioButton
    Friend WithEvents radCheckSummary As System.Windows.Forms.RadioButton
    Friend WithEvents radItemSummary As System.Windows.Forms.RadioButton
    Friend WithEvents chkNonDoc As System.Windows.Forms.CheckBox
    Friend WithEvents radTotalsOnly As System.Windows.Forms.RadioButton
    Friend WithEvents radDetail As System.Windows.Forms.RadioButton
    Friend WithEvents radSummary As System.Windows.Forms.RadioButton
    Friend WithEvents gbSort As System.Windows.Forms.GroupBox
    Friend WithEvents radDate As System.Windows.Forms.RadioButton
    Friend WithEvents radNumber As System.Windows.Forms.RadioButton
    Friend WithEvents radChargeSummary As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtEndTime As System.Windows.Forms.TextBox
    Friend WithEvents txtStartTime As System.Windows.Forms.TextBox
    Friend WithEvents radAccrualDetail As System.Windows.Forms.RadioButton
End Class
End Namespace
