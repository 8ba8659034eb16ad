Namespace BrateNo
Partial Class ProcessIndicatorControl
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents progressBarIndicator As System.Windows.Forms.ProgressBar
    Friend WithEvents lnkErrors As System.Windows.Forms.LinkLabel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents threadManager As System.ComponentModel.BackgroundWorker

    Private Sub InitializeComponent()
        Me.progressBarIndicator = New System.Windows.Forms.ProgressBar()
        Me.lnkErrors = New System.Windows.Forms.LinkLabel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.threadManager = New System.ComponentModel.BackgroundWorker()
        Me.SuspendLayout()
        '
        'progressBarIndicator
        '
        Me.progressBarIndicator.Location = New System.Drawing.Point(11, 10)
        Me.progressBarIndicator.Name = "progressBarIndicator"
        Me.progressBarIndicator.Size = New System.Drawing.Size(325, 23)
        Me.progressBarIndicator.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.progressBarIndicator.TabIndex = 0
        '
        'lnkErrors
        '
        Me.lnkErrors.AutoSize = True
        Me.lnkErrors.LinkColor = System.Drawing.Color.Red
        Me.lnkErrors.Location = New System.Drawing.Point(286, 44)
        Me.lnkErrors.Name = "lnkErrors"
        Me.lnkErrors.Size = New System.Drawing.Size(43, 13)
        Me.lnkErrors.TabIndex = 1
        Me.lnkErrors.TabStop = True
        Me.lnkErrors.Text = "Errors..."
        Me.lnkErrors.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.AutoEllipsis = True
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(28, 44)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(132, 13)
        Me.lblStatus.TabIndex = 2
        Me.lblStatus.Text = "Working on your request..."
        '
        'ProcessIndicatorControl
        '
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lnkErrors)
        Me.Controls.Add(Me.progressBarIndicator)
        Me.Name = "ProcessIndicatorControl"
        Me.Size = New System.Drawing.Size(349, 99)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
