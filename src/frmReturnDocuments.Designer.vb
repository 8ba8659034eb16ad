Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReturnDocuments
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
        Me.txtDocStart = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtDocEnd = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dtDateStart = New DevExpress.XtraEditors.DateEdit()
        Me.dtDateEnd = New DevExpress.XtraEditors.DateEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblSortBy = New System.Windows.Forms.Label()
        Me.cboLabelSort = New System.Windows.Forms.ComboBox()
        Me.chkGroup = New System.Windows.Forms.CheckBox()
        Me.chkReport = New System.Windows.Forms.CheckBox()
        Me.chkOverwriteValidated = New System.Windows.Forms.CheckBox()
        Me.dtValidatedDate = New System.Windows.Forms.DateTimePicker()
        Me.chkMarkAsValidated = New System.Windows.Forms.CheckBox()
        Me.chkReprint = New System.Windows.Forms.CheckBox()
        Me.chkOverwriteReturned = New System.Windows.Forms.CheckBox()
        Me.cboLabels = New System.Windows.Forms.ComboBox()
        Me.dtReturnDate = New System.Windows.Forms.DateTimePicker()
        Me.chkPrintLabels = New System.Windows.Forms.CheckBox()
        Me.chkMarkAsReturned = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkWorkflowOnly = New System.Windows.Forms.CheckBox()
        Me.cboDepartments = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtStartTime = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtEndTime = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dtDateStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDateEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDocStart
        '
        Me.txtDocStart.Location = New System.Drawing.Point(22, 42)
        Me.txtDocStart.Name = "txtDocStart"
        Me.txtDocStart.Size = New System.Drawing.Size(117, 20)
        Me.txtDocStart.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Start:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDocEnd)
        Me.GroupBox1.Controls.Add(Me.txtDocStart)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(279, 124)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Document Number Range"
        '
        'txtDocEnd
        '
        Me.txtDocEnd.Location = New System.Drawing.Point(145, 42)
        Me.txtDocEnd.Name = "txtDocEnd"
        Me.txtDocEnd.Size = New System.Drawing.Size(117, 20)
        Me.txtDocEnd.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(142, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "End:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtEndTime)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtStartTime)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.dtDateStart)
        Me.GroupBox2.Controls.Add(Me.dtDateEnd)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(298, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(279, 124)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Record Date Range"
        '
        'dtDateStart
        '
        Me.dtDateStart.EditValue = New Date(2006, 1, 23, 0, 0, 0, 0)
        Me.dtDateStart.Location = New System.Drawing.Point(22, 42)
        Me.dtDateStart.Name = "dtDateStart"
        Me.dtDateStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDateStart.Properties.Mask.EditMask = ""
        Me.dtDateStart.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.dtDateStart.Size = New System.Drawing.Size(117, 23)
        Me.dtDateStart.TabIndex = 1
        '
        'dtDateEnd
        '
        Me.dtDateEnd.EditValue = New Date(2006, 1, 23, 0, 0, 0, 0)
        Me.dtDateEnd.Location = New System.Drawing.Point(145, 42)
        Me.dtDateEnd.Name = "dtDateEnd"
        Me.dtDateEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDateEnd.Properties.Mask.EditMask = ""
        Me.dtDateEnd.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.dtDateEnd.Size = New System.Drawing.Size(117, 23)
        Me.dtDateEnd.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(142, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "End:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Start:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblSortBy)
        Me.GroupBox3.Controls.Add(Me.cboLabelSort)
        Me.GroupBox3.Controls.Add(Me.chkGroup)
        Me.GroupBox3.Controls.Add(Me.chkReport)
        Me.GroupBox3.Controls.Add(Me.chkOverwriteValidated)
        Me.GroupBox3.Controls.Add(Me.dtValidatedDate)
        Me.GroupBox3.Controls.Add(Me.chkMarkAsValidated)
        Me.GroupBox3.Controls.Add(Me.chkReprint)
        Me.GroupBox3.Controls.Add(Me.chkOverwriteReturned)
        Me.GroupBox3.Controls.Add(Me.cboLabels)
        Me.GroupBox3.Controls.Add(Me.dtReturnDate)
        Me.GroupBox3.Controls.Add(Me.chkPrintLabels)
        Me.GroupBox3.Controls.Add(Me.chkMarkAsReturned)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 157)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(365, 249)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Actions"
        '
        'lblSortBy
        '
        Me.lblSortBy.AutoSize = True
        Me.lblSortBy.Location = New System.Drawing.Point(39, 147)
        Me.lblSortBy.Name = "lblSortBy"
        Me.lblSortBy.Size = New System.Drawing.Size(43, 13)
        Me.lblSortBy.TabIndex = 8
        Me.lblSortBy.Text = "Sort by:"
        '
        'cboLabelSort
        '
        Me.cboLabelSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLabelSort.FormattingEnabled = True
        Me.cboLabelSort.Items.AddRange(New Object() {"Return Name", "Document Number"})
        Me.cboLabelSort.Location = New System.Drawing.Point(189, 144)
        Me.cboLabelSort.Name = "cboLabelSort"
        Me.cboLabelSort.Size = New System.Drawing.Size(157, 21)
        Me.cboLabelSort.TabIndex = 9
        '
        'chkGroup
        '
        Me.chkGroup.AutoSize = True
        Me.chkGroup.Enabled = False
        Me.chkGroup.Location = New System.Drawing.Point(42, 217)
        Me.chkGroup.Name = "chkGroup"
        Me.chkGroup.Size = New System.Drawing.Size(120, 17)
        Me.chkGroup.TabIndex = 12
        Me.chkGroup.Text = "Group by Return To"
        Me.chkGroup.UseVisualStyleBackColor = True
        '
        'chkReport
        '
        Me.chkReport.AutoSize = True
        Me.chkReport.Location = New System.Drawing.Point(22, 194)
        Me.chkReport.Name = "chkReport"
        Me.chkReport.Size = New System.Drawing.Size(100, 17)
        Me.chkReport.TabIndex = 11
        Me.chkReport.Text = "Generate report"
        Me.chkReport.UseVisualStyleBackColor = True
        '
        'chkOverwriteValidated
        '
        Me.chkOverwriteValidated.AutoSize = True
        Me.chkOverwriteValidated.Location = New System.Drawing.Point(42, 98)
        Me.chkOverwriteValidated.Name = "chkOverwriteValidated"
        Me.chkOverwriteValidated.Size = New System.Drawing.Size(186, 17)
        Me.chkOverwriteValidated.TabIndex = 5
        Me.chkOverwriteValidated.Text = "Overwrite existing validation dates"
        Me.chkOverwriteValidated.UseVisualStyleBackColor = True
        '
        'dtValidatedDate
        '
        Me.dtValidatedDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtValidatedDate.Location = New System.Drawing.Point(189, 72)
        Me.dtValidatedDate.Name = "dtValidatedDate"
        Me.dtValidatedDate.Size = New System.Drawing.Size(157, 20)
        Me.dtValidatedDate.TabIndex = 4
        '
        'chkMarkAsValidated
        '
        Me.chkMarkAsValidated.AutoSize = True
        Me.chkMarkAsValidated.Location = New System.Drawing.Point(22, 75)
        Me.chkMarkAsValidated.Name = "chkMarkAsValidated"
        Me.chkMarkAsValidated.Size = New System.Drawing.Size(165, 17)
        Me.chkMarkAsValidated.TabIndex = 3
        Me.chkMarkAsValidated.Text = "Mark documents as validated"
        Me.chkMarkAsValidated.UseVisualStyleBackColor = True
        '
        'chkReprint
        '
        Me.chkReprint.AutoSize = True
        Me.chkReprint.Location = New System.Drawing.Point(42, 171)
        Me.chkReprint.Name = "chkReprint"
        Me.chkReprint.Size = New System.Drawing.Size(176, 17)
        Me.chkReprint.TabIndex = 10
        Me.chkReprint.Text = "Include previously printed labels"
        Me.chkReprint.UseVisualStyleBackColor = True
        '
        'chkOverwriteReturned
        '
        Me.chkOverwriteReturned.AutoSize = True
        Me.chkOverwriteReturned.Location = New System.Drawing.Point(42, 52)
        Me.chkOverwriteReturned.Name = "chkOverwriteReturned"
        Me.chkOverwriteReturned.Size = New System.Drawing.Size(168, 17)
        Me.chkOverwriteReturned.TabIndex = 2
        Me.chkOverwriteReturned.Text = "Overwrite existing return dates"
        Me.chkOverwriteReturned.UseVisualStyleBackColor = True
        '
        'cboLabels
        '
        Me.cboLabels.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLabels.FormattingEnabled = True
        Me.cboLabels.Location = New System.Drawing.Point(189, 119)
        Me.cboLabels.Name = "cboLabels"
        Me.cboLabels.Size = New System.Drawing.Size(157, 21)
        Me.cboLabels.TabIndex = 7
        '
        'dtReturnDate
        '
        Me.dtReturnDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtReturnDate.Location = New System.Drawing.Point(189, 26)
        Me.dtReturnDate.Name = "dtReturnDate"
        Me.dtReturnDate.Size = New System.Drawing.Size(157, 20)
        Me.dtReturnDate.TabIndex = 1
        '
        'chkPrintLabels
        '
        Me.chkPrintLabels.AutoSize = True
        Me.chkPrintLabels.Location = New System.Drawing.Point(22, 121)
        Me.chkPrintLabels.Name = "chkPrintLabels"
        Me.chkPrintLabels.Size = New System.Drawing.Size(107, 17)
        Me.chkPrintLabels.TabIndex = 6
        Me.chkPrintLabels.Text = "Print return labels"
        Me.chkPrintLabels.UseVisualStyleBackColor = True
        '
        'chkMarkAsReturned
        '
        Me.chkMarkAsReturned.AutoSize = True
        Me.chkMarkAsReturned.Location = New System.Drawing.Point(22, 29)
        Me.chkMarkAsReturned.Name = "chkMarkAsReturned"
        Me.chkMarkAsReturned.Size = New System.Drawing.Size(161, 17)
        Me.chkMarkAsReturned.TabIndex = 0
        Me.chkMarkAsReturned.Text = "Mark documents as returned"
        Me.chkMarkAsReturned.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(421, 383)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(502, 383)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkWorkflowOnly)
        Me.GroupBox4.Controls.Add(Me.cboDepartments)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Location = New System.Drawing.Point(386, 157)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(194, 109)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Filter"
        '
        'chkWorkflowOnly
        '
        Me.chkWorkflowOnly.AutoSize = True
        Me.chkWorkflowOnly.Location = New System.Drawing.Point(19, 77)
        Me.chkWorkflowOnly.Name = "chkWorkflowOnly"
        Me.chkWorkflowOnly.Size = New System.Drawing.Size(148, 17)
        Me.chkWorkflowOnly.TabIndex = 3
        Me.chkWorkflowOnly.Text = "Workflow documents only"
        Me.chkWorkflowOnly.UseVisualStyleBackColor = True
        '
        'cboDepartments
        '
        Me.cboDepartments.FormattingEnabled = True
        Me.cboDepartments.Location = New System.Drawing.Point(19, 42)
        Me.cboDepartments.Name = "cboDepartments"
        Me.cboDepartments.Size = New System.Drawing.Size(158, 21)
        Me.cboDepartments.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "By Department:"
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(386, 345)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(191, 23)
        Me.ProgressBar.TabIndex = 6
        Me.ProgressBar.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(383, 329)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(56, 13)
        Me.lblStatus.TabIndex = 7
        Me.lblStatus.Text = "Working..."
        Me.lblStatus.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(19, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Start Time:"
        '
        'txtStartTime
        '
        Me.txtStartTime.Location = New System.Drawing.Point(22, 91)
        Me.txtStartTime.Name = "txtStartTime"
        Me.txtStartTime.Size = New System.Drawing.Size(117, 20)
        Me.txtStartTime.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(142, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "End Time:"
        '
        'txtEndTime
        '
        Me.txtEndTime.Location = New System.Drawing.Point(145, 91)
        Me.txtEndTime.Name = "txtEndTime"
        Me.txtEndTime.Size = New System.Drawing.Size(117, 20)
        Me.txtEndTime.TabIndex = 7
        '
        'frmReturnDocuments
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(589, 418)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReturnDocuments"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Return & Validate Documents"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dtDateStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDateEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDocStart As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDocEnd As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkPrintLabels As System.Windows.Forms.CheckBox
    Friend WithEvents chkMarkAsReturned As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents dtReturnDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboLabels As System.Windows.Forms.ComboBox
    Friend WithEvents dtDateEnd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtDateStart As DevExpress.XtraEditors.DateEdit
    Friend WithEvents chkOverwriteReturned As System.Windows.Forms.CheckBox
    Friend WithEvents chkReprint As System.Windows.Forms.CheckBox
    Friend WithEvents chkMarkAsValidated As System.Windows.Forms.CheckBox
    Friend WithEvents chkOverwriteValidated As System.Windows.Forms.CheckBox
    Friend WithEvents dtValidatedDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cboDepartments As System.Windows.Forms.ComboBox
    Friend WithEvents chkReport As System.Windows.Forms.CheckBox
    Friend WithEvents chkGroup As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblSortBy As System.Windows.Forms.Label
    Friend WithEvents cboLabelSort As System.Windows.Forms.ComboBox
    Friend WithEvents chkWorkflowOnly As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents txtStartTime As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtEndTime As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
End Namespace
