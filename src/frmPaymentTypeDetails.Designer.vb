Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPaymentTypeDetails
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
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtReference = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkRefRequired = New System.Windows.Forms.CheckBox
        Me.chkNonChargeDefault = New System.Windows.Forms.CheckBox
        Me.chkRefund = New System.Windows.Forms.CheckBox
        Me.chkDefaultRefund = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(21, 29)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(204, 20)
        Me.txtName.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Name:"
        '
        'txtReference
        '
        Me.txtReference.Location = New System.Drawing.Point(21, 70)
        Me.txtReference.Name = "txtReference"
        Me.txtReference.Size = New System.Drawing.Size(204, 20)
        Me.txtReference.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Reference:"
        '
        'chkRefRequired
        '
        Me.chkRefRequired.AutoSize = True
        Me.chkRefRequired.Location = New System.Drawing.Point(21, 109)
        Me.chkRefRequired.Name = "chkRefRequired"
        Me.chkRefRequired.Size = New System.Drawing.Size(117, 17)
        Me.chkRefRequired.TabIndex = 4
        Me.chkRefRequired.Text = "Reference required"
        Me.chkRefRequired.UseVisualStyleBackColor = True
        '
        'chkNonChargeDefault
        '
        Me.chkNonChargeDefault.AutoSize = True
        Me.chkNonChargeDefault.Location = New System.Drawing.Point(21, 132)
        Me.chkNonChargeDefault.Name = "chkNonChargeDefault"
        Me.chkNonChargeDefault.Size = New System.Drawing.Size(117, 17)
        Me.chkNonChargeDefault.TabIndex = 5
        Me.chkNonChargeDefault.Text = "Non charge default"
        Me.chkNonChargeDefault.UseVisualStyleBackColor = True
        '
        'chkRefund
        '
        Me.chkRefund.AutoSize = True
        Me.chkRefund.Location = New System.Drawing.Point(21, 155)
        Me.chkRefund.Name = "chkRefund"
        Me.chkRefund.Size = New System.Drawing.Size(115, 17)
        Me.chkRefund.TabIndex = 6
        Me.chkRefund.Text = "Use as refund type"
        Me.chkRefund.UseVisualStyleBackColor = True
        '
        'chkDefaultRefund
        '
        Me.chkDefaultRefund.AutoSize = True
        Me.chkDefaultRefund.Location = New System.Drawing.Point(21, 178)
        Me.chkDefaultRefund.Name = "chkDefaultRefund"
        Me.chkDefaultRefund.Size = New System.Drawing.Size(93, 17)
        Me.chkDefaultRefund.TabIndex = 7
        Me.chkDefaultRefund.Text = "Default refund"
        Me.chkDefaultRefund.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(63, 213)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(150, 213)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmPaymentTypeDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(251, 252)
        Me.Controls.Add(Me.txtReference)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkDefaultRefund)
        Me.Controls.Add(Me.chkRefund)
        Me.Controls.Add(Me.chkNonChargeDefault)
        Me.Controls.Add(Me.chkRefRequired)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPaymentTypeDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Payment Type Details"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtReference As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkRefRequired As System.Windows.Forms.CheckBox
    Friend WithEvents chkNonChargeDefault As System.Windows.Forms.CheckBox
    Friend WithEvents chkRefund As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefaultRefund As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
End Namespace
