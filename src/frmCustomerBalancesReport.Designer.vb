Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerBalancesReport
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
        Me.components = New System.ComponentModel.Container
        Me.gbCustomers = New System.Windows.Forms.GroupBox
        Me.comboGroups = New System.Windows.Forms.ComboBox
        Me.GroupBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.radSelectCustomers = New System.Windows.Forms.RadioButton
        Me.radAllCustomers = New System.Windows.Forms.RadioButton
        Me.lvCustomers = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.popDepartments = New DevExpress.XtraEditors.PopupContainerEdit
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl
        Me.clbDepts = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtEffectiveDate = New DevExpress.XtraEditors.DateEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.gbSort = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.radDesc = New System.Windows.Forms.RadioButton
        Me.radAsc = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.radAcctSort = New System.Windows.Forms.RadioButton
        Me.radCustSort = New System.Windows.Forms.RadioButton
        Me.btnPreview = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.chkZeroBalance = New System.Windows.Forms.CheckBox
        Me.clbDepartments = New System.Windows.Forms.CheckedListBox
        Me.linkSelectAll = New System.Windows.Forms.LinkLabel
        Me.linkSelectOutstanding = New System.Windows.Forms.LinkLabel
        Me.linkSelectNone = New System.Windows.Forms.LinkLabel
        Me.gbCustomers.SuspendLayout()
        CType(Me.GroupBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popDepartments.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl1.SuspendLayout()
        CType(Me.clbDepts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEffectiveDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSort.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbCustomers
        '
        Me.gbCustomers.Controls.Add(Me.comboGroups)
        Me.gbCustomers.Controls.Add(Me.radSelectCustomers)
        Me.gbCustomers.Controls.Add(Me.radAllCustomers)
        Me.gbCustomers.Location = New System.Drawing.Point(12, 12)
        Me.gbCustomers.Name = "gbCustomers"
        Me.gbCustomers.Size = New System.Drawing.Size(298, 92)
        Me.gbCustomers.TabIndex = 0
        Me.gbCustomers.TabStop = False
        Me.gbCustomers.Text = "Customer:"
        '
        'comboGroups
        '
        Me.comboGroups.DataSource = Me.GroupBindingSource
        Me.comboGroups.DisplayMember = "Name"
        Me.comboGroups.FormattingEnabled = True
        Me.comboGroups.Location = New System.Drawing.Point(25, 66)
        Me.comboGroups.Name = "comboGroups"
        Me.comboGroups.Size = New System.Drawing.Size(161, 21)
        Me.comboGroups.TabIndex = 2
        Me.comboGroups.ValueMember = "GroupID"
        '
        'GroupBindingSource
        '
        Me.GroupBindingSource.DataSource = GetType(Group)
        '
        'radSelectCustomers
        '
        Me.radSelectCustomers.AutoSize = True
        Me.radSelectCustomers.Location = New System.Drawing.Point(25, 42)
        Me.radSelectCustomers.Name = "radSelectCustomers"
        Me.radSelectCustomers.Size = New System.Drawing.Size(119, 17)
        Me.radSelectCustomers.TabIndex = 1
        Me.radSelectCustomers.Text = "Selected Customers"
        Me.radSelectCustomers.UseVisualStyleBackColor = True
        '
        'radAllCustomers
        '
        Me.radAllCustomers.AutoSize = True
        Me.radAllCustomers.Checked = True
        Me.radAllCustomers.Location = New System.Drawing.Point(25, 19)
        Me.radAllCustomers.Name = "radAllCustomers"
        Me.radAllCustomers.Size = New System.Drawing.Size(88, 17)
        Me.radAllCustomers.TabIndex = 0
        Me.radAllCustomers.TabStop = True
        Me.radAllCustomers.Text = "All Customers"
        Me.radAllCustomers.UseVisualStyleBackColor = True
        '
        'lvCustomers
        '
        Me.lvCustomers.CheckBoxes = True
        Me.lvCustomers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvCustomers.Location = New System.Drawing.Point(12, 110)
        Me.lvCustomers.Name = "lvCustomers"
        Me.lvCustomers.Size = New System.Drawing.Size(298, 315)
        Me.lvCustomers.TabIndex = 1
        Me.lvCustomers.UseCompatibleStateImageBehavior = False
        Me.lvCustomers.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 270
        '
        'popDepartments
        '
        Me.popDepartments.Location = New System.Drawing.Point(345, 376)
        Me.popDepartments.Name = "popDepartments"
        Me.popDepartments.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.popDepartments.Properties.PopupControl = Me.PopupContainerControl1
        Me.popDepartments.Size = New System.Drawing.Size(157, 23)
        Me.popDepartments.TabIndex = 2
        Me.popDepartments.Visible = False
        '
        'PopupContainerControl1
        '
        Me.PopupContainerControl1.Controls.Add(Me.clbDepts)
        Me.PopupContainerControl1.Location = New System.Drawing.Point(204, 12)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(135, 114)
        Me.PopupContainerControl1.TabIndex = 14
        Me.PopupContainerControl1.Text = "PopupContainerControl1"
        '
        'clbDepts
        '
        Me.clbDepts.CheckOnClick = True
        Me.clbDepts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbDepts.Location = New System.Drawing.Point(0, 0)
        Me.clbDepts.Name = "clbDepts"
        Me.clbDepts.Size = New System.Drawing.Size(135, 114)
        Me.clbDepts.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(342, 357)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Department:"
        Me.Label1.Visible = False
        '
        'dtEffectiveDate
        '
        Me.dtEffectiveDate.EditValue = New Date(2006, 8, 2, 0, 0, 0, 0)
        Me.dtEffectiveDate.Location = New System.Drawing.Point(345, 42)
        Me.dtEffectiveDate.Name = "dtEffectiveDate"
        Me.dtEffectiveDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtEffectiveDate.Size = New System.Drawing.Size(157, 23)
        Me.dtEffectiveDate.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(342, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Effective Date:"
        '
        'gbSort
        '
        Me.gbSort.Controls.Add(Me.GroupBox2)
        Me.gbSort.Controls.Add(Me.GroupBox1)
        Me.gbSort.Location = New System.Drawing.Point(345, 110)
        Me.gbSort.Name = "gbSort"
        Me.gbSort.Size = New System.Drawing.Size(157, 177)
        Me.gbSort.TabIndex = 7
        Me.gbSort.TabStop = False
        Me.gbSort.Text = "Sort By:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.radDesc)
        Me.GroupBox2.Controls.Add(Me.radAsc)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 90)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(129, 72)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'radDesc
        '
        Me.radDesc.AutoSize = True
        Me.radDesc.Location = New System.Drawing.Point(11, 42)
        Me.radDesc.Name = "radDesc"
        Me.radDesc.Size = New System.Drawing.Size(82, 17)
        Me.radDesc.TabIndex = 1
        Me.radDesc.Text = "Descending"
        Me.radDesc.UseVisualStyleBackColor = True
        '
        'radAsc
        '
        Me.radAsc.AutoSize = True
        Me.radAsc.Checked = True
        Me.radAsc.Location = New System.Drawing.Point(11, 19)
        Me.radAsc.Name = "radAsc"
        Me.radAsc.Size = New System.Drawing.Size(75, 17)
        Me.radAsc.TabIndex = 0
        Me.radAsc.TabStop = True
        Me.radAsc.Text = "Ascending"
        Me.radAsc.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radAcctSort)
        Me.GroupBox1.Controls.Add(Me.radCustSort)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(130, 65)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'radAcctSort
        '
        Me.radAcctSort.AutoSize = True
        Me.radAcctSort.Location = New System.Drawing.Point(11, 40)
        Me.radAcctSort.Name = "radAcctSort"
        Me.radAcctSort.Size = New System.Drawing.Size(107, 17)
        Me.radAcctSort.TabIndex = 1
        Me.radAcctSort.Text = "Account Balance"
        Me.radAcctSort.UseVisualStyleBackColor = True
        '
        'radCustSort
        '
        Me.radCustSort.AutoSize = True
        Me.radCustSort.Checked = True
        Me.radCustSort.Location = New System.Drawing.Point(11, 17)
        Me.radCustSort.Name = "radCustSort"
        Me.radCustSort.Size = New System.Drawing.Size(100, 17)
        Me.radCustSort.TabIndex = 0
        Me.radCustSort.TabStop = True
        Me.radCustSort.Text = "Customer Name"
        Me.radCustSort.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.Location = New System.Drawing.Point(345, 402)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(75, 23)
        Me.btnPreview.TabIndex = 9
        Me.btnPreview.Text = "Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(427, 402)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'chkZeroBalance
        '
        Me.chkZeroBalance.AutoSize = True
        Me.chkZeroBalance.Location = New System.Drawing.Point(345, 322)
        Me.chkZeroBalance.Name = "chkZeroBalance"
        Me.chkZeroBalance.Size = New System.Drawing.Size(176, 17)
        Me.chkZeroBalance.TabIndex = 8
        Me.chkZeroBalance.Text = "Include zero balance customers"
        Me.chkZeroBalance.UseVisualStyleBackColor = True
        '
        'clbDepartments
        '
        Me.clbDepartments.CheckOnClick = True
        Me.clbDepartments.FormattingEnabled = True
        Me.clbDepartments.Location = New System.Drawing.Point(456, 431)
        Me.clbDepartments.Name = "clbDepartments"
        Me.clbDepartments.Size = New System.Drawing.Size(34, 19)
        Me.clbDepartments.TabIndex = 10
        Me.clbDepartments.Visible = False
        '
        'linkSelectAll
        '
        Me.linkSelectAll.AutoSize = True
        Me.linkSelectAll.Location = New System.Drawing.Point(12, 428)
        Me.linkSelectAll.Name = "linkSelectAll"
        Me.linkSelectAll.Size = New System.Drawing.Size(50, 13)
        Me.linkSelectAll.TabIndex = 2
        Me.linkSelectAll.TabStop = True
        Me.linkSelectAll.Text = "Select all"
        '
        'linkSelectOutstanding
        '
        Me.linkSelectOutstanding.AutoSize = True
        Me.linkSelectOutstanding.Location = New System.Drawing.Point(69, 428)
        Me.linkSelectOutstanding.Name = "linkSelectOutstanding"
        Me.linkSelectOutstanding.Size = New System.Drawing.Size(181, 13)
        Me.linkSelectOutstanding.TabIndex = 3
        Me.linkSelectOutstanding.TabStop = True
        Me.linkSelectOutstanding.Text = "Select customers w/ current balance"
        '
        'linkSelectNone
        '
        Me.linkSelectNone.AutoSize = True
        Me.linkSelectNone.Location = New System.Drawing.Point(259, 428)
        Me.linkSelectNone.Name = "linkSelectNone"
        Me.linkSelectNone.Size = New System.Drawing.Size(31, 13)
        Me.linkSelectNone.TabIndex = 4
        Me.linkSelectNone.TabStop = True
        Me.linkSelectNone.Text = "Clear"
        '
        'frmCustomerBalancesReport
        '
        Me.AcceptButton = Me.btnPreview
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(534, 460)
        Me.Controls.Add(Me.PopupContainerControl1)
        Me.Controls.Add(Me.linkSelectNone)
        Me.Controls.Add(Me.linkSelectOutstanding)
        Me.Controls.Add(Me.linkSelectAll)
        Me.Controls.Add(Me.clbDepartments)
        Me.Controls.Add(Me.chkZeroBalance)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.gbSort)
        Me.Controls.Add(Me.dtEffectiveDate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.popDepartments)
        Me.Controls.Add(Me.lvCustomers)
        Me.Controls.Add(Me.gbCustomers)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustomerBalancesReport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Account Balance Report"
        Me.gbCustomers.ResumeLayout(False)
        Me.gbCustomers.PerformLayout()
        CType(Me.GroupBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popDepartments.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl1.ResumeLayout(False)
        CType(Me.clbDepts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEffectiveDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSort.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbCustomers As System.Windows.Forms.GroupBox
    Friend WithEvents radSelectCustomers As System.Windows.Forms.RadioButton
    Friend WithEvents radAllCustomers As System.Windows.Forms.RadioButton
    Friend WithEvents lvCustomers As System.Windows.Forms.ListView
    Friend WithEvents popDepartments As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtEffectiveDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gbSort As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents radDesc As System.Windows.Forms.RadioButton
    Friend WithEvents radAsc As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radAcctSort As System.Windows.Forms.RadioButton
    Friend WithEvents radCustSort As System.Windows.Forms.RadioButton
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents chkZeroBalance As System.Windows.Forms.CheckBox
    Friend WithEvents clbDepartments As System.Windows.Forms.CheckedListBox
    Friend WithEvents linkSelectAll As System.Windows.Forms.LinkLabel
    Friend WithEvents linkSelectOutstanding As System.Windows.Forms.LinkLabel
    Friend WithEvents linkSelectNone As System.Windows.Forms.LinkLabel
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents clbDepts As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents comboGroups As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBindingSource As System.Windows.Forms.BindingSource
End Class
End Namespace
