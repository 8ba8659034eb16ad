Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMarriageEditLookup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMarriageEditLookup))
        Me.MarriageLookupEditorControl = New MarriageLicenseModule.MarriageLookupEditorControl()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'MarriageLookupEditorControl
        '
        Me.MarriageLookupEditorControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarriageLookupEditorControl.Location = New System.Drawing.Point(0, 0)
        Me.MarriageLookupEditorControl.Name = "MarriageLookupEditorControl"
        Me.MarriageLookupEditorControl.Size = New System.Drawing.Size(313, 373)
        Me.MarriageLookupEditorControl.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(205, 379)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(87, 23)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmMarriageEditLookup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(313, 414)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.MarriageLookupEditorControl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(321, 448)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(321, 448)
        Me.Name = "frmMarriageEditLookup"
        Me.ShowInTaskbar = False
        Me.Text = "Marriage Validation Items"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MarriageLookupEditorControl As MarriageLicenseModule.MarriageLookupEditorControl
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
End Namespace
