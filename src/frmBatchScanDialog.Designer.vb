Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBatchScanDialog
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
        Me.twainMain = New Atalasoft.Twain.Acquisition
        Me.tbThreshold = New System.Windows.Forms.TrackBar
        Me.btnScan = New System.Windows.Forms.Button
        Me.gbADF = New System.Windows.Forms.GroupBox
        Me.chkEnableADF = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblThreshold = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblBrightness = New System.Windows.Forms.Label
        Me.tbBrightness = New System.Windows.Forms.TrackBar
        Me.lblContrast = New System.Windows.Forms.Label
        Me.tbContrast = New System.Windows.Forms.TrackBar
        CType(Me.tbThreshold, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbADF.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.tbBrightness, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbContrast, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'twainMain
        '
        Me.twainMain.ApplicationIdentity.Country = Atalasoft.Twain.CountryCode.USA
        Me.twainMain.ApplicationIdentity.Info = ""
        Me.twainMain.ApplicationIdentity.Language = Atalasoft.Twain.LanguageType.EnglishUSA
        Me.twainMain.ApplicationIdentity.Manufacturer = "Atalasoft"
        Me.twainMain.ApplicationIdentity.ProductFamily = "Imaging"
        Me.twainMain.ApplicationIdentity.ProductName = "DotTwain"
        Me.twainMain.ApplicationIdentity.ProtocolMajor = CType(1, Short)
        Me.twainMain.ApplicationIdentity.ProtocolMinor = CType(9, Short)
        Me.twainMain.ApplicationIdentity.SupportedGroups = CType(7, Atalasoft.Twain.TwainDataGroupFlags)
        Me.twainMain.ApplicationIdentity.VersionMajor = CType(2, Short)
        Me.twainMain.ApplicationIdentity.VersionMinor = CType(0, Short)
        Me.twainMain.Parent = Me
        '
        'tbThreshold
        '
        Me.tbThreshold.Location = New System.Drawing.Point(19, 45)
        Me.tbThreshold.Maximum = 100
        Me.tbThreshold.Name = "tbThreshold"
        Me.tbThreshold.Size = New System.Drawing.Size(333, 45)
        Me.tbThreshold.TabIndex = 1
        Me.tbThreshold.TickFrequency = 5
        Me.tbThreshold.Value = 50
        '
        'btnScan
        '
        Me.btnScan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnScan.Location = New System.Drawing.Point(228, 324)
        Me.btnScan.Name = "btnScan"
        Me.btnScan.Size = New System.Drawing.Size(75, 23)
        Me.btnScan.TabIndex = 2
        Me.btnScan.Text = "Scan"
        Me.btnScan.UseVisualStyleBackColor = True
        '
        'gbADF
        '
        Me.gbADF.Controls.Add(Me.chkEnableADF)
        Me.gbADF.Location = New System.Drawing.Point(12, 12)
        Me.gbADF.Name = "gbADF"
        Me.gbADF.Size = New System.Drawing.Size(372, 52)
        Me.gbADF.TabIndex = 0
        Me.gbADF.TabStop = False
        Me.gbADF.Text = "Auto Document Feeder"
        '
        'chkEnableADF
        '
        Me.chkEnableADF.AutoSize = True
        Me.chkEnableADF.Location = New System.Drawing.Point(19, 21)
        Me.chkEnableADF.Name = "chkEnableADF"
        Me.chkEnableADF.Size = New System.Drawing.Size(109, 17)
        Me.chkEnableADF.TabIndex = 0
        Me.chkEnableADF.Text = "Acquire from ADF"
        Me.chkEnableADF.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblContrast)
        Me.GroupBox1.Controls.Add(Me.tbContrast)
        Me.GroupBox1.Controls.Add(Me.lblBrightness)
        Me.GroupBox1.Controls.Add(Me.tbBrightness)
        Me.GroupBox1.Controls.Add(Me.lblThreshold)
        Me.GroupBox1.Controls.Add(Me.tbThreshold)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 70)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(372, 228)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Image Adjustment"
        '
        'lblThreshold
        '
        Me.lblThreshold.AutoSize = True
        Me.lblThreshold.Location = New System.Drawing.Point(16, 29)
        Me.lblThreshold.Name = "lblThreshold"
        Me.lblThreshold.Size = New System.Drawing.Size(57, 13)
        Me.lblThreshold.TabIndex = 0
        Me.lblThreshold.Text = "Threshold:"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(309, 324)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblBrightness
        '
        Me.lblBrightness.AutoSize = True
        Me.lblBrightness.Location = New System.Drawing.Point(16, 93)
        Me.lblBrightness.Name = "lblBrightness"
        Me.lblBrightness.Size = New System.Drawing.Size(59, 13)
        Me.lblBrightness.TabIndex = 2
        Me.lblBrightness.Text = "Brightness:"
        '
        'tbBrightness
        '
        Me.tbBrightness.Location = New System.Drawing.Point(19, 109)
        Me.tbBrightness.Maximum = 100
        Me.tbBrightness.Name = "tbBrightness"
        Me.tbBrightness.Size = New System.Drawing.Size(333, 45)
        Me.tbBrightness.TabIndex = 3
        Me.tbBrightness.TickFrequency = 5
        Me.tbBrightness.Value = 50
        '
        'lblContrast
        '
        Me.lblContrast.AutoSize = True
        Me.lblContrast.Location = New System.Drawing.Point(16, 157)
        Me.lblContrast.Name = "lblContrast"
        Me.lblContrast.Size = New System.Drawing.Size(49, 13)
        Me.lblContrast.TabIndex = 4
        Me.lblContrast.Text = "Contrast:"
        '
        'tbContrast
        '
        Me.tbContrast.Location = New System.Drawing.Point(19, 173)
        Me.tbContrast.Maximum = 100
        Me.tbContrast.Name = "tbContrast"
        Me.tbContrast.Size = New System.Drawing.Size(333, 45)
        Me.tbContrast.TabIndex = 5
        Me.tbContrast.TickFrequency = 5
        Me.tbContrast.Value = 50
        '
        'frmBatchScanDialog
        '
        Me.AcceptButton = Me.btnScan
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(396, 359)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbADF)
        Me.Controls.Add(Me.btnScan)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBatchScanDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Scan Properties"
        CType(Me.tbThreshold, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbADF.ResumeLayout(False)
        Me.gbADF.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.tbBrightness, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbContrast, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents twainMain As Atalasoft.Twain.Acquisition
    Friend WithEvents tbThreshold As System.Windows.Forms.TrackBar
    Friend WithEvents btnScan As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gbADF As System.Windows.Forms.GroupBox
    Friend WithEvents chkEnableADF As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblThreshold As System.Windows.Forms.Label
    Friend WithEvents lblContrast As System.Windows.Forms.Label
    Friend WithEvents tbContrast As System.Windows.Forms.TrackBar
    Friend WithEvents lblBrightness As System.Windows.Forms.Label
    Friend WithEvents tbBrightness As System.Windows.Forms.TrackBar
End Class
End Namespace
