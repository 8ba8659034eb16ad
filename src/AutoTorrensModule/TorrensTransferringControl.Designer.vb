Namespace AutoTorrensModule
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TorrensTransferringControl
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
        Me.lblSource = New System.Windows.Forms.Label
        Me.lblMemorials = New System.Windows.Forms.Label
        Me.clbMemorials = New System.Windows.Forms.CheckedListBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblSource
        '
        Me.lblSource.AutoSize = False
        Me.lblSource.Location = New System.Drawing.Point(8, 8)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Size = New System.Drawing.Size(318, 72)
        '
        'lblMemorials
        '
        Me.lblMemorials.AutoSize = False
        Me.lblMemorials.Text = "Memorials to carry over to the new certificate:"
        Me.lblMemorials.Location = New System.Drawing.Point(8, 84)
        Me.lblMemorials.Name = "lblMemorials"
        Me.lblMemorials.Size = New System.Drawing.Size(318, 15)
        '
        'clbMemorials
        '
        Me.clbMemorials.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clbMemorials.CheckOnClick = True
        Me.clbMemorials.IntegralHeight = False
        Me.clbMemorials.Location = New System.Drawing.Point(8, 102)
        Me.clbMemorials.Name = "clbMemorials"
        Me.clbMemorials.Size = New System.Drawing.Size(318, 208)
        Me.clbMemorials.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Text = "Transfer"
        Me.btnOK.UseVisualStyleBackColor = True
        Me.btnOK.Location = New System.Drawing.Point(170, 320)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Location = New System.Drawing.Point(251, 320)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        '
        'TorrensTransferringControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblSource)
        Me.Controls.Add(Me.lblMemorials)
        Me.Controls.Add(Me.clbMemorials)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Name = "TorrensTransferringControl"
        Me.Size = New System.Drawing.Size(334, 353)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSource As System.Windows.Forms.Label
    Friend WithEvents lblMemorials As System.Windows.Forms.Label
    Friend WithEvents clbMemorials As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
End Namespace
