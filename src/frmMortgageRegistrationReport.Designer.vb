Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMortgageRegistrationReport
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
        Me.gbOptions = New System.Windows.Forms.GroupBox
        Me.txtEndTime = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtStartTime = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtDateEnd = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDateStart = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.radDateRange = New System.Windows.Forms.RadioButton
        Me.radMonthRange = New System.Windows.Forms.RadioButton
        Me.radPreviousYear = New System.Windows.Forms.RadioButton
        Me.radYearToDate = New System.Windows.Forms.RadioButton
        Me.cboMonthStart = New System.Windows.Forms.ComboBox
        Me.cboMonthEnd = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboYear = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCertDate = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.gbReport = New System.Windows.Forms.GroupBox
        Me.radAnnualRpt = New System.Windows.Forms.RadioButton
        Me.radDetail = New System.Windows.Forms.RadioButton
        Me.radQtrSummary = New System.Windows.Forms.RadioButton
        Me.gbOptions.SuspendLayout()
        Me.gbReport.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnPreview
        '
        Me.btnPreview.Location = New System.Drawing.Point(411, 182)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(75, 23)
        Me.btnPreview.TabIndex = 2
        Me.btnPreview.Text = "Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(505, 182)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'gbOptions
        '
        Me.gbOptions.Controls.Add(Me.txtEndTime)
        Me.gbOptions.Controls.Add(Me.Label8)
        Me.gbOptions.Controls.Add(Me.txtStartTime)
        Me.gbOptions.Controls.Add(Me.Label7)
        Me.gbOptions.Controls.Add(Me.txtDateEnd)
        Me.gbOptions.Controls.Add(Me.Label6)
        Me.gbOptions.Controls.Add(Me.txtDateStart)
        Me.gbOptions.Controls.Add(Me.Label5)
        Me.gbOptions.Controls.Add(Me.radDateRange)
        Me.gbOptions.Controls.Add(Me.radMonthRange)
        Me.gbOptions.Controls.Add(Me.radPreviousYear)
        Me.gbOptions.Controls.Add(Me.radYearToDate)
        Me.gbOptions.Controls.Add(Me.cboMonthStart)
        Me.gbOptions.Controls.Add(Me.cboMonthEnd)
        Me.gbOptions.Controls.Add(Me.Label3)
        Me.gbOptions.Controls.Add(Me.Label2)
        Me.gbOptions.Controls.Add(Me.cboYear)
        Me.gbOptions.Controls.Add(Me.Label1)
        Me.gbOptions.Location = New System.Drawing.Point(205, 12)
        Me.gbOptions.Name = "gbOptions"
        Me.gbOptions.Size = New System.Drawing.Size(375, 158)
        Me.gbOptions.TabIndex = 1
        Me.gbOptions.TabStop = False
        Me.gbOptions.Text = "Filter Options"
        '
        'txtEndTime
        '
        Me.txtEndTime.Location = New System.Drawing.Point(267, 69)
        Me.txtEndTime.Name = "txtEndTime"
        Me.txtEndTime.Size = New System.Drawing.Size(102, 20)
        Me.txtEndTime.TabIndex = 18
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(264, 53)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "End Time:"
        '
        'txtStartTime
        '
        Me.txtStartTime.Location = New System.Drawing.Point(158, 69)
        Me.txtStartTime.Name = "txtStartTime"
        Me.txtStartTime.Size = New System.Drawing.Size(102, 20)
        Me.txtStartTime.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(155, 53)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Start Time:"
        '
        'txtDateEnd
        '
        Me.txtDateEnd.Location = New System.Drawing.Point(267, 30)
        Me.txtDateEnd.Name = "txtDateEnd"
        Me.txtDateEnd.Size = New System.Drawing.Size(101, 20)
        Me.txtDateEnd.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(264, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "End Date:"
        '
        'txtDateStart
        '
        Me.txtDateStart.Location = New System.Drawing.Point(158, 30)
        Me.txtDateStart.Name = "txtDateStart"
        Me.txtDateStart.Size = New System.Drawing.Size(102, 20)
        Me.txtDateStart.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(155, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Start Date:"
        '
        'radDateRange
        '
        Me.radDateRange.AutoSize = True
        Me.radDateRange.Location = New System.Drawing.Point(20, 89)
        Me.radDateRange.Name = "radDateRange"
        Me.radDateRange.Size = New System.Drawing.Size(78, 17)
        Me.radDateRange.TabIndex = 4
        Me.radDateRange.TabStop = True
        Me.radDateRange.Text = "Date range"
        Me.radDateRange.UseVisualStyleBackColor = True
        '
        'radMonthRange
        '
        Me.radMonthRange.AutoSize = True
        Me.radMonthRange.Location = New System.Drawing.Point(262, 105)
        Me.radMonthRange.Name = "radMonthRange"
        Me.radMonthRange.Size = New System.Drawing.Size(106, 17)
        Me.radMonthRange.TabIndex = 3
        Me.radMonthRange.Text = "Range of months"
        Me.radMonthRange.UseVisualStyleBackColor = True
        Me.radMonthRange.Visible = False
        '
        'radPreviousYear
        '
        Me.radPreviousYear.AutoSize = True
        Me.radPreviousYear.Location = New System.Drawing.Point(20, 58)
        Me.radPreviousYear.Name = "radPreviousYear"
        Me.radPreviousYear.Size = New System.Drawing.Size(89, 17)
        Me.radPreviousYear.TabIndex = 2
        Me.radPreviousYear.Text = "Previous year"
        Me.radPreviousYear.UseVisualStyleBackColor = True
        '
        'radYearToDate
        '
        Me.radYearToDate.AutoSize = True
        Me.radYearToDate.Location = New System.Drawing.Point(20, 28)
        Me.radYearToDate.Name = "radYearToDate"
        Me.radYearToDate.Size = New System.Drawing.Size(83, 17)
        Me.radYearToDate.TabIndex = 1
        Me.radYearToDate.Text = "Year to date"
        Me.radYearToDate.UseVisualStyleBackColor = True
        '
        'cboMonthStart
        '
        Me.cboMonthStart.FormattingEnabled = True
        Me.cboMonthStart.Location = New System.Drawing.Point(96, 128)
        Me.cboMonthStart.Name = "cboMonthStart"
        Me.cboMonthStart.Size = New System.Drawing.Size(102, 21)
        Me.cboMonthStart.TabIndex = 8
        Me.cboMonthStart.Visible = False
        '
        'cboMonthEnd
        '
        Me.cboMonthEnd.FormattingEnabled = True
        Me.cboMonthEnd.Location = New System.Drawing.Point(206, 128)
        Me.cboMonthEnd.Name = "cboMonthEnd"
        Me.cboMonthEnd.Size = New System.Drawing.Size(102, 21)
        Me.cboMonthEnd.TabIndex = 10
        Me.cboMonthEnd.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(203, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Month End:"
        Me.Label3.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(93, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Month Start:"
        Me.Label2.Visible = False
        '
        'cboYear
        '
        Me.cboYear.FormattingEnabled = True
        Me.cboYear.Location = New System.Drawing.Point(6, 128)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Size = New System.Drawing.Size(75, 21)
        Me.cboYear.TabIndex = 6
        Me.cboYear.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Year:"
        Me.Label1.Visible = False
        '
        'txtCertDate
        '
        Me.txtCertDate.Location = New System.Drawing.Point(20, 88)
        Me.txtCertDate.Name = "txtCertDate"
        Me.txtCertDate.Size = New System.Drawing.Size(102, 20)
        Me.txtCertDate.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Certification date:"
        '
        'gbReport
        '
        Me.gbReport.Controls.Add(Me.radAnnualRpt)
        Me.gbReport.Controls.Add(Me.txtCertDate)
        Me.gbReport.Controls.Add(Me.Label4)
        Me.gbReport.Controls.Add(Me.radDetail)
        Me.gbReport.Controls.Add(Me.radQtrSummary)
        Me.gbReport.Location = New System.Drawing.Point(12, 12)
        Me.gbReport.Name = "gbReport"
        Me.gbReport.Size = New System.Drawing.Size(175, 158)
        Me.gbReport.TabIndex = 0
        Me.gbReport.TabStop = False
        Me.gbReport.Text = "Report Options"
        '
        'radAnnualRpt
        '
        Me.radAnnualRpt.AutoSize = True
        Me.radAnnualRpt.Location = New System.Drawing.Point(20, 46)
        Me.radAnnualRpt.Name = "radAnnualRpt"
        Me.radAnnualRpt.Size = New System.Drawing.Size(88, 17)
        Me.radAnnualRpt.TabIndex = 3
        Me.radAnnualRpt.TabStop = True
        Me.radAnnualRpt.Text = "Annual report"
        Me.radAnnualRpt.UseVisualStyleBackColor = True
        '
        'radDetail
        '
        Me.radDetail.AutoSize = True
        Me.radDetail.Location = New System.Drawing.Point(20, 22)
        Me.radDetail.Name = "radDetail"
        Me.radDetail.Size = New System.Drawing.Size(82, 17)
        Me.radDetail.TabIndex = 2
        Me.radDetail.TabStop = True
        Me.radDetail.Text = "Detail report"
        Me.radDetail.UseVisualStyleBackColor = True
        '
        'radQtrSummary
        '
        Me.radQtrSummary.AutoSize = True
        Me.radQtrSummary.Location = New System.Drawing.Point(20, 114)
        Me.radQtrSummary.Name = "radQtrSummary"
        Me.radQtrSummary.Size = New System.Drawing.Size(111, 17)
        Me.radQtrSummary.TabIndex = 1
        Me.radQtrSummary.TabStop = True
        Me.radQtrSummary.Text = "Quarterly summary"
        Me.radQtrSummary.UseVisualStyleBackColor = True
        Me.radQtrSummary.Visible = False
        '
        'frmMortgageRegistrationReport
        '
        Me.AcceptButton = Me.btnPreview
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(603, 224)
        Me.Controls.Add(Me.gbReport)
        Me.Controls.Add(Me.gbOptions)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnPreview)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMortgageRegistrationReport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mortgage Registration Report"
        Me.gbOptions.ResumeLayout(False)
        Me.gbOptions.PerformLayout()
        Me.gbReport.ResumeLayout(False)
        Me.gbReport.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents gbOptions As System.Windows.Forms.GroupBox
    Friend WithEvents txtCertDate As System.Windows.Forms.TextBox
    Friend WithEvents cboYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboMonthStart As System.Windows.Forms.ComboBox
    Friend WithEvents cboMonthEnd As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents radMonthRange As System.Windows.Forms.RadioButton
    Friend WithEvents radPreviousYear As System.Windows.Forms.RadioButton
    Friend WithEvents radYearToDate As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents gbReport As System.Windows.Forms.GroupBox
    Friend WithEvents radAnnualRpt As System.Windows.Forms.RadioButton
    Friend WithEvents radDetail As System.Windows.Forms.RadioButton
    Friend WithEvents radQtrSummary As System.Windows.Forms.RadioButton
    Friend WithEvents radDateRange As System.Windows.Forms.RadioButton
    Friend WithEvents txtEndTime As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtStartTime As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDateEnd As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDateStart As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
End Namespace
