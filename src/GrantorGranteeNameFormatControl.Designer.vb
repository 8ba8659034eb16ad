Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GrantorGranteeNameFormatControl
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
        Me.txtGrantorGranteeFormat = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblFirstname = New System.Windows.Forms.Label()
        Me.lblLastName = New System.Windows.Forms.Label()
        Me.lblMiddleName = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtGrantorGranteeFormat
        '
        Me.txtGrantorGranteeFormat.Location = New System.Drawing.Point(6, 20)
        Me.txtGrantorGranteeFormat.Name = "txtGrantorGranteeFormat"
        Me.txtGrantorGranteeFormat.Size = New System.Drawing.Size(207, 20)
        Me.txtGrantorGranteeFormat.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 13)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Grantor/Grantee Format:"
        '
        'lblFirstname
        '
        Me.lblFirstname.AutoSize = True
        Me.lblFirstname.Location = New System.Drawing.Point(6, 40)
        Me.lblFirstname.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFirstname.Name = "lblFirstname"
        Me.lblFirstname.Size = New System.Drawing.Size(29, 13)
        Me.lblFirstname.TabIndex = 24
        Me.lblFirstname.Text = "[first]"
        Me.lblFirstname.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = True
        Me.lblLastName.Location = New System.Drawing.Point(86, 40)
        Me.lblLastName.Margin = New System.Windows.Forms.Padding(0)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(29, 13)
        Me.lblLastName.TabIndex = 26
        Me.lblLastName.Text = "[last]"
        Me.lblLastName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMiddleName
        '
        Me.lblMiddleName.AutoSize = True
        Me.lblMiddleName.Location = New System.Drawing.Point(39, 40)
        Me.lblMiddleName.Margin = New System.Windows.Forms.Padding(0)
        Me.lblMiddleName.Name = "lblMiddleName"
        Me.lblMiddleName.Size = New System.Drawing.Size(43, 13)
        Me.lblMiddleName.TabIndex = 25
        Me.lblMiddleName.Text = "[middle]"
        Me.lblMiddleName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrantorGranteeNameFormatControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtGrantorGranteeFormat)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblFirstname)
        Me.Controls.Add(Me.lblLastName)
        Me.Controls.Add(Me.lblMiddleName)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "GrantorGranteeNameFormatControl"
        Me.Size = New System.Drawing.Size(217, 56)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblFirstname As System.Windows.Forms.Label
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents lblMiddleName As System.Windows.Forms.Label
    Protected Friend WithEvents txtGrantorGranteeFormat As System.Windows.Forms.TextBox

End Class
End Namespace
