Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPT55ReportOptions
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
        Me.btnCancel = New System.Windows.Forms.Button
        Me.gbDate = New System.Windows.Forms.GroupBox
        Me.cboYear = New System.Windows.Forms.ComboBox
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.radCurrent = New System.Windows.Forms.RadioButton
        Me.radDay = New System.Windows.Forms.RadioButton
        Me.radMonth = New System.Windows.Forms.RadioButton
        Me.txtDateStart = New System.Windows.Forms.TextBox
        Me.btnPreview = New System.Windows.Forms.Button
        Me.gbDate.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(271, 178)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'gbDate
        '
        Me.gbDate.Controls.Add(Me.cboYear)
        Me.gbDate.Controls.Add(Me.cboMonth)
        Me.gbDate.Controls.Add(Me.Label2)
        Me.gbDate.Controls.Add(Me.Label1)
        Me.gbDate.Controls.Add(Me.radCurrent)
        Me.gbDate.Controls.Add(Me.radDay)
        Me.gbDate.Controls.Add(Me.radMonth)
        Me.gbDate.Controls.Add(Me.txtDateStart)
        Me.gbDate.Location = New System.Drawing.Point(25, 12)
        Me.gbDate.Name = "gbDate"
        Me.gbDate.Size = New System.Drawing.Size(321, 146)
        Me.gbDate.TabIndex = 0
        Me.gbDate.TabStop = False
        Me.gbDate.Text = "Filter Options"
        '
        'cboYear
        '
        Me.cboYear.FormattingEnabled = True
        Me.cboYear.Location = New System.Drawing.Point(189, 40)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Size = New System.Drawing.Size(105, 21)
        Me.cboYear.TabIndex = 2
        '
        'cboMonth
        '
        Me.cboMonth.FormattingEnabled = True
        Me.cboMonth.Location = New System.Drawing.Point(75, 40)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(105, 21)
        Me.cboMonth.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(186, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Year"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(72, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Month"
        '
        'radCurrent
        '
        Me.radCurrent.AutoSize = True
        Me.radCurrent.Location = New System.Drawing.Point(15, 115)
        Me.radCurrent.Name = "radCurrent"
        Me.radCurrent.Size = New System.Drawing.Size(133, 17)
        Me.radCurrent.TabIndex = 5
        Me.radCurrent.TabStop = True
        Me.radCurrent.Text = "Current Document only"
        Me.radCurrent.UseVisualStyleBackColor = True
        '
        'radDay
        '
        Me.radDay.AutoSize = True
        Me.radDay.Location = New System.Drawing.Point(15, 78)
        Me.radDay.Name = "radDay"
        Me.radDay.Size = New System.Drawing.Size(44, 17)
        Me.radDay.TabIndex = 3
        Me.radDay.TabStop = True
        Me.radDay.Text = "Day"
        Me.radDay.UseVisualStyleBackColor = True
        '
        'radMonth
        '
        Me.radMonth.AutoSize = True
        Me.radMonth.Location = New System.Drawing.Point(15, 41)
        Me.radMonth.Name = "radMonth"
        Me.radMonth.Size = New System.Drawing.Size(55, 17)
        Me.radMonth.TabIndex = 0
        Me.radMonth.TabStop = True
        Me.radMonth.Text = "Month"
        Me.radMonth.UseVisualStyleBackColor = True
        '
        'txtDateStart
        '
        Me.txtDateStart.Location = New System.Drawing.Point(75, 78)
        Me.txtDateStart.Name = "txtDateStart"
        Me.txtDateStart.Size = New System.Drawing.Size(105, 20)
        Me.txtDateStart.TabIndex = 4
        '
        'btnPreview
        '
        Me.btnPreview.Location = New System.Drawing.Point(177, 178)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(75, 23)
        Me.btnPreview.TabIndex = 1
        Me.btnPreview.Text = "Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'frmPT55ReportOptions
        '
        Me.AcceptButton = Me.btnPreview
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(371, 220)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.gbDate)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPT55ReportOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PT55 Report Options"
        Me.gbDate.ResumeLayout(False)
        Me.gbDate.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents gbDate As System.Windows.Forms.GroupBox
    Friend WithEvents cboYear As System.Windows.Forms.ComboBox
    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents radMonth As System.Windows.Forms.RadioButton
    Friend WithEvents txtDateStart As System.Windows.Forms.TextBox
    Friend WithEvents radCurrent As System.Windows.Forms.RadioButton
    Friend WithEvents radDay As System.Windows.Forms.RadioButton
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
End Namespace
