Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHoliday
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
        Me.radAbsolute = New System.Windows.Forms.RadioButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.cboAbsoluteMonth = New System.Windows.Forms.ComboBox
        Me.radVariable = New System.Windows.Forms.RadioButton
        Me.cboVariableWeek = New System.Windows.Forms.ComboBox
        Me.cboVariableDay = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboVariableMonth = New System.Windows.Forms.ComboBox
        Me.txtAbsoluteDay = New System.Windows.Forms.TextBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(15, 25)
        Me.txtName.MaxLength = 30
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(358, 20)
        Me.txtName.TabIndex = 1
        '
        'radAbsolute
        '
        Me.radAbsolute.AutoSize = True
        Me.radAbsolute.Checked = True
        Me.radAbsolute.Location = New System.Drawing.Point(15, 67)
        Me.radAbsolute.Name = "radAbsolute"
        Me.radAbsolute.Size = New System.Drawing.Size(52, 17)
        Me.radAbsolute.TabIndex = 2
        Me.radAbsolute.TabStop = True
        Me.radAbsolute.Text = "Every"
        Me.radAbsolute.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(222, 163)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'cboAbsoluteMonth
        '
        Me.cboAbsoluteMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAbsoluteMonth.FormattingEnabled = True
        Me.cboAbsoluteMonth.Location = New System.Drawing.Point(71, 66)
        Me.cboAbsoluteMonth.Name = "cboAbsoluteMonth"
        Me.cboAbsoluteMonth.Size = New System.Drawing.Size(96, 21)
        Me.cboAbsoluteMonth.TabIndex = 4
        '
        'radVariable
        '
        Me.radVariable.AutoSize = True
        Me.radVariable.Location = New System.Drawing.Point(15, 94)
        Me.radVariable.Name = "radVariable"
        Me.radVariable.Size = New System.Drawing.Size(44, 17)
        Me.radVariable.TabIndex = 3
        Me.radVariable.Text = "The"
        Me.radVariable.UseVisualStyleBackColor = True
        '
        'cboVariableWeek
        '
        Me.cboVariableWeek.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVariableWeek.FormattingEnabled = True
        Me.cboVariableWeek.Location = New System.Drawing.Point(71, 93)
        Me.cboVariableWeek.Name = "cboVariableWeek"
        Me.cboVariableWeek.Size = New System.Drawing.Size(76, 21)
        Me.cboVariableWeek.TabIndex = 6
        '
        'cboVariableDay
        '
        Me.cboVariableDay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVariableDay.FormattingEnabled = True
        Me.cboVariableDay.Location = New System.Drawing.Point(153, 93)
        Me.cboVariableDay.Name = "cboVariableDay"
        Me.cboVariableDay.Size = New System.Drawing.Size(96, 21)
        Me.cboVariableDay.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(255, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "of"
        '
        'cboVariableMonth
        '
        Me.cboVariableMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVariableMonth.FormattingEnabled = True
        Me.cboVariableMonth.Location = New System.Drawing.Point(277, 93)
        Me.cboVariableMonth.Name = "cboVariableMonth"
        Me.cboVariableMonth.Size = New System.Drawing.Size(96, 21)
        Me.cboVariableMonth.TabIndex = 9
        '
        'txtAbsoluteDay
        '
        Me.txtAbsoluteDay.Location = New System.Drawing.Point(173, 66)
        Me.txtAbsoluteDay.Name = "txtAbsoluteDay"
        Me.txtAbsoluteDay.Size = New System.Drawing.Size(44, 20)
        Me.txtAbsoluteDay.TabIndex = 5
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(303, 163)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmHoliday
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(390, 198)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtAbsoluteDay)
        Me.Controls.Add(Me.cboVariableMonth)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboVariableDay)
        Me.Controls.Add(Me.cboVariableWeek)
        Me.Controls.Add(Me.radVariable)
        Me.Controls.Add(Me.cboAbsoluteMonth)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.radAbsolute)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHoliday"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Holiday Details"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents radAbsolute As System.Windows.Forms.RadioButton
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents cboAbsoluteMonth As System.Windows.Forms.ComboBox
    Friend WithEvents radVariable As System.Windows.Forms.RadioButton
    Friend WithEvents cboVariableWeek As System.Windows.Forms.ComboBox
    Friend WithEvents cboVariableDay As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboVariableMonth As System.Windows.Forms.ComboBox
    Friend WithEvents txtAbsoluteDay As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
End Namespace
