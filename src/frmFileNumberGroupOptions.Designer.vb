Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFileNumberGroupOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFileNumberGroupOptions))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.gbOptions = New System.Windows.Forms.GroupBox
        Me.txtCondition = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtFieldLabel = New System.Windows.Forms.TextBox
        Me.txtNextAvailNumber = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkEnableAutoFile = New System.Windows.Forms.CheckBox
        Me.txtGroupName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lvwInstTypes = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.linkUncheckAll = New System.Windows.Forms.LinkLabel
        Me.linkCheckAll = New System.Windows.Forms.LinkLabel
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.gbOptions.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 29)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(308, 320)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.gbOptions)
        Me.TabPage1.Controls.Add(Me.txtGroupName)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(300, 294)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'gbOptions
        '
        Me.gbOptions.Controls.Add(Me.txtCondition)
        Me.gbOptions.Controls.Add(Me.Label4)
        Me.gbOptions.Controls.Add(Me.txtFieldLabel)
        Me.gbOptions.Controls.Add(Me.txtNextAvailNumber)
        Me.gbOptions.Controls.Add(Me.Label3)
        Me.gbOptions.Controls.Add(Me.Label2)
        Me.gbOptions.Controls.Add(Me.chkEnableAutoFile)
        Me.gbOptions.Location = New System.Drawing.Point(9, 61)
        Me.gbOptions.Name = "gbOptions"
        Me.gbOptions.Size = New System.Drawing.Size(276, 206)
        Me.gbOptions.TabIndex = 2
        Me.gbOptions.TabStop = False
        Me.gbOptions.Text = "File Number Group Options"
        '
        'txtCondition
        '
        Me.txtCondition.Location = New System.Drawing.Point(17, 142)
        Me.txtCondition.Name = "txtCondition"
        Me.txtCondition.Size = New System.Drawing.Size(231, 20)
        Me.txtCondition.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Condition:"
        '
        'txtFieldLabel
        '
        Me.txtFieldLabel.Location = New System.Drawing.Point(17, 100)
        Me.txtFieldLabel.Name = "txtFieldLabel"
        Me.txtFieldLabel.Size = New System.Drawing.Size(231, 20)
        Me.txtFieldLabel.TabIndex = 4
        '
        'txtNextAvailNumber
        '
        Me.txtNextAvailNumber.Location = New System.Drawing.Point(17, 58)
        Me.txtNextAvailNumber.Name = "txtNextAvailNumber"
        Me.txtNextAvailNumber.Size = New System.Drawing.Size(231, 20)
        Me.txtNextAvailNumber.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Field Label:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Next Available File Number:"
        '
        'chkEnableAutoFile
        '
        Me.chkEnableAutoFile.AutoSize = True
        Me.chkEnableAutoFile.Location = New System.Drawing.Point(17, 19)
        Me.chkEnableAutoFile.Name = "chkEnableAutoFile"
        Me.chkEnableAutoFile.Size = New System.Drawing.Size(138, 17)
        Me.chkEnableAutoFile.TabIndex = 0
        Me.chkEnableAutoFile.Text = "Enable Auto Numbering"
        Me.chkEnableAutoFile.UseVisualStyleBackColor = True
        '
        'txtGroupName
        '
        Me.txtGroupName.Location = New System.Drawing.Point(9, 35)
        Me.txtGroupName.Name = "txtGroupName"
        Me.txtGroupName.Size = New System.Drawing.Size(276, 20)
        Me.txtGroupName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "File Number Group Name:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lvwInstTypes)
        Me.TabPage2.Controls.Add(Me.linkUncheckAll)
        Me.TabPage2.Controls.Add(Me.linkCheckAll)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(300, 294)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Instrument Types"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lvwInstTypes
        '
        Me.lvwInstTypes.CheckBoxes = True
        Me.lvwInstTypes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvwInstTypes.Location = New System.Drawing.Point(6, 32)
        Me.lvwInstTypes.Name = "lvwInstTypes"
        Me.lvwInstTypes.Size = New System.Drawing.Size(288, 224)
        Me.lvwInstTypes.TabIndex = 0
        Me.lvwInstTypes.UseCompatibleStateImageBehavior = False
        Me.lvwInstTypes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 280
        '
        'linkUncheckAll
        '
        Me.linkUncheckAll.AutoSize = True
        Me.linkUncheckAll.Location = New System.Drawing.Point(71, 269)
        Me.linkUncheckAll.Name = "linkUncheckAll"
        Me.linkUncheckAll.Size = New System.Drawing.Size(31, 13)
        Me.linkUncheckAll.TabIndex = 3
        Me.linkUncheckAll.TabStop = True
        Me.linkUncheckAll.Text = "Clear"
        '
        'linkCheckAll
        '
        Me.linkCheckAll.AutoSize = True
        Me.linkCheckAll.Location = New System.Drawing.Point(6, 269)
        Me.linkCheckAll.Name = "linkCheckAll"
        Me.linkCheckAll.Size = New System.Drawing.Size(50, 13)
        Me.linkCheckAll.TabIndex = 2
        Me.linkCheckAll.TabStop = True
        Me.linkCheckAll.Text = "Select all"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "File Number Group:"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(158, 365)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(241, 365)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmFileNumberGroupOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(331, 411)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFileNumberGroupOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "File Number Group Options"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.gbOptions.ResumeLayout(False)
        Me.gbOptions.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtGroupName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbOptions As System.Windows.Forms.GroupBox
    Friend WithEvents txtNextAvailNumber As System.Windows.Forms.TextBox
    Friend WithEvents chkEnableAutoFile As System.Windows.Forms.CheckBox
    Friend WithEvents txtFieldLabel As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCondition As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lvwInstTypes As System.Windows.Forms.ListView
    Friend WithEvents linkCheckAll As System.Windows.Forms.LinkLabel
    Friend WithEvents linkUncheckAll As System.Windows.Forms.LinkLabel
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
End Class
End Namespace
