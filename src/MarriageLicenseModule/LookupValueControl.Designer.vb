Namespace MarriageLicenseModule
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LookupValueControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.lblValue = New System.Windows.Forms.Label
        Me.txtValue = New System.Windows.Forms.TextBox
        Me.lblExtra = New System.Windows.Forms.Label
        Me.txtExtra = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'lblValue
        '
        Me.lblValue.Location = New System.Drawing.Point(3, 9)
        Me.lblValue.Name = "lblValue"
        Me.lblValue.Size = New System.Drawing.Size(80, 13)
        Me.lblValue.TabIndex = 0
        Me.lblValue.Text = "Value:"
        '
        'txtValue
        '
        Me.txtValue.Location = New System.Drawing.Point(86, 6)
        Me.txtValue.MaxLength = 50
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(132, 20)
        Me.txtValue.TabIndex = 1
        '
        'lblExtra
        '
        Me.lblExtra.Location = New System.Drawing.Point(3, 35)
        Me.lblExtra.Name = "lblExtra"
        Me.lblExtra.Size = New System.Drawing.Size(80, 13)
        Me.lblExtra.TabIndex = 2
        '
        'txtExtra
        '
        Me.txtExtra.Location = New System.Drawing.Point(86, 32)
        Me.txtExtra.MaxLength = 50
        Me.txtExtra.Name = "txtExtra"
        Me.txtExtra.Size = New System.Drawing.Size(132, 20)
        Me.txtExtra.TabIndex = 3
        '
        'LookupValueControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblValue)
        Me.Controls.Add(Me.txtValue)
        Me.Controls.Add(Me.lblExtra)
        Me.Controls.Add(Me.txtExtra)
        Me.Name = "LookupValueControl"
        Me.Size = New System.Drawing.Size(223, 60)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected WithEvents lblValue As System.Windows.Forms.Label
    Protected WithEvents txtValue As System.Windows.Forms.TextBox
    Protected WithEvents lblExtra As System.Windows.Forms.Label
    Protected WithEvents txtExtra As System.Windows.Forms.TextBox
End Class
End Namespace
