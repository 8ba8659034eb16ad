Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIndexReport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtDateStart = New System.Windows.Forms.TextBox
        Me.txtDateEnd = New System.Windows.Forms.TextBox
        Me.gbDateRange = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.gbNumberRange = New System.Windows.Forms.GroupBox
        Me.txtDocEnd = New System.Windows.Forms.TextBox
        Me.txtDocStart = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.gbFilter = New System.Windows.Forms.GroupBox
        Me.popClasses = New DevExpress.XtraEditors.PopupContainerEdit
        Me.popcClasses = New DevExpress.XtraEditors.PopupContainerControl
        Me.clbClasses = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.cboUsers = New System.Windows.Forms.ComboBox
        Me.cboDepartments = New System.Windows.Forms.ComboBox
        Me.popBookTypes = New DevExpress.XtraEditors.PopupContainerEdit
        Me.popcBookTypes = New DevExpress.XtraEditors.PopupContainerControl
        Me.clbBookTypes = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnPreview = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.gbSort = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.radGranteeInit = New System.Windows.Forms.RadioButton
        Me.radGrantorInit = New System.Windows.Forms.RadioButton
        Me.radGranteeSort = New System.Windows.Forms.RadioButton
        Me.radGrantorSort = New System.Windows.Forms.RadioButton
        Me.radReception = New System.Windows.Forms.RadioButton
        Me.gbLetterOptions = New System.Windows.Forms.GroupBox
        Me.radLegal = New System.Windows.Forms.RadioButton
        Me.radLetter = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkDuplex = New System.Windows.Forms.CheckBox
        Me.chkCollateral = New System.Windows.Forms.CheckBox
        Me.chkExcludeLegal = New System.Windows.Forms.CheckBox
        Me.chkPageBrk = New System.Windows.Forms.CheckBox
        Me.gbShading = New System.Windows.Forms.GroupBox
        Me.radLine = New System.Windows.Forms.RadioButton
        Me.radShade = New System.Windows.Forms.RadioButton
        Me.popInstrumentGroups = New DevExpress.XtraEditors.PopupContainerEdit
        Me.Label12 = New System.Windows.Forms.Label
        Me.popcInstrumentGroups = New DevExpress.XtraEditors.PopupContainerControl
        Me.clbInstrumentGroups = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.gbDateRange.SuspendLayout()
        Me.gbNumberRange.SuspendLayout()
        Me.gbFilter.SuspendLayout()
        CType(Me.popClasses.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popcClasses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popcClasses.SuspendLayout()
        CType(Me.clbClasses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popBookTypes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popcBookTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popcBookTypes.SuspendLayout()
        CType(Me.clbBookTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSort.SuspendLayout()
        Me.gbLetterOptions.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gbShading.SuspendLayout()
        CType(Me.popInstrumentGroups.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popcInstrumentGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popcInstrumentGroups.SuspendLayout()
        CType(Me.clbInstrumentGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtDateStart
        '
        Me.txtDateStart.Location = New System.Drawing.Point(21, 44)
        Me.txtDateStart.Name = "txtDateStart"
        Me.txtDateStart.Size = New System.Drawing.Size(100, 20)
        Me.txtDateStart.TabIndex = 0
        '
        'txtDateEnd
        '
        Me.txtDateEnd.Location = New System.Drawing.Point(130, 44)
        Me.txtDateEnd.Name = "txtDateEnd"
        Me.txtDateEnd.Size = New System.Drawing.Size(100, 20)
        Me.txtDateEnd.TabIndex = 1
        '
        'gbDateRange
        '
        Me.gbDateRange.Controls.Add(Me.txtDateStart)
        Me.gbDateRange.Controls.Add(Me.txtDateEnd)
        Me.gbDateRange.Controls.Add(Me.Label2)
        Me.gbDateRange.Controls.Add(Me.Label1)
        Me.gbDateRange.Location = New System.Drawing.Point(12, 12)
        Me.gbDateRange.Name = "gbDateRange"
        Me.gbDateRange.Size = New System.Drawing.Size(250, 86)
        Me.gbDateRange.TabIndex = 0
        Me.gbDateRange.TabStop = False
        Me.gbDateRange.Text = "Record Date Range"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(127, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "End:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Start:"
        '
        'gbNumberRange
        '
        Me.gbNumberRange.Controls.Add(Me.txtDocEnd)
        Me.gbNumberRange.Controls.Add(Me.txtDocStart)
        Me.gbNumberRange.Controls.Add(Me.Label4)
        Me.gbNumberRange.Controls.Add(Me.Label3)
        Me.gbNumberRange.Location = New System.Drawing.Point(268, 12)
        Me.gbNumberRange.Name = "gbNumberRange"
        Me.gbNumberRange.Size = New System.Drawing.Size(250, 86)
        Me.gbNumberRange.TabIndex = 1
        Me.gbNumberRange.TabStop = False
        Me.gbNumberRange.Text = "Document Range"
        '
        'txtDocEnd
        '
        Me.txtDocEnd.Location = New System.Drawing.Point(131, 44)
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
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(128, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "End:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Start:"
        '
        'gbFilter
        '
        Me.gbFilter.Controls.Add(Me.popInstrumentGroups)
        Me.gbFilter.Controls.Add(Me.cboDepartments)
        Me.gbFilter.Controls.Add(Me.cboUsers)
        Me.gbFilter.Controls.Add(Me.Label12)
        Me.gbFilter.Controls.Add(Me.popClasses)
        Me.gbFilter.Controls.Add(Me.popBookTypes)
        Me.gbFilter.Controls.Add(Me.Label11)
        Me.gbFilter.Controls.Add(Me.Label10)
        Me.gbFilter.Controls.Add(Me.Label9)
        Me.gbFilter.Controls.Add(Me.Label8)
        Me.gbFilter.Location = New System.Drawing.Point(524, 12)
        Me.gbFilter.Name = "gbFilter"
        Me.gbFilter.Size = New System.Drawing.Size(212, 257)
        Me.gbFilter.TabIndex = 2
        Me.gbFilter.TabStop = False
        Me.gbFilter.Text = "Filter By"
        '
        'popClasses
        '
        Me.popClasses.Location = New System.Drawing.Point(20, 44)
        Me.popClasses.Name = "popClasses"
        Me.popClasses.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.popClasses.Properties.PopupControl = Me.popcClasses
        Me.popClasses.Size = New System.Drawing.Size(174, 23)
        Me.popClasses.TabIndex = 1
        '
        'popcClasses
        '
        Me.popcClasses.Controls.Add(Me.clbClasses)
        Me.popcClasses.Location = New System.Drawing.Point(248, 281)
        Me.popcClasses.Name = "popcClasses"
        Me.popcClasses.Size = New System.Drawing.Size(188, 138)
        Me.popcClasses.TabIndex = 15
        Me.popcClasses.Text = "PopupContainerControl1"
        '
        'clbClasses
        '
        Me.clbClasses.CheckOnClick = True
        Me.clbClasses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbClasses.Location = New System.Drawing.Point(0, 0)
        Me.clbClasses.Name = "clbClasses"
        Me.clbClasses.Size = New System.Drawing.Size(188, 138)
        Me.clbClasses.TabIndex = 11
        '
        'cboUsers
        '
        Me.cboUsers.FormattingEnabled = True
        Me.cboUsers.Location = New System.Drawing.Point(20, 218)
        Me.cboUsers.Name = "cboUsers"
        Me.cboUsers.Size = New System.Drawing.Size(174, 21)
        Me.cboUsers.TabIndex = 9
        '
        'cboDepartments
        '
        Me.cboDepartments.FormattingEnabled = True
        Me.cboDepartments.Location = New System.Drawing.Point(20, 177)
        Me.cboDepartments.Name = "cboDepartments"
        Me.cboDepartments.Size = New System.Drawing.Size(174, 21)
        Me.cboDepartments.TabIndex = 7
        '
        'popBookTypes
        '
        Me.popBookTypes.Location = New System.Drawing.Point(20, 89)
        Me.popBookTypes.Name = "popBookTypes"
        Me.popBookTypes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.popBookTypes.Properties.PopupControl = Me.popcBookTypes
        Me.popBookTypes.Size = New System.Drawing.Size(174, 23)
        Me.popBookTypes.TabIndex = 3
        '
        'popcBookTypes
        '
        Me.popcBookTypes.AutoSize = True
        Me.popcBookTypes.Controls.Add(Me.clbBookTypes)
        Me.popcBookTypes.Location = New System.Drawing.Point(68, 281)
        Me.popcBookTypes.Name = "popcBookTypes"
        Me.popcBookTypes.Size = New System.Drawing.Size(174, 153)
        Me.popcBookTypes.TabIndex = 16
        Me.popcBookTypes.Text = "PopupContainerControl1"
        '
        'clbBookTypes
        '
        Me.clbBookTypes.CheckOnClick = True
        Me.clbBookTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbBookTypes.Location = New System.Drawing.Point(0, 0)
        Me.clbBookTypes.Name = "clbBookTypes"
        Me.clbBookTypes.Size = New System.Drawing.Size(174, 153)
        Me.clbBookTypes.TabIndex = 14
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(17, 202)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 13)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "User:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(17, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Classes:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(18, 161)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 13)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Department:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(17, 73)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Book Type:"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Enabled = False
        Me.btnPrint.Location = New System.Drawing.Point(499, 353)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 6
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        Me.btnPrint.Visible = False
        '
        'btnPreview
        '
        Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreview.Location = New System.Drawing.Point(580, 353)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(75, 23)
        Me.btnPreview.TabIndex = 7
        Me.btnPreview.Text = "Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(661, 353)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'gbSort
        '
        Me.gbSort.Controls.Add(Me.popcInstrumentGroups)
        Me.gbSort.Controls.Add(Me.Label7)
        Me.gbSort.Controls.Add(Me.Label6)
        Me.gbSort.Controls.Add(Me.Label5)
        Me.gbSort.Controls.Add(Me.radGranteeInit)
        Me.gbSort.Controls.Add(Me.radGrantorInit)
        Me.gbSort.Controls.Add(Me.radGranteeSort)
        Me.gbSort.Controls.Add(Me.radGrantorSort)
        Me.gbSort.Controls.Add(Me.radReception)
        Me.gbSort.Location = New System.Drawing.Point(12, 104)
        Me.gbSort.Name = "gbSort"
        Me.gbSort.Size = New System.Drawing.Size(250, 241)
        Me.gbSort.TabIndex = 3
        Me.gbSort.TabStop = False
        Me.gbSort.Text = "Format"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(18, 155)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Reception"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(18, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(118, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Grantee/Mortgagee"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(18, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Grantor/Mortgagor"
        '
        'radGranteeInit
        '
        Me.radGranteeInit.AutoSize = True
        Me.radGranteeInit.Location = New System.Drawing.Point(21, 124)
        Me.radGranteeInit.Name = "radGranteeInit"
        Me.radGranteeInit.Size = New System.Drawing.Size(191, 17)
        Me.radGranteeInit.TabIndex = 3
        Me.radGranteeInit.TabStop = True
        Me.radGranteeInit.Text = "Sort by Grantee (1st Letter)/DocNo"
        Me.radGranteeInit.UseVisualStyleBackColor = True
        '
        'radGrantorInit
        '
        Me.radGrantorInit.AutoSize = True
        Me.radGrantorInit.Location = New System.Drawing.Point(21, 60)
        Me.radGrantorInit.Name = "radGrantorInit"
        Me.radGrantorInit.Size = New System.Drawing.Size(188, 17)
        Me.radGrantorInit.TabIndex = 1
        Me.radGrantorInit.TabStop = True
        Me.radGrantorInit.Text = "Sort by Grantor (1st Letter)/DocNo"
        Me.radGrantorInit.UseVisualStyleBackColor = True
        '
        'radGranteeSort
        '
        Me.radGranteeSort.AutoSize = True
        Me.radGranteeSort.Location = New System.Drawing.Point(21, 104)
        Me.radGranteeSort.Name = "radGranteeSort"
        Me.radGranteeSort.Size = New System.Drawing.Size(99, 17)
        Me.radGranteeSort.TabIndex = 2
        Me.radGranteeSort.TabStop = True
        Me.radGranteeSort.Text = "Sort by Grantee"
        Me.radGranteeSort.UseVisualStyleBackColor = True
        '
        'radGrantorSort
        '
        Me.radGrantorSort.AutoSize = True
        Me.radGrantorSort.Location = New System.Drawing.Point(21, 41)
        Me.radGrantorSort.Name = "radGrantorSort"
        Me.radGrantorSort.Size = New System.Drawing.Size(96, 17)
        Me.radGrantorSort.TabIndex = 0
        Me.radGrantorSort.TabStop = True
        Me.radGrantorSort.Text = "Sort by Grantor"
        Me.radGrantorSort.UseVisualStyleBackColor = True
        '
        'radReception
        '
        Me.radReception.AutoSize = True
        Me.radReception.Location = New System.Drawing.Point(21, 171)
        Me.radReception.Name = "radReception"
        Me.radReception.Size = New System.Drawing.Size(143, 17)
        Me.radReception.TabIndex = 4
        Me.radReception.TabStop = True
        Me.radReception.Text = "Reception Number Index"
        Me.radReception.UseVisualStyleBackColor = True
        '
        'gbLetterOptions
        '
        Me.gbLetterOptions.Controls.Add(Me.radLegal)
        Me.gbLetterOptions.Controls.Add(Me.radLetter)
        Me.gbLetterOptions.Location = New System.Drawing.Point(524, 275)
        Me.gbLetterOptions.Name = "gbLetterOptions"
        Me.gbLetterOptions.Size = New System.Drawing.Size(212, 70)
        Me.gbLetterOptions.TabIndex = 5
        Me.gbLetterOptions.TabStop = False
        Me.gbLetterOptions.Text = "Paper Size"
        '
        'radLegal
        '
        Me.radLegal.AutoSize = True
        Me.radLegal.Location = New System.Drawing.Point(21, 48)
        Me.radLegal.Name = "radLegal"
        Me.radLegal.Size = New System.Drawing.Size(51, 17)
        Me.radLegal.TabIndex = 1
        Me.radLegal.Text = "Legal"
        Me.radLegal.UseVisualStyleBackColor = True
        '
        'radLetter
        '
        Me.radLetter.AutoSize = True
        Me.radLetter.Checked = True
        Me.radLetter.Location = New System.Drawing.Point(20, 25)
        Me.radLetter.Name = "radLetter"
        Me.radLetter.Size = New System.Drawing.Size(52, 17)
        Me.radLetter.TabIndex = 0
        Me.radLetter.TabStop = True
        Me.radLetter.Text = "Letter"
        Me.radLetter.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkDuplex)
        Me.GroupBox1.Controls.Add(Me.chkCollateral)
        Me.GroupBox1.Controls.Add(Me.chkExcludeLegal)
        Me.GroupBox1.Controls.Add(Me.chkPageBrk)
        Me.GroupBox1.Location = New System.Drawing.Point(268, 104)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(250, 165)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Options"
        '
        'chkDuplex
        '
        Me.chkDuplex.Location = New System.Drawing.Point(40, 43)
        Me.chkDuplex.Name = "chkDuplex"
        Me.chkDuplex.Size = New System.Drawing.Size(204, 34)
        Me.chkDuplex.TabIndex = 3
        Me.chkDuplex.Text = "Start new group on front page when using duplex printer"
        Me.chkDuplex.UseVisualStyleBackColor = True
        '
        'chkCollateral
        '
        Me.chkCollateral.AutoSize = True
        Me.chkCollateral.Location = New System.Drawing.Point(21, 110)
        Me.chkCollateral.Name = "chkCollateral"
        Me.chkCollateral.Size = New System.Drawing.Size(120, 17)
        Me.chkCollateral.TabIndex = 2
        Me.chkCollateral.Text = "Show Collateral Info"
        Me.chkCollateral.UseVisualStyleBackColor = True
        '
        'chkExcludeLegal
        '
        Me.chkExcludeLegal.AutoSize = True
        Me.chkExcludeLegal.Location = New System.Drawing.Point(21, 81)
        Me.chkExcludeLegal.Name = "chkExcludeLegal"
        Me.chkExcludeLegal.Size = New System.Drawing.Size(130, 17)
        Me.chkExcludeLegal.TabIndex = 1
        Me.chkExcludeLegal.Text = "Exclude Docs w/legal"
        Me.chkExcludeLegal.UseVisualStyleBackColor = True
        '
        'chkPageBrk
        '
        Me.chkPageBrk.AutoSize = True
        Me.chkPageBrk.Location = New System.Drawing.Point(21, 27)
        Me.chkPageBrk.Name = "chkPageBrk"
        Me.chkPageBrk.Size = New System.Drawing.Size(123, 17)
        Me.chkPageBrk.TabIndex = 0
        Me.chkPageBrk.Text = "PageBreak by Letter"
        Me.chkPageBrk.UseVisualStyleBackColor = True
        '
        'gbShading
        '
        Me.gbShading.Controls.Add(Me.radLine)
        Me.gbShading.Controls.Add(Me.radShade)
        Me.gbShading.Location = New System.Drawing.Point(268, 275)
        Me.gbShading.Name = "gbShading"
        Me.gbShading.Size = New System.Drawing.Size(250, 71)
        Me.gbShading.TabIndex = 5
        Me.gbShading.TabStop = False
        Me.gbShading.Text = "Record Separation"
        '
        'radLine
        '
        Me.radLine.AutoSize = True
        Me.radLine.Location = New System.Drawing.Point(22, 48)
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
        Me.radShade.Location = New System.Drawing.Point(21, 25)
        Me.radShade.Name = "radShade"
        Me.radShade.Size = New System.Drawing.Size(64, 17)
        Me.radShade.TabIndex = 0
        Me.radShade.TabStop = True
        Me.radShade.Text = "Shading"
        Me.radShade.UseVisualStyleBackColor = True
        '
        'popInstrumentGroups
        '
        Me.popInstrumentGroups.Location = New System.Drawing.Point(20, 133)
        Me.popInstrumentGroups.Name = "popInstrumentGroups"
        Me.popInstrumentGroups.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.popInstrumentGroups.Properties.PopupControl = Me.popcInstrumentGroups
        Me.popInstrumentGroups.Size = New System.Drawing.Size(174, 23)
        Me.popInstrumentGroups.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(18, 117)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Instrument Groups:"
        '
        'popcInstrumentGroups
        '
        Me.popcInstrumentGroups.Controls.Add(Me.clbInstrumentGroups)
        Me.popcInstrumentGroups.Location = New System.Drawing.Point(6, 208)
        Me.popcInstrumentGroups.Name = "popcInstrumentGroups"
        Me.popcInstrumentGroups.Size = New System.Drawing.Size(191, 122)
        Me.popcInstrumentGroups.TabIndex = 2
        Me.popcInstrumentGroups.Text = "PopupContainerControl1"
        '
        'clbInstrumentGroups
        '
        Me.clbInstrumentGroups.CheckOnClick = True
        Me.clbInstrumentGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbInstrumentGroups.Location = New System.Drawing.Point(0, 0)
        Me.clbInstrumentGroups.Name = "clbInstrumentGroups"
        Me.clbInstrumentGroups.Size = New System.Drawing.Size(191, 122)
        Me.clbInstrumentGroups.TabIndex = 4
        '
        'frmIndexReport
        '
        Me.AcceptButton = Me.btnPreview
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(748, 388)
        Me.Controls.Add(Me.gbShading)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbLetterOptions)
        Me.Controls.Add(Me.popcClasses)
        Me.Controls.Add(Me.gbSort)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.gbFilter)
        Me.Controls.Add(Me.gbNumberRange)
        Me.Controls.Add(Me.gbDateRange)
        Me.Controls.Add(Me.popcBookTypes)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIndexReport"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Index Reports"
        Me.gbDateRange.ResumeLayout(False)
        Me.gbDateRange.PerformLayout()
        Me.gbNumberRange.ResumeLayout(False)
        Me.gbNumberRange.PerformLayout()
        Me.gbFilter.ResumeLayout(False)
        Me.gbFilter.PerformLayout()
        CType(Me.popClasses.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popcClasses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popcClasses.ResumeLayout(False)
        CType(Me.clbClasses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popBookTypes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popcBookTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popcBookTypes.ResumeLayout(False)
        CType(Me.clbBookTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSort.ResumeLayout(False)
        Me.gbSort.PerformLayout()
        Me.gbLetterOptions.ResumeLayout(False)
        Me.gbLetterOptions.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbShading.ResumeLayout(False)
        Me.gbShading.PerformLayout()
        CType(Me.popInstrumentGroups.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popcInstrumentGroups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popcInstrumentGroups.ResumeLayout(False)
        CType(Me.clbInstrumentGroups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDateStart As System.Windows.Forms.TextBox
    Friend WithEvents txtDateEnd As System.Windows.Forms.TextBox
    Friend WithEvents gbDateRange As System.Windows.Forms.GroupBox
    Friend WithEvents gbNumberRange As System.Windows.Forms.GroupBox
    Friend WithEvents gbFilter As System.Windows.Forms.GroupBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDocEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtDocStart As System.Windows.Forms.TextBox
    Friend WithEvents gbSort As System.Windows.Forms.GroupBox
    Friend WithEvents radGranteeSort As System.Windows.Forms.RadioButton
    Friend WithEvents radGrantorSort As System.Windows.Forms.RadioButton
    Friend WithEvents radReception As System.Windows.Forms.RadioButton
    Friend WithEvents clbClasses As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents popBookTypes As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents popClasses As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents cboUsers As System.Windows.Forms.ComboBox
    Friend WithEvents cboDepartments As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gbLetterOptions As System.Windows.Forms.GroupBox
    Friend WithEvents chkExcludeLegal As System.Windows.Forms.CheckBox
    Friend WithEvents chkPageBrk As System.Windows.Forms.CheckBox
    Friend WithEvents radLegal As System.Windows.Forms.RadioButton
    Friend WithEvents radLetter As System.Windows.Forms.RadioButton
    Friend WithEvents clbBookTypes As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents popcClasses As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents popcBookTypes As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents gbShading As System.Windows.Forms.GroupBox
    Friend WithEvents radLine As System.Windows.Forms.RadioButton
    Friend WithEvents radShade As System.Windows.Forms.RadioButton
    Friend WithEvents radGranteeInit As System.Windows.Forms.RadioButton
    Friend WithEvents radGrantorInit As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkCollateral As System.Windows.Forms.CheckBox
    Friend WithEvents chkDuplex As System.Windows.Forms.CheckBox
    Friend WithEvents popInstrumentGroups As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents popcInstrumentGroups As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents clbInstrumentGroups As DevExpress.XtraEditors.CheckedListBoxControl
End Class
End Namespace
