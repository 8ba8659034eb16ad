Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReceiptAuditReport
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
        Me.gbDateRange = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDateEnd = New System.Windows.Forms.TextBox
        Me.txtDateStart = New System.Windows.Forms.TextBox
        Me.gbNumberRange = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtDocEnd = New System.Windows.Forms.TextBox
        Me.txtDocStart = New System.Windows.Forms.TextBox
        Me.gbRecordSep = New System.Windows.Forms.GroupBox
        Me.RadLine = New System.Windows.Forms.RadioButton
        Me.RadShade = New System.Windows.Forms.RadioButton
        Me.cboUsers = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnPreview = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.gbFilter = New System.Windows.Forms.GroupBox
        Me.gbDateRange.SuspendLayout()
        Me.gbNumberRange.SuspendLayout()
        Me.gbRecordSep.SuspendLayout()
        Me.gbFilter.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbDateRange
        '
        Me.gbDateRange.Controls.Add(Me.Label2)
        Me.gbDateRange.Controls.Add(Me.Label1)
        Me.gbDateRange.Controls.Add(Me.txtDateEnd)
        Me.gbDateRange.Controls.Add(Me.txtDateStart)
        Me.gbDateRange.Location = New System.Drawing.Point(12, 12)
        Me.gbDateRange.Name = "gbDateRange"
        Me.gbDateRange.Size = New System.Drawing.Size(240, 72)
        Me.gbDateRange.TabIndex = 0
        Me.gbDateRange.TabStop = False
        Me.gbDateRange.Text = "Change Date Range"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(127, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "End:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Start:"
        '
        'txtDateEnd
        '
        Me.txtDateEnd.Location = New System.Drawing.Point(130, 38)
        Me.txtDateEnd.Name = "txtDateEnd"
        Me.txtDateEnd.Size = New System.Drawing.Size(95, 20)
        Me.txtDateEnd.TabIndex = 3
        '
        'txtDateStart
        '
        Me.txtDateStart.Location = New System.Drawing.Point(15, 38)
        Me.txtDateStart.Name = "txtDateStart"
        Me.txtDateStart.Size = New System.Drawing.Size(95, 20)
        Me.txtDateStart.TabIndex = 1
        '
        'gbNumberRange
        '
        Me.gbNumberRange.Controls.Add(Me.Label4)
        Me.gbNumberRange.Controls.Add(Me.Label3)
        Me.gbNumberRange.Controls.Add(Me.txtDocEnd)
        Me.gbNumberRange.Controls.Add(Me.txtDocStart)
        Me.gbNumberRange.Location = New System.Drawing.Point(12, 90)
        Me.gbNumberRange.Name = "gbNumberRange"
        Me.gbNumberRange.Size = New System.Drawing.Size(240, 68)
        Me.gbNumberRange.TabIndex = 1
        Me.gbNumberRange.TabStop = False
        Me.gbNumberRange.Text = "Receipt Number Range"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(126, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "End:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Start:"
        '
        'txtDocEnd
        '
        Me.txtDocEnd.Location = New System.Drawing.Point(129, 38)
        Me.txtDocEnd.Name = "txtDocEnd"
        Me.txtDocEnd.Size = New System.Drawing.Size(95, 20)
        Me.txtDocEnd.TabIndex = 3
        '
        'txtDocStart
        '
        Me.txtDocStart.Location = New System.Drawing.Point(16, 38)
        Me.txtDocStart.Name = "txtDocStart"
        Me.txtDocStart.Size = New System.Drawing.Size(95, 20)
        Me.txtDocStart.TabIndex = 1
        '
        'gbRecordSep
        '
        Me.gbRecordSep.Controls.Add(Me.RadLine)
        Me.gbRecordSep.Controls.Add(Me.RadShade)
        Me.gbRecordSep.Location = New System.Drawing.Point(258, 90)
        Me.gbRecordSep.Name = "gbRecordSep"
        Me.gbRecordSep.Size = New System.Drawing.Size(155, 68)
        Me.gbRecordSep.TabIndex = 3
        Me.gbRecordSep.TabStop = False
        Me.gbRecordSep.Text = "Record Separation"
        '
        'RadLine
        '
        Me.RadLine.AutoSize = True
        Me.RadLine.Location = New System.Drawing.Point(20, 43)
        Me.RadLine.Name = "RadLine"
        Me.RadLine.Size = New System.Drawing.Size(45, 17)
        Me.RadLine.TabIndex = 1
        Me.RadLine.TabStop = True
        Me.RadLine.Text = "Line"
        Me.RadLine.UseVisualStyleBackColor = True
        '
        'RadShade
        '
        Me.RadShade.AutoSize = True
        Me.RadShade.Checked = True
        Me.RadShade.Location = New System.Drawing.Point(20, 21)
        Me.RadShade.Name = "RadShade"
        Me.RadShade.Size = New System.Drawing.Size(64, 17)
        Me.RadShade.TabIndex = 0
        Me.RadShade.TabStop = True
        Me.RadShade.Text = "Shading"
        Me.RadShade.UseVisualStyleBackColor = True
        '
        'cboUsers
        '
        Me.cboUsers.FormattingEnabled = True
        Me.cboUsers.Location = New System.Drawing.Point(20, 37)
        Me.cboUsers.Name = "cboUsers"
        Me.cboUsers.Size = New System.Drawing.Size(120, 21)
        Me.cboUsers.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(17, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "User who modified:"
        '
        'btnPreview
        '
        Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreview.Location = New System.Drawing.Point(256, 186)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(75, 23)
        Me.btnPreview.TabIndex = 4
        Me.btnPreview.Text = "Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(337, 186)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'gbFilter
        '
        Me.gbFilter.Controls.Add(Me.cboUsers)
        Me.gbFilter.Controls.Add(Me.Label5)
        Me.gbFilter.Location = New System.Drawing.Point(258, 12)
        Me.gbFilter.Name = "gbFilter"
        Me.gbFilter.Size = New System.Drawing.Size(155, 72)
        Me.gbFilter.TabIndex = 2
        Me.gbFilter.TabStop = False
        Me.gbFilter.Text = "Filter By"
        '
        'frmReceiptAuditReport
        '
        Me.AcceptButton = Me.btnPreview
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(424, 221)
        Me.Controls.Add(Me.gbFilter)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.gbRecordSep)
        Me.Controls.Add(Me.gbNumberRange)
        Me.Controls.Add(Me.gbDateRange)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReceiptAuditReport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Receipt Audit Log Report"
        Me.gbDateRange.ResumeLayout(False)
        Me.gbDateRange.PerformLayout()
        Me.gbNumberRange.ResumeLayout(False)
        Me.gbNumberRange.PerformLayout()
        Me.gbRecordSep.ResumeLayout(False)
        Me.gbRecordSep.PerformLayout()
        Me.gbFilter.ResumeLayout(False)
        Me.gbFilter.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbDateRange As System.Windows.Forms.GroupBox
    Friend WithEvents gbNumberRange As System.Windows.Forms.GroupBox
    Friend WithEvents txtDateEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtDateStart As System.Windows.Forms.TextBox
    Friend WithEvents txtDocEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtDocStart As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gbRecordSep As System.Windows.Forms.GroupBox
    Friend WithEvents RadLine As System.Windows.Forms.RadioButton
    Friend WithEvents RadShade As System.Windows.Forms.RadioButton
    Friend WithEvents cboUsers As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents gbFilter As System.Windows.Forms.GroupBox

End Class
End Namespace
