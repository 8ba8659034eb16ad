Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkflowSchema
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWorkflowSchema))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.linkClearTasks = New System.Windows.Forms.LinkLabel()
        Me.linkSelectAllTasks = New System.Windows.Forms.LinkLabel()
        Me.lvwTasks = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnMoveTaskDown = New System.Windows.Forms.Button()
        Me.imlButtons = New System.Windows.Forms.ImageList(Me.components)
        Me.btnMoveTaskUp = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgFields = New System.Windows.Forms.DataGridView()
        Me.Field = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRequired = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colWarning = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colReKey = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.FieldID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FieldKey = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.linkClearInst = New System.Windows.Forms.LinkLabel()
        Me.linkSelectAllInst = New System.Windows.Forms.LinkLabel()
        Me.lvwInstruments = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtSchemaName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgFields, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(15, 59)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(366, 359)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.linkClearTasks)
        Me.TabPage1.Controls.Add(Me.linkSelectAllTasks)
        Me.TabPage1.Controls.Add(Me.lvwTasks)
        Me.TabPage1.Controls.Add(Me.btnMoveTaskDown)
        Me.TabPage1.Controls.Add(Me.btnMoveTaskUp)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(358, 333)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Tasks"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'linkClearTasks
        '
        Me.linkClearTasks.AutoSize = True
        Me.linkClearTasks.Location = New System.Drawing.Point(69, 308)
        Me.linkClearTasks.Name = "linkClearTasks"
        Me.linkClearTasks.Size = New System.Drawing.Size(31, 13)
        Me.linkClearTasks.TabIndex = 5
        Me.linkClearTasks.TabStop = True
        Me.linkClearTasks.Text = "Clear"
        '
        'linkSelectAllTasks
        '
        Me.linkSelectAllTasks.AutoSize = True
        Me.linkSelectAllTasks.Location = New System.Drawing.Point(12, 308)
        Me.linkSelectAllTasks.Name = "linkSelectAllTasks"
        Me.linkSelectAllTasks.Size = New System.Drawing.Size(50, 13)
        Me.linkSelectAllTasks.TabIndex = 4
        Me.linkSelectAllTasks.TabStop = True
        Me.linkSelectAllTasks.Text = "Select all"
        '
        'lvwTasks
        '
        Me.lvwTasks.CheckBoxes = True
        Me.lvwTasks.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.lvwTasks.HideSelection = False
        Me.lvwTasks.Location = New System.Drawing.Point(13, 27)
        Me.lvwTasks.Name = "lvwTasks"
        Me.lvwTasks.Size = New System.Drawing.Size(300, 278)
        Me.lvwTasks.TabIndex = 1
        Me.lvwTasks.UseCompatibleStateImageBehavior = False
        Me.lvwTasks.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Task Name"
        Me.ColumnHeader2.Width = 269
        '
        'btnMoveTaskDown
        '
        Me.btnMoveTaskDown.ImageKey = "BuilderDialog_movedown.bmp"
        Me.btnMoveTaskDown.ImageList = Me.imlButtons
        Me.btnMoveTaskDown.Location = New System.Drawing.Point(319, 56)
        Me.btnMoveTaskDown.Name = "btnMoveTaskDown"
        Me.btnMoveTaskDown.Size = New System.Drawing.Size(26, 23)
        Me.btnMoveTaskDown.TabIndex = 3
        Me.btnMoveTaskDown.UseVisualStyleBackColor = True
        '
        'imlButtons
        '
        Me.imlButtons.ImageStream = CType(resources.GetObject("imlButtons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlButtons.TransparentColor = System.Drawing.Color.Fuchsia
        Me.imlButtons.Images.SetKeyName(0, "BuilderDialog_moveup.bmp")
        Me.imlButtons.Images.SetKeyName(1, "BuilderDialog_movedown.bmp")
        '
        'btnMoveTaskUp
        '
        Me.btnMoveTaskUp.ImageKey = "BuilderDialog_moveup.bmp"
        Me.btnMoveTaskUp.ImageList = Me.imlButtons
        Me.btnMoveTaskUp.Location = New System.Drawing.Point(319, 27)
        Me.btnMoveTaskUp.Name = "btnMoveTaskUp"
        Me.btnMoveTaskUp.Size = New System.Drawing.Size(26, 23)
        Me.btnMoveTaskUp.TabIndex = 2
        Me.btnMoveTaskUp.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Tasks:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgFields)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(358, 333)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Fields"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgFields
        '
        Me.dgFields.AllowUserToAddRows = False
        Me.dgFields.AllowUserToDeleteRows = False
        Me.dgFields.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgFields.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Field, Me.colRequired, Me.colWarning, Me.colReKey, Me.FieldID, Me.FieldKey})
        Me.dgFields.Location = New System.Drawing.Point(13, 27)
        Me.dgFields.Name = "dgFields"
        Me.dgFields.RowHeadersVisible = False
        Me.dgFields.Size = New System.Drawing.Size(331, 293)
        Me.dgFields.TabIndex = 10
        '
        'Field
        '
        Me.Field.DataPropertyName = "FieldName"
        Me.Field.HeaderText = "Field"
        Me.Field.Name = "Field"
        Me.Field.ReadOnly = True
        Me.Field.Width = 115
        '
        'colRequired
        '
        Me.colRequired.DataPropertyName = "Required"
        Me.colRequired.HeaderText = "Required"
        Me.colRequired.Name = "colRequired"
        Me.colRequired.Width = 60
        '
        'colWarning
        '
        Me.colWarning.DataPropertyName = "Warning"
        Me.colWarning.HeaderText = "Warning"
        Me.colWarning.Name = "colWarning"
        Me.colWarning.Width = 60
        '
        'colReKey
        '
        Me.colReKey.DataPropertyName = "ReKey"
        Me.colReKey.HeaderText = "Re-key"
        Me.colReKey.Name = "colReKey"
        Me.colReKey.Width = 60
        '
        'FieldID
        '
        Me.FieldID.DataPropertyName = "FieldID"
        Me.FieldID.HeaderText = "FieldID"
        Me.FieldID.Name = "FieldID"
        Me.FieldID.Visible = False
        '
        'FieldKey
        '
        Me.FieldKey.DataPropertyName = "FieldKey"
        Me.FieldKey.HeaderText = "FieldKey"
        Me.FieldKey.Name = "FieldKey"
        Me.FieldKey.Visible = False
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Index fields:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.linkClearInst)
        Me.TabPage3.Controls.Add(Me.linkSelectAllInst)
        Me.TabPage3.Controls.Add(Me.lvwInstruments)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(358, 333)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Instruments"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'linkClearInst
        '
        Me.linkClearInst.AutoSize = True
        Me.linkClearInst.Location = New System.Drawing.Point(67, 308)
        Me.linkClearInst.Name = "linkClearInst"
        Me.linkClearInst.Size = New System.Drawing.Size(31, 13)
        Me.linkClearInst.TabIndex = 16
        Me.linkClearInst.TabStop = True
        Me.linkClearInst.Text = "Clear"
        '
        'linkSelectAllInst
        '
        Me.linkSelectAllInst.AutoSize = True
        Me.linkSelectAllInst.Location = New System.Drawing.Point(10, 308)
        Me.linkSelectAllInst.Name = "linkSelectAllInst"
        Me.linkSelectAllInst.Size = New System.Drawing.Size(50, 13)
        Me.linkSelectAllInst.TabIndex = 15
        Me.linkSelectAllInst.TabStop = True
        Me.linkSelectAllInst.Text = "Select all"
        '
        'lvwInstruments
        '
        Me.lvwInstruments.CheckBoxes = True
        Me.lvwInstruments.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvwInstruments.Location = New System.Drawing.Point(13, 27)
        Me.lvwInstruments.Name = "lvwInstruments"
        Me.lvwInstruments.Size = New System.Drawing.Size(331, 278)
        Me.lvwInstruments.TabIndex = 14
        Me.lvwInstruments.UseCompatibleStateImageBehavior = False
        Me.lvwInstruments.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Instrument Name"
        Me.ColumnHeader1.Width = 297
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 11)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 13)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Instruments:"
        '
        'txtSchemaName
        '
        Me.txtSchemaName.Location = New System.Drawing.Point(15, 25)
        Me.txtSchemaName.MaxLength = 20
        Me.txtSchemaName.Name = "txtSchemaName"
        Me.txtSchemaName.Size = New System.Drawing.Size(366, 20)
        Me.txtSchemaName.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Schema name:"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(225, 440)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(306, 440)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmWorkflowSchema
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(392, 475)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.txtSchemaName)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWorkflowSchema"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Workflow Schema"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.dgFields, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents btnMoveTaskDown As System.Windows.Forms.Button
    Friend WithEvents btnMoveTaskUp As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgFields As System.Windows.Forms.DataGridView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSchemaName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents imlButtons As System.Windows.Forms.ImageList
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lvwTasks As System.Windows.Forms.ListView
    Friend WithEvents lvwInstruments As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents linkClearTasks As System.Windows.Forms.LinkLabel
    Friend WithEvents linkSelectAllTasks As System.Windows.Forms.LinkLabel
    Friend WithEvents linkClearInst As System.Windows.Forms.LinkLabel
    Friend WithEvents linkSelectAllInst As System.Windows.Forms.LinkLabel
    Friend WithEvents Field As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRequired As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colWarning As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colReKey As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents FieldID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FieldKey As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
