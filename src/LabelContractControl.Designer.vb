Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LabelContractControl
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDisplayName = New System.Windows.Forms.TextBox()
        Me.grpEntity = New System.Windows.Forms.GroupBox()
        Me.lnkRemove = New System.Windows.Forms.LinkLabel()
        Me.cmbPrinterSelection = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtConditional = New System.Windows.Forms.TextBox()
        Me.lblReportName = New System.Windows.Forms.Label()
        Me.cmbContractFileName = New System.Windows.Forms.ComboBox()
        Me.lblPrinterDefinitions = New System.Windows.Forms.Label()
        Me.grpEntity.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 65)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 13)
        Me.Label1.TabIndex = 63
        Me.Label1.Text = "Label Display Name:"
        '
        'txtDisplayName
        '
        Me.txtDisplayName.Location = New System.Drawing.Point(6, 84)
        Me.txtDisplayName.Name = "txtDisplayName"
        Me.txtDisplayName.Size = New System.Drawing.Size(231, 20)
        Me.txtDisplayName.TabIndex = 1
        '
        'grpEntity
        '
        Me.grpEntity.Controls.Add(Me.lnkRemove)
        Me.grpEntity.Controls.Add(Me.cmbPrinterSelection)
        Me.grpEntity.Controls.Add(Me.Label2)
        Me.grpEntity.Controls.Add(Me.txtConditional)
        Me.grpEntity.Controls.Add(Me.Label1)
        Me.grpEntity.Controls.Add(Me.txtDisplayName)
        Me.grpEntity.Controls.Add(Me.lblReportName)
        Me.grpEntity.Controls.Add(Me.cmbContractFileName)
        Me.grpEntity.Controls.Add(Me.lblPrinterDefinitions)
        Me.grpEntity.Location = New System.Drawing.Point(1, -2)
        Me.grpEntity.Name = "grpEntity"
        Me.grpEntity.Size = New System.Drawing.Size(243, 260)
        Me.grpEntity.TabIndex = 4
        Me.grpEntity.TabStop = False
        '
        'lnkRemove
        '
        Me.lnkRemove.AutoSize = True
        Me.lnkRemove.Location = New System.Drawing.Point(190, 240)
        Me.lnkRemove.Name = "lnkRemove"
        Me.lnkRemove.Size = New System.Drawing.Size(47, 13)
        Me.lnkRemove.TabIndex = 4
        Me.lnkRemove.TabStop = True
        Me.lnkRemove.Text = "Remove"
        '
        'cmbPrinterSelection
        '
        Me.cmbPrinterSelection.FormattingEnabled = True
        Me.cmbPrinterSelection.Items.AddRange(New Object() {"Primary", "Secondary", "Return Label"})
        Me.cmbPrinterSelection.Location = New System.Drawing.Point(9, 130)
        Me.cmbPrinterSelection.Name = "cmbPrinterSelection"
        Me.cmbPrinterSelection.Size = New System.Drawing.Size(228, 21)
        Me.cmbPrinterSelection.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 156)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 13)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "Conditional Statement"
        '
        'txtConditional
        '
        Me.txtConditional.Location = New System.Drawing.Point(6, 175)
        Me.txtConditional.Multiline = True
        Me.txtConditional.Name = "txtConditional"
        Me.txtConditional.Size = New System.Drawing.Size(231, 62)
        Me.txtConditional.TabIndex = 3
        '
        'lblReportName
        '
        Me.lblReportName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblReportName.AutoSize = True
        Me.lblReportName.Location = New System.Drawing.Point(6, 19)
        Me.lblReportName.Margin = New System.Windows.Forms.Padding(3)
        Me.lblReportName.Name = "lblReportName"
        Me.lblReportName.Size = New System.Drawing.Size(83, 13)
        Me.lblReportName.TabIndex = 52
        Me.lblReportName.Text = "Label Selection:"
        '
        'cmbContractFileName
        '
        Me.cmbContractFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbContractFileName.FormattingEnabled = True
        Me.cmbContractFileName.Location = New System.Drawing.Point(6, 38)
        Me.cmbContractFileName.Name = "cmbContractFileName"
        Me.cmbContractFileName.Size = New System.Drawing.Size(231, 21)
        Me.cmbContractFileName.TabIndex = 0
        '
        'lblPrinterDefinitions
        '
        Me.lblPrinterDefinitions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPrinterDefinitions.AutoSize = True
        Me.lblPrinterDefinitions.Location = New System.Drawing.Point(6, 110)
        Me.lblPrinterDefinitions.Margin = New System.Windows.Forms.Padding(3)
        Me.lblPrinterDefinitions.Name = "lblPrinterDefinitions"
        Me.lblPrinterDefinitions.Size = New System.Drawing.Size(167, 13)
        Me.lblPrinterDefinitions.TabIndex = 55
        Me.lblPrinterDefinitions.Text = "Specify Printer for Selected Label:"
        '
        'LabelContractControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpEntity)
        Me.Name = "LabelContractControl"
        Me.Size = New System.Drawing.Size(249, 261)
        Me.grpEntity.ResumeLayout(False)
        Me.grpEntity.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDisplayName As System.Windows.Forms.TextBox
    Friend WithEvents grpEntity As System.Windows.Forms.GroupBox
    Friend WithEvents lblReportName As System.Windows.Forms.Label
    Friend WithEvents cmbContractFileName As System.Windows.Forms.ComboBox
    Friend WithEvents lblPrinterDefinitions As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtConditional As System.Windows.Forms.TextBox
    Friend WithEvents cmbPrinterSelection As System.Windows.Forms.ComboBox
    Friend WithEvents lnkRemove As System.Windows.Forms.LinkLabel

End Class
End Namespace
