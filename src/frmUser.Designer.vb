Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUser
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUser))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.txtConfirmPassword = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtFullname = New System.Windows.Forms.TextBox
        Me.txtUsername = New System.Windows.Forms.TextBox
        Me.lvwRoles = New System.Windows.Forms.ListView
        Me.imlSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.tcMain = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.chkEnableWorkflow = New System.Windows.Forms.CheckBox
        Me.chkRequireReceiptLogin = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboCashDrawer = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkDeptFilter = New System.Windows.Forms.CheckBox
        Me.radFilterAllDepts = New System.Windows.Forms.RadioButton
        Me.radFilterCurrentDept = New System.Windows.Forms.RadioButton
        Me.lvwSecondaryDepts = New System.Windows.Forms.ListView
        Me.cboPrimaryDept = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcMain.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(9, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'txtConfirmPassword
        '
        Me.txtConfirmPassword.Location = New System.Drawing.Point(120, 182)
        Me.txtConfirmPassword.MaxLength = 32
        Me.txtConfirmPassword.Name = "txtConfirmPassword"
        Me.txtConfirmPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtConfirmPassword.Size = New System.Drawing.Size(222, 20)
        Me.txtConfirmPassword.TabIndex = 7
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(120, 150)
        Me.txtPassword.MaxLength = 32
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(222, 20)
        Me.txtPassword.TabIndex = 5
        '
        'txtFullname
        '
        Me.txtFullname.Location = New System.Drawing.Point(120, 86)
        Me.txtFullname.MaxLength = 70
        Me.txtFullname.Name = "txtFullname"
        Me.txtFullname.Size = New System.Drawing.Size(222, 20)
        Me.txtFullname.TabIndex = 3
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(120, 54)
        Me.txtUsername.MaxLength = 20
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(222, 20)
        Me.txtUsername.TabIndex = 1
        '
        'lvwRoles
        '
        Me.lvwRoles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwRoles.CheckBoxes = True
        Me.lvwRoles.LargeImageList = Me.imlSmall
        Me.lvwRoles.Location = New System.Drawing.Point(6, 6)
        Me.lvwRoles.Name = "lvwRoles"
        Me.lvwRoles.Size = New System.Drawing.Size(340, 324)
        Me.lvwRoles.SmallImageList = Me.imlSmall
        Me.lvwRoles.TabIndex = 0
        Me.lvwRoles.UseCompatibleStateImageBehavior = False
        Me.lvwRoles.View = System.Windows.Forms.View.List
        '
        'imlSmall
        '
        Me.imlSmall.ImageStream = CType(resources.GetObject("imlSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.imlSmall.Images.SetKeyName(0, "groups")
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(217, 380)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(298, 380)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Cancel"
        '
        'tcMain
        '
        Me.tcMain.Controls.Add(Me.TabPage1)
        Me.tcMain.Controls.Add(Me.TabPage2)
        Me.tcMain.Controls.Add(Me.TabPage3)
        Me.tcMain.Location = New System.Drawing.Point(12, 12)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(361, 362)
        Me.tcMain.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txtTitle)
        Me.TabPage1.Controls.Add(Me.chkEnableWorkflow)
        Me.TabPage1.Controls.Add(Me.chkRequireReceiptLogin)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.cboCashDrawer)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.chkActive)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.txtUsername)
        Me.TabPage1.Controls.Add(Me.txtFullname)
        Me.TabPage1.Controls.Add(Me.txtPassword)
        Me.TabPage1.Controls.Add(Me.txtConfirmPassword)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(353, 336)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Details"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'chkEnableWorkflow
        '
        Me.chkEnableWorkflow.AutoSize = True
        Me.chkEnableWorkflow.Location = New System.Drawing.Point(120, 299)
        Me.chkEnableWorkflow.Name = "chkEnableWorkflow"
        Me.chkEnableWorkflow.Size = New System.Drawing.Size(104, 17)
        Me.chkEnableWorkflow.TabIndex = 12
        Me.chkEnableWorkflow.Text = "Enable workflow"
        Me.chkEnableWorkflow.UseVisualStyleBackColor = True
        '
        'chkRequireReceiptLogin
        '
        Me.chkRequireReceiptLogin.AutoSize = True
        Me.chkRequireReceiptLogin.Checked = True
        Me.chkRequireReceiptLogin.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRequireReceiptLogin.Location = New System.Drawing.Point(120, 276)
        Me.chkRequireReceiptLogin.Name = "chkRequireReceiptLogin"
        Me.chkRequireReceiptLogin.Size = New System.Drawing.Size(123, 17)
        Me.chkRequireReceiptLogin.TabIndex = 11
        Me.chkRequireReceiptLogin.Text = "Require receipt login"
        Me.chkRequireReceiptLogin.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 217)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(108, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Default Cash Drawer:"
        '
        'cboCashDrawer
        '
        Me.cboCashDrawer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCashDrawer.FormattingEnabled = True
        Me.cboCashDrawer.Location = New System.Drawing.Point(120, 214)
        Me.cboCashDrawer.Name = "cboCashDrawer"
        Me.cboCashDrawer.Size = New System.Drawing.Size(222, 21)
        Me.cboCashDrawer.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 185)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(94, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Confirm Password:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 153)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Password:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "User Name:"
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.Checked = True
        Me.chkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActive.Location = New System.Drawing.Point(120, 253)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(111, 17)
        Me.chkActive.TabIndex = 10
        Me.chkActive.Text = "Account is active."
        Me.chkActive.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lvwRoles)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(353, 336)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Roles"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Controls.Add(Me.lvwSecondaryDepts)
        Me.TabPage3.Controls.Add(Me.cboPrimaryDept)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(353, 336)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Departments"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.chkDeptFilter)
        Me.GroupBox1.Controls.Add(Me.radFilterAllDepts)
        Me.GroupBox1.Controls.Add(Me.radFilterCurrentDept)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 228)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(338, 102)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Default Department Filter"
        '
        'chkDeptFilter
        '
        Me.chkDeptFilter.AutoSize = True
        Me.chkDeptFilter.Location = New System.Drawing.Point(32, 69)
        Me.chkDeptFilter.Name = "chkDeptFilter"
        Me.chkDeptFilter.Size = New System.Drawing.Size(171, 17)
        Me.chkDeptFilter.TabIndex = 2
        Me.chkDeptFilter.Text = "Lock filter to ""All Departments"""
        Me.chkDeptFilter.UseVisualStyleBackColor = True
        '
        'radFilterAllDepts
        '
        Me.radFilterAllDepts.AutoSize = True
        Me.radFilterAllDepts.Location = New System.Drawing.Point(14, 46)
        Me.radFilterAllDepts.Name = "radFilterAllDepts"
        Me.radFilterAllDepts.Size = New System.Drawing.Size(245, 17)
        Me.radFilterAllDepts.TabIndex = 1
        Me.radFilterAllDepts.TabStop = True
        Me.radFilterAllDepts.Text = "Show documents in all accessible departments"
        Me.radFilterAllDepts.UseVisualStyleBackColor = True
        '
        'radFilterCurrentDept
        '
        Me.radFilterCurrentDept.AutoSize = True
        Me.radFilterCurrentDept.Location = New System.Drawing.Point(14, 23)
        Me.radFilterCurrentDept.Name = "radFilterCurrentDept"
        Me.radFilterCurrentDept.Size = New System.Drawing.Size(232, 17)
        Me.radFilterCurrentDept.TabIndex = 0
        Me.radFilterCurrentDept.TabStop = True
        Me.radFilterCurrentDept.Text = "Show documents in current department only"
        Me.radFilterCurrentDept.UseVisualStyleBackColor = True
        '
        'lvwSecondaryDepts
        '
        Me.lvwSecondaryDepts.CheckBoxes = True
        Me.lvwSecondaryDepts.Location = New System.Drawing.Point(9, 67)
        Me.lvwSecondaryDepts.Name = "lvwSecondaryDepts"
        Me.lvwSecondaryDepts.Size = New System.Drawing.Size(338, 155)
        Me.lvwSecondaryDepts.TabIndex = 3
        Me.lvwSecondaryDepts.UseCompatibleStateImageBehavior = False
        Me.lvwSecondaryDepts.View = System.Windows.Forms.View.List
        '
        'cboPrimaryDept
        '
        Me.cboPrimaryDept.FormattingEnabled = True
        Me.cboPrimaryDept.Location = New System.Drawing.Point(9, 19)
        Me.cboPrimaryDept.Name = "cboPrimaryDept"
        Me.cboPrimaryDept.Size = New System.Drawing.Size(338, 21)
        Me.cboPrimaryDept.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Available Departments:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Primary Department:"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(120, 118)
        Me.txtTitle.MaxLength = 70
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(222, 20)
        Me.txtTitle.TabIndex = 23
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Full Name:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 121)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 13)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Title:"
        '
        'frmUser
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(385, 410)
        Me.Controls.Add(Me.tcMain)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUser"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "User Properties"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcMain.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtConfirmPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtFullname As System.Windows.Forms.TextBox
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lvwRoles As System.Windows.Forms.ListView
    Friend WithEvents imlSmall As System.Windows.Forms.ImageList
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents tcMain As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboPrimaryDept As System.Windows.Forms.ComboBox
    Friend WithEvents lvwSecondaryDepts As System.Windows.Forms.ListView
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboCashDrawer As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radFilterAllDepts As System.Windows.Forms.RadioButton
    Friend WithEvents radFilterCurrentDept As System.Windows.Forms.RadioButton
    Friend WithEvents chkRequireReceiptLogin As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableWorkflow As System.Windows.Forms.CheckBox
    Friend WithEvents chkDeptFilter As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtTitle As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TabPage3 As TabPage
End Class
End Namespace
