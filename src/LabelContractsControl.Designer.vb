Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LabelContractsControl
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
        Me.DefinitionsLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnAddLabelContract = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'DefinitionsLayoutPanel
        '
        Me.DefinitionsLayoutPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DefinitionsLayoutPanel.AutoScroll = True
        Me.DefinitionsLayoutPanel.Location = New System.Drawing.Point(3, 3)
        Me.DefinitionsLayoutPanel.Name = "DefinitionsLayoutPanel"
        Me.DefinitionsLayoutPanel.Size = New System.Drawing.Size(602, 425)
        Me.DefinitionsLayoutPanel.TabIndex = 0
        '
        'btnAddLabelContract
        '
        Me.btnAddLabelContract.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAddLabelContract.Location = New System.Drawing.Point(3, 430)
        Me.btnAddLabelContract.Name = "btnAddLabelContract"
        Me.btnAddLabelContract.Size = New System.Drawing.Size(132, 23)
        Me.btnAddLabelContract.TabIndex = 1
        Me.btnAddLabelContract.Text = "Add Label Definition"
        Me.btnAddLabelContract.UseVisualStyleBackColor = True
        '
        'LabelContractsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnAddLabelContract)
        Me.Controls.Add(Me.DefinitionsLayoutPanel)
        Me.Name = "LabelContractsControl"
        Me.Size = New System.Drawing.Size(608, 465)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DefinitionsLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnAddLabelContract As System.Windows.Forms.Button

End Class
End Namespace
