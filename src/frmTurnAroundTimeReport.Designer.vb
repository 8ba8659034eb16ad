Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTurnAroundTimeReport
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
        Me.txtDateStart = New System.Windows.Forms.TextBox()
        Me.txtDateEnd = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbDateRange = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.popDepartments = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.popCDepartments = New DevExpress.XtraEditors.PopupContainerControl()
        Me.clbDepartments = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.radSubtotal = New System.Windows.Forms.RadioButton()
        Me.radDetail = New System.Windows.Forms.RadioButton()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.gbFilter = New System.Windows.Forms.GroupBox()
        Me.gbOptions = New System.Windows.Forms.GroupBox()
        Me.gbSeparation = New System.Windows.Forms.GroupBox()
        Me.radLine = New System.Windows.Forms.RadioButton()
        Me.radShade = New System.Windows.Forms.RadioButton()
        Me.gbDateRange.SuspendLayout()
        CType(Me.popDepartments.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popCDepartments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popCDepartments.SuspendLayout()
        CType(Me.clbDepartments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFilter.SuspendLayout()
        Me.gbOptions.SuspendLayout()
        Me.gbSeparation.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDateStart
        '
        Me.txtDateStart.Location = New System.Drawing.Point(16, 37)
        Me.txtDateStart.Name = "txtDateStart"
        Me.txtDateStart.Size = New System.Drawing.Size(100, 20)
        Me.txtDateStart.TabIndex = 1
        '
        'txtDateEnd
        '
        Me.txtDateEnd.Location = New System.Drawing.Point(147, 37)
        Me.txtDateEnd.Name = "txtDateEnd"
        Me.txtDateEnd.Size = New System.Drawing.Size(100, 20)
        Me.txtDateEnd.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Start:"
        '
        'gbDateRange
        '
        Me.gbDateRange.Controls.Add(Me.txtDateEnd)
        Me.gbDateRange.Controls.Add(Me.txtDateStart)
        Me.gbDateRange.Controls.Add(Me.Label2)
        Me.gbDateRange.Controls.Add(Me.Label1)
        Me.gbDateRange.Location = New System.Drawing.Point(31, 12)
        Me.gbDateRange.Name = "gbDateRange"
        Me.gbDateRange.Size = New System.Drawing.Size(265, 72)
        Me.gbDateRange.TabIndex = 0
        Me.gbDateRange.TabStop = False
        Me.gbDateRange.Text = "Date Range"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(144, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "End:"
        '
        'popDepartments
        '
        Me.popDepartments.Location = New System.Drawing.Point(26, 40)
        Me.popDepartments.Name = "popDepartments"
        Me.popDepartments.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.popDepartments.Properties.PopupControl = Me.popCDepartments
        Me.popDepartments.Size = New System.Drawing.Size(197, 20)
        Me.popDepartments.TabIndex = 1
        '
        'popCDepartments
        '
        Me.popCDepartments.Controls.Add(Me.clbDepartments)
        Me.popCDepartments.Location = New System.Drawing.Point(12, 114)
        Me.popCDepartments.Name = "popCDepartments"
        Me.popCDepartments.Size = New System.Drawing.Size(197, 112)
        Me.popCDepartments.TabIndex = 11
        Me.popCDepartments.Text = "PopupContainerControl1"
        '
        'clbDepartments
        '
        Me.clbDepartments.CheckOnClick = True
        Me.clbDepartments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbDepartments.Location = New System.Drawing.Point(0, 0)
        Me.clbDepartments.Name = "clbDepartments"
        Me.clbDepartments.Size = New System.Drawing.Size(197, 112)
        Me.clbDepartments.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Department(s):"
        '
        'radSubtotal
        '
        Me.radSubtotal.AutoSize = True
        Me.radSubtotal.Location = New System.Drawing.Point(16, 43)
        Me.radSubtotal.Name = "radSubtotal"
        Me.radSubtotal.Size = New System.Drawing.Size(110, 17)
        Me.radSubtotal.TabIndex = 1
        Me.radSubtotal.Text = "Subtotal by month"
        Me.radSubtotal.UseVisualStyleBackColor = True
        '
        'radDetail
        '
        Me.radDetail.AutoSize = True
        Me.radDetail.Checked = True
        Me.radDetail.Location = New System.Drawing.Point(16, 19)
        Me.radDetail.Name = "radDetail"
        Me.radDetail.Size = New System.Drawing.Size(92, 17)
        Me.radDetail.TabIndex = 0
        Me.radDetail.TabStop = True
        Me.radDetail.Text = "Itemized detail"
        Me.radDetail.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.Location = New System.Drawing.Point(140, 257)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(75, 23)
        Me.btnPreview.TabIndex = 4
        Me.btnPreview.Text = "Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(221, 257)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'gbFilter
        '
        Me.gbFilter.Controls.Add(Me.popDepartments)
        Me.gbFilter.Controls.Add(Me.Label3)
        Me.gbFilter.Location = New System.Drawing.Point(31, 91)
        Me.gbFilter.Name = "gbFilter"
        Me.gbFilter.Size = New System.Drawing.Size(265, 77)
        Me.gbFilter.TabIndex = 1
        Me.gbFilter.TabStop = False
        Me.gbFilter.Text = "Filter By"
        '
        'gbOptions
        '
        Me.gbOptions.Controls.Add(Me.radDetail)
        Me.gbOptions.Controls.Add(Me.radSubtotal)
        Me.gbOptions.Location = New System.Drawing.Point(31, 175)
        Me.gbOptions.Name = "gbOptions"
        Me.gbOptions.Size = New System.Drawing.Size(131, 66)
        Me.gbOptions.TabIndex = 2
        Me.gbOptions.TabStop = False
        Me.gbOptions.Text = "Report Options"
        '
        'gbSeparation
        '
        Me.gbSeparation.Controls.Add(Me.radLine)
        Me.gbSeparation.Controls.Add(Me.radShade)
        Me.gbSeparation.Location = New System.Drawing.Point(173, 176)
        Me.gbSeparation.Name = "gbSeparation"
        Me.gbSeparation.Size = New System.Drawing.Size(123, 65)
        Me.gbSeparation.TabIndex = 3
        Me.gbSeparation.TabStop = False
        Me.gbSeparation.Text = "Record Separation"
        '
        'radLine
        '
        Me.radLine.AutoSize = True
        Me.radLine.Location = New System.Drawing.Point(15, 42)
        Me.radLine.Name = "radLine"
        Me.radLine.Size = New System.Drawing.Size(45, 17)
        Me.radLine.TabIndex = 1
        Me.radLine.TabStop = True
        Me.radLine.Text = "Line"
        Me.radLine.UseVisualStyleBackColor = True
        '
        'radShade
        '
        Me.radShade.AutoSize = True
        Me.radShade.Checked = True
        Me.radShade.Location = New System.Drawing.Point(15, 19)
        Me.radShade.Name = "radShade"
        Me.radShade.Size = New System.Drawing.Size(64, 17)
        Me.radShade.TabIndex = 0
        Me.radShade.TabStop = True
        Me.radShade.Text = "Shading"
        Me.radShade.UseVisualStyleBackColor = True
        '
        'frmTurnAroundTimeReport
        '
        Me.AcceptButton = Me.btnPreview
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(325, 292)
        Me.Controls.Add(Me.gbSeparation)
        Me.Controls.Add(Me.gbOptions)
        Me.Controls.Add(Me.gbFilter)
        Me.Controls.Add(Me.popCDepartments)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.gbDateRange)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTurnAroundTimeReport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Turn Around Time Report"
        Me.gbDateRange.ResumeLayout(False)
        Me.gbDateRange.PerformLayout()
        CType(Me.popDepartments.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popCDepartments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popCDepartments.ResumeLayout(False)
        CType(Me.clbDepartments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFilter.ResumeLayout(False)
        Me.gbFilter.PerformLayout()
        Me.gbOptions.ResumeLayout(False)
        Me.gbOptions.PerformLayout()
        Me.gbSeparation.ResumeLayout(False)
        Me.gbSeparation.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtDateStart As System.Windows.Forms.TextBox
    Friend WithEvents txtDateEnd As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbDateRange As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents popDepartments As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents clbDepartments As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents radSubtotal As System.Windows.Forms.RadioButton
    Friend WithEvents radDetail As System.Windows.Forms.RadioButton
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents popCDepartments As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents gbFilter As System.Windows.Forms.GroupBox
    Friend WithEvents gbOptions As System.Windows.Forms.GroupBox
    Friend WithEvents gbSeparation As System.Windows.Forms.GroupBox
    Friend WithEvents radLine As System.Windows.Forms.RadioButton
    Friend WithEvents radShade As System.Windows.Forms.RadioButton
End Class
End Namespace
