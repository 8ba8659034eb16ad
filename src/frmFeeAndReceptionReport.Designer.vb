Namespace BrateNo
Partial Class frmFeeAndReceptionReport
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDateStart = New System.Windows.Forms.TextBox()
        Me.gbDateRange = New System.Windows.Forms.GroupBox()
        Me.txtDateEnd = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.gbNumberRange = New System.Windows.Forms.GroupBox()
        Me.txtDocEnd = New System.Windows.Forms.TextBox()
        Me.txtDocStart = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.popClasses = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.popcClasses = New DevExpress.XtraEditors.PopupContainerControl()
        Me.clbClasses = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.popBookTypes = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.popcBookTypes = New DevExpress.XtraEditors.PopupContainerControl()
        Me.clbBookTypes = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.radSummary = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.radCheckSummary = New System.Windows.Forms.RadioButton()
        Me.radItemSummary = New System.Windows.Forms.RadioButton()
        Me.chkNonDoc = New System.Windows.Forms.CheckBox()
        Me.chkShowClasses = New System.Windows.Forms.CheckBox()
        Me.chkShowCollateral = New System.Windows.Forms.CheckBox()
        Me.chkShowAssessorCollateral = New System.Windows.Forms.CheckBox()
        Me.chkShowAddresses = New System.Windows.Forms.CheckBox()
        Me.radTotalsOnly = New System.Windows.Forms.RadioButton()
        Me.chkShowExtended = New System.Windows.Forms.CheckBox()
        Me.chkShowNotes = New System.Windows.Forms.CheckBox()
        Me.chkShowRelating = New System.Windows.Forms.CheckBox()
        Me.chkShowAllParties = New System.Windows.Forms.CheckBox()
        Me.chkShowLegals = New System.Windows.Forms.CheckBox()
        Me.radCustom = New System.Windows.Forms.RadioButton()
        Me.radDetail = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cboCashDrawers = New System.Windows.Forms.ComboBox()
        Me.cboUsers = New System.Windows.Forms.ComboBox()
        Me.cboDepartments = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.bwProcessing = New System.ComponentModel.BackgroundWorker()
        Me.gbLayout = New System.Windows.Forms.GroupBox()
        Me.radLegal = New System.Windows.Forms.RadioButton()
        Me.radLetter = New System.Windows.Forms.RadioButton()
        Me.gbRecordSep = New System.Windows.Forms.GroupBox()
        Me.radLine = New System.Windows.Forms.RadioButton()
        Me.radShade = New System.Windows.Forms.RadioButton()
        Me.chkDisclaimer = New System.Windows.Forms.CheckBox()
        Me.grpOptions = New System.Windows.Forms.GroupBox()
        Me.cboDetailOptions = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkMemo = New System.Windows.Forms.CheckBox()
        Me.gbBreakdown = New System.Windows.Forms.GroupBox()
        Me.radCash = New System.Windows.Forms.RadioButton()
        Me.radAccrual = New System.Windows.Forms.RadioButton()
        Me.radDocument = New System.Windows.Forms.RadioButton()
        Me.radReceipt = New System.Windows.Forms.RadioButton()
        Me.gbDateRange.SuspendLayout()
        Me.gbNumberRange.SuspendLayout()
        CType(Me.popClasses.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popcClasses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popcClasses.SuspendLayout()
        CType(Me.clbClasses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popBookTypes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popcBookTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popcBookTypes.SuspendLayout()
        CType(Me.clbBookTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.gbLayout.SuspendLayout()
        Me.gbRecordSep.SuspendLayout()
        Me.grpOptions.SuspendLayout()
        Me.gbBreakdown.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Enabled = False
        Me.btnPrint.Location = New System.Drawing.Point(514, 466)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(70, 23)
        Me.btnPrint.TabIndex = 6
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        Me.btnPrint.Visible = False
        '
        'btnPreview
        '
        Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreview.Location = New System.Drawing.Point(590, 466)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(70, 23)
        Me.btnPreview.TabIndex = 7
        Me.btnPreview.Text = "Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(666, 466)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(70, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Start:"
        '
        'txtDateStart
        '
        Me.txtDateStart.Location = New System.Drawing.Point(21, 44)
        Me.txtDateStart.Name = "txtDateStart"
        Me.txtDateStart.Size = New System.Drawing.Size(100, 20)
        Me.txtDateStart.TabIndex = 1
        '
        'gbDateRange
        '
        Me.gbDateRange.Controls.Add(Me.txtDateEnd)
        Me.gbDateRange.Controls.Add(Me.txtDateStart)
        Me.gbDateRange.Controls.Add(Me.Label2)
        Me.gbDateRange.Controls.Add(Me.Label1)
        Me.gbDateRange.Location = New System.Drawing.Point(12, 43)
        Me.gbDateRange.Name = "gbDateRange"
        Me.gbDateRange.Size = New System.Drawing.Size(250, 86)
        Me.gbDateRange.TabIndex = 0
        Me.gbDateRange.TabStop = False
        Me.gbDateRange.Text = "Record Date Range"
        '
        'txtDateEnd
        '
        Me.txtDateEnd.Location = New System.Drawing.Point(127, 44)
        Me.txtDateEnd.Name = "txtDateEnd"
        Me.txtDateEnd.Size = New System.Drawing.Size(100, 20)
        Me.txtDateEnd.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(124, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "End:"
        '
        'gbNumberRange
        '
        Me.gbNumberRange.Controls.Add(Me.txtDocEnd)
        Me.gbNumberRange.Controls.Add(Me.txtDocStart)
        Me.gbNumberRange.Controls.Add(Me.Label3)
        Me.gbNumberRange.Controls.Add(Me.Label4)
        Me.gbNumberRange.Location = New System.Drawing.Point(270, 43)
        Me.gbNumberRange.Name = "gbNumberRange"
        Me.gbNumberRange.Size = New System.Drawing.Size(239, 86)
        Me.gbNumberRange.TabIndex = 1
        Me.gbNumberRange.TabStop = False
        Me.gbNumberRange.Text = "Document Range"
        '
        'txtDocEnd
        '
        Me.txtDocEnd.Location = New System.Drawing.Point(127, 44)
        Me.txtDocEnd.Name = "txtDocEnd"
        Me.txtDocEnd.Size = New System.Drawing.Size(100, 20)
        Me.txtDocEnd.TabIndex = 3
        '
        'txtDocStart
        '
        Me.txtDocStart.Location = New System.Drawing.Point(21, 44)
        Me.txtDocStart.Name = "txtDocStart"
        Me.txtDocStart.Size = New System.Drawing.Size(100, 20)
        Me.txtDocStart.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(124, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "End:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Start:"
        '
        'popClasses
        '
        Me.popClasses.Location = New System.Drawing.Point(20, 44)
        Me.popClasses.Name = "popClasses"
        Me.popClasses.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.popClasses.Properties.PopupControl = Me.popcClasses
        Me.popClasses.Size = New System.Drawing.Size(174, 20)
        Me.popClasses.TabIndex = 1
        '
        'popcClasses
        '
        Me.popcClasses.AutoSize = True
        Me.popcClasses.Controls.Add(Me.clbClasses)
        Me.popcClasses.Location = New System.Drawing.Point(270, 419)
        Me.popcClasses.Name = "popcClasses"
        Me.popcClasses.Size = New System.Drawing.Size(249, 152)
        Me.popcClasses.TabIndex = 13
        Me.popcClasses.Text = "PopupContainerControl1"
        '
        'clbClasses
        '
        Me.clbClasses.CheckOnClick = True
        Me.clbClasses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbClasses.Location = New System.Drawing.Point(0, 0)
        Me.clbClasses.Name = "clbClasses"
        Me.clbClasses.Size = New System.Drawing.Size(249, 152)
        Me.clbClasses.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(17, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Classes:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(17, 73)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Book Type:"
        '
        'popBookTypes
        '
        Me.popBookTypes.Location = New System.Drawing.Point(20, 89)
        Me.popBookTypes.Name = "popBookTypes"
        Me.popBookTypes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.popBookTypes.Properties.PopupControl = Me.popcBookTypes
        Me.popBookTypes.Size = New System.Drawing.Size(174, 20)
        Me.popBookTypes.TabIndex = 3
        '
        'popcBookTypes
        '
        Me.popcBookTypes.AutoSize = True
        Me.popcBookTypes.Controls.Add(Me.clbBookTypes)
        Me.popcBookTypes.Location = New System.Drawing.Point(726, 345)
        Me.popcBookTypes.Name = "popcBookTypes"
        Me.popcBookTypes.Size = New System.Drawing.Size(150, 150)
        Me.popcBookTypes.TabIndex = 17
        Me.popcBookTypes.Text = "PopupContainerControl1"
        '
        'clbBookTypes
        '
        Me.clbBookTypes.CheckOnClick = True
        Me.clbBookTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbBookTypes.Location = New System.Drawing.Point(0, 0)
        Me.clbBookTypes.Name = "clbBookTypes"
        Me.clbBookTypes.Size = New System.Drawing.Size(150, 150)
        Me.clbBookTypes.TabIndex = 0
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
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.radCheckSummary)
        Me.GroupBox3.Controls.Add(Me.radItemSummary)
        Me.GroupBox3.Controls.Add(Me.chkNonDoc)
        Me.GroupBox3.Controls.Add(Me.chkShowClasses)
        Me.GroupBox3.Controls.Add(Me.chkShowCollateral)
        Me.GroupBox3.Controls.Add(Me.chkShowAssessorCollateral)
        Me.GroupBox3.Controls.Add(Me.chkShowAddresses)
        Me.GroupBox3.Controls.Add(Me.radTotalsOnly)
        Me.GroupBox3.Controls.Add(Me.chkShowExtended)
        Me.GroupBox3.Controls.Add(Me.chkShowNotes)
        Me.GroupBox3.Controls.Add(Me.chkShowRelating)
        Me.GroupBox3.Controls.Add(Me.chkShowAllParties)
        Me.GroupBox3.Controls.Add(Me.chkShowLegals)
        Me.GroupBox3.Controls.Add(Me.radCustom)
        Me.GroupBox3.Controls.Add(Me.radDetail)
        Me.GroupBox3.Controls.Add(Me.radSummary)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 135)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(250, 354)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Report Format"
        '
        'radCheckSummary
        '
        Me.radCheckSummary.AutoSize = True
        Me.radCheckSummary.Location = New System.Drawing.Point(18, 80)
        Me.radCheckSummary.Name = "radCheckSummary"
        Me.radCheckSummary.Size = New System.Drawing.Size(102, 17)
        Me.radCheckSummary.TabIndex = 15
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
        Me.radItemSummary.TabIndex = 3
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
        Me.chkNonDoc.TabIndex = 4
        Me.chkNonDoc.Text = "Non-Document Items Only"
        Me.chkNonDoc.UseVisualStyleBackColor = True
        '
        'chkShowClasses
        '
        Me.chkShowClasses.AutoSize = True
        Me.chkShowClasses.Location = New System.Drawing.Point(37, 329)
        Me.chkShowClasses.Name = "chkShowClasses"
        Me.chkShowClasses.Size = New System.Drawing.Size(92, 17)
        Me.chkShowClasses.TabIndex = 14
        Me.chkShowClasses.Text = "Show Classes"
        Me.chkShowClasses.UseVisualStyleBackColor = True
        '
        'chkShowCollateral
        '
        Me.chkShowCollateral.AutoSize = True
        Me.chkShowCollateral.Location = New System.Drawing.Point(37, 288)
        Me.chkShowCollateral.Name = "chkShowCollateral"
        Me.chkShowCollateral.Size = New System.Drawing.Size(154, 17)
        Me.chkShowCollateral.TabIndex = 12
        Me.chkShowCollateral.Text = "Show Collateral Information"
        Me.chkShowCollateral.UseVisualStyleBackColor = True
        '
        'chkShowAssessorCollateral
        '
        Me.chkShowAssessorCollateral.AutoSize = True
        Me.chkShowAssessorCollateral.Location = New System.Drawing.Point(37, 267)
        Me.chkShowAssessorCollateral.Name = "chkShowAssessorCollateral"
        Me.chkShowAssessorCollateral.Size = New System.Drawing.Size(119, 17)
        Me.chkShowAssessorCollateral.TabIndex = 11
        Me.chkShowAssessorCollateral.Text = "Show Assessor Info"
        Me.chkShowAssessorCollateral.UseVisualStyleBackColor = True
        '
        'chkShowAddresses
        '
        Me.chkShowAddresses.AutoSize = True
        Me.chkShowAddresses.Location = New System.Drawing.Point(37, 246)
        Me.chkShowAddresses.Name = "chkShowAddresses"
        Me.chkShowAddresses.Size = New System.Drawing.Size(132, 17)
        Me.chkShowAddresses.TabIndex = 10
        Me.chkShowAddresses.Text = "Show Party Addresses"
        Me.chkShowAddresses.UseVisualStyleBackColor = True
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
        'chkShowExtended
        '
        Me.chkShowExtended.AutoSize = True
        Me.chkShowExtended.Location = New System.Drawing.Point(37, 309)
        Me.chkShowExtended.Name = "chkShowExtended"
        Me.chkShowExtended.Size = New System.Drawing.Size(131, 17)
        Me.chkShowExtended.TabIndex = 13
        Me.chkShowExtended.Text = "Show Extended Fields"
        Me.chkShowExtended.UseVisualStyleBackColor = True
        '
        'chkShowNotes
        '
        Me.chkShowNotes.AutoSize = True
        Me.chkShowNotes.Location = New System.Drawing.Point(37, 225)
        Me.chkShowNotes.Name = "chkShowNotes"
        Me.chkShowNotes.Size = New System.Drawing.Size(84, 17)
        Me.chkShowNotes.TabIndex = 9
        Me.chkShowNotes.Text = "Show Notes"
        Me.chkShowNotes.UseVisualStyleBackColor = True
        '
        'chkShowRelating
        '
        Me.chkShowRelating.AutoSize = True
        Me.chkShowRelating.Location = New System.Drawing.Point(37, 204)
        Me.chkShowRelating.Name = "chkShowRelating"
        Me.chkShowRelating.Size = New System.Drawing.Size(95, 17)
        Me.chkShowRelating.TabIndex = 8
        Me.chkShowRelating.Text = "Show Relating"
        Me.chkShowRelating.UseVisualStyleBackColor = True
        '
        'chkShowAllParties
        '
        Me.chkShowAllParties.AutoSize = True
        Me.chkShowAllParties.Location = New System.Drawing.Point(37, 183)
        Me.chkShowAllParties.Name = "chkShowAllParties"
        Me.chkShowAllParties.Size = New System.Drawing.Size(102, 17)
        Me.chkShowAllParties.TabIndex = 7
        Me.chkShowAllParties.Text = "Show All Parties"
        Me.chkShowAllParties.UseVisualStyleBackColor = True
        '
        'chkShowLegals
        '
        Me.chkShowLegals.AutoSize = True
        Me.chkShowLegals.Location = New System.Drawing.Point(37, 162)
        Me.chkShowLegals.Name = "chkShowLegals"
        Me.chkShowLegals.Size = New System.Drawing.Size(87, 17)
        Me.chkShowLegals.TabIndex = 6
        Me.chkShowLegals.Text = "Show Legals"
        Me.chkShowLegals.UseVisualStyleBackColor = True
        '
        'radCustom
        '
        Me.radCustom.AutoSize = True
        Me.radCustom.Location = New System.Drawing.Point(18, 142)
        Me.radCustom.Name = "radCustom"
        Me.radCustom.Size = New System.Drawing.Size(60, 17)
        Me.radCustom.TabIndex = 5
        Me.radCustom.TabStop = True
        Me.radCustom.Text = "Custom"
        Me.radCustom.UseVisualStyleBackColor = True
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
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cboCashDrawers)
        Me.GroupBox4.Controls.Add(Me.cboUsers)
        Me.GroupBox4.Controls.Add(Me.cboDepartments)
        Me.GroupBox4.Controls.Add(Me.popClasses)
        Me.GroupBox4.Controls.Add(Me.popBookTypes)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Location = New System.Drawing.Point(515, 43)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(221, 266)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Filter By"
        '
        'cboCashDrawers
        '
        Me.cboCashDrawers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCashDrawers.FormattingEnabled = True
        Me.cboCashDrawers.Location = New System.Drawing.Point(20, 226)
        Me.cboCashDrawers.Name = "cboCashDrawers"
        Me.cboCashDrawers.Size = New System.Drawing.Size(174, 21)
        Me.cboCashDrawers.TabIndex = 9
        '
        'cboUsers
        '
        Me.cboUsers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUsers.FormattingEnabled = True
        Me.cboUsers.Location = New System.Drawing.Point(20, 180)
        Me.cboUsers.Name = "cboUsers"
        Me.cboUsers.Size = New System.Drawing.Size(174, 21)
        Me.cboUsers.TabIndex = 7
        '
        'cboDepartments
        '
        Me.cboDepartments.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDepartments.FormattingEnabled = True
        Me.cboDepartments.Location = New System.Drawing.Point(20, 134)
        Me.cboDepartments.Name = "cboDepartments"
        Me.cboDepartments.Size = New System.Drawing.Size(174, 21)
        Me.cboDepartments.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(17, 210)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Cash Drawer:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(17, 164)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "User:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(17, 118)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Department:"
        '
        'gbLayout
        '
        Me.gbLayout.Controls.Add(Me.radLegal)
        Me.gbLayout.Controls.Add(Me.radLetter)
        Me.gbLayout.Location = New System.Drawing.Point(268, 135)
        Me.gbLayout.Name = "gbLayout"
        Me.gbLayout.Size = New System.Drawing.Size(241, 78)
        Me.gbLayout.TabIndex = 3
        Me.gbLayout.TabStop = False
        Me.gbLayout.Text = "Page Layout"
        '
        'radLegal
        '
        Me.radLegal.AutoSize = True
        Me.radLegal.Location = New System.Drawing.Point(28, 50)
        Me.radLegal.Name = "radLegal"
        Me.radLegal.Size = New System.Drawing.Size(51, 17)
        Me.radLegal.TabIndex = 1
        Me.radLegal.TabStop = True
        Me.radLegal.Text = "Legal"
        Me.radLegal.UseVisualStyleBackColor = True
        '
        'radLetter
        '
        Me.radLetter.AutoSize = True
        Me.radLetter.Checked = True
        Me.radLetter.Location = New System.Drawing.Point(28, 27)
        Me.radLetter.Name = "radLetter"
        Me.radLetter.Size = New System.Drawing.Size(52, 17)
        Me.radLetter.TabIndex = 0
        Me.radLetter.TabStop = True
        Me.radLetter.Text = "Letter"
        Me.radLetter.UseVisualStyleBackColor = True
        '
        'gbRecordSep
        '
        Me.gbRecordSep.Controls.Add(Me.radLine)
        Me.gbRecordSep.Controls.Add(Me.radShade)
        Me.gbRecordSep.Location = New System.Drawing.Point(269, 223)
        Me.gbRecordSep.Name = "gbRecordSep"
        Me.gbRecordSep.Size = New System.Drawing.Size(240, 86)
        Me.gbRecordSep.TabIndex = 4
        Me.gbRecordSep.TabStop = False
        Me.gbRecordSep.Text = "Record Separation"
        '
        'radLine
        '
        Me.radLine.AutoSize = True
        Me.radLine.Location = New System.Drawing.Point(29, 47)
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
        Me.radShade.Location = New System.Drawing.Point(29, 24)
        Me.radShade.Name = "radShade"
        Me.radShade.Size = New System.Drawing.Size(64, 17)
        Me.radShade.TabIndex = 0
        Me.radShade.TabStop = True
        Me.radShade.Text = "Shading"
        Me.radShade.UseVisualStyleBackColor = True
        '
        'chkDisclaimer
        '
        Me.chkDisclaimer.AutoSize = True
        Me.chkDisclaimer.Location = New System.Drawing.Point(26, 24)
        Me.chkDisclaimer.Name = "chkDisclaimer"
        Me.chkDisclaimer.Size = New System.Drawing.Size(112, 17)
        Me.chkDisclaimer.TabIndex = 12
        Me.chkDisclaimer.Text = "Include Disclaimer"
        Me.chkDisclaimer.UseVisualStyleBackColor = True
        '
        'grpOptions
        '
        Me.grpOptions.Controls.Add(Me.cboDetailOptions)
        Me.grpOptions.Controls.Add(Me.Label10)
        Me.grpOptions.Controls.Add(Me.chkMemo)
        Me.grpOptions.Controls.Add(Me.chkDisclaimer)
        Me.grpOptions.Location = New System.Drawing.Point(270, 315)
        Me.grpOptions.Name = "grpOptions"
        Me.grpOptions.Size = New System.Drawing.Size(239, 125)
        Me.grpOptions.TabIndex = 18
        Me.grpOptions.TabStop = False
        Me.grpOptions.Text = "Options"
        '
        'cboDetailOptions
        '
        Me.cboDetailOptions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDetailOptions.FormattingEnabled = True
        Me.cboDetailOptions.Location = New System.Drawing.Point(26, 87)
        Me.cboDetailOptions.Name = "cboDetailOptions"
        Me.cboDetailOptions.Size = New System.Drawing.Size(199, 21)
        Me.cboDetailOptions.TabIndex = 14
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(23, 70)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 13)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Detail Options"
        '
        'chkMemo
        '
        Me.chkMemo.AutoSize = True
        Me.chkMemo.Location = New System.Drawing.Point(26, 45)
        Me.chkMemo.Name = "chkMemo"
        Me.chkMemo.Size = New System.Drawing.Size(133, 17)
        Me.chkMemo.TabIndex = 13
        Me.chkMemo.Text = "Include Receipt Memo"
        Me.chkMemo.UseVisualStyleBackColor = True
        '
        'gbBreakdown
        '
        Me.gbBreakdown.Controls.Add(Me.radCash)
        Me.gbBreakdown.Controls.Add(Me.radAccrual)
        Me.gbBreakdown.Location = New System.Drawing.Point(515, 315)
        Me.gbBreakdown.Name = "gbBreakdown"
        Me.gbBreakdown.Size = New System.Drawing.Size(221, 77)
        Me.gbBreakdown.TabIndex = 19
        Me.gbBreakdown.TabStop = False
        Me.gbBreakdown.Text = "Revenue Account Breakdown"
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
        'radDocument
        '
        Me.radDocument.Appearance = System.Windows.Forms.Appearance.Button
        Me.radDocument.Checked = True
        Me.radDocument.Location = New System.Drawing.Point(12, 12)
        Me.radDocument.Name = "radDocument"
        Me.radDocument.Size = New System.Drawing.Size(81, 24)
        Me.radDocument.TabIndex = 9
        Me.radDocument.TabStop = True
        Me.radDocument.Text = "Document"
        Me.radDocument.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.radDocument.UseVisualStyleBackColor = True
        '
        'radReceipt
        '
        Me.radReceipt.Appearance = System.Windows.Forms.Appearance.Button
        Me.radReceipt.Location = New System.Drawing.Point(99, 12)
        Me.radReceipt.Name = "radReceipt"
        Me.radReceipt.Size = New System.Drawing.Size(81, 23)
        Me.radReceipt.TabIndex = 10
        Me.radReceipt.Text = "Receipt"
        Me.radReceipt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.radReceipt.UseVisualStyleBackColor = True
        '
        'frmFeeAndReceptionReport
        '
        Me.AcceptButton = Me.btnPreview
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(748, 501)
        Me.Controls.Add(Me.gbBreakdown)
        Me.Controls.Add(Me.grpOptions)
        Me.Controls.Add(Me.gbRecordSep)
        Me.Controls.Add(Me.gbLayout)
        Me.Controls.Add(Me.radReceipt)
        Me.Controls.Add(Me.radDocument)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.popcBookTypes)
        Me.Controls.Add(Me.popcClasses)
        Me.Controls.Add(Me.gbNumberRange)
        Me.Controls.Add(Me.gbDateRange)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.btnPrint)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFeeAndReceptionReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fee and Reception Report"
        Me.gbDateRange.ResumeLayout(False)
        Me.gbDateRange.PerformLayout()
        Me.gbNumberRange.ResumeLayout(False)
        Me.gbNumberRange.PerformLayout()
        CType(Me.popClasses.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popcClasses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popcClasses.ResumeLayout(False)
        CType(Me.clbClasses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popBookTypes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popcBookTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popcBookTypes.ResumeLayout(False)
        CType(Me.clbBookTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.gbLayout.ResumeLayout(False)
        Me.gbLayout.PerformLayout()
        Me.gbRecordSep.ResumeLayout(False)
        Me.gbRecordSep.PerformLayout()
        Me.grpOptions.ResumeLayout(False)
        Me.grpOptions.PerformLayout()
        Me.gbBreakdown.ResumeLayout(False)
        Me.gbBreakdown.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
