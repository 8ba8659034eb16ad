Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScan
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScan))
        Me.radDuplexSingle = New System.Windows.Forms.RadioButton
        Me.radDuplexDouble = New System.Windows.Forms.RadioButton
        Me.gbType = New DevExpress.XtraEditors.GroupControl
        Me.chkFlipBacks = New System.Windows.Forms.CheckBox
        Me.gbSize = New DevExpress.XtraEditors.GroupControl
        Me.btnCustomSize = New System.Windows.Forms.Button
        Me.radCustom = New System.Windows.Forms.RadioButton
        Me.radAutoDetectSize = New System.Windows.Forms.RadioButton
        Me.radLetter = New System.Windows.Forms.RadioButton
        Me.radLegal = New System.Windows.Forms.RadioButton
        Me.btnAdvanced = New System.Windows.Forms.Button
        Me.asTwain = New Atalasoft.Twain.Acquisition
        Me.btnScan = New System.Windows.Forms.Button
        Me.gbDevice = New System.Windows.Forms.GroupBox
        Me.btnChange = New System.Windows.Forms.Button
        Me.lblDeviceName = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.picProgress = New System.Windows.Forms.PictureBox
        Me.gbADF = New System.Windows.Forms.GroupBox
        Me.chkEnableADF = New System.Windows.Forms.CheckBox
        Me.btnFromFile = New System.Windows.Forms.Button
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog
        CType(Me.gbType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbType.SuspendLayout()
        CType(Me.gbSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSize.SuspendLayout()
        Me.gbDevice.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbADF.SuspendLayout()
        Me.SuspendLayout()
        '
        'radDuplexSingle
        '
        Me.radDuplexSingle.Appearance = System.Windows.Forms.Appearance.Button
        Me.radDuplexSingle.Checked = True
        Me.radDuplexSingle.Image = CType(resources.GetObject("radDuplexSingle.Image"), System.Drawing.Image)
        Me.radDuplexSingle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.radDuplexSingle.Location = New System.Drawing.Point(19, 29)
        Me.radDuplexSingle.Name = "radDuplexSingle"
        Me.radDuplexSingle.Size = New System.Drawing.Size(140, 28)
        Me.radDuplexSingle.TabIndex = 0
        Me.radDuplexSingle.TabStop = True
        Me.radDuplexSingle.Text = "Single Sided"
        Me.radDuplexSingle.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.radDuplexSingle.UseVisualStyleBackColor = True
        '
        'radDuplexDouble
        '
        Me.radDuplexDouble.Appearance = System.Windows.Forms.Appearance.Button
        Me.radDuplexDouble.Image = CType(resources.GetObject("radDuplexDouble.Image"), System.Drawing.Image)
        Me.radDuplexDouble.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.radDuplexDouble.Location = New System.Drawing.Point(19, 63)
        Me.radDuplexDouble.Name = "radDuplexDouble"
        Me.radDuplexDouble.Size = New System.Drawing.Size(140, 28)
        Me.radDuplexDouble.TabIndex = 1
        Me.radDuplexDouble.Text = "Double Sided"
        Me.radDuplexDouble.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.radDuplexDouble.UseVisualStyleBackColor = True
        '
        'gbType
        '
        Me.gbType.Controls.Add(Me.chkFlipBacks)
        Me.gbType.Controls.Add(Me.radDuplexSingle)
        Me.gbType.Controls.Add(Me.radDuplexDouble)
        Me.gbType.Location = New System.Drawing.Point(196, 73)
        Me.gbType.Name = "gbType"
        Me.gbType.Size = New System.Drawing.Size(178, 125)
        Me.gbType.TabIndex = 1
        Me.gbType.Text = "Page Type"
        '
        'chkFlipBacks
        '
        Me.chkFlipBacks.AutoSize = True
        Me.chkFlipBacks.Location = New System.Drawing.Point(44, 97)
        Me.chkFlipBacks.Name = "chkFlipBacks"
        Me.chkFlipBacks.Size = New System.Drawing.Size(96, 17)
        Me.chkFlipBacks.TabIndex = 2
        Me.chkFlipBacks.Text = "Flip back sides"
        Me.chkFlipBacks.UseVisualStyleBackColor = True
        '
        'gbSize
        '
        Me.gbSize.Controls.Add(Me.btnCustomSize)
        Me.gbSize.Controls.Add(Me.radCustom)
        Me.gbSize.Controls.Add(Me.radAutoDetectSize)
        Me.gbSize.Controls.Add(Me.radLetter)
        Me.gbSize.Controls.Add(Me.radLegal)
        Me.gbSize.Location = New System.Drawing.Point(12, 73)
        Me.gbSize.Name = "gbSize"
        Me.gbSize.Size = New System.Drawing.Size(178, 177)
        Me.gbSize.TabIndex = 0
        Me.gbSize.Text = "Paper Size"
        '
        'btnCustomSize
        '
        Me.btnCustomSize.Location = New System.Drawing.Point(136, 131)
        Me.btnCustomSize.Name = "btnCustomSize"
        Me.btnCustomSize.Size = New System.Drawing.Size(24, 28)
        Me.btnCustomSize.TabIndex = 7
        Me.btnCustomSize.Text = "..."
        Me.btnCustomSize.UseVisualStyleBackColor = True
        '
        'radCustom
        '
        Me.radCustom.Appearance = System.Windows.Forms.Appearance.Button
        Me.radCustom.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.radCustom.Location = New System.Drawing.Point(20, 131)
        Me.radCustom.Name = "radCustom"
        Me.radCustom.Size = New System.Drawing.Size(116, 28)
        Me.radCustom.TabIndex = 3
        Me.radCustom.Text = "Custom"
        Me.radCustom.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.radCustom.UseVisualStyleBackColor = True
        '
        'radAutoDetectSize
        '
        Me.radAutoDetectSize.Appearance = System.Windows.Forms.Appearance.Button
        Me.radAutoDetectSize.Checked = True
        Me.radAutoDetectSize.Image = CType(resources.GetObject("radAutoDetectSize.Image"), System.Drawing.Image)
        Me.radAutoDetectSize.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.radAutoDetectSize.Location = New System.Drawing.Point(20, 29)
        Me.radAutoDetectSize.Name = "radAutoDetectSize"
        Me.radAutoDetectSize.Size = New System.Drawing.Size(140, 28)
        Me.radAutoDetectSize.TabIndex = 0
        Me.radAutoDetectSize.TabStop = True
        Me.radAutoDetectSize.Text = "Auto-detect"
        Me.radAutoDetectSize.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.radAutoDetectSize.UseVisualStyleBackColor = True
        '
        'radLetter
        '
        Me.radLetter.Appearance = System.Windows.Forms.Appearance.Button
        Me.radLetter.Image = CType(resources.GetObject("radLetter.Image"), System.Drawing.Image)
        Me.radLetter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.radLetter.Location = New System.Drawing.Point(20, 63)
        Me.radLetter.Name = "radLetter"
        Me.radLetter.Size = New System.Drawing.Size(140, 28)
        Me.radLetter.TabIndex = 1
        Me.radLetter.Text = "Letter"
        Me.radLetter.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.radLetter.UseVisualStyleBackColor = True
        '
        'radLegal
        '
        Me.radLegal.Appearance = System.Windows.Forms.Appearance.Button
        Me.radLegal.Image = CType(resources.GetObject("radLegal.Image"), System.Drawing.Image)
        Me.radLegal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.radLegal.Location = New System.Drawing.Point(20, 97)
        Me.radLegal.Name = "radLegal"
        Me.radLegal.Size = New System.Drawing.Size(140, 28)
        Me.radLegal.TabIndex = 2
        Me.radLegal.Text = "Legal"
        Me.radLegal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.radLegal.UseVisualStyleBackColor = True
        '
        'btnAdvanced
        '
        Me.btnAdvanced.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdvanced.Location = New System.Drawing.Point(222, 338)
        Me.btnAdvanced.Name = "btnAdvanced"
        Me.btnAdvanced.Size = New System.Drawing.Size(75, 23)
        Me.btnAdvanced.TabIndex = 4
        Me.btnAdvanced.Text = "Advanced..."
        Me.btnAdvanced.UseVisualStyleBackColor = True
        '
        'asTwain
        '
        Me.asTwain.ApplicationIdentity.Country = CType(1, Atalasoft.Twain.CountryCode)
        Me.asTwain.ApplicationIdentity.Info = ""
        Me.asTwain.ApplicationIdentity.Language = CType(13, Atalasoft.Twain.LanguageType)
        Me.asTwain.ApplicationIdentity.Manufacturer = "Atalasoft"
        Me.asTwain.ApplicationIdentity.ProductFamily = "Imaging"
        Me.asTwain.ApplicationIdentity.ProductName = "DotTwain"
        Me.asTwain.ApplicationIdentity.ProtocolMajor = 1
        Me.asTwain.ApplicationIdentity.ProtocolMinor = 9
        Me.asTwain.ApplicationIdentity.SupportedGroups = CType(7, Atalasoft.Twain.TwainDataGroupFlags)
        Me.asTwain.ApplicationIdentity.VersionMajor = 2
        Me.asTwain.ApplicationIdentity.VersionMinor = 0
        Me.asTwain.Parent = Me
        '
        'btnScan
        '
        Me.btnScan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnScan.Location = New System.Drawing.Point(141, 338)
        Me.btnScan.Name = "btnScan"
        Me.btnScan.Size = New System.Drawing.Size(75, 23)
        Me.btnScan.TabIndex = 3
        Me.btnScan.Text = "Scan"
        Me.btnScan.UseVisualStyleBackColor = True
        '
        'gbDevice
        '
        Me.gbDevice.Controls.Add(Me.btnChange)
        Me.gbDevice.Controls.Add(Me.lblDeviceName)
        Me.gbDevice.Controls.Add(Me.PictureBox1)
        Me.gbDevice.Location = New System.Drawing.Point(12, 12)
        Me.gbDevice.Name = "gbDevice"
        Me.gbDevice.Size = New System.Drawing.Size(362, 55)
        Me.gbDevice.TabIndex = 6
        Me.gbDevice.TabStop = False
        Me.gbDevice.Text = "Device"
        '
        'btnChange
        '
        Me.btnChange.Location = New System.Drawing.Point(268, 19)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New System.Drawing.Size(75, 23)
        Me.btnChange.TabIndex = 1
        Me.btnChange.Text = "Select..."
        Me.btnChange.UseVisualStyleBackColor = True
        '
        'lblDeviceName
        '
        Me.lblDeviceName.AutoSize = True
        Me.lblDeviceName.Location = New System.Drawing.Point(51, 24)
        Me.lblDeviceName.Name = "lblDeviceName"
        Me.lblDeviceName.Size = New System.Drawing.Size(74, 13)
        Me.lblDeviceName.TabIndex = 0
        Me.lblDeviceName.Text = "[device name]"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(13, 19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 28)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(303, 338)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'picProgress
        '
        Me.picProgress.Image = CType(resources.GetObject("picProgress.Image"), System.Drawing.Image)
        Me.picProgress.Location = New System.Drawing.Point(55, 275)
        Me.picProgress.Name = "picProgress"
        Me.picProgress.Size = New System.Drawing.Size(271, 48)
        Me.picProgress.TabIndex = 6
        Me.picProgress.TabStop = False
        Me.picProgress.Visible = False
        '
        'gbADF
        '
        Me.gbADF.Controls.Add(Me.chkEnableADF)
        Me.gbADF.Location = New System.Drawing.Point(196, 204)
        Me.gbADF.Name = "gbADF"
        Me.gbADF.Size = New System.Drawing.Size(178, 46)
        Me.gbADF.TabIndex = 2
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
        'btnFromFile
        '
        Me.btnFromFile.Location = New System.Drawing.Point(12, 338)
        Me.btnFromFile.Name = "btnFromFile"
        Me.btnFromFile.Size = New System.Drawing.Size(75, 23)
        Me.btnFromFile.TabIndex = 7
        Me.btnFromFile.Text = "From File..."
        Me.btnFromFile.UseVisualStyleBackColor = True
        '
        'dlgOpenFile
        '
        Me.dlgOpenFile.FileName = "Attach Image"
        Me.dlgOpenFile.Filter = "TIFF Images|*.tif"
        '
        'frmScan
        '
        Me.AcceptButton = Me.btnScan
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(390, 373)
        Me.Controls.Add(Me.btnFromFile)
        Me.Controls.Add(Me.gbADF)
        Me.Controls.Add(Me.picProgress)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.gbDevice)
        Me.Controls.Add(Me.btnScan)
        Me.Controls.Add(Me.btnAdvanced)
        Me.Controls.Add(Me.gbSize)
        Me.Controls.Add(Me.gbType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Scan Pages"
        CType(Me.gbType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbType.ResumeLayout(False)
        Me.gbType.PerformLayout()
        CType(Me.gbSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSize.ResumeLayout(False)
        Me.gbDevice.ResumeLayout(False)
        Me.gbDevice.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbADF.ResumeLayout(False)
        Me.gbADF.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents radDuplexSingle As System.Windows.Forms.RadioButton
    Friend WithEvents radDuplexDouble As System.Windows.Forms.RadioButton
    Friend WithEvents gbType As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gbSize As DevExpress.XtraEditors.GroupControl
    Friend WithEvents radLetter As System.Windows.Forms.RadioButton
    Friend WithEvents radLegal As System.Windows.Forms.RadioButton
    Friend WithEvents btnAdvanced As System.Windows.Forms.Button
    Friend WithEvents asTwain As Atalasoft.Twain.Acquisition
    Friend WithEvents btnScan As System.Windows.Forms.Button
    Friend WithEvents radAutoDetectSize As System.Windows.Forms.RadioButton
    Friend WithEvents chkFlipBacks As System.Windows.Forms.CheckBox
    Friend WithEvents gbDevice As System.Windows.Forms.GroupBox
    Friend WithEvents lblDeviceName As System.Windows.Forms.Label
    Friend WithEvents btnChange As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents picProgress As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents radCustom As System.Windows.Forms.RadioButton
    Friend WithEvents btnCustomSize As System.Windows.Forms.Button
    Friend WithEvents gbADF As System.Windows.Forms.GroupBox
    Friend WithEvents chkEnableADF As System.Windows.Forms.CheckBox
    Friend WithEvents btnFromFile As System.Windows.Forms.Button
    Friend WithEvents dlgOpenFile As System.Windows.Forms.OpenFileDialog
End Class
End Namespace
