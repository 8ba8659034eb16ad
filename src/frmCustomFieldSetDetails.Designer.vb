Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomFieldSetDetails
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomFieldSetDetails))
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.lvwFields = New System.Windows.Forms.ListView
        Me.colName = New System.Windows.Forms.ColumnHeader
        Me.colType = New System.Windows.Forms.ColumnHeader
        Me.colLength = New System.Windows.Forms.ColumnHeader
        Me.colSort = New System.Windows.Forms.ColumnHeader
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.btnInstruments = New System.Windows.Forms.Button
        Me.LinkUncheckAll = New System.Windows.Forms.LinkLabel
        Me.LinkCheckAll = New System.Windows.Forms.LinkLabel
        Me.lvwInstTypes = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Field Set Name:"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(22, 25)
        Me.TextBox1.MaxLength = 20
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(301, 20)
        Me.TextBox1.TabIndex = 2
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(355, 25)
        Me.TextBox2.MaxLength = 8
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(145, 20)
        Me.TextBox2.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(352, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Tab Label:"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(22, 51)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(482, 281)
        Me.TabControl1.TabIndex = 9
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnDelete)
        Me.TabPage1.Controls.Add(Me.btnEdit)
        Me.TabPage1.Controls.Add(Me.btnAdd)
        Me.TabPage1.Controls.Add(Me.lvwFields)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(474, 255)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Fields"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Enabled = False
        Me.btnDelete.Location = New System.Drawing.Point(307, 226)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(95, 23)
        Me.btnDelete.TabIndex = 9
        Me.btnDelete.Text = "Delete..."
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(181, 226)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(95, 23)
        Me.btnEdit.TabIndex = 8
        Me.btnEdit.Text = "Edit..."
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(57, 226)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(95, 23)
        Me.btnAdd.TabIndex = 7
        Me.btnAdd.Text = "Add..."
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'lvwFields
        '
        Me.lvwFields.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colType, Me.colLength, Me.colSort})
        Me.lvwFields.FullRowSelect = True
        Me.lvwFields.Location = New System.Drawing.Point(3, 10)
        Me.lvwFields.Name = "lvwFields"
        Me.lvwFields.Size = New System.Drawing.Size(468, 210)
        Me.lvwFields.TabIndex = 1
        Me.lvwFields.UseCompatibleStateImageBehavior = False
        Me.lvwFields.View = System.Windows.Forms.View.Details
        '
        'colName
        '
        Me.colName.Text = "Name"
        Me.colName.Width = 242
        '
        'colType
        '
        Me.colType.Text = "Type"
        Me.colType.Width = 50
        '
        'colLength
        '
        Me.colLength.Text = "Max Length"
        Me.colLength.Width = 74
        '
        'colSort
        '
        Me.colSort.Text = "Sort Order"
        Me.colSort.Width = 66
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnInstruments)
        Me.TabPage2.Controls.Add(Me.LinkUncheckAll)
        Me.TabPage2.Controls.Add(Me.LinkCheckAll)
        Me.TabPage2.Controls.Add(Me.lvwInstTypes)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(474, 255)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Instruments"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnInstruments
        '
        Me.btnInstruments.Location = New System.Drawing.Point(315, 226)
        Me.btnInstruments.Name = "btnInstruments"
        Me.btnInstruments.Size = New System.Drawing.Size(75, 23)
        Me.btnInstruments.TabIndex = 3
        Me.btnInstruments.Text = "Apply"
        Me.btnInstruments.UseVisualStyleBackColor = True
        Me.btnInstruments.Visible = False
        '
        'LinkUncheckAll
        '
        Me.LinkUncheckAll.AutoSize = True
        Me.LinkUncheckAll.Location = New System.Drawing.Point(76, 230)
        Me.LinkUncheckAll.Name = "LinkUncheckAll"
        Me.LinkUncheckAll.Size = New System.Drawing.Size(65, 13)
        Me.LinkUncheckAll.TabIndex = 2
        Me.LinkUncheckAll.TabStop = True
        Me.LinkUncheckAll.Text = "Clear"
        '
        'LinkCheckAll
        '
        Me.LinkCheckAll.AutoSize = True
        Me.LinkCheckAll.Location = New System.Drawing.Point(6, 230)
        Me.LinkCheckAll.Name = "LinkCheckAll"
        Me.LinkCheckAll.Size = New System.Drawing.Size(52, 13)
        Me.LinkCheckAll.TabIndex = 1
        Me.LinkCheckAll.TabStop = True
        Me.LinkCheckAll.Text = "Select all"
        '
        'lvwInstTypes
        '
        Me.lvwInstTypes.CheckBoxes = True
        Me.lvwInstTypes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvwInstTypes.Location = New System.Drawing.Point(6, 6)
        Me.lvwInstTypes.Name = "lvwInstTypes"
        Me.lvwInstTypes.Size = New System.Drawing.Size(384, 214)
        Me.lvwInstTypes.TabIndex = 0
        Me.lvwInstTypes.UseCompatibleStateImageBehavior = False
        Me.lvwInstTypes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 296
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(316, 353)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(422, 354)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmCustomFieldSetDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(528, 399)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustomFieldSetDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Extended Field Set Details"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lvwFields As System.Windows.Forms.ListView
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colType As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvwInstTypes As System.Windows.Forms.ListView
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents LinkCheckAll As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkUncheckAll As System.Windows.Forms.LinkLabel
    Friend WithEvents btnInstruments As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents colLength As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSort As System.Windows.Forms.ColumnHeader
End Class
End Namespace
