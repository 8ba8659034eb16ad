Namespace MarriageLicenseModule
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ModuleTaskControl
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
        Me.pnlTasks = New System.Windows.Forms.FlowLayoutPanel
        Me.grpSearch = New System.Windows.Forms.GroupBox
        Me.cboSearchBy = New System.Windows.Forms.ComboBox
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.btnFind = New System.Windows.Forms.Button
        Me.lblStatus = New System.Windows.Forms.Label
        Me.pnlTasks.SuspendLayout()
        Me.grpSearch.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTasks
        '
        Me.pnlTasks.AutoScroll = True
        Me.pnlTasks.Controls.Add(Me.grpSearch)
        Me.pnlTasks.Controls.Add(Me.lblStatus)
        Me.pnlTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTasks.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.pnlTasks.Location = New System.Drawing.Point(0, 0)
        Me.pnlTasks.Name = "pnlTasks"
        Me.pnlTasks.Size = New System.Drawing.Size(186, 282)
        Me.pnlTasks.TabIndex = 0
        Me.pnlTasks.WrapContents = False
        '
        'grpSearch
        '
        Me.grpSearch.Controls.Add(Me.cboSearchBy)
        Me.grpSearch.Controls.Add(Me.txtSearch)
        Me.grpSearch.Controls.Add(Me.btnFind)
        Me.grpSearch.Location = New System.Drawing.Point(3, 3)
        Me.grpSearch.Name = "grpSearch"
        Me.grpSearch.Size = New System.Drawing.Size(170, 98)
        Me.grpSearch.TabIndex = 0
        Me.grpSearch.TabStop = False
        Me.grpSearch.Text = "Search"
        '
        'cboSearchBy
        '
        Me.cboSearchBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchBy.Location = New System.Drawing.Point(6, 18)
        Me.cboSearchBy.Name = "cboSearchBy"
        Me.cboSearchBy.Size = New System.Drawing.Size(156, 21)
        Me.cboSearchBy.TabIndex = 0
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(6, 44)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(156, 20)
        Me.txtSearch.TabIndex = 1
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(87, 68)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(75, 23)
        Me.btnFind.TabIndex = 2
        Me.btnFind.Text = "Find"
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(3, 104)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(3, 8, 3, 2)
        Me.lblStatus.MaximumSize = New System.Drawing.Size(170, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(0, 13)
        Me.lblStatus.TabIndex = 1
        '
        'ModuleTaskControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlTasks)
        Me.Name = "ModuleTaskControl"
        Me.Size = New System.Drawing.Size(186, 282)
        Me.grpSearch.ResumeLayout(False)
        Me.grpSearch.PerformLayout()
        Me.pnlTasks.ResumeLayout(False)
        Me.pnlTasks.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents pnlTasks As System.Windows.Forms.FlowLayoutPanel
    Protected WithEvents grpSearch As System.Windows.Forms.GroupBox
    Protected WithEvents cboSearchBy As System.Windows.Forms.ComboBox
    Protected WithEvents txtSearch As System.Windows.Forms.TextBox
    Protected WithEvents btnFind As System.Windows.Forms.Button
    Protected WithEvents lblStatus As System.Windows.Forms.Label
End Class
End Namespace
