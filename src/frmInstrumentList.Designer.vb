Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInstrumentList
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
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.radNames = New System.Windows.Forms.RadioButton
    Me.radDept = New System.Windows.Forms.RadioButton
    Me.radTypes = New System.Windows.Forms.RadioButton
    Me.btnPreview = New System.Windows.Forms.Button
    Me.btnCancel = New System.Windows.Forms.Button
    Me.chkIncludeInactive = New System.Windows.Forms.CheckBox
    Me.GroupBox1.SuspendLayout()
    Me.SuspendLayout()
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.radNames)
    Me.GroupBox1.Controls.Add(Me.radDept)
    Me.GroupBox1.Controls.Add(Me.radTypes)
    Me.GroupBox1.Location = New System.Drawing.Point(32, 12)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(219, 106)
    Me.GroupBox1.TabIndex = 0
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Report Format Options"
    '
    'radNames
    '
    Me.radNames.AutoSize = True
    Me.radNames.Location = New System.Drawing.Point(15, 75)
    Me.radNames.Name = "radNames"
    Me.radNames.Size = New System.Drawing.Size(167, 17)
    Me.radNames.TabIndex = 2
    Me.radNames.TabStop = True
    Me.radNames.Text = "Instrument Type - Names Only"
    Me.radNames.UseVisualStyleBackColor = True
    '
    'radDept
    '
    Me.radDept.AutoSize = True
    Me.radDept.Location = New System.Drawing.Point(15, 48)
    Me.radDept.Name = "radDept"
    Me.radDept.Size = New System.Drawing.Size(173, 17)
    Me.radDept.TabIndex = 1
    Me.radDept.TabStop = True
    Me.radDept.Text = "Instrument Type by Department"
    Me.radDept.UseVisualStyleBackColor = True
    '
    'radTypes
    '
    Me.radTypes.AutoSize = True
    Me.radTypes.Checked = True
    Me.radTypes.Location = New System.Drawing.Point(15, 23)
    Me.radTypes.Name = "radTypes"
    Me.radTypes.Size = New System.Drawing.Size(120, 17)
    Me.radTypes.TabIndex = 0
    Me.radTypes.TabStop = True
    Me.radTypes.Text = "Instrument Type List"
    Me.radTypes.UseVisualStyleBackColor = True
    '
    'btnPreview
    '
    Me.btnPreview.Location = New System.Drawing.Point(95, 154)
    Me.btnPreview.Name = "btnPreview"
    Me.btnPreview.Size = New System.Drawing.Size(75, 23)
    Me.btnPreview.TabIndex = 1
    Me.btnPreview.Text = "Preview"
    Me.btnPreview.UseVisualStyleBackColor = True
    '
    'btnCancel
    '
    Me.btnCancel.Location = New System.Drawing.Point(176, 154)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(75, 23)
    Me.btnCancel.TabIndex = 2
    Me.btnCancel.Text = "Cancel"
    Me.btnCancel.UseVisualStyleBackColor = True
    '
    'chkIncludeInactive
    '
    Me.chkIncludeInactive.AutoSize = True
    Me.chkIncludeInactive.Location = New System.Drawing.Point(47, 131)
    Me.chkIncludeInactive.Name = "chkIncludeInactive"
    Me.chkIncludeInactive.Size = New System.Drawing.Size(180, 17)
    Me.chkIncludeInactive.TabIndex = 3
    Me.chkIncludeInactive.Text = "Include inactive instrument types"
    Me.chkIncludeInactive.UseVisualStyleBackColor = True
    '
    'frmInstrumentList
    '
    Me.AcceptButton = Me.btnPreview
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(281, 189)
    Me.Controls.Add(Me.chkIncludeInactive)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.btnPreview)
    Me.Controls.Add(Me.GroupBox1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmInstrumentList"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Instrument List Report"
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents radNames As System.Windows.Forms.RadioButton
  Friend WithEvents radDept As System.Windows.Forms.RadioButton
  Friend WithEvents radTypes As System.Windows.Forms.RadioButton
  Friend WithEvents btnPreview As System.Windows.Forms.Button
  Friend WithEvents btnCancel As System.Windows.Forms.Button
  Friend WithEvents chkIncludeInactive As System.Windows.Forms.CheckBox
End Class
End Namespace
