Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorking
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
        Me.components = New System.ComponentModel.Container()
        Me.lblWorking = New System.Windows.Forms.Label()
        Me.pbWorking = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'lblWorking
        '
        Me.lblWorking.AutoSize = True
        Me.lblWorking.Location = New System.Drawing.Point(12, 12)
        Me.lblWorking.Name = "lblWorking"
        Me.lblWorking.Size = New System.Drawing.Size(260, 13)
        Me.lblWorking.TabIndex = 0
        Me.lblWorking.Text = "Working, please wait..."
        '
        'pbWorking
        '
        Me.pbWorking.Location = New System.Drawing.Point(15, 34)
        Me.pbWorking.Name = "pbWorking"
        Me.pbWorking.Size = New System.Drawing.Size(257, 18)
        Me.pbWorking.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pbWorking.TabIndex = 1
        '
        'frmWorking
        '
        Me.Controls.Add(Me.lblWorking)
        Me.Controls.Add(Me.pbWorking)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 66)
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWorking"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Working"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblWorking As System.Windows.Forms.Label
    Friend WithEvents pbWorking As System.Windows.Forms.ProgressBar
End Class
End Namespace
