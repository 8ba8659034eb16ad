Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocumentReport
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
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grpReportOptions = New System.Windows.Forms.GroupBox()
        Me.gbNumberRange = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDocEnd = New System.Windows.Forms.TextBox()
        Me.txtDocStart = New System.Windows.Forms.TextBox()
        Me.radDocRange = New System.Windows.Forms.RadioButton()
        Me.gbDateRange = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDateEnd = New System.Windows.Forms.TextBox()
        Me.txtDateStart = New System.Windows.Forms.TextBox()
        Me.radCurrentDoc = New System.Windows.Forms.RadioButton()
        Me.chkGroupRelated = New System.Windows.Forms.CheckBox()
        Me.grpReportOptions.SuspendLayout()
        Me.gbNumberRange.SuspendLayout()
        Me.gbDateRange.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnPreview
        '
        Me.btnPreview.Location = New System.Drawing.Point(397, 231)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(93, 24)
        Me.btnPreview.TabIndex = 2
        Me.btnPreview.Text = "Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(511, 231)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(93, 24)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'grpReportOptions
        '
        Me.grpReportOptions.Controls.Add(Me.gbNumberRange)
        Me.grpReportOptions.Controls.Add(Me.radDocRange)
        Me.grpReportOptions.Controls.Add(Me.gbDateRange)
        Me.grpReportOptions.Controls.Add(Me.radCurrentDoc)
        Me.grpReportOptions.Location = New System.Drawing.Point(29, 12)
        Me.grpReportOptions.Name = "grpReportOptions"
        Me.grpReportOptions.Size = New System.Drawing.Size(575, 167)
        Me.grpReportOptions.TabIndex = 0
        Me.grpReportOptions.TabStop = False
        Me.grpReportOptions.Text = "Report Options"
        '
        'gbNumberRange
        '
        Me.gbNumberRange.Controls.Add(Me.Label4)
        Me.gbNumberRange.Controls.Add(Me.Label3)
        Me.gbNumberRange.Controls.Add(Me.txtDocEnd)
        Me.gbNumberRange.Controls.Add(Me.txtDocStart)
        Me.gbNumberRange.Location = New System.Drawing.Point(297, 71)
        Me.gbNumberRange.Name = "gbNumberRange"
        Me.gbNumberRange.Size = New System.Drawing.Size(261, 72)
        Me.gbNumberRange.TabIndex = 4
        Me.gbNumberRange.TabStop = False
        Me.gbNumberRange.Text = "Document Range"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(138, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "End:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Start:"
        '
        'txtDocEnd
        '
        Me.txtDocEnd.Location = New System.Drawing.Point(141, 43)
        Me.txtDocEnd.Name = "txtDocEnd"
        Me.txtDocEnd.Size = New System.Drawing.Size(100, 20)
        Me.txtDocEnd.TabIndex = 1
        '
        'txtDocStart
        '
        Me.txtDocStart.Location = New System.Drawing.Point(18, 43)
        Me.txtDocStart.Name = "txtDocStart"
        Me.txtDocStart.Size = New System.Drawing.Size(100, 20)
        Me.txtDocStart.TabIndex = 0
        '
        'radDocRange
        '
        Me.radDocRange.AutoSize = True
        Me.radDocRange.Location = New System.Drawing.Point(18, 40)
        Me.radDocRange.Name = "radDocRange"
        Me.radDocRange.Size = New System.Drawing.Size(126, 17)
        Me.radDocRange.TabIndex = 1
        Me.radDocRange.TabStop = True
        Me.radDocRange.Text = "Range of Documents"
        Me.radDocRange.UseVisualStyleBackColor = True
        '
        'gbDateRange
        '
        Me.gbDateRange.Controls.Add(Me.Label2)
        Me.gbDateRange.Controls.Add(Me.Label1)
        Me.gbDateRange.Controls.Add(Me.txtDateEnd)
        Me.gbDateRange.Controls.Add(Me.txtDateStart)
        Me.gbDateRange.Location = New System.Drawing.Point(16, 71)
        Me.gbDateRange.Name = "gbDateRange"
        Me.gbDateRange.Size = New System.Drawing.Size(258, 72)
        Me.gbDateRange.TabIndex = 3
        Me.gbDateRange.TabStop = False
        Me.gbDateRange.Text = "Record Date Range"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(134, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "End:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Start:"
        '
        'txtDateEnd
        '
        Me.txtDateEnd.Location = New System.Drawing.Point(137, 43)
        Me.txtDateEnd.Name = "txtDateEnd"
        Me.txtDateEnd.Size = New System.Drawing.Size(100, 20)
        Me.txtDateEnd.TabIndex = 3
        '
        'txtDateStart
        '
        Me.txtDateStart.Location = New System.Drawing.Point(16, 43)
        Me.txtDateStart.Name = "txtDateStart"
        Me.txtDateStart.Size = New System.Drawing.Size(100, 20)
        Me.txtDateStart.TabIndex = 2
        '
        'radCurrentDoc
        '
        Me.radCurrentDoc.AutoSize = True
        Me.radCurrentDoc.Location = New System.Drawing.Point(18, 17)
        Me.radCurrentDoc.Name = "radCurrentDoc"
        Me.radCurrentDoc.Size = New System.Drawing.Size(111, 17)
        Me.radCurrentDoc.TabIndex = 0
        Me.radCurrentDoc.TabStop = True
        Me.radCurrentDoc.Text = "Current Document"
        Me.radCurrentDoc.UseVisualStyleBackColor = True
        '
        'chkGroupRelated
        '
        Me.chkGroupRelated.AutoSize = True
        Me.chkGroupRelated.Location = New System.Drawing.Point(47, 198)
        Me.chkGroupRelated.Name = "chkGroupRelated"
        Me.chkGroupRelated.Size = New System.Drawing.Size(169, 17)
        Me.chkGroupRelated.TabIndex = 1
        Me.chkGroupRelated.Text = "Sort by related book and page"
        Me.chkGroupRelated.UseVisualStyleBackColor = True
        '
        'frmDocumentReport
        '
        Me.AcceptButton = Me.btnPreview
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(630, 278)
        Me.Controls.Add(Me.chkGroupRelated)
        Me.Controls.Add(Me.grpReportOptions)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnPreview)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmDocumentReport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Document Report"
        Me.grpReportOptions.ResumeLayout(False)
        Me.grpReportOptions.PerformLayout()
        Me.gbNumberRange.ResumeLayout(False)
        Me.gbNumberRange.PerformLayout()
        Me.gbDateRange.ResumeLayout(False)
        Me.gbDateRange.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpReportOptions As System.Windows.Forms.GroupBox
    Friend WithEvents radCurrentDoc As System.Windows.Forms.RadioButton
    Friend WithEvents radDocRange As System.Windows.Forms.RadioButton
    Friend WithEvents txtDateStart As System.Windows.Forms.TextBox
    Friend WithEvents gbDateRange As System.Windows.Forms.GroupBox
    Friend WithEvents gbNumberRange As System.Windows.Forms.GroupBox
    Friend WithEvents txtDocEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtDocStart As System.Windows.Forms.TextBox
    Friend WithEvents txtDateEnd As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkGroupRelated As System.Windows.Forms.CheckBox
End Class
End Namespace
