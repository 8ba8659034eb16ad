Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents pbHeader As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents hpMain As System.Windows.Forms.HelpProvider
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents cboDatabases As System.Windows.Forms.ComboBox
    Friend WithEvents lblDatabase As System.Windows.Forms.Label
    Friend WithEvents lblLicense As System.Windows.Forms.Label
    Friend WithEvents lblNoConnection As System.Windows.Forms.Label
    Friend WithEvents AlertListFlow As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblDatabaseUpdates As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblIncorrectLogin As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pbHeader = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.hpMain = New System.Windows.Forms.HelpProvider()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.cboDatabases = New System.Windows.Forms.ComboBox()
        Me.lblDatabase = New System.Windows.Forms.Label()
        Me.lblLicense = New System.Windows.Forms.Label()
        Me.lblNoConnection = New System.Windows.Forms.Label()
        Me.AlertListFlow = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblIncorrectLogin = New System.Windows.Forms.Label()
        Me.lblDatabaseUpdates = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        CType(Me.pbHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AlertListFlow.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 116)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "User name:"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(212, 13)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(293, 13)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 148)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Password:"
        '
        'pbHeader
        '
        Me.pbHeader.Image = CType(resources.GetObject("pbHeader.Image"), System.Drawing.Image)
        Me.pbHeader.Location = New System.Drawing.Point(0, 0)
        Me.pbHeader.Name = "pbHeader"
        Me.pbHeader.Size = New System.Drawing.Size(381, 88)
        Me.pbHeader.TabIndex = 7
        Me.pbHeader.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Panel1.Location = New System.Drawing.Point(0, 85)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(384, 3)
        Me.Panel1.TabIndex = 0
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(88, 113)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(256, 20)
        Me.txtUsername.TabIndex = 1
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(88, 145)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(256, 20)
        Me.txtPassword.TabIndex = 3
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'cboDatabases
        '
        Me.cboDatabases.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDatabases.FormattingEnabled = True
        Me.cboDatabases.Location = New System.Drawing.Point(88, 177)
        Me.cboDatabases.Name = "cboDatabases"
        Me.cboDatabases.Size = New System.Drawing.Size(256, 21)
        Me.cboDatabases.TabIndex = 5
        '
        'lblDatabase
        '
        Me.lblDatabase.Location = New System.Drawing.Point(24, 180)
        Me.lblDatabase.Name = "lblDatabase"
        Me.lblDatabase.Size = New System.Drawing.Size(58, 18)
        Me.lblDatabase.TabIndex = 4
        Me.lblDatabase.Text = "Database:"
        '
        'lblLicense
        '
        Me.lblLicense.Image = CType(resources.GetObject("lblLicense.Image"), System.Drawing.Image)
        Me.lblLicense.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLicense.Location = New System.Drawing.Point(3, 32)
        Me.lblLicense.Name = "lblLicense"
        Me.lblLicense.Size = New System.Drawing.Size(353, 32)
        Me.lblLicense.TabIndex = 9
        Me.lblLicense.Text = "          Your license will expire in 14 days. "
        Me.lblLicense.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNoConnection
        '
        Me.lblNoConnection.Image = CType(resources.GetObject("lblNoConnection.Image"), System.Drawing.Image)
        Me.lblNoConnection.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNoConnection.Location = New System.Drawing.Point(3, 96)
        Me.lblNoConnection.Name = "lblNoConnection"
        Me.lblNoConnection.Size = New System.Drawing.Size(353, 32)
        Me.lblNoConnection.TabIndex = 10
        Me.lblNoConnection.Text = "          Could not connect to database"
        Me.lblNoConnection.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AlertListFlow
        '
        Me.AlertListFlow.AutoSize = True
        Me.AlertListFlow.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.AlertListFlow.Controls.Add(Me.lblIncorrectLogin)
        Me.AlertListFlow.Controls.Add(Me.lblLicense)
        Me.AlertListFlow.Controls.Add(Me.lblDatabaseUpdates)
        Me.AlertListFlow.Controls.Add(Me.lblNoConnection)
        Me.AlertListFlow.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.AlertListFlow.Location = New System.Drawing.Point(12, 219)
        Me.AlertListFlow.Name = "AlertListFlow"
        Me.AlertListFlow.Size = New System.Drawing.Size(359, 128)
        Me.AlertListFlow.TabIndex = 11
        Me.AlertListFlow.WrapContents = False
        '
        'lblIncorrectLogin
        '
        Me.lblIncorrectLogin.Image = CType(resources.GetObject("lblIncorrectLogin.Image"), System.Drawing.Image)
        Me.lblIncorrectLogin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblIncorrectLogin.Location = New System.Drawing.Point(3, 0)
        Me.lblIncorrectLogin.Name = "lblIncorrectLogin"
        Me.lblIncorrectLogin.Size = New System.Drawing.Size(353, 32)
        Me.lblIncorrectLogin.TabIndex = 13
        Me.lblIncorrectLogin.Text = "          Login failed, please check your username and password."
        Me.lblIncorrectLogin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDatabaseUpdates
        '
        Me.lblDatabaseUpdates.Image = CType(resources.GetObject("lblDatabaseUpdates.Image"), System.Drawing.Image)
        Me.lblDatabaseUpdates.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDatabaseUpdates.Location = New System.Drawing.Point(3, 64)
        Me.lblDatabaseUpdates.Name = "lblDatabaseUpdates"
        Me.lblDatabaseUpdates.Size = New System.Drawing.Size(353, 32)
        Me.lblDatabaseUpdates.TabIndex = 12
        Me.lblDatabaseUpdates.Text = "          Your database will be updated upon logging in"
        Me.lblDatabaseUpdates.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.btnCancel)
        Me.Panel2.Controls.Add(Me.btnOK)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 416)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(380, 48)
        Me.Panel2.TabIndex = 12
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(380, 1)
        Me.Panel3.TabIndex = 0
        '
        'frmLogin
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(380, 464)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.AlertListFlow)
        Me.Controls.Add(Me.lblDatabase)
        Me.Controls.Add(Me.cboDatabases)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtUsername)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pbHeader)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.hpMain.SetHelpKeyword(Me, "Login_Screen.htm")
        Me.hpMain.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogin"
        Me.hpMain.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Login"
        CType(Me.pbHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AlertListFlow.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
