Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBxReport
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
        Me.btnPreview = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtDateStart = New System.Windows.Forms.TextBox
        Me.txtDateEnd = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.gbReport = New System.Windows.Forms.GroupBox
        Me.chkGrantor = New System.Windows.Forms.CheckBox
        Me.RadScheduleA = New System.Windows.Forms.RadioButton
        Me.chkParties = New System.Windows.Forms.CheckBox
        Me.radCert = New System.Windows.Forms.RadioButton
        Me.radBx = New System.Windows.Forms.RadioButton
        Me.gbType = New System.Windows.Forms.GroupBox
        Me.radMh = New System.Windows.Forms.RadioButton
        Me.radCertmh = New System.Windows.Forms.RadioButton
        Me.radBmh = New System.Windows.Forms.RadioButton
        Me.radScheduleAmh = New System.Windows.Forms.RadioButton
        Me.radDeed = New System.Windows.Forms.RadioButton
        Me.gbDate = New System.Windows.Forms.GroupBox
        Me.radCurrent = New System.Windows.Forms.RadioButton
        Me.RadDay = New System.Windows.Forms.RadioButton
        Me.radMonth = New System.Windows.Forms.RadioButton
        Me.cboYear = New System.Windows.Forms.ComboBox
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.gbReport.SuspendLayout()
        Me.gbType.SuspendLayout()
        Me.gbDate.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnPreview
        '
        Me.btnPreview.Location = New System.Drawing.Point(244, 329)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(75, 23)
        Me.btnPreview.TabIndex = 6
        Me.btnPreview.Text = "Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(349, 329)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'txtDateStart
        '
        Me.txtDateStart.Location = New System.Drawing.Point(90, 82)
        Me.txtDateStart.Name = "txtDateStart"
        Me.txtDateStart.Size = New System.Drawing.Size(105, 20)
        Me.txtDateStart.TabIndex = 2
        '
        'txtDateEnd
        '
        Me.txtDateEnd.Location = New System.Drawing.Point(217, 82)
        Me.txtDateEnd.Name = "txtDateEnd"
        Me.txtDateEnd.Size = New System.Drawing.Size(10, 20)
        Me.txtDateEnd.TabIndex = 4
        Me.txtDateEnd.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(87, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Month"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(198, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Year"
        '
        'gbReport
        '
        Me.gbReport.Controls.Add(Me.chkGrantor)
        Me.gbReport.Controls.Add(Me.RadScheduleA)
        Me.gbReport.Controls.Add(Me.chkParties)
        Me.gbReport.Controls.Add(Me.radCert)
        Me.gbReport.Controls.Add(Me.radBx)
        Me.gbReport.Location = New System.Drawing.Point(197, 164)
        Me.gbReport.Name = "gbReport"
        Me.gbReport.Size = New System.Drawing.Size(227, 142)
        Me.gbReport.TabIndex = 5
        Me.gbReport.TabStop = False
        Me.gbReport.Text = "Report Options"
        '
        'chkGrantor
        '
        Me.chkGrantor.AutoSize = True
        Me.chkGrantor.Location = New System.Drawing.Point(45, 112)
        Me.chkGrantor.Name = "chkGrantor"
        Me.chkGrantor.Size = New System.Drawing.Size(83, 17)
        Me.chkGrantor.TabIndex = 4
        Me.chkGrantor.Text = "Use Grantor"
        Me.chkGrantor.UseVisualStyleBackColor = True
        '
        'RadScheduleA
        '
        Me.RadScheduleA.AutoSize = True
        Me.RadScheduleA.Location = New System.Drawing.Point(25, 89)
        Me.RadScheduleA.Name = "RadScheduleA"
        Me.RadScheduleA.Size = New System.Drawing.Size(80, 17)
        Me.RadScheduleA.TabIndex = 3
        Me.RadScheduleA.TabStop = True
        Me.RadScheduleA.Text = "Schedule A"
        Me.RadScheduleA.UseVisualStyleBackColor = True
        '
        'chkParties
        '
        Me.chkParties.AutoSize = True
        Me.chkParties.Location = New System.Drawing.Point(45, 41)
        Me.chkParties.Name = "chkParties"
        Me.chkParties.Size = New System.Drawing.Size(170, 17)
        Me.chkParties.TabIndex = 1
        Me.chkParties.Text = "Show Grantor/Grantee Names"
        Me.chkParties.UseVisualStyleBackColor = True
        '
        'radCert
        '
        Me.radCert.AutoSize = True
        Me.radCert.Location = New System.Drawing.Point(25, 60)
        Me.radCert.Name = "radCert"
        Me.radCert.Size = New System.Drawing.Size(126, 17)
        Me.radCert.TabIndex = 2
        Me.radCert.TabStop = True
        Me.radCert.Text = "Recorders' Certificate"
        Me.radCert.UseVisualStyleBackColor = True
        '
        'radBx
        '
        Me.radBx.AutoSize = True
        Me.radBx.Location = New System.Drawing.Point(25, 19)
        Me.radBx.Name = "radBx"
        Me.radBx.Size = New System.Drawing.Size(85, 17)
        Me.radBx.TabIndex = 0
        Me.radBx.TabStop = True
        Me.radBx.Text = "Schedule Bx"
        Me.radBx.UseVisualStyleBackColor = True
        '
        'gbType
        '
        Me.gbType.Controls.Add(Me.radMh)
        Me.gbType.Controls.Add(Me.radCertmh)
        Me.gbType.Controls.Add(Me.radBmh)
        Me.gbType.Controls.Add(Me.radScheduleAmh)
        Me.gbType.Controls.Add(Me.radDeed)
        Me.gbType.Location = New System.Drawing.Point(27, 164)
        Me.gbType.Name = "gbType"
        Me.gbType.Size = New System.Drawing.Size(158, 142)
        Me.gbType.TabIndex = 4
        Me.gbType.TabStop = False
        Me.gbType.Text = "Report Type"
        '
        'radMh
        '
        Me.radMh.AutoSize = True
        Me.radMh.Location = New System.Drawing.Point(25, 51)
        Me.radMh.Name = "radMh"
        Me.radMh.Size = New System.Drawing.Size(127, 17)
        Me.radMh.TabIndex = 5
        Me.radMh.TabStop = True
        Me.radMh.Text = "Manufactured Homes"
        Me.radMh.UseVisualStyleBackColor = True
        '
        'radCertmh
        '
        Me.radCertmh.AutoSize = True
        Me.radCertmh.Location = New System.Drawing.Point(9, 74)
        Me.radCertmh.Name = "radCertmh"
        Me.radCertmh.Size = New System.Drawing.Size(143, 17)
        Me.radCertmh.TabIndex = 5
        Me.radCertmh.TabStop = True
        Me.radCertmh.Text = "Recorders' Certificate mh"
        Me.radCertmh.UseVisualStyleBackColor = True
        Me.radCertmh.Visible = False
        '
        'radBmh
        '
        Me.radBmh.AutoSize = True
        Me.radBmh.Location = New System.Drawing.Point(21, 74)
        Me.radBmh.Name = "radBmh"
        Me.radBmh.Size = New System.Drawing.Size(94, 17)
        Me.radBmh.TabIndex = 4
        Me.radBmh.TabStop = True
        Me.radBmh.Text = "Schedule Bmh"
        Me.radBmh.UseVisualStyleBackColor = True
        Me.radBmh.Visible = False
        '
        'radScheduleAmh
        '
        Me.radScheduleAmh.AutoSize = True
        Me.radScheduleAmh.Location = New System.Drawing.Point(30, 74)
        Me.radScheduleAmh.Name = "radScheduleAmh"
        Me.radScheduleAmh.Size = New System.Drawing.Size(94, 17)
        Me.radScheduleAmh.TabIndex = 6
        Me.radScheduleAmh.TabStop = True
        Me.radScheduleAmh.Text = "Schedule Amh"
        Me.radScheduleAmh.UseVisualStyleBackColor = True
        Me.radScheduleAmh.Visible = False
        '
        'radDeed
        '
        Me.radDeed.AutoSize = True
        Me.radDeed.Location = New System.Drawing.Point(25, 19)
        Me.radDeed.Name = "radDeed"
        Me.radDeed.Size = New System.Drawing.Size(56, 17)
        Me.radDeed.TabIndex = 5
        Me.radDeed.TabStop = True
        Me.radDeed.Text = "Deeds"
        Me.radDeed.UseVisualStyleBackColor = True
        '
        'gbDate
        '
        Me.gbDate.Controls.Add(Me.radCurrent)
        Me.gbDate.Controls.Add(Me.RadDay)
        Me.gbDate.Controls.Add(Me.radMonth)
        Me.gbDate.Controls.Add(Me.cboYear)
        Me.gbDate.Controls.Add(Me.txtDateEnd)
        Me.gbDate.Controls.Add(Me.cboMonth)
        Me.gbDate.Controls.Add(Me.txtDateStart)
        Me.gbDate.Controls.Add(Me.Label1)
        Me.gbDate.Controls.Add(Me.Label2)
        Me.gbDate.Location = New System.Drawing.Point(27, 12)
        Me.gbDate.Name = "gbDate"
        Me.gbDate.Size = New System.Drawing.Size(397, 146)
        Me.gbDate.TabIndex = 0
        Me.gbDate.TabStop = False
        Me.gbDate.Text = "Filter Options"
        '
        'radCurrent
        '
        Me.radCurrent.AutoSize = True
        Me.radCurrent.Location = New System.Drawing.Point(25, 115)
        Me.radCurrent.Name = "radCurrent"
        Me.radCurrent.Size = New System.Drawing.Size(133, 17)
        Me.radCurrent.TabIndex = 7
        Me.radCurrent.TabStop = True
        Me.radCurrent.Text = "Current Document only"
        Me.radCurrent.UseVisualStyleBackColor = True
        '
        'RadDay
        '
        Me.RadDay.AutoSize = True
        Me.RadDay.Location = New System.Drawing.Point(25, 82)
        Me.RadDay.Name = "RadDay"
        Me.RadDay.Size = New System.Drawing.Size(44, 17)
        Me.RadDay.TabIndex = 6
        Me.RadDay.TabStop = True
        Me.RadDay.Text = "Day"
        Me.RadDay.UseVisualStyleBackColor = True
        '
        'radMonth
        '
        Me.radMonth.AutoSize = True
        Me.radMonth.Checked = True
        Me.radMonth.Location = New System.Drawing.Point(25, 46)
        Me.radMonth.Name = "radMonth"
        Me.radMonth.Size = New System.Drawing.Size(55, 17)
        Me.radMonth.TabIndex = 5
        Me.radMonth.TabStop = True
        Me.radMonth.Text = "Month"
        Me.radMonth.UseVisualStyleBackColor = True
        '
        'cboYear
        '
        Me.cboYear.FormattingEnabled = True
        Me.cboYear.Location = New System.Drawing.Point(201, 46)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Size = New System.Drawing.Size(105, 21)
        Me.cboYear.TabIndex = 4
        '
        'cboMonth
        '
        Me.cboMonth.FormattingEnabled = True
        Me.cboMonth.Location = New System.Drawing.Point(90, 46)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(105, 21)
        Me.cboMonth.TabIndex = 2
        '
        'frmBxReport
        '
        Me.AcceptButton = Me.btnPreview
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(455, 375)
        Me.Controls.Add(Me.gbType)
        Me.Controls.Add(Me.gbDate)
        Me.Controls.Add(Me.gbReport)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnPreview)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBxReport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Deed Reports"
        Me.gbReport.ResumeLayout(False)
        Me.gbReport.PerformLayout()
        Me.gbType.ResumeLayout(False)
        Me.gbType.PerformLayout()
        Me.gbDate.ResumeLayout(False)
        Me.gbDate.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtDateStart As System.Windows.Forms.TextBox
    Friend WithEvents txtDateEnd As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents gbReport As System.Windows.Forms.GroupBox
    Friend WithEvents radCert As System.Windows.Forms.RadioButton
    Friend WithEvents radBx As System.Windows.Forms.RadioButton
    Friend WithEvents gbDate As System.Windows.Forms.GroupBox
    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents cboYear As System.Windows.Forms.ComboBox
    Friend WithEvents radMonth As System.Windows.Forms.RadioButton
    Friend WithEvents radCurrent As System.Windows.Forms.RadioButton
    Friend WithEvents RadDay As System.Windows.Forms.RadioButton
    Friend WithEvents chkParties As System.Windows.Forms.CheckBox
    Friend WithEvents RadScheduleA As System.Windows.Forms.RadioButton
    Friend WithEvents radBmh As System.Windows.Forms.RadioButton
    Friend WithEvents radScheduleAmh As System.Windows.Forms.RadioButton
    Friend WithEvents radCertmh As System.Windows.Forms.RadioButton
    Friend WithEvents gbType As System.Windows.Forms.GroupBox
    Friend WithEvents radDeed As System.Windows.Forms.RadioButton
    Friend WithEvents radMh As System.Windows.Forms.RadioButton
    Friend WithEvents chkGrantor As System.Windows.Forms.CheckBox
End Class
End Namespace
