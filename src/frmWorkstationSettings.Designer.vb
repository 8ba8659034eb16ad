Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkstationSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWorkstationSettings))
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtReceiptPrinter = New DevExpress.XtraEditors.ButtonEdit
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtDocLabelPrinter = New DevExpress.XtraEditors.ButtonEdit
        Me.Label13 = New System.Windows.Forms.Label
        Me.cboReceiptSize = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboMonitorPresets = New System.Windows.Forms.ComboBox
        Me.lblScreenDPI = New System.Windows.Forms.Label
        Me.tbDPI = New System.Windows.Forms.TrackBar
        Me.GradientPanel1 = New Ascend.Windows.Forms.GradientPanel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.cboPOAType = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.gbLogin = New System.Windows.Forms.GroupBox
        Me.chkReceipt = New System.Windows.Forms.CheckBox
        Me.chkScan = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboDefaultZoom = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtBlankPageThreshold = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtSecondaryDocPrinter = New DevExpress.XtraEditors.ButtonEdit
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtReturnLabelPrinter = New DevExpress.XtraEditors.ButtonEdit
        Me.chkPrintLabelOnEdit = New System.Windows.Forms.CheckBox
        Me.chkPrintLabelOnSave = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkPrintReceiptOnEdit = New System.Windows.Forms.CheckBox
        Me.chkPrintReceiptOnSave = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.chkPrintPOAOnSave = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtEndorsementPrinter = New DevExpress.XtraEditors.ButtonEdit
        Me.Label8 = New System.Windows.Forms.Label
        Me.chkEndorseChecks = New System.Windows.Forms.CheckBox
        Me.dpiRuler = New BrateNo.ctlDPIRuler
        CType(Me.txtReceiptPrinter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocLabelPrinter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbDPI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GradientPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.gbLogin.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.txtSecondaryDocPrinter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReturnLabelPrinter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.txtEndorsementPrinter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(18, 163)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(99, 13)
        Me.Label29.TabIndex = 4
        Me.Label29.Text = "Return label printer:"
        '
        'txtReceiptPrinter
        '
        Me.txtReceiptPrinter.Location = New System.Drawing.Point(21, 40)
        Me.txtReceiptPrinter.Name = "txtReceiptPrinter"
        Me.txtReceiptPrinter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtReceiptPrinter.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.txtReceiptPrinter.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtReceiptPrinter.Size = New System.Drawing.Size(206, 20)
        Me.txtReceiptPrinter.TabIndex = 1
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(18, 24)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(79, 13)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Receipt printer:"
        '
        'txtDocLabelPrinter
        '
        Me.txtDocLabelPrinter.Location = New System.Drawing.Point(21, 40)
        Me.txtDocLabelPrinter.Name = "txtDocLabelPrinter"
        Me.txtDocLabelPrinter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtDocLabelPrinter.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.txtDocLabelPrinter.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtDocLabelPrinter.Size = New System.Drawing.Size(206, 20)
        Me.txtDocLabelPrinter.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(18, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(116, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Document label printer:"
        '
        'cboReceiptSize
        '
        Me.cboReceiptSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReceiptSize.FormattingEnabled = True
        Me.cboReceiptSize.Items.AddRange(New Object() {"Continuous", "Letter"})
        Me.cboReceiptSize.Location = New System.Drawing.Point(21, 83)
        Me.cboReceiptSize.Name = "cboReceiptSize"
        Me.cboReceiptSize.Size = New System.Drawing.Size(206, 21)
        Me.cboReceiptSize.TabIndex = 3
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(18, 67)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(70, 13)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "Receipt type:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Monitor Presets:"
        '
        'cboMonitorPresets
        '
        Me.cboMonitorPresets.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboMonitorPresets.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonitorPresets.Location = New System.Drawing.Point(104, 21)
        Me.cboMonitorPresets.Name = "cboMonitorPresets"
        Me.cboMonitorPresets.Size = New System.Drawing.Size(182, 21)
        Me.cboMonitorPresets.TabIndex = 1
        '
        'lblScreenDPI
        '
        Me.lblScreenDPI.Location = New System.Drawing.Point(15, 53)
        Me.lblScreenDPI.Name = "lblScreenDPI"
        Me.lblScreenDPI.Size = New System.Drawing.Size(100, 16)
        Me.lblScreenDPI.TabIndex = 2
        Me.lblScreenDPI.Text = "Screen DPI:"
        '
        'tbDPI
        '
        Me.tbDPI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDPI.Location = New System.Drawing.Point(18, 72)
        Me.tbDPI.Maximum = 180
        Me.tbDPI.Minimum = 38
        Me.tbDPI.Name = "tbDPI"
        Me.tbDPI.Size = New System.Drawing.Size(268, 45)
        Me.tbDPI.TabIndex = 3
        Me.tbDPI.TickFrequency = 5
        Me.tbDPI.Value = 72
        '
        'GradientPanel1
        '
        Me.GradientPanel1.Controls.Add(Me.Label2)
        Me.GradientPanel1.Controls.Add(Me.Label1)
        Me.GradientPanel1.Controls.Add(Me.PictureBox1)
        Me.GradientPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GradientPanel1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GradientPanel1.Location = New System.Drawing.Point(0, 0)
        Me.GradientPanel1.Name = "GradientPanel1"
        Me.GradientPanel1.Size = New System.Drawing.Size(773, 56)
        Me.GradientPanel1.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(61, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(180, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Manage workstation specific options"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(50, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Workstation Settings"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboMonitorPresets)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.dpiRuler)
        Me.GroupBox1.Controls.Add(Me.tbDPI)
        Me.GroupBox1.Controls.Add(Me.lblScreenDPI)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 288)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(304, 176)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Screen Calibration"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(605, 441)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(686, 441)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cboPOAType
        '
        Me.cboPOAType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPOAType.FormattingEnabled = True
        Me.cboPOAType.Items.AddRange(New Object() {"Continuous", "Letter"})
        Me.cboPOAType.Location = New System.Drawing.Point(21, 40)
        Me.cboPOAType.Name = "cboPOAType"
        Me.cboPOAType.Size = New System.Drawing.Size(206, 21)
        Me.cboPOAType.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "POA type:"
        '
        'gbLogin
        '
        Me.gbLogin.Controls.Add(Me.chkReceipt)
        Me.gbLogin.Controls.Add(Me.chkScan)
        Me.gbLogin.Location = New System.Drawing.Point(514, 289)
        Me.gbLogin.Name = "gbLogin"
        Me.gbLogin.Size = New System.Drawing.Size(245, 83)
        Me.gbLogin.TabIndex = 6
        Me.gbLogin.TabStop = False
        Me.gbLogin.Text = "Require Login"
        Me.gbLogin.Visible = False
        '
        'chkReceipt
        '
        Me.chkReceipt.AutoSize = True
        Me.chkReceipt.Location = New System.Drawing.Point(21, 50)
        Me.chkReceipt.Name = "chkReceipt"
        Me.chkReceipt.Size = New System.Drawing.Size(176, 17)
        Me.chkReceipt.TabIndex = 1
        Me.chkReceipt.Text = "When processing a new receipt"
        Me.chkReceipt.UseVisualStyleBackColor = True
        '
        'chkScan
        '
        Me.chkScan.AutoSize = True
        Me.chkScan.Location = New System.Drawing.Point(21, 27)
        Me.chkScan.Name = "chkScan"
        Me.chkScan.Size = New System.Drawing.Size(174, 17)
        Me.chkScan.TabIndex = 0
        Me.chkScan.Text = "When processing a batch scan"
        Me.chkScan.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Default image zoom:"
        '
        'cboDefaultZoom
        '
        Me.cboDefaultZoom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDefaultZoom.FormattingEnabled = True
        Me.cboDefaultZoom.Location = New System.Drawing.Point(21, 40)
        Me.cboDefaultZoom.Name = "cboDefaultZoom"
        Me.cboDefaultZoom.Size = New System.Drawing.Size(147, 21)
        Me.cboDefaultZoom.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(18, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Blank page threshold:"
        '
        'txtBlankPageThreshold
        '
        Me.txtBlankPageThreshold.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBlankPageThreshold.Location = New System.Drawing.Point(21, 88)
        Me.txtBlankPageThreshold.Name = "txtBlankPageThreshold"
        Me.txtBlankPageThreshold.Size = New System.Drawing.Size(147, 20)
        Me.txtBlankPageThreshold.TabIndex = 3
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtSecondaryDocPrinter)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtReturnLabelPrinter)
        Me.GroupBox2.Controls.Add(Me.txtDocLabelPrinter)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.chkPrintLabelOnEdit)
        Me.GroupBox2.Controls.Add(Me.chkPrintLabelOnSave)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 70)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(245, 212)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Labels"
        '
        'txtSecondaryDocPrinter
        '
        Me.txtSecondaryDocPrinter.Location = New System.Drawing.Point(20, 83)
        Me.txtSecondaryDocPrinter.Name = "txtSecondaryDocPrinter"
        Me.txtSecondaryDocPrinter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtSecondaryDocPrinter.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.txtSecondaryDocPrinter.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtSecondaryDocPrinter.Size = New System.Drawing.Size(206, 20)
        Me.txtSecondaryDocPrinter.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(17, 67)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(170, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Secondary Document label printer:"
        '
        'txtReturnLabelPrinter
        '
        Me.txtReturnLabelPrinter.Location = New System.Drawing.Point(21, 179)
        Me.txtReturnLabelPrinter.Name = "txtReturnLabelPrinter"
        Me.txtReturnLabelPrinter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtReturnLabelPrinter.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.txtReturnLabelPrinter.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtReturnLabelPrinter.Size = New System.Drawing.Size(206, 20)
        Me.txtReturnLabelPrinter.TabIndex = 5
        '
        'chkPrintLabelOnEdit
        '
        Me.chkPrintLabelOnEdit.AutoSize = True
        Me.chkPrintLabelOnEdit.Location = New System.Drawing.Point(41, 140)
        Me.chkPrintLabelOnEdit.Name = "chkPrintLabelOnEdit"
        Me.chkPrintLabelOnEdit.Size = New System.Drawing.Size(145, 17)
        Me.chkPrintLabelOnEdit.TabIndex = 4
        Me.chkPrintLabelOnEdit.Text = "Print when editing receipt"
        Me.chkPrintLabelOnEdit.UseVisualStyleBackColor = True
        '
        'chkPrintLabelOnSave
        '
        Me.chkPrintLabelOnSave.AutoSize = True
        Me.chkPrintLabelOnSave.Location = New System.Drawing.Point(41, 117)
        Me.chkPrintLabelOnSave.Name = "chkPrintLabelOnSave"
        Me.chkPrintLabelOnSave.Size = New System.Drawing.Size(152, 17)
        Me.chkPrintLabelOnSave.TabIndex = 3
        Me.chkPrintLabelOnSave.Text = "Print when creating receipt"
        Me.chkPrintLabelOnSave.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtReceiptPrinter)
        Me.GroupBox3.Controls.Add(Me.cboReceiptSize)
        Me.GroupBox3.Controls.Add(Me.chkPrintReceiptOnEdit)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.chkPrintReceiptOnSave)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Location = New System.Drawing.Point(263, 70)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(245, 212)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Receipts"
        '
        'chkPrintReceiptOnEdit
        '
        Me.chkPrintReceiptOnEdit.AutoSize = True
        Me.chkPrintReceiptOnEdit.Location = New System.Drawing.Point(21, 140)
        Me.chkPrintReceiptOnEdit.Name = "chkPrintReceiptOnEdit"
        Me.chkPrintReceiptOnEdit.Size = New System.Drawing.Size(145, 17)
        Me.chkPrintReceiptOnEdit.TabIndex = 5
        Me.chkPrintReceiptOnEdit.Text = "Print when editing receipt"
        Me.chkPrintReceiptOnEdit.UseVisualStyleBackColor = True
        '
        'chkPrintReceiptOnSave
        '
        Me.chkPrintReceiptOnSave.AutoSize = True
        Me.chkPrintReceiptOnSave.Location = New System.Drawing.Point(21, 117)
        Me.chkPrintReceiptOnSave.Name = "chkPrintReceiptOnSave"
        Me.chkPrintReceiptOnSave.Size = New System.Drawing.Size(152, 17)
        Me.chkPrintReceiptOnSave.TabIndex = 4
        Me.chkPrintReceiptOnSave.Text = "Print when creating receipt"
        Me.chkPrintReceiptOnSave.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cboPOAType)
        Me.GroupBox4.Controls.Add(Me.chkPrintPOAOnSave)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Location = New System.Drawing.Point(514, 181)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(245, 101)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "POAs"
        '
        'chkPrintPOAOnSave
        '
        Me.chkPrintPOAOnSave.AutoSize = True
        Me.chkPrintPOAOnSave.Location = New System.Drawing.Point(21, 75)
        Me.chkPrintPOAOnSave.Name = "chkPrintPOAOnSave"
        Me.chkPrintPOAOnSave.Size = New System.Drawing.Size(142, 17)
        Me.chkPrintPOAOnSave.TabIndex = 2
        Me.chkPrintPOAOnSave.Text = "Print when creating POA"
        Me.chkPrintPOAOnSave.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cboDefaultZoom)
        Me.GroupBox5.Controls.Add(Me.txtBlankPageThreshold)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Location = New System.Drawing.Point(322, 288)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(186, 128)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Imaging"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtEndorsementPrinter)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.chkEndorseChecks)
        Me.GroupBox6.Location = New System.Drawing.Point(514, 70)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(245, 105)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Check Endorsing"
        '
        'txtEndorsementPrinter
        '
        Me.txtEndorsementPrinter.Location = New System.Drawing.Point(21, 40)
        Me.txtEndorsementPrinter.Name = "txtEndorsementPrinter"
        Me.txtEndorsementPrinter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtEndorsementPrinter.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.txtEndorsementPrinter.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtEndorsementPrinter.Size = New System.Drawing.Size(206, 20)
        Me.txtEndorsementPrinter.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(18, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Endorsement printer:"
        '
        'chkEndorseChecks
        '
        Me.chkEndorseChecks.AutoSize = True
        Me.chkEndorseChecks.Location = New System.Drawing.Point(21, 71)
        Me.chkEndorseChecks.Name = "chkEndorseChecks"
        Me.chkEndorseChecks.Size = New System.Drawing.Size(103, 17)
        Me.chkEndorseChecks.TabIndex = 2
        Me.chkEndorseChecks.Text = "Endorse checks"
        Me.chkEndorseChecks.UseVisualStyleBackColor = True
        '
        'dpiRuler
        '
        Me.dpiRuler.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dpiRuler.BackColor = System.Drawing.Color.Transparent
        Me.dpiRuler.DPI = CType(72, Long)
        Me.dpiRuler.Location = New System.Drawing.Point(18, 127)
        Me.dpiRuler.Name = "dpiRuler"
        Me.dpiRuler.Size = New System.Drawing.Size(268, 33)
        Me.dpiRuler.TabIndex = 4
        '
        'frmWorkstationSettings
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(773, 476)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.gbLogin)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GradientPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWorkstationSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Workstation Settings"
        CType(Me.txtReceiptPrinter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocLabelPrinter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbDPI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GradientPanel1.ResumeLayout(False)
        Me.GradientPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbLogin.ResumeLayout(False)
        Me.gbLogin.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.txtSecondaryDocPrinter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReturnLabelPrinter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.txtEndorsementPrinter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtReceiptPrinter As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtDocLabelPrinter As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboReceiptSize As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboMonitorPresets As System.Windows.Forms.ComboBox
    Friend WithEvents lblScreenDPI As System.Windows.Forms.Label
    Friend WithEvents tbDPI As System.Windows.Forms.TrackBar
    Friend WithEvents dpiRuler As BrateNo.ctlDPIRuler
    Friend WithEvents GradientPanel1 As Ascend.Windows.Forms.GradientPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboPOAType As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents gbLogin As System.Windows.Forms.GroupBox
    Friend WithEvents chkReceipt As System.Windows.Forms.CheckBox
    Friend WithEvents chkScan As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboDefaultZoom As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtBlankPageThreshold As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkPrintLabelOnEdit As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintLabelOnSave As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintReceiptOnEdit As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintReceiptOnSave As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintPOAOnSave As System.Windows.Forms.CheckBox
    Friend WithEvents txtReturnLabelPrinter As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtEndorsementPrinter As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkEndorseChecks As System.Windows.Forms.CheckBox
    Friend WithEvents txtSecondaryDocPrinter As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
End Namespace
