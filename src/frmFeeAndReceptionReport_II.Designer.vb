Namespace BrateNo
Partial Class frmFeeAndReceptionReport_II
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.bwProcessing = New System.ComponentModel.BackgroundWorker
        Me.btnPrint = New System.Windows.Forms.Button
        Me.popcClasses = New DevExpress.XtraEditors.PopupContainerControl
        Me.clbClasses = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.popcBookTypes = New DevExpress.XtraEditors.PopupContainerControl
        Me.clbBookTypes = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnPreview = New System.Windows.Forms.Button
        Me.gbRecordSep = New System.Windows.Forms.GroupBox
        Me.radLine = New System.Windows.Forms.RadioButton
        Me.radShade = New System.Windows.Forms.RadioButton
        Me.gbLayout = New System.Windows.Forms.GroupBox
        Me.radLegal = New System.Windows.Forms.RadioButton
        Me.radLetter = New System.Windows.Forms.RadioButton
        Me.grpOptions = New System.Windows.Forms.GroupBox
        Me.chkFilterRestrictedInstruments = New System.Windows.Forms.CheckBox
        Me.chkDisclaimer = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.popInstrumentGroups = New DevExpress.XtraEditors.PopupContainerEdit
        Me.popcInstrumentGroups = New DevExpress.XtraEditors.PopupContainerControl
        Me.clbInstrumentGroups = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.Label8 = New System.Windows.Forms.Label
        Me.popBookTypes = New DevExpress.XtraEditors.PopupContainerEdit
        Me.popClasses = New DevExpress.XtraEditors.PopupContainerEdit
        Me.cboDepartments = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.gbNumberRange = New System.Windows.Forms.GroupBox
        Me.txtDocEnd = New System.Windows.Forms.TextBox
        Me.txtDocStart = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.gbDateRange = New System.Windows.Forms.GroupBox
        Me.txtStartTime = New System.Windows.Forms.TextBox
        Me.txtEndTime = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDateEnd = New System.Windows.Forms.TextBox
        Me.txtDateStart = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.gbFormat = New System.Windows.Forms.GroupBox
        Me.radItemSummary = New System.Windows.Forms.RadioButton
        Me.chkShowClasses = New System.Windows.Forms.CheckBox
        Me.chkShowCollateral = New System.Windows.Forms.CheckBox
        Me.chkShowAssessorCollateral = New System.Windows.Forms.CheckBox
        Me.chkShowAddresses = New System.Windows.Forms.CheckBox
        Me.chkShowExtended = New System.Windows.Forms.CheckBox
        Me.chkShowNotes = New System.Windows.Forms.CheckBox
        Me.chkShowRelating = New System.Windows.Forms.CheckBox
        Me.chkShowAllParties = New System.Windows.Forms.CheckBox
        Me.chkShowLegals = New System.Windows.Forms.CheckBox
        Me.radCustom = New System.Windows.Forms.RadioButton
        Me.radDetail = New System.Windows.Forms.RadioButton
        Me.radSummary = New System.Windows.Forms.RadioButton
        Me.gbSort = New System.Windows.Forms.GroupBox
        Me.radDate = New System.Windows.Forms.RadioButton
        Me.radNumber = New System.Windows.Forms.RadioButton
        Me.chkAcctBreakdown = New System.Windows.Forms.CheckBox
        CType(Me.popcClasses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popcClasses.SuspendLayout()
        CType(Me.clbClasses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popcBookTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popcBookTypes.SuspendLayout()
        CType(Me.clbBookTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbRecordSep.SuspendLayout()
        Me.gbLayout.SuspendLayout()
        Me.grpOptions.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.popInstrumentGroups.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popcInstrumentGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popcInstrumentGroups.SuspendLayout()
        CType(Me.clbInstrumentGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popBookTypes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popClasses.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btnPrint.Location = New System.Drawing.Point(284, 519)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(70, 23)
        Me.btnPrint.TabIndex = 7
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        Me.btnPrint.Visible = False
        '
        'popcClasses
        '
        Me.popcClasses.AutoSize = True
        Me.popcClasses.Controls.Add(Me.clbClasses)
        Me.popcClasses.Location = New System.Drawing.Point(511, 224)
        Me.popcClasses.Name = "popcClasses"
        Me.popcClasses.Size = New System.Drawing.Size(265, 165)
        Me.popcClasses.TabIndex = 31
        Me.popcClasses.Text = "PopupContainerControl1"
        '
        'clbClasses
        '
        Me.clbClasses.CheckOnClick = True
        Me.clbClasses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbClasses.Location = New System.Drawing.Point(0, 0)
        Me.clbClasses.Name = "clbClasses"
        Me.clbClasses.Size = New System.Drawing.Size(265, 165)
        Me.clbClasses.TabIndex = 0
        '
        'popcBookTypes
        '
        Me.popcBookTypes.AutoSize = True
        Me.popcBookTypes.Controls.Add(Me.clbBookTypes)
        Me.popcBookTypes.Location = New System.Drawing.Point(511, 56)
        Me.popcBookTypes.Name = "popcBookTypes"
        Me.popcBookTypes.Size = New System.Drawing.Size(171, 159)
        Me.popcBookTypes.TabIndex = 32
        Me.popcBookTypes.Text = "PopupContainerControl1"
        '
        'clbBookTypes
        '
        Me.clbBookTypes.CheckOnClick = True
        Me.clbBookTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbBookTypes.Location = New System.Drawing.Point(0, 0)
        Me.clbBookTypes.Name = "clbBookTypes"
        Me.clbBookTypes.Size = New System.Drawing.Size(171, 159)
        Me.clbBookTypes.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(436, 519)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(70, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreview.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnPreview.Location = New System.Drawing.Point(360, 519)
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
        Me.gbRecordSep.Location = New System.Drawing.Point(394, 439)
        Me.gbRecordSep.Name = "gbRecordSep"
        Me.gbRecordSep.Size = New System.Drawing.Size(115, 68)
        Me.gbRecordSep.TabIndex = 7
        Me.gbRecordSep.TabStop = False
        Me.gbRecordSep.Text = "Record Separation"
        '
        'radLine
        '
        Me.radLine.AutoSize = True
        Me.radLine.Location = New System.Drawing.Point(29, 42)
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
        Me.radShade.Location = New System.Drawing.Point(29, 20)
        Me.radShade.Name = "radShade"
        Me.radShade.Size = New System.Drawing.Size(64, 17)
        Me.radShade.TabIndex = 0
        Me.radShade.TabStop = True
        Me.radShade.Text = "Shading"
        Me.radShade.UseVisualStyleBackColor = True
        '
        'gbLayout
        '
        Me.gbLayout.Controls.Add(Me.radLegal)
        Me.gbLayout.Controls.Add(Me.radLetter)
        Me.gbLayout.Location = New System.Drawing.Point(271, 439)
        Me.gbLayout.Name = "gbLayout"
        Me.gbLayout.Size = New System.Drawing.Size(115, 68)
        Me.gbLayout.TabIndex = 6
        Me.gbLayout.TabStop = False
        Me.gbLayout.Text = "Page Layout"
        '
        'radLegal
        '
        Me.radLegal.AutoSize = True
        Me.radLegal.Location = New System.Drawing.Point(28, 42)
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
        Me.radLetter.Location = New System.Drawing.Point(28, 20)
        Me.radLetter.Name = "radLetter"
        Me.radLetter.Size = New System.Drawing.Size(52, 17)
        Me.radLetter.TabIndex = 0
        Me.radLetter.TabStop = True
        Me.radLetter.Text = "Letter"
        Me.radLetter.UseVisualStyleBackColor = True
        '
        'grpOptions
        '
        Me.grpOptions.Controls.Add(Me.chkAcctBreakdown)
        Me.grpOptions.Controls.Add(Me.chkFilterRestrictedInstruments)
        Me.grpOptions.Controls.Add(Me.chkDisclaimer)
        Me.grpOptions.Location = New System.Drawing.Point(271, 320)
        Me.grpOptions.Name = "grpOptions"
        Me.grpOptions.Size = New System.Drawing.Size(239, 98)
        Me.grpOptions.TabIndex = 5
        Me.grpOptions.TabStop = False
        Me.grpOptions.Text = "Options"
        '
        'chkFilterRestrictedInstruments
        '
        Me.chkFilterRestrictedInstruments.AutoSize = True
        Me.chkFilterRestrictedInstruments.Location = New System.Drawing.Point(26, 49)
        Me.chkFilterRestrictedInstruments.Name = "chkFilterRestrictedInstruments"
        Me.chkFilterRestrictedInstruments.Size = New System.Drawing.Size(172, 17)
        Me.chkFilterRestrictedInstruments.TabIndex = 1
        Me.chkFilterRestrictedInstruments.Text = "Exclude Restricted Documents"
        Me.chkFilterRestrictedInstruments.UseVisualStyleBackColor = True
        '
        'chkDisclaimer
        '
        Me.chkDisclaimer.AutoSize = True
        Me.chkDisclaimer.Location = New System.Drawing.Point(26, 22)
        Me.chkDisclaimer.Name = "chkDisclaimer"
        Me.chkDisclaimer.Size = New System.Drawing.Size(112, 17)
        Me.chkDisclaimer.TabIndex = 0
        Me.chkDisclaimer.Text = "Include Disclaimer"
        Me.chkDisclaimer.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.popInstrumentGroups)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.popBookTypes)
        Me.GroupBox4.Controls.Add(Me.popClasses)
        Me.GroupBox4.Controls.Add(Me.cboDepartments)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Location = New System.Drawing.Point(270, 106)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(239, 208)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Filter By"
        '
        'popInstrumentGroups
        '
        Me.popInstrumentGroups.Location = New System.Drawing.Point(21, 134)
        Me.popInstrumentGroups.Name = "popInstrumentGroups"
        Me.popInstrumentGroups.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.popInstrumentGroups.Properties.PopupControl = Me.popcInstrumentGroups
        Me.popInstrumentGroups.Size = New System.Drawing.Size(174, 23)
        Me.popInstrumentGroups.TabIndex = 5
        '
        'popcInstrumentGroups
        '
        Me.popcInstrumentGroups.AutoSize = True
        Me.popcInstrumentGroups.Controls.Add(Me.clbInstrumentGroups)
        Me.popcInstrumentGroups.Location = New System.Drawing.Point(511, 350)
        Me.popcInstrumentGroups.Name = "popcInstrumentGroups"
        Me.popcInstrumentGroups.Size = New System.Drawing.Size(183, 127)
        Me.popcInstrumentGroups.TabIndex = 7
        Me.popcInstrumentGroups.Text = "PopupContainerControl1"
        '
        'clbInstrumentGroups
        '
        Me.clbInstrumentGroups.CheckOnClick = True
        Me.clbInstrumentGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbInstrumentGroups.Location = New System.Drawing.Point(0, 0)
        Me.clbInstrumentGroups.Name = "clbInstrumentGroups"
        Me.clbInstrumentGroups.Size = New System.Drawing.Size(183, 127)
        Me.clbInstrumentGroups.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(17, 118)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Instrument Groups:"
        '
        'popBookTypes
        '
        Me.popBookTypes.Location = New System.Drawing.Point(21, 89)
        Me.popBookTypes.Name = "popBookTypes"
        Me.popBookTypes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.popBookTypes.Properties.PopupControl = Me.popcBookTypes
        Me.popBookTypes.Size = New System.Drawing.Size(174, 23)
        Me.popBookTypes.TabIndex = 3
        '
        'popClasses
        '
        Me.popClasses.Location = New System.Drawing.Point(21, 44)
        Me.popClasses.Name = "popClasses"
        Me.popClasses.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.popClasses.Properties.PopupControl = Me.popcClasses
        Me.popClasses.Size = New System.Drawing.Size(174, 23)
        Me.popClasses.TabIndex = 1
        '
        'cboDepartments
        '
        Me.cboDepartments.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDepartments.FormattingEnabled = True
        Me.cboDepartments.Location = New System.Drawing.Point(21, 178)
        Me.cboDepartments.Name = "cboDepartments"
        Me.cboDepartments.Size = New System.Drawing.Size(174, 21)
        Me.cboDepartments.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(18, 162)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Department:"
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
        Me.gbNumberRange.Text = "Document Range"
        '
        'txtDocEnd
        '
        Me.txtDocEnd.Location = New System.Drawing.Point(127, 44)
        Me.txtDocEnd.Name = "txtDocEnd"
        Me.txtDocEnd.Size = New System.Drawing.Size(100, 20)
        Me.txtDocEnd.TabIndex = 1
        '
        'txtDocStart
        '
        Me.txtDocStart.Location = New System.Drawing.Point(21, 44)
        Me.txtDocStart.Name = "txtDocStart"
        Me.txtDocStart.Size = New System.Drawing.Size(100, 20)
        Me.txtDocStart.TabIndex = 0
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
        'gbDateRange
        '
        Me.gbDateRange.Controls.Add(Me.txtStartTime)
        Me.gbDateRange.Controls.Add(Me.txtEndTime)
        Me.gbDateRange.Controls.Add(Me.Label10)
        Me.gbDateRange.Controls.Add(Me.Label9)
        Me.gbDateRange.Controls.Add(Me.txtDateEnd)
        Me.gbDateRange.Controls.Add(Me.txtDateStart)
        Me.gbDateRange.Controls.Add(Me.Label2)
        Me.gbDateRange.Controls.Add(Me.Label1)
        Me.gbDateRange.Location = New System.Drawing.Point(12, 12)
        Me.gbDateRange.Name = "gbDateRange"
        Me.gbDateRange.Size = New System.Drawing.Size(250, 116)
        Me.gbDateRange.TabIndex = 0
        Me.gbDateRange.TabStop = False
        Me.gbDateRange.Text = "Record Date Range"
        '
        'txtStartTime
        '
        Me.txtStartTime.Location = New System.Drawing.Point(21, 84)
        Me.txtStartTime.Name = "txtStartTime"
        Me.txtStartTime.Size = New System.Drawing.Size(100, 20)
        Me.txtStartTime.TabIndex = 5
        '
        'txtEndTime
        '
        Me.txtEndTime.Location = New System.Drawing.Point(127, 85)
        Me.txtEndTime.Name = "txtEndTime"
        Me.txtEndTime.Size = New System.Drawing.Size(100, 20)
        Me.txtEndTime.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(126, 69)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "End Time:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(18, 68)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Start Time:"
        '
        'txtDateEnd
        '
        Me.txtDateEnd.Location = New System.Drawing.Point(127, 44)
        Me.txtDateEnd.Name = "txtDateEnd"
        Me.txtDateEnd.Size = New System.Drawing.Size(100, 20)
        Me.txtDateEnd.TabIndex = 3
        '
        'txtDateStart
        '
        Me.txtDateStart.Location = New System.Drawing.Point(21, 44)
        Me.txtDateStart.Name = "txtDateStart"
        Me.txtDateStart.Size = New System.Drawing.Size(100, 20)
        Me.txtDateStart.TabIndex = 1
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Start:"
        '
        'gbFormat
        '
        Me.gbFormat.Controls.Add(Me.radItemSummary)
        Me.gbFormat.Controls.Add(Me.chkShowClasses)
        Me.gbFormat.Controls.Add(Me.chkShowCollateral)
        Me.gbFormat.Controls.Add(Me.chkShowAssessorCollateral)
        Me.gbFormat.Controls.Add(Me.chkShowAddresses)
        Me.gbFormat.Controls.Add(Me.chkShowExtended)
        Me.gbFormat.Controls.Add(Me.chkShowNotes)
        Me.gbFormat.Controls.Add(Me.chkShowRelating)
        Me.gbFormat.Controls.Add(Me.chkShowAllParties)
        Me.gbFormat.Controls.Add(Me.chkShowLegals)
        Me.gbFormat.Controls.Add(Me.radCustom)
        Me.gbFormat.Controls.Add(Me.radDetail)
        Me.gbFormat.Controls.Add(Me.radSummary)
        Me.gbFormat.Location = New System.Drawing.Point(14, 134)
        Me.gbFormat.Name = "gbFormat"
        Me.gbFormat.Size = New System.Drawing.Size(250, 295)
        Me.gbFormat.TabIndex = 2
        Me.gbFormat.TabStop = False
        Me.gbFormat.Text = "Report Format"
        '
        'radItemSummary
        '
        Me.radItemSummary.AutoSize = True
        Me.radItemSummary.Location = New System.Drawing.Point(18, 60)
        Me.radItemSummary.Name = "radItemSummary"
        Me.radItemSummary.Size = New System.Drawing.Size(147, 17)
        Me.radItemSummary.TabIndex = 2
        Me.radItemSummary.Text = "Instrument Type Summary"
        Me.radItemSummary.UseVisualStyleBackColor = True
        '
        'chkShowClasses
        '
        Me.chkShowClasses.AutoSize = True
        Me.chkShowClasses.Location = New System.Drawing.Point(37, 267)
        Me.chkShowClasses.Name = "chkShowClasses"
        Me.chkShowClasses.Size = New System.Drawing.Size(92, 17)
        Me.chkShowClasses.TabIndex = 12
        Me.chkShowClasses.Text = "Show Classes"
        Me.chkShowClasses.UseVisualStyleBackColor = True
        '
        'chkShowCollateral
        '
        Me.chkShowCollateral.AutoSize = True
        Me.chkShowCollateral.Location = New System.Drawing.Point(37, 226)
        Me.chkShowCollateral.Name = "chkShowCollateral"
        Me.chkShowCollateral.Size = New System.Drawing.Size(154, 17)
        Me.chkShowCollateral.TabIndex = 10
        Me.chkShowCollateral.Text = "Show Collateral Information"
        Me.chkShowCollateral.UseVisualStyleBackColor = True
        '
        'chkShowAssessorCollateral
        '
        Me.chkShowAssessorCollateral.AutoSize = True
        Me.chkShowAssessorCollateral.Location = New System.Drawing.Point(37, 205)
        Me.chkShowAssessorCollateral.Name = "chkShowAssessorCollateral"
        Me.chkShowAssessorCollateral.Size = New System.Drawing.Size(119, 17)
        Me.chkShowAssessorCollateral.TabIndex = 9
        Me.chkShowAssessorCollateral.Text = "Show Assessor Info"
        Me.chkShowAssessorCollateral.UseVisualStyleBackColor = True
        '
        'chkShowAddresses
        '
        Me.chkShowAddresses.AutoSize = True
        Me.chkShowAddresses.Location = New System.Drawing.Point(37, 184)
        Me.chkShowAddresses.Name = "chkShowAddresses"
        Me.chkShowAddresses.Size = New System.Drawing.Size(132, 17)
        Me.chkShowAddresses.TabIndex = 8
        Me.chkShowAddresses.Text = "Show Party Addresses"
        Me.chkShowAddresses.UseVisualStyleBackColor = True
        '
        'chkShowExtended
        '
        Me.chkShowExtended.AutoSize = True
        Me.chkShowExtended.Location = New System.Drawing.Point(37, 247)
        Me.chkShowExtended.Name = "chkShowExtended"
        Me.chkShowExtended.Size = New System.Drawing.Size(131, 17)
        Me.chkShowExtended.TabIndex = 11
        Me.chkShowExtended.Text = "Show Extended Fields"
        Me.chkShowExtended.UseVisualStyleBackColor = True
        '
        'chkShowNotes
        '
        Me.chkShowNotes.AutoSize = True
        Me.chkShowNotes.Location = New System.Drawing.Point(37, 163)
        Me.chkShowNotes.Name = "chkShowNotes"
        Me.chkShowNotes.Size = New System.Drawing.Size(84, 17)
        Me.chkShowNotes.TabIndex = 7
        Me.chkShowNotes.Text = "Show Notes"
        Me.chkShowNotes.UseVisualStyleBackColor = True
        '
        'chkShowRelating
        '
        Me.chkShowRelating.AutoSize = True
        Me.chkShowRelating.Location = New System.Drawing.Point(37, 142)
        Me.chkShowRelating.Name = "chkShowRelating"
        Me.chkShowRelating.Size = New System.Drawing.Size(95, 17)
        Me.chkShowRelating.TabIndex = 6
        Me.chkShowRelating.Text = "Show Relating"
        Me.chkShowRelating.UseVisualStyleBackColor = True
        '
        'chkShowAllParties
        '
        Me.chkShowAllParties.AutoSize = True
        Me.chkShowAllParties.Location = New System.Drawing.Point(37, 121)
        Me.chkShowAllParties.Name = "chkShowAllParties"
        Me.chkShowAllParties.Size = New System.Drawing.Size(102, 17)
        Me.chkShowAllParties.TabIndex = 5
        Me.chkShowAllParties.Text = "Show All Parties"
        Me.chkShowAllParties.UseVisualStyleBackColor = True
        '
        'chkShowLegals
        '
        Me.chkShowLegals.AutoSize = True
        Me.chkShowLegals.Location = New System.Drawing.Point(37, 100)
        Me.chkShowLegals.Name = "chkShowLegals"
        Me.chkShowLegals.Size = New System.Drawing.Size(87, 17)
        Me.chkShowLegals.TabIndex = 4
        Me.chkShowLegals.Text = "Show Legals"
        Me.chkShowLegals.UseVisualStyleBackColor = True
        '
        'radCustom
        '
        Me.radCustom.AutoSize = True
        Me.radCustom.Location = New System.Drawing.Point(18, 80)
        Me.radCustom.Name = "radCustom"
        Me.radCustom.Size = New System.Drawing.Size(60, 17)
        Me.radCustom.TabIndex = 3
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
        Me.radDetail.Text = "Detail"
        Me.radDetail.UseVisualStyleBackColor = True
        '
        'radSummary
        '
        Me.radSummary.AutoSize = True
        Me.radSummary.Location = New System.Drawing.Point(18, 20)
        Me.radSummary.Name = "radSummary"
        Me.radSummary.Size = New System.Drawing.Size(68, 17)
        Me.radSummary.TabIndex = 0
        Me.radSummary.Text = "Summary"
        Me.radSummary.UseVisualStyleBackColor = True
        '
        'gbSort
        '
        Me.gbSort.Controls.Add(Me.radDate)
        Me.gbSort.Controls.Add(Me.radNumber)
        Me.gbSort.Location = New System.Drawing.Point(14, 439)
        Me.gbSort.Name = "gbSort"
        Me.gbSort.Size = New System.Drawing.Size(248, 69)
        Me.gbSort.TabIndex = 3
        Me.gbSort.TabStop = False
        Me.gbSort.Text = "Sort By"
        '
        'radDate
        '
        Me.radDate.AutoSize = True
        Me.radDate.Location = New System.Drawing.Point(19, 42)
        Me.radDate.Name = "radDate"
        Me.radDate.Size = New System.Drawing.Size(114, 17)
        Me.radDate.TabIndex = 1
        Me.radDate.Text = "Record Date/Time"
        Me.radDate.UseVisualStyleBackColor = True
        '
        'radNumber
        '
        Me.radNumber.AutoSize = True
        Me.radNumber.Checked = True
        Me.radNumber.Location = New System.Drawing.Point(19, 19)
        Me.radNumber.Name = "radNumber"
        Me.radNumber.Size = New System.Drawing.Size(114, 17)
        Me.radNumber.TabIndex = 0
        Me.radNumber.TabStop = True
        Me.radNumber.Text = "Document Number"
        Me.radNumber.UseVisualStyleBackColor = True
        '
        'chkAcctBreakdown
        '
        Me.chkAcctBreakdown.AutoSize = True
        Me.chkAcctBreakdown.Location = New System.Drawing.Point(26, 75)
        Me.chkAcctBreakdown.Name = "chkAcctBreakdown"
        Me.chkAcctBreakdown.Size = New System.Drawing.Size(200, 17)
        Me.chkAcctBreakdown.TabIndex = 2
        Me.chkAcctBreakdown.Text = "Show Revenue Account Breakdown"
        Me.chkAcctBreakdown.UseVisualStyleBackColor = True
        '
        'frmFeeAndReceptionReport_II
        '
        Me.AcceptButton = Me.btnPreview
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 554)
        Me.Controls.Add(Me.gbSort)
        Me.Controls.Add(Me.popcInstrumentGroups)
        Me.Controls.Add(Me.gbRecordSep)
        Me.Controls.Add(Me.popcClasses)
        Me.Controls.Add(Me.gbLayout)
        Me.Controls.Add(Me.grpOptions)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.gbNumberRange)
        Me.Controls.Add(Me.gbDateRange)
        Me.Controls.Add(Me.gbFormat)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.popcBookTypes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFeeAndReceptionReport_II"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fee and Reception Reports"
        CType(Me.popcClasses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popcClasses.ResumeLayout(False)
        CType(Me.clbClasses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popcBookTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popcBookTypes.ResumeLayout(False)
        CType(Me.clbBookTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbRecordSep.ResumeLayout(False)
        Me.gbRecordSep.PerformLayout()
        Me.gbLayout.ResumeLayout(False)
        Me.gbLayout.PerformLayout()
        Me.grpOptions.ResumeLayout(False)
        Me.grpOptions.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.popInstrumentGroups.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popcInstrumentGroups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popcInstrumentGroups.ResumeLayout(False)
        CType(Me.clbInstrumentGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popBookTypes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popClasses.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbNumberRange.ResumeLayout(False)
        Me.gbNumberRange.PerformLayout()
        Me.gbDateRange.ResumeLayout(False)
        Me.gbDateRange.PerformLayout()
        Me.gbFormat.ResumeLayout(False)
        Me.gbFormat.PerformLayout()
        Me.gbSort.ResumeLayout(False)
        Me.gbSort.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
