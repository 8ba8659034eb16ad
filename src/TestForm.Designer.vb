Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TestForm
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
        Me.GrantorGranteeNameFormatControl1 = New GrantorGranteeNameFormatControl
        Me.SuspendLayout()
        '
        'GrantorGranteeNameFormatControl1
        '
        Me.GrantorGranteeNameFormatControl1.CurrentFormat = ""
        Me.GrantorGranteeNameFormatControl1.Location = New System.Drawing.Point(13, 13)
        Me.GrantorGranteeNameFormatControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.GrantorGranteeNameFormatControl1.Name = "GrantorGranteeNameFormatControl1"
        Me.GrantorGranteeNameFormatControl1.Size = New System.Drawing.Size(217, 56)
        Me.GrantorGranteeNameFormatControl1.TabIndex = 0
        '
        'TestForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 262)
        Me.Controls.Add(Me.GrantorGranteeNameFormatControl1)
        Me.Name = "TestForm"
        Me.Text = "TestForm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GrantorGranteeNameFormatControl1 As BrateNo.GrantorGranteeNameFormatControl
End Class
End Namespace
