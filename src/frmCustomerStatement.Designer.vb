Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
 Partial Class frmCustomerStatement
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
        Me.components = New System.ComponentModel.Container
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.radSummary = New System.Windows.Forms.RadioButton
        Me.dtEnd = New DevExpress.XtraEditors.DateEdit
        Me.chkOutstanding = New System.Windows.Forms.CheckBox
        Me.radInvoice = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkShowParties = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtStart = New DevExpress.XtraEditors.DateEdit
        Me.dtEffectiveDate = New DevExpress.XtraEditors.DateEdit
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnPreview = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.lvCustomers = New System.Windows.Forms.ListView
        Me.chName = New System.Windows.Forms.ColumnHeader
        Me.linkSelectAll = New System.Windows.Forms.LinkLabel
        Me.linkSelectNone = New System.Windows.Forms.LinkLabel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cboCashDrawer = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkMemo = New System.Windows.Forms.CheckBox
        Me.cboInvoiceSort = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.linkSelectOutstanding = New System.Windows.Forms.LinkLabel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.RadShowDesc = New System.Windows.Forms.RadioButton
        Me.RadShowDoc = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.comboGroups = New System.Windows.Forms.ComboBox
        Me.GroupBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label5 = New System.Windows.Forms.Label
        Me.radAll = New System.Windows.Forms.RadioButton
        Me.radCash = New System.Windows.Forms.RadioButton
        Me.radCreditDebit = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        CType(Me.dtEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEffectiveDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.GroupBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.radSummary)
        Me.GroupBox1.Controls.Add(Me.dtEnd)
        Me.GroupBox1.Controls.Add(Me.chkOutstanding)
        Me.GroupBox1.Controls.Add(Me.radInvoice)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.chkShowParties)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.dtStart)
        Me.GroupBox1.Controls.Add(Me.dtEffectiveDate)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(336, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(186, 242)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Report Style"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Location = New System.Drawing.Point(91, 81)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(82, 21)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Date Range"
        Me.GroupBox2.Visible = False
        '
        'radSummary
        '
        Me.radSummary.AutoSize = True
        Me.radSummary.Location = New System.Drawing.Point(18, 81)
        Me.radSummary.Name = "radSummary"
        Me.radSummary.Size = New System.Drawing.Size(73, 17)
        Me.radSummary.TabIndex = 1
        Me.radSummary.TabStop = True
        Me.radSummary.Text = "Statement"
        Me.radSummary.UseVisualStyleBackColor = True
        '
        'dtEnd
        '
        Me.dtEnd.EditValue = New Date(2006, 8, 2, 0, 0, 0, 0)
        Me.dtEnd.Location = New System.Drawing.Point(30, 156)
        Me.dtEnd.Name = "dtEnd"
        Me.dtEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtEnd.Size = New System.Drawing.Size(137, 23)
        Me.dtEnd.TabIndex = 3
        '
        'chkOutstanding
        '
        Me.chkOutstanding.AutoSize = True
        Me.chkOutstanding.Location = New System.Drawing.Point(30, 212)
        Me.chkOutstanding.Name = "chkOutstanding"
        Me.chkOutstanding.Size = New System.Drawing.Size(135, 17)
        Me.chkOutstanding.TabIndex = 5
        Me.chkOutstanding.Text = "Outstanding Items Only"
        Me.chkOutstanding.UseVisualStyleBackColor = True
        '
        'radInvoice
        '
        Me.radInvoice.AutoSize = True
        Me.radInvoice.Checked = True
        Me.radInvoice.Location = New System.Drawing.Point(18, 17)
        Me.radInvoice.Name = "radInvoice"
        Me.radInvoice.Size = New System.Drawing.Size(60, 17)
        Me.radInvoice.TabIndex = 0
        Me.radInvoice.TabStop = True
        Me.radInvoice.Text = "Invoice"
        Me.radInvoice.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 140)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "End Date:"
        '
        'chkShowParties
        '
        Me.chkShowParties.AutoSize = True
        Me.chkShowParties.Location = New System.Drawing.Point(30, 189)
        Me.chkShowParties.Name = "chkShowParties"
        Me.chkShowParties.Size = New System.Drawing.Size(88, 17)
        Me.chkShowParties.TabIndex = 4
        Me.chkShowParties.Text = "Show Parties"
        Me.chkShowParties.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(27, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Effective Date:"
        '
        'dtStart
        '
        Me.dtStart.EditValue = New Date(2006, 8, 2, 0, 0, 0, 0)
        Me.dtStart.Location = New System.Drawing.Point(30, 117)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtStart.Size = New System.Drawing.Size(137, 23)
        Me.dtStart.TabIndex = 1
        '
        'dtEffectiveDate
        '
        Me.dtEffectiveDate.EditValue = New Date(2006, 8, 2, 0, 0, 0, 0)
        Me.dtEffectiveDate.Location = New System.Drawing.Point(30, 55)
        Me.dtEffectiveDate.Name = "dtEffectiveDate"
        Me.dtEffectiveDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtEffectiveDate.Size = New System.Drawing.Size(137, 23)
        Me.dtEffectiveDate.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 101)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Start Date:"
        '
        'btnPreview
        '
        Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreview.Location = New System.Drawing.Point(366, 501)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(75, 23)
        Me.btnPreview.TabIndex = 8
        Me.btnPreview.Text = "Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(447, 501)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lvCustomers
        '
        Me.lvCustomers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvCustomers.CheckBoxes = True
        Me.lvCustomers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chName})
        Me.lvCustomers.Location = New System.Drawing.Point(12, 129)
        Me.lvCustomers.Name = "lvCustomers"
        Me.lvCustomers.Size = New System.Drawing.Size(313, 359)
        Me.lvCustomers.TabIndex = 1
        Me.lvCustomers.UseCompatibleStateImageBehavior = False
        Me.lvCustomers.View = System.Windows.Forms.View.Details
        '
        'chName
        '
        Me.chName.Text = "Name"
        Me.chName.Width = 279
        '
        'linkSelectAll
        '
        Me.linkSelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.linkSelectAll.AutoSize = True
        Me.linkSelectAll.Location = New System.Drawing.Point(9, 491)
        Me.linkSelectAll.Name = "linkSelectAll"
        Me.linkSelectAll.Size = New System.Drawing.Size(50, 13)
        Me.linkSelectAll.TabIndex = 2
        Me.linkSelectAll.TabStop = True
        Me.linkSelectAll.Text = "Select all"
        '
        'linkSelectNone
        '
        Me.linkSelectNone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.linkSelectNone.AutoSize = True
        Me.linkSelectNone.Location = New System.Drawing.Point(256, 491)
        Me.linkSelectNone.Name = "linkSelectNone"
        Me.linkSelectNone.Size = New System.Drawing.Size(31, 13)
        Me.linkSelectNone.TabIndex = 4
        Me.linkSelectNone.TabStop = True
        Me.linkSelectNone.Text = "Clear"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.cboCashDrawer)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.chkMemo)
        Me.GroupBox3.Controls.Add(Me.cboInvoiceSort)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Location = New System.Drawing.Point(336, 260)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(186, 142)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Options"
        '
        'cboCashDrawer
        '
        Me.cboCashDrawer.FormattingEnabled = True
        Me.cboCashDrawer.Location = New System.Drawing.Point(30, 105)
        Me.cboCashDrawer.Name = "cboCashDrawer"
        Me.cboCashDrawer.Size = New System.Drawing.Size(137, 21)
        Me.cboCashDrawer.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(27, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Cash Drawer Filter:"
        '
        'chkMemo
        '
        Me.chkMemo.AutoSize = True
        Me.chkMemo.Location = New System.Drawing.Point(30, 61)
        Me.chkMemo.Name = "chkMemo"
        Me.chkMemo.Size = New System.Drawing.Size(133, 17)
        Me.chkMemo.TabIndex = 2
        Me.chkMemo.Text = "Include Receipt Memo"
        Me.chkMemo.UseVisualStyleBackColor = True
        '
        'cboInvoiceSort
        '
        Me.cboInvoiceSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboInvoiceSort.FormattingEnabled = True
        Me.cboInvoiceSort.Items.AddRange(New Object() {"Receipt Date", "Receipt Number", "Document Number - asc", "Document Number - desc"})
        Me.cboInvoiceSort.Location = New System.Drawing.Point(30, 34)
        Me.cboInvoiceSort.Name = "cboInvoiceSort"
        Me.cboInvoiceSort.Size = New System.Drawing.Size(137, 21)
        Me.cboInvoiceSort.TabIndex = 1
        Me.cboInvoiceSort.Tag = "1"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(27, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Sort By:"
        '
        'linkSelectOutstanding
        '
        Me.linkSelectOutstanding.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.linkSelectOutstanding.AutoSize = True
        Me.linkSelectOutstanding.Location = New System.Drawing.Point(66, 491)
        Me.linkSelectOutstanding.Name = "linkSelectOutstanding"
        Me.linkSelectOutstanding.Size = New System.Drawing.Size(181, 13)
        Me.linkSelectOutstanding.TabIndex = 3
        Me.linkSelectOutstanding.TabStop = True
        Me.linkSelectOutstanding.Text = "Select customers w/ current balance"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadShowDesc)
        Me.GroupBox4.Controls.Add(Me.RadShowDoc)
        Me.GroupBox4.Location = New System.Drawing.Point(336, 408)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(186, 80)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Format Options"
        '
        'RadShowDesc
        '
        Me.RadShowDesc.AutoSize = True
        Me.RadShowDesc.Location = New System.Drawing.Point(18, 46)
        Me.RadShowDesc.Name = "RadShowDesc"
        Me.RadShowDesc.Size = New System.Drawing.Size(108, 17)
        Me.RadShowDesc.TabIndex = 1
        Me.RadShowDesc.Text = "Show Description"
        Me.RadShowDesc.UseVisualStyleBackColor = True
        '
        'RadShowDoc
        '
        Me.RadShowDoc.AutoSize = True
        Me.RadShowDoc.Checked = True
        Me.RadShowDoc.Location = New System.Drawing.Point(18, 23)
        Me.RadShowDoc.Name = "RadShowDoc"
        Me.RadShowDoc.Size = New System.Drawing.Size(125, 17)
        Me.RadShowDoc.TabIndex = 0
        Me.RadShowDoc.TabStop = True
        Me.RadShowDoc.Text = "Show Document Info"
        Me.RadShowDoc.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.comboGroups)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.radAll)
        Me.GroupBox5.Controls.Add(Me.radCash)
        Me.GroupBox5.Controls.Add(Me.radCreditDebit)
        Me.GroupBox5.Location = New System.Drawing.Point(15, 13)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(310, 110)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Filters"
        '
        'comboGroups
        '
        Me.comboGroups.DataSource = Me.GroupBindingSource
        Me.comboGroups.DisplayMember = "Name"
        Me.comboGroups.FormattingEnabled = True
        Me.comboGroups.Location = New System.Drawing.Point(147, 31)
        Me.comboGroups.Name = "comboGroups"
        Me.comboGroups.Size = New System.Drawing.Size(146, 21)
        Me.comboGroups.TabIndex = 4
        Me.comboGroups.ValueMember = "GroupID"
        '
        'GroupBindingSource
        '
        Me.GroupBindingSource.DataSource = GetType(Group)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(147, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Customer Group:"
        '
        'radAll
        '
        Me.radAll.AutoSize = True
        Me.radAll.Checked = True
        Me.radAll.Location = New System.Drawing.Point(32, 18)
        Me.radAll.Name = "radAll"
        Me.radAll.Size = New System.Drawing.Size(36, 17)
        Me.radAll.TabIndex = 2
        Me.radAll.TabStop = True
        Me.radAll.Text = "All"
        Me.radAll.UseVisualStyleBackColor = True
        '
        'radCash
        '
        Me.radCash.AutoSize = True
        Me.radCash.Location = New System.Drawing.Point(32, 42)
        Me.radCash.Name = "radCash"
        Me.radCash.Size = New System.Drawing.Size(49, 17)
        Me.radCash.TabIndex = 1
        Me.radCash.Text = "Cash"
        Me.radCash.UseVisualStyleBackColor = True
        '
        'radCreditDebit
        '
        Me.radCreditDebit.AutoSize = True
        Me.radCreditDebit.Location = New System.Drawing.Point(32, 65)
        Me.radCreditDebit.Name = "radCreditDebit"
        Me.radCreditDebit.Size = New System.Drawing.Size(101, 17)
        Me.radCreditDebit.TabIndex = 0
        Me.radCreditDebit.Text = "Debit and Credit"
        Me.radCreditDebit.UseVisualStyleBackColor = True
        '
        'frmCustomerStatement
        '
        Me.AcceptButton = Me.btnPreview
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(534, 536)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.linkSelectOutstanding)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.linkSelectNone)
        Me.Controls.Add(Me.linkSelectAll)
        Me.Controls.Add(Me.lvCustomers)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustomerStatement"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Statements"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dtEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEffectiveDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.GroupBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radInvoice As System.Windows.Forms.RadioButton
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents radSummary As System.Windows.Forms.RadioButton
    Friend WithEvents lvCustomers As System.Windows.Forms.ListView
    Friend WithEvents chName As System.Windows.Forms.ColumnHeader
    Friend WithEvents linkSelectAll As System.Windows.Forms.LinkLabel
    Friend WithEvents linkSelectNone As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dtEnd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtStart As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents dtEffectiveDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboInvoiceSort As System.Windows.Forms.ComboBox
    Friend WithEvents linkSelectOutstanding As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadShowDesc As System.Windows.Forms.RadioButton
    Friend WithEvents RadShowDoc As System.Windows.Forms.RadioButton
    Friend WithEvents chkMemo As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents radCreditDebit As System.Windows.Forms.RadioButton
    Friend WithEvents comboGroups As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents radAll As System.Windows.Forms.RadioButton
    Friend WithEvents radCash As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents chkShowParties As System.Windows.Forms.CheckBox
    Friend WithEvents chkOutstanding As System.Windows.Forms.CheckBox
    Friend WithEvents cboCashDrawer As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
End Namespace
