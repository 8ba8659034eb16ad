Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCashDrawerDetails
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
    Me.Label1 = New System.Windows.Forms.Label
    Me.txtName = New System.Windows.Forms.TextBox
    Me.Label2 = New System.Windows.Forms.Label
    Me.txtWorkstation = New System.Windows.Forms.TextBox
    Me.btnWorkstation = New System.Windows.Forms.Button
    Me.btnOK = New System.Windows.Forms.Button
    Me.btnCancel = New System.Windows.Forms.Button
    Me.chkActive = New System.Windows.Forms.CheckBox
    Me.SuspendLayout()
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(12, 18)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(102, 13)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "Cash Drawer Name:"
    '
    'txtName
    '
    Me.txtName.Location = New System.Drawing.Point(15, 34)
    Me.txtName.MaxLength = 50
    Me.txtName.Name = "txtName"
    Me.txtName.Size = New System.Drawing.Size(252, 20)
    Me.txtName.TabIndex = 1
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(12, 72)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(104, 13)
    Me.Label2.TabIndex = 2
    Me.Label2.Text = "Default Workstation:"
    '
    'txtWorkstation
    '
    Me.txtWorkstation.Location = New System.Drawing.Point(15, 88)
    Me.txtWorkstation.MaxLength = 50
    Me.txtWorkstation.Name = "txtWorkstation"
    Me.txtWorkstation.Size = New System.Drawing.Size(252, 20)
    Me.txtWorkstation.TabIndex = 3
    '
    'btnWorkstation
    '
    Me.btnWorkstation.Location = New System.Drawing.Point(16, 125)
    Me.btnWorkstation.Name = "btnWorkstation"
    Me.btnWorkstation.Size = New System.Drawing.Size(100, 23)
    Me.btnWorkstation.TabIndex = 4
    Me.btnWorkstation.Text = "Use This Station"
    Me.btnWorkstation.UseVisualStyleBackColor = True
    '
    'btnOK
    '
    Me.btnOK.Location = New System.Drawing.Point(102, 201)
    Me.btnOK.Name = "btnOK"
    Me.btnOK.Size = New System.Drawing.Size(80, 23)
    Me.btnOK.TabIndex = 5
    Me.btnOK.Text = "OK"
    Me.btnOK.UseVisualStyleBackColor = True
    '
    'btnCancel
    '
    Me.btnCancel.Location = New System.Drawing.Point(187, 201)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(80, 23)
    Me.btnCancel.TabIndex = 6
    Me.btnCancel.Text = "Cancel"
    Me.btnCancel.UseVisualStyleBackColor = True
    '
    'chkActive
    '
    Me.chkActive.AutoSize = True
    Me.chkActive.Location = New System.Drawing.Point(16, 164)
    Me.chkActive.Name = "chkActive"
    Me.chkActive.Size = New System.Drawing.Size(56, 17)
    Me.chkActive.TabIndex = 7
    Me.chkActive.Text = "Active"
    Me.chkActive.UseVisualStyleBackColor = True
    '
    'frmCashDrawerDetails
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(292, 266)
    Me.Controls.Add(Me.chkActive)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.btnOK)
    Me.Controls.Add(Me.btnWorkstation)
    Me.Controls.Add(Me.txtWorkstation)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.txtName)
    Me.Controls.Add(Me.Label1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmCashDrawerDetails"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Cash Drawer Details"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents txtName As System.Windows.Forms.TextBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents txtWorkstation As System.Windows.Forms.TextBox
  Friend WithEvents btnWorkstation As System.Windows.Forms.Button
  Friend WithEvents btnOK As System.Windows.Forms.Button
  Friend WithEvents btnCancel As System.Windows.Forms.Button
  Friend WithEvents chkActive As System.Windows.Forms.CheckBox
End Class
End Namespace
