Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmailImage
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
		Me.btnSend = New System.Windows.Forms.Button()
		Me.btnCancel = New System.Windows.Forms.Button()
		Me.txtTo = New System.Windows.Forms.TextBox()
		Me.txtSubject = New System.Windows.Forms.TextBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.btnTo = New System.Windows.Forms.Button()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.cboMaxMessageSize = New System.Windows.Forms.ComboBox()
		Me.lblMaxMessageSize = New System.Windows.Forms.Label()
		Me.txtBody = New System.Windows.Forms.TextBox()
		Me.SendProgress = New System.Windows.Forms.ProgressBar()
		Me.lblStatus = New System.Windows.Forms.Label()
		Me.SuspendLayout()
		'
		'btnSend
		'
		Me.btnSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnSend.Location = New System.Drawing.Point(334, 231)
		Me.btnSend.Name = "btnSend"
		Me.btnSend.Size = New System.Drawing.Size(75, 23)
		Me.btnSend.TabIndex = 7
		Me.btnSend.Text = "Send"
		Me.btnSend.UseVisualStyleBackColor = True
		'
		'btnCancel
		'
		Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnCancel.Location = New System.Drawing.Point(415, 231)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(75, 23)
		Me.btnCancel.TabIndex = 8
		Me.btnCancel.Text = "Cancel"
		Me.btnCancel.UseVisualStyleBackColor = True
		'
		'txtTo
		'
		Me.txtTo.Location = New System.Drawing.Point(77, 14)
		Me.txtTo.Name = "txtTo"
		Me.txtTo.Size = New System.Drawing.Size(406, 20)
		Me.txtTo.TabIndex = 0
		'
		'txtSubject
		'
		Me.txtSubject.Location = New System.Drawing.Point(77, 44)
		Me.txtSubject.Name = "txtSubject"
		Me.txtSubject.Size = New System.Drawing.Size(406, 20)
		Me.txtSubject.TabIndex = 1
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(12, 47)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(46, 13)
		Me.Label2.TabIndex = 10
		Me.Label2.Text = "Subject:"
		'
		'btnTo
		'
		Me.btnTo.Location = New System.Drawing.Point(12, 12)
		Me.btnTo.Name = "btnTo"
		Me.btnTo.Size = New System.Drawing.Size(59, 23)
		Me.btnTo.TabIndex = 9
		Me.btnTo.Text = "To..."
		Me.btnTo.UseVisualStyleBackColor = True
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Location = New System.Drawing.Point(12, 77)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(34, 13)
		Me.Label4.TabIndex = 11
		Me.Label4.Text = "Body:"
		'
		'cboMaxMessageSize
		'
		Me.cboMaxMessageSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboMaxMessageSize.FormattingEnabled = True
		Me.cboMaxMessageSize.Location = New System.Drawing.Point(77, 185)
		Me.cboMaxMessageSize.Name = "cboMaxMessageSize"
		Me.cboMaxMessageSize.Size = New System.Drawing.Size(187, 21)
		Me.cboMaxMessageSize.TabIndex = 4
		'
		'lblMaxMessageSize
		'
		Me.lblMaxMessageSize.AutoSize = True
		Me.lblMaxMessageSize.Location = New System.Drawing.Point(74, 169)
		Me.lblMaxMessageSize.Name = "lblMaxMessageSize"
		Me.lblMaxMessageSize.Size = New System.Drawing.Size(190, 13)
		Me.lblMaxMessageSize.TabIndex = 3
		Me.lblMaxMessageSize.Text = "Send multiple message if size exceeds:"
		'
		'txtBody
		'
		Me.txtBody.Location = New System.Drawing.Point(77, 74)
		Me.txtBody.Multiline = True
		Me.txtBody.Name = "txtBody"
		Me.txtBody.ScrollBars = System.Windows.Forms.ScrollBars.Both
		Me.txtBody.Size = New System.Drawing.Size(406, 84)
		Me.txtBody.TabIndex = 2
		'
		'SendProgress
		'
		Me.SendProgress.Location = New System.Drawing.Point(315, 183)
		Me.SendProgress.Name = "SendProgress"
		Me.SendProgress.Size = New System.Drawing.Size(168, 23)
		Me.SendProgress.Style = System.Windows.Forms.ProgressBarStyle.Marquee
		Me.SendProgress.TabIndex = 6
		Me.SendProgress.Visible = False
		'
		'lblStatus
		'
		Me.lblStatus.AutoSize = True
		Me.lblStatus.Location = New System.Drawing.Point(312, 169)
		Me.lblStatus.Name = "lblStatus"
		Me.lblStatus.Size = New System.Drawing.Size(37, 13)
		Me.lblStatus.TabIndex = 5
		Me.lblStatus.Text = "Status"
		Me.lblStatus.Visible = False
		'
		'frmEmailImage
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(502, 266)
		Me.Controls.Add(Me.SendProgress)
		Me.Controls.Add(Me.cboMaxMessageSize)
		Me.Controls.Add(Me.lblStatus)
		Me.Controls.Add(Me.lblMaxMessageSize)
		Me.Controls.Add(Me.txtBody)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.btnTo)
		Me.Controls.Add(Me.txtSubject)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.txtTo)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.btnSend)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmEmailImage"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Send Email"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents btnSend As System.Windows.Forms.Button
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents txtTo As System.Windows.Forms.TextBox
	Friend WithEvents txtSubject As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnTo As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents cboMaxMessageSize As System.Windows.Forms.ComboBox
	Friend WithEvents lblMaxMessageSize As System.Windows.Forms.Label
    Friend WithEvents txtBody As System.Windows.Forms.TextBox
	Friend WithEvents SendProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents lblStatus As System.Windows.Forms.Label
End Class
End Namespace
