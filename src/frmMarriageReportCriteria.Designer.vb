Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMarriageReportCriteria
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
        Me.gbDate = New System.Windows.Forms.GroupBox
        Me.txtDateEnd = New System.Windows.Forms.TextBox
        Me.txtDateStart = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.gbNumber = New System.Windows.Forms.GroupBox
        Me.txtAppEnd = New System.Windows.Forms.TextBox
        Me.txtAppStart = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.gbSort = New System.Windows.Forms.GroupBox
        Me.radDesc = New System.Windows.Forms.RadioButton
        Me.radAsc = New System.Windows.Forms.RadioButton
        Me.gbRecordSep = New System.Windows.Forms.GroupBox
        Me.radLine = New System.Windows.Forms.RadioButton
        Me.radShade = New System.Windows.Forms.RadioButton
        Me.btnPreview = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.gbReportOption = New System.Windows.Forms.GroupBox
        Me.radFileNo = New System.Windows.Forms.RadioButton
        Me.radListing = New System.Windows.Forms.RadioButton
        Me.radCurrent = New System.Windows.Forms.RadioButton
        Me.radRange = New System.Windows.Forms.RadioButton
        Me.gbOptions = New System.Windows.Forms.GroupBox
        Me.gbDate.SuspendLayout()
        Me.gbNumber.SuspendLayout()
        Me.gbSort.SuspendLayout()
        Me.gbRecordSep.SuspendLayout()
        Me.gbReportOption.SuspendLayout()
        Me.gbOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbDate
        '
        Me.gbDate.Controls.Add(Me.txtDateEnd)
        Me.gbDate.Controls.Add(Me.txtDateStart)
        Me.gbDate.Controls.Add(Me.Label2)
        Me.gbDate.Controls.Add(Me.Label1)
        Me.gbDate.Location = New System.Drawing.Point(13, 112)
        Me.gbDate.Name = "gbDate"
        Me.gbDate.Size = New System.Drawing.Size(234, 100)
        Me.gbDate.TabIndex = 2
        Me.gbDate.TabStop = False
        Me.gbDate.Text = "Application Date Range"
        '
        'txtDateEnd
        '
        Me.txtDateEnd.Location = New System.Drawing.Point(119, 43)
        Me.txtDateEnd.Name = "txtDateEnd"
        Me.txtDateEnd.Size = New System.Drawing.Size(100, 20)
        Me.txtDateEnd.TabIndex = 3
        '
        'txtDateStart
        '
        Me.txtDateStart.Location = New System.Drawing.Point(13, 43)
        Me.txtDateStart.Name = "txtDateStart"
        Me.txtDateStart.Size = New System.Drawing.Size(100, 20)
        Me.txtDateStart.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(116, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "End:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Start:"
        '
        'gbNumber
        '
        Me.gbNumber.Controls.Add(Me.txtAppEnd)
        Me.gbNumber.Controls.Add(Me.txtAppStart)
        Me.gbNumber.Controls.Add(Me.Label4)
        Me.gbNumber.Controls.Add(Me.Label3)
        Me.gbNumber.Location = New System.Drawing.Point(258, 112)
        Me.gbNumber.Name = "gbNumber"
        Me.gbNumber.Size = New System.Drawing.Size(234, 100)
        Me.gbNumber.TabIndex = 3
        Me.gbNumber.TabStop = False
        Me.gbNumber.Text = "Application Number Range"
        '
        'txtAppEnd
        '
        Me.txtAppEnd.Location = New System.Drawing.Point(119, 41)
        Me.txtAppEnd.Name = "txtAppEnd"
        Me.txtAppEnd.Size = New System.Drawing.Size(100, 20)
        Me.txtAppEnd.TabIndex = 3
        '
        'txtAppStart
        '
        Me.txtAppStart.Location = New System.Drawing.Point(13, 41)
        Me.txtAppStart.Name = "txtAppStart"
        Me.txtAppStart.Size = New System.Drawing.Size(100, 20)
        Me.txtAppStart.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(116, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "End:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Start:"
        '
        'gbSort
        '
        Me.gbSort.Controls.Add(Me.radDesc)
        Me.gbSort.Controls.Add(Me.radAsc)
        Me.gbSort.Location = New System.Drawing.Point(25, 259)
        Me.gbSort.Name = "gbSort"
        Me.gbSort.Size = New System.Drawing.Size(234, 69)
        Me.gbSort.TabIndex = 3
        Me.gbSort.TabStop = False
        Me.gbSort.Text = "Application Date Sort"
        '
        'radDesc
        '
        Me.radDesc.AutoSize = True
        Me.radDesc.Location = New System.Drawing.Point(13, 44)
        Me.radDesc.Name = "radDesc"
        Me.radDesc.Size = New System.Drawing.Size(82, 17)
        Me.radDesc.TabIndex = 1
        Me.radDesc.Text = "Descending"
        Me.radDesc.UseVisualStyleBackColor = True
        '
        'radAsc
        '
        Me.radAsc.AutoSize = True
        Me.radAsc.Checked = True
        Me.radAsc.Location = New System.Drawing.Point(13, 21)
        Me.radAsc.Name = "radAsc"
        Me.radAsc.Size = New System.Drawing.Size(75, 17)
        Me.radAsc.TabIndex = 0
        Me.radAsc.TabStop = True
        Me.radAsc.Text = "Ascending"
        Me.radAsc.UseVisualStyleBackColor = True
        '
        'gbRecordSep
        '
        Me.gbRecordSep.Controls.Add(Me.radLine)
        Me.gbRecordSep.Controls.Add(Me.radShade)
        Me.gbRecordSep.Location = New System.Drawing.Point(270, 259)
        Me.gbRecordSep.Name = "gbRecordSep"
        Me.gbRecordSep.Size = New System.Drawing.Size(234, 69)
        Me.gbRecordSep.TabIndex = 4
        Me.gbRecordSep.TabStop = False
        Me.gbRecordSep.Text = "Record Separation"
        '
        'radLine
        '
        Me.radLine.AutoSize = True
        Me.radLine.Location = New System.Drawing.Point(15, 44)
        Me.radLine.Name = "radLine"
        Me.radLine.Size = New System.Drawing.Size(45, 17)
        Me.radLine.TabIndex = 1
        Me.radLine.Text = "Line"
        Me.radLine.UseVisualStyleBackColor = True
        '
        'radShade
        '
        Me.radShade.AutoSize = True
        Me.radShade.Checked = True
        Me.radShade.Location = New System.Drawing.Point(15, 21)
        Me.radShade.Name = "radShade"
        Me.radShade.Size = New System.Drawing.Size(64, 17)
        Me.radShade.TabIndex = 0
        Me.radShade.TabStop = True
        Me.radShade.Text = "Shading"
        Me.radShade.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreview.Location = New System.Drawing.Point(333, 363)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(100, 23)
        Me.btnPreview.TabIndex = 5
        Me.btnPreview.Text = "Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(442, 363)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'gbReportOption
        '
        Me.gbReportOption.Controls.Add(Me.radFileNo)
        Me.gbReportOption.Controls.Add(Me.radListing)
        Me.gbReportOption.Location = New System.Drawing.Point(25, 334)
        Me.gbReportOption.Name = "gbReportOption"
        Me.gbReportOption.Size = New System.Drawing.Size(234, 69)
        Me.gbReportOption.TabIndex = 1
        Me.gbReportOption.TabStop = False
        Me.gbReportOption.Text = "Report Type"
        Me.gbReportOption.Visible = False
        '
        'radFileNo
        '
        Me.radFileNo.AutoSize = True
        Me.radFileNo.Location = New System.Drawing.Point(23, 44)
        Me.radFileNo.Name = "radFileNo"
        Me.radFileNo.Size = New System.Drawing.Size(81, 17)
        Me.radFileNo.TabIndex = 1
        Me.radFileNo.Text = "File Number"
        Me.radFileNo.UseVisualStyleBackColor = True
        '
        'radListing
        '
        Me.radListing.AutoSize = True
        Me.radListing.Checked = True
        Me.radListing.Location = New System.Drawing.Point(23, 21)
        Me.radListing.Name = "radListing"
        Me.radListing.Size = New System.Drawing.Size(112, 17)
        Me.radListing.TabIndex = 0
        Me.radListing.TabStop = True
        Me.radListing.Text = "Newspaper Listing"
        Me.radListing.UseVisualStyleBackColor = True
        '
        'radCurrent
        '
        Me.radCurrent.AutoSize = True
        Me.radCurrent.Location = New System.Drawing.Point(26, 37)
        Me.radCurrent.Name = "radCurrent"
        Me.radCurrent.Size = New System.Drawing.Size(99, 17)
        Me.radCurrent.TabIndex = 0
        Me.radCurrent.TabStop = True
        Me.radCurrent.Text = "Current License"
        Me.radCurrent.UseVisualStyleBackColor = True
        '
        'radRange
        '
        Me.radRange.AutoSize = True
        Me.radRange.Location = New System.Drawing.Point(26, 60)
        Me.radRange.Name = "radRange"
        Me.radRange.Size = New System.Drawing.Size(114, 17)
        Me.radRange.TabIndex = 1
        Me.radRange.TabStop = True
        Me.radRange.Text = "Range of Licenses"
        Me.radRange.UseVisualStyleBackColor = True
        '
        'gbOptions
        '
        Me.gbOptions.Controls.Add(Me.gbNumber)
        Me.gbOptions.Controls.Add(Me.radRange)
        Me.gbOptions.Controls.Add(Me.gbDate)
        Me.gbOptions.Controls.Add(Me.radCurrent)
        Me.gbOptions.Location = New System.Drawing.Point(12, 12)
        Me.gbOptions.Name = "gbOptions"
        Me.gbOptions.Size = New System.Drawing.Size(513, 230)
        Me.gbOptions.TabIndex = 0
        Me.gbOptions.TabStop = False
        Me.gbOptions.Text = "Report Options"
        '
        'frmMarriageReportCriteria
        '
        Me.AcceptButton = Me.btnPreview
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(556, 412)
        Me.Controls.Add(Me.gbOptions)
        Me.Controls.Add(Me.gbReportOption)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.gbRecordSep)
        Me.Controls.Add(Me.gbSort)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMarriageReportCriteria"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Marriage License Listing"
        Me.gbDate.ResumeLayout(False)
        Me.gbDate.PerformLayout()
        Me.gbNumber.ResumeLayout(False)
        Me.gbNumber.PerformLayout()
        Me.gbSort.ResumeLayout(False)
        Me.gbSort.PerformLayout()
        Me.gbRecordSep.ResumeLayout(False)
        Me.gbRecordSep.PerformLayout()
        Me.gbReportOption.ResumeLayout(False)
        Me.gbReportOption.PerformLayout()
        Me.gbOptions.ResumeLayout(False)
        Me.gbOptions.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbDate As System.Windows.Forms.GroupBox
    Friend WithEvents gbNumber As System.Windows.Forms.GroupBox
    Friend WithEvents txtDateEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtDateStart As System.Windows.Forms.TextBox
    Friend WithEvents txtAppEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtAppStart As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gbSort As System.Windows.Forms.GroupBox
    Friend WithEvents gbRecordSep As System.Windows.Forms.GroupBox
    Friend WithEvents radDesc As System.Windows.Forms.RadioButton
    Friend WithEvents radAsc As System.Windows.Forms.RadioButton
    Friend WithEvents radLine As System.Windows.Forms.RadioButton
    Friend WithEvents radShade As System.Windows.Forms.RadioButton
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents gbReportOption As System.Windows.Forms.GroupBox
    Friend WithEvents radListing As System.Windows.Forms.RadioButton
    Friend WithEvents radFileNo As System.Windows.Forms.RadioButton
    Friend WithEvents radCurrent As System.Windows.Forms.RadioButton
    Friend WithEvents radRange As System.Windows.Forms.RadioButton
    Friend WithEvents gbOptions As System.Windows.Forms.GroupBox
End Class
End Namespace
