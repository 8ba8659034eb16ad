Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLienSearch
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
        Me.grpParties = New System.Windows.Forms.GroupBox
        Me.LinkClearParties = New System.Windows.Forms.LinkLabel
        Me.LinkSelectParties = New System.Windows.Forms.LinkLabel
        Me.txtPartyName = New System.Windows.Forms.TextBox
        Me.lvwParties = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnSearch = New System.Windows.Forms.Button
        Me.grpInstruments = New System.Windows.Forms.GroupBox
        Me.linkUncheckAll = New System.Windows.Forms.LinkLabel
        Me.linkCheckAll = New System.Windows.Forms.LinkLabel
        Me.lvwInstruments = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.grpSearch = New System.Windows.Forms.GroupBox
        Me.radBoth = New System.Windows.Forms.RadioButton
        Me.radGrantee = New System.Windows.Forms.RadioButton
        Me.radGrantor = New System.Windows.Forms.RadioButton
        Me.grpDate = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtRecordEnd = New DevExpress.XtraEditors.DateEdit
        Me.dtRecordStart = New DevExpress.XtraEditors.DateEdit
        Me.grpOrder = New System.Windows.Forms.GroupBox
        Me.radRecDate = New System.Windows.Forms.RadioButton
        Me.radDocNumber = New System.Windows.Forms.RadioButton
        Me.chkReleasedDocs = New System.Windows.Forms.CheckBox
        Me.btnPreview = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpParties.SuspendLayout()
        Me.grpInstruments.SuspendLayout()
        Me.grpSearch.SuspendLayout()
        Me.grpDate.SuspendLayout()
        CType(Me.dtRecordEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtRecordStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOrder.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpParties
        '
        Me.grpParties.Controls.Add(Me.LinkClearParties)
        Me.grpParties.Controls.Add(Me.LinkSelectParties)
        Me.grpParties.Controls.Add(Me.txtPartyName)
        Me.grpParties.Controls.Add(Me.lvwParties)
        Me.grpParties.Controls.Add(Me.Label3)
        Me.grpParties.Controls.Add(Me.btnSearch)
        Me.grpParties.Location = New System.Drawing.Point(12, 12)
        Me.grpParties.Name = "grpParties"
        Me.grpParties.Size = New System.Drawing.Size(287, 243)
        Me.grpParties.TabIndex = 0
        Me.grpParties.TabStop = False
        Me.grpParties.Text = "Parties"
        '
        'LinkClearParties
        '
        Me.LinkClearParties.AutoSize = True
        Me.LinkClearParties.Location = New System.Drawing.Point(60, 217)
        Me.LinkClearParties.Name = "LinkClearParties"
        Me.LinkClearParties.Size = New System.Drawing.Size(31, 13)
        Me.LinkClearParties.TabIndex = 5
        Me.LinkClearParties.TabStop = True
        Me.LinkClearParties.Text = "Clear"
        '
        'LinkSelectParties
        '
        Me.LinkSelectParties.AutoSize = True
        Me.LinkSelectParties.Location = New System.Drawing.Point(3, 217)
        Me.LinkSelectParties.Name = "LinkSelectParties"
        Me.LinkSelectParties.Size = New System.Drawing.Size(50, 13)
        Me.LinkSelectParties.TabIndex = 4
        Me.LinkSelectParties.TabStop = True
        Me.LinkSelectParties.Text = "Select all"
        '
        'txtPartyName
        '
        Me.txtPartyName.Location = New System.Drawing.Point(6, 33)
        Me.txtPartyName.Name = "txtPartyName"
        Me.txtPartyName.Size = New System.Drawing.Size(213, 20)
        Me.txtPartyName.TabIndex = 1
        '
        'lvwParties
        '
        Me.lvwParties.CheckBoxes = True
        Me.lvwParties.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.lvwParties.Location = New System.Drawing.Point(6, 60)
        Me.lvwParties.Name = "lvwParties"
        Me.lvwParties.Size = New System.Drawing.Size(275, 154)
        Me.lvwParties.TabIndex = 2
        Me.lvwParties.UseCompatibleStateImageBehavior = False
        Me.lvwParties.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Name"
        Me.ColumnHeader2.Width = 250
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Party Name"
        '
        'btnSearch
        '
        Me.btnSearch.Enabled = False
        Me.btnSearch.Location = New System.Drawing.Point(225, 33)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(56, 21)
        Me.btnSearch.TabIndex = 3
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'grpInstruments
        '
        Me.grpInstruments.Controls.Add(Me.linkUncheckAll)
        Me.grpInstruments.Controls.Add(Me.linkCheckAll)
        Me.grpInstruments.Controls.Add(Me.lvwInstruments)
        Me.grpInstruments.Location = New System.Drawing.Point(12, 261)
        Me.grpInstruments.Name = "grpInstruments"
        Me.grpInstruments.Size = New System.Drawing.Size(287, 208)
        Me.grpInstruments.TabIndex = 1
        Me.grpInstruments.TabStop = False
        Me.grpInstruments.Text = "Instruments"
        '
        'linkUncheckAll
        '
        Me.linkUncheckAll.AutoSize = True
        Me.linkUncheckAll.Location = New System.Drawing.Point(64, 185)
        Me.linkUncheckAll.Name = "linkUncheckAll"
        Me.linkUncheckAll.Size = New System.Drawing.Size(31, 13)
        Me.linkUncheckAll.TabIndex = 2
        Me.linkUncheckAll.TabStop = True
        Me.linkUncheckAll.Text = "Clear"
        '
        'linkCheckAll
        '
        Me.linkCheckAll.AutoSize = True
        Me.linkCheckAll.Location = New System.Drawing.Point(6, 185)
        Me.linkCheckAll.Name = "linkCheckAll"
        Me.linkCheckAll.Size = New System.Drawing.Size(50, 13)
        Me.linkCheckAll.TabIndex = 1
        Me.linkCheckAll.TabStop = True
        Me.linkCheckAll.Text = "Select all"
        '
        'lvwInstruments
        '
        Me.lvwInstruments.CheckBoxes = True
        Me.lvwInstruments.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvwInstruments.FullRowSelect = True
        Me.lvwInstruments.Location = New System.Drawing.Point(9, 19)
        Me.lvwInstruments.Name = "lvwInstruments"
        Me.lvwInstruments.Size = New System.Drawing.Size(272, 160)
        Me.lvwInstruments.TabIndex = 0
        Me.lvwInstruments.UseCompatibleStateImageBehavior = False
        Me.lvwInstruments.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Instrument Type"
        Me.ColumnHeader1.Width = 250
        '
        'grpSearch
        '
        Me.grpSearch.Controls.Add(Me.radBoth)
        Me.grpSearch.Controls.Add(Me.radGrantee)
        Me.grpSearch.Controls.Add(Me.radGrantor)
        Me.grpSearch.Location = New System.Drawing.Point(317, 12)
        Me.grpSearch.Name = "grpSearch"
        Me.grpSearch.Size = New System.Drawing.Size(183, 98)
        Me.grpSearch.TabIndex = 2
        Me.grpSearch.TabStop = False
        Me.grpSearch.Text = "Search On"
        '
        'radBoth
        '
        Me.radBoth.AutoSize = True
        Me.radBoth.Checked = True
        Me.radBoth.Location = New System.Drawing.Point(17, 70)
        Me.radBoth.Name = "radBoth"
        Me.radBoth.Size = New System.Drawing.Size(47, 17)
        Me.radBoth.TabIndex = 2
        Me.radBoth.TabStop = True
        Me.radBoth.Text = "Both"
        Me.radBoth.UseVisualStyleBackColor = True
        '
        'radGrantee
        '
        Me.radGrantee.AutoSize = True
        Me.radGrantee.Location = New System.Drawing.Point(17, 47)
        Me.radGrantee.Name = "radGrantee"
        Me.radGrantee.Size = New System.Drawing.Size(63, 17)
        Me.radGrantee.TabIndex = 1
        Me.radGrantee.Text = "Grantee"
        Me.radGrantee.UseVisualStyleBackColor = True
        '
        'radGrantor
        '
        Me.radGrantor.AutoSize = True
        Me.radGrantor.Location = New System.Drawing.Point(17, 24)
        Me.radGrantor.Name = "radGrantor"
        Me.radGrantor.Size = New System.Drawing.Size(60, 17)
        Me.radGrantor.TabIndex = 0
        Me.radGrantor.Text = "Grantor"
        Me.radGrantor.UseVisualStyleBackColor = True
        '
        'grpDate
        '
        Me.grpDate.Controls.Add(Me.Label2)
        Me.grpDate.Controls.Add(Me.Label1)
        Me.grpDate.Controls.Add(Me.dtRecordEnd)
        Me.grpDate.Controls.Add(Me.dtRecordStart)
        Me.grpDate.Location = New System.Drawing.Point(317, 126)
        Me.grpDate.Name = "grpDate"
        Me.grpDate.Size = New System.Drawing.Size(183, 111)
        Me.grpDate.TabIndex = 3
        Me.grpDate.TabStop = False
        Me.grpDate.Text = "Date Range"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "End:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Start:"
        '
        'dtRecordEnd
        '
        Me.dtRecordEnd.EditValue = New Date(2007, 9, 7, 0, 0, 0, 0)
        Me.dtRecordEnd.Location = New System.Drawing.Point(17, 80)
        Me.dtRecordEnd.Name = "dtRecordEnd"
        Me.dtRecordEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtRecordEnd.Size = New System.Drawing.Size(147, 23)
        Me.dtRecordEnd.TabIndex = 1
        '
        'dtRecordStart
        '
        Me.dtRecordStart.EditValue = New Date(2007, 9, 7, 0, 0, 0, 0)
        Me.dtRecordStart.Location = New System.Drawing.Point(17, 38)
        Me.dtRecordStart.Name = "dtRecordStart"
        Me.dtRecordStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtRecordStart.Size = New System.Drawing.Size(147, 23)
        Me.dtRecordStart.TabIndex = 0
        '
        'grpOrder
        '
        Me.grpOrder.Controls.Add(Me.radRecDate)
        Me.grpOrder.Controls.Add(Me.radDocNumber)
        Me.grpOrder.Location = New System.Drawing.Point(317, 256)
        Me.grpOrder.Name = "grpOrder"
        Me.grpOrder.Size = New System.Drawing.Size(183, 95)
        Me.grpOrder.TabIndex = 4
        Me.grpOrder.TabStop = False
        Me.grpOrder.Text = "Order By"
        '
        'radRecDate
        '
        Me.radRecDate.AutoSize = True
        Me.radRecDate.Location = New System.Drawing.Point(17, 53)
        Me.radRecDate.Name = "radRecDate"
        Me.radRecDate.Size = New System.Drawing.Size(86, 17)
        Me.radRecDate.TabIndex = 1
        Me.radRecDate.Text = "Record Date"
        Me.radRecDate.UseVisualStyleBackColor = True
        '
        'radDocNumber
        '
        Me.radDocNumber.AutoSize = True
        Me.radDocNumber.Checked = True
        Me.radDocNumber.Location = New System.Drawing.Point(17, 30)
        Me.radDocNumber.Name = "radDocNumber"
        Me.radDocNumber.Size = New System.Drawing.Size(114, 17)
        Me.radDocNumber.TabIndex = 0
        Me.radDocNumber.TabStop = True
        Me.radDocNumber.Text = "Document Number"
        Me.radDocNumber.UseVisualStyleBackColor = True
        '
        'chkReleasedDocs
        '
        Me.chkReleasedDocs.AutoSize = True
        Me.chkReleasedDocs.Location = New System.Drawing.Point(334, 377)
        Me.chkReleasedDocs.Name = "chkReleasedDocs"
        Me.chkReleasedDocs.Size = New System.Drawing.Size(166, 17)
        Me.chkReleasedDocs.TabIndex = 5
        Me.chkReleasedDocs.Text = "Include Released Documents"
        Me.chkReleasedDocs.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreview.Location = New System.Drawing.Point(344, 446)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(75, 23)
        Me.btnPreview.TabIndex = 6
        Me.btnPreview.Text = "Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(425, 446)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmLienSearch
        '
        Me.AcceptButton = Me.btnPreview
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(512, 481)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.chkReleasedDocs)
        Me.Controls.Add(Me.grpOrder)
        Me.Controls.Add(Me.grpDate)
        Me.Controls.Add(Me.grpSearch)
        Me.Controls.Add(Me.grpInstruments)
        Me.Controls.Add(Me.grpParties)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLienSearch"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lien Search"
        Me.grpParties.ResumeLayout(False)
        Me.grpParties.PerformLayout()
        Me.grpInstruments.ResumeLayout(False)
        Me.grpInstruments.PerformLayout()
        Me.grpSearch.ResumeLayout(False)
        Me.grpSearch.PerformLayout()
        Me.grpDate.ResumeLayout(False)
        Me.grpDate.PerformLayout()
        CType(Me.dtRecordEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtRecordStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOrder.ResumeLayout(False)
        Me.grpOrder.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpParties As System.Windows.Forms.GroupBox
    Friend WithEvents grpInstruments As System.Windows.Forms.GroupBox
    Friend WithEvents grpSearch As System.Windows.Forms.GroupBox
    Friend WithEvents grpDate As System.Windows.Forms.GroupBox
    Friend WithEvents grpOrder As System.Windows.Forms.GroupBox
    Friend WithEvents chkReleasedDocs As System.Windows.Forms.CheckBox
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents radBoth As System.Windows.Forms.RadioButton
    Friend WithEvents radGrantee As System.Windows.Forms.RadioButton
    Friend WithEvents radGrantor As System.Windows.Forms.RadioButton
    Friend WithEvents radRecDate As System.Windows.Forms.RadioButton
    Friend WithEvents radDocNumber As System.Windows.Forms.RadioButton
    Friend WithEvents dtRecordStart As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtRecordEnd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lvwParties As System.Windows.Forms.ListView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents linkCheckAll As System.Windows.Forms.LinkLabel
    Friend WithEvents lvwInstruments As System.Windows.Forms.ListView
    Friend WithEvents linkUncheckAll As System.Windows.Forms.LinkLabel
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtPartyName As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LinkSelectParties As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkClearParties As System.Windows.Forms.LinkLabel
End Class
End Namespace
