Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTorrensLookupEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTorrensLookupEditor))
        Me.TorrensLookupEditorControl = New AutoTorrensModule.TorrensLookupEditorControl()
        Me.SuspendLayout()
        '
        'TorrensLookupEditorControl
        '
        Me.TorrensLookupEditorControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TorrensLookupEditorControl.Location = New System.Drawing.Point(1, 0)
        Me.TorrensLookupEditorControl.Name = "TorrensLookupEditorControl"
        Me.TorrensLookupEditorControl.Size = New System.Drawing.Size(316, 342)
        Me.TorrensLookupEditorControl.TabIndex = 0
        '
        'frmTorrensLookupEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(318, 342)
        Me.Controls.Add(Me.TorrensLookupEditorControl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(326, 376)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(326, 376)
        Me.Name = "frmTorrensLookupEditor"
        Me.ShowInTaskbar = False
        Me.Text = "Torrens Lookup Editor"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TorrensLookupEditorControl As AutoTorrensModule.TorrensLookupEditorControl
End Class
End Namespace
