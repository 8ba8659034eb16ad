Namespace MarriageLicenseModule
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LookupListControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.lvwValues = New System.Windows.Forms.ListView
        Me.colName = New System.Windows.Forms.ColumnHeader
        Me.colExtra = New System.Windows.Forms.ColumnHeader
        Me.colActive = New System.Windows.Forms.ColumnHeader
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDisable = New System.Windows.Forms.Button
        Me.chkShowInactive = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'lvwValues
        '
        Me.lvwValues.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwValues.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colExtra, Me.colActive})
        Me.lvwValues.FullRowSelect = True
        Me.lvwValues.HideSelection = False
        Me.lvwValues.Location = New System.Drawing.Point(8, 8)
        Me.lvwValues.MultiSelect = False
        Me.lvwValues.Name = "lvwValues"
        Me.lvwValues.Size = New System.Drawing.Size(297, 282)
        Me.lvwValues.TabIndex = 0
        Me.lvwValues.UseCompatibleStateImageBehavior = False
        Me.lvwValues.View = System.Windows.Forms.View.Details
        '
        'colName
        '
        Me.colName.Text = "Value"
        Me.colName.Width = 160
        '
        'colExtra
        '
        Me.colExtra.Width = 80
        '
        'colActive
        '
        Me.colActive.Text = "Active"
        Me.colActive.Width = 50
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Location = New System.Drawing.Point(8, 320)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.Enabled = False
        Me.btnEdit.Location = New System.Drawing.Point(89, 320)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnDisable
        '
        Me.btnDisable.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDisable.Enabled = False
        Me.btnDisable.Location = New System.Drawing.Point(170, 320)
        Me.btnDisable.Name = "btnDisable"
        Me.btnDisable.Size = New System.Drawing.Size(75, 23)
        Me.btnDisable.TabIndex = 4
        Me.btnDisable.Text = "Disable"
        Me.btnDisable.UseVisualStyleBackColor = True
        '
        'chkShowInactive
        '
        Me.chkShowInactive.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkShowInactive.AutoSize = True
        Me.chkShowInactive.Location = New System.Drawing.Point(8, 296)
        Me.chkShowInactive.Name = "chkShowInactive"
        Me.chkShowInactive.Size = New System.Drawing.Size(131, 17)
        Me.chkShowInactive.TabIndex = 1
        Me.chkShowInactive.Text = "Show disabled values"
        Me.chkShowInactive.UseVisualStyleBackColor = True
        '
        'LookupListControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lvwValues)
        Me.Controls.Add(Me.chkShowInactive)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnDisable)
        Me.Name = "LookupListControl"
        Me.Size = New System.Drawing.Size(313, 350)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected WithEvents lvwValues As System.Windows.Forms.ListView
    Protected WithEvents colName As System.Windows.Forms.ColumnHeader
    Protected WithEvents colExtra As System.Windows.Forms.ColumnHeader
    Protected WithEvents colActive As System.Windows.Forms.ColumnHeader
    Protected WithEvents btnAdd As System.Windows.Forms.Button
    Protected WithEvents btnEdit As System.Windows.Forms.Button
    Protected WithEvents btnDisable As System.Windows.Forms.Button
    Protected WithEvents chkShowInactive As System.Windows.Forms.CheckBox
End Class
End Namespace
