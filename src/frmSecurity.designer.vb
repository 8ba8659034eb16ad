Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSecurity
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

    Friend WithEvents tcMain As System.Windows.Forms.TabControl
    Friend WithEvents tabUsers As System.Windows.Forms.TabPage
    Friend WithEvents tabRoles As System.Windows.Forms.TabPage
    Friend WithEvents btnDeleteUser As System.Windows.Forms.Button
    Friend WithEvents btnEditUser As System.Windows.Forms.Button
    Friend WithEvents btnAddUser As System.Windows.Forms.Button
    Friend WithEvents lvwUsers As System.Windows.Forms.ListView
    Friend WithEvents btnDeleteRoll As System.Windows.Forms.Button
    Friend WithEvents btnEditRole As System.Windows.Forms.Button
    Friend WithEvents btnAddRole As System.Windows.Forms.Button
    Friend WithEvents lvwRoles As System.Windows.Forms.ListView
    Friend WithEvents chkShowInactiveUsers As System.Windows.Forms.CheckBox
    Friend WithEvents imlLarge As System.Windows.Forms.ImageList
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ResourceManager As System.ComponentModel.ComponentResourceManager
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem
        ResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSecurity))
        ListViewItem4 = New System.Windows.Forms.ListViewItem("Blank Item", 0)
        Me.imlLarge = New System.Windows.Forms.ImageList(Me.components)
        Me.tcMain = New System.Windows.Forms.TabControl()
        Me.tabUsers = New System.Windows.Forms.TabPage()
        Me.btnDeleteUser = New System.Windows.Forms.Button()
        Me.btnEditUser = New System.Windows.Forms.Button()
        Me.btnAddUser = New System.Windows.Forms.Button()
        Me.lvwUsers = New System.Windows.Forms.ListView()
        Me.tabRoles = New System.Windows.Forms.TabPage()
        Me.btnDeleteRoll = New System.Windows.Forms.Button()
        Me.btnEditRole = New System.Windows.Forms.Button()
        Me.btnAddRole = New System.Windows.Forms.Button()
        Me.lvwRoles = New System.Windows.Forms.ListView()
        Me.chkShowInactiveUsers = New System.Windows.Forms.CheckBox()
        Me.tcMain.SuspendLayout()
        Me.tabUsers.SuspendLayout()
        Me.tabRoles.SuspendLayout()
        Me.SuspendLayout()
        '
        'imlLarge
        '
        Me.imlLarge.ImageStream = CType(ResourceManager.GetObject("imlLarge.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlLarge.TransparentColor = System.Drawing.Color.Transparent
        Me.imlLarge.Images.SetKeyName(0, "user")
        Me.imlLarge.Images.SetKeyName(1, "group")
        Me.imlLarge.Images.SetKeyName(2, "deleted")
        '
        'tcMain
        '
        Me.tcMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcMain.Controls.Add(Me.tabUsers)
        Me.tcMain.Controls.Add(Me.tabRoles)
        Me.tcMain.Location = New System.Drawing.Point(12, 12)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(506, 294)
        Me.tcMain.TabIndex = 1
        '
        'tabUsers
        '
        Me.tabUsers.Controls.Add(Me.chkShowInactiveUsers)
        Me.tabUsers.Controls.Add(Me.btnDeleteUser)
        Me.tabUsers.Controls.Add(Me.btnEditUser)
        Me.tabUsers.Controls.Add(Me.btnAddUser)
        Me.tabUsers.Controls.Add(Me.lvwUsers)
        Me.tabUsers.Location = New System.Drawing.Point(4, 22)
        Me.tabUsers.Name = "tabUsers"
        Me.tabUsers.Padding = New System.Windows.Forms.Padding(3)
        Me.tabUsers.Size = New System.Drawing.Size(498, 268)
        Me.tabUsers.TabIndex = 0
        Me.tabUsers.Text = "Users"
        Me.tabUsers.UseVisualStyleBackColor = True
        '
        'btnDeleteUser
        '
        Me.btnDeleteUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteUser.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteUser.Location = New System.Drawing.Point(417, 64)
        Me.btnDeleteUser.Name = "btnDeleteUser"
        Me.btnDeleteUser.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteUser.TabIndex = 10
        Me.btnDeleteUser.Text = "Delete"
        '
        'btnEditUser
        '
        Me.btnEditUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditUser.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditUser.Location = New System.Drawing.Point(417, 35)
        Me.btnEditUser.Name = "btnEditUser"
        Me.btnEditUser.Size = New System.Drawing.Size(75, 23)
        Me.btnEditUser.TabIndex = 9
        Me.btnEditUser.Text = "Edit"
        '
        'btnAddUser
        '
        Me.btnAddUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddUser.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddUser.Location = New System.Drawing.Point(417, 6)
        Me.btnAddUser.Name = "btnAddUser"
        Me.btnAddUser.Size = New System.Drawing.Size(75, 23)
        Me.btnAddUser.TabIndex = 8
        Me.btnAddUser.Text = "Add"
        '
        'lvwUsers
        '
        Me.lvwUsers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwUsers.HideSelection = False
        Me.lvwUsers.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem4})
        Me.lvwUsers.LargeImageList = Me.imlLarge
        Me.lvwUsers.Location = New System.Drawing.Point(3, 6)
        Me.lvwUsers.Name = "lvwUsers"
        Me.lvwUsers.Size = New System.Drawing.Size(408, 233)
        Me.lvwUsers.TabIndex = 7
        Me.lvwUsers.UseCompatibleStateImageBehavior = False
        '
        'tabRoles
        '
        Me.tabRoles.Controls.Add(Me.btnDeleteRoll)
        Me.tabRoles.Controls.Add(Me.btnEditRole)
        Me.tabRoles.Controls.Add(Me.btnAddRole)
        Me.tabRoles.Controls.Add(Me.lvwRoles)
        Me.tabRoles.Location = New System.Drawing.Point(4, 22)
        Me.tabRoles.Name = "tabRoles"
        Me.tabRoles.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRoles.Size = New System.Drawing.Size(498, 268)
        Me.tabRoles.TabIndex = 1
        Me.tabRoles.Text = "Roles"
        Me.tabRoles.UseVisualStyleBackColor = True
        '
        'btnDeleteRoll
        '
        Me.btnDeleteRoll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteRoll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteRoll.Location = New System.Drawing.Point(417, 64)
        Me.btnDeleteRoll.Name = "btnDeleteRoll"
        Me.btnDeleteRoll.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteRoll.TabIndex = 14
        Me.btnDeleteRoll.Text = "Delete"
        '
        'btnEditRole
        '
        Me.btnEditRole.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditRole.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditRole.Location = New System.Drawing.Point(417, 35)
        Me.btnEditRole.Name = "btnEditRole"
        Me.btnEditRole.Size = New System.Drawing.Size(75, 23)
        Me.btnEditRole.TabIndex = 13
        Me.btnEditRole.Text = "Edit"
        '
        'btnAddRole
        '
        Me.btnAddRole.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddRole.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddRole.Location = New System.Drawing.Point(417, 6)
        Me.btnAddRole.Name = "btnAddRole"
        Me.btnAddRole.Size = New System.Drawing.Size(75, 23)
        Me.btnAddRole.TabIndex = 12
        Me.btnAddRole.Text = "Add"
        '
        'lvwRoles
        '
        Me.lvwRoles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwRoles.HideSelection = False
        Me.lvwRoles.LargeImageList = Me.imlLarge
        Me.lvwRoles.Location = New System.Drawing.Point(3, 6)
        Me.lvwRoles.Name = "lvwRoles"
        Me.lvwRoles.Size = New System.Drawing.Size(408, 256)
        Me.lvwRoles.TabIndex = 11
        Me.lvwRoles.UseCompatibleStateImageBehavior = False
        '
        'chkShowInactiveUsers
        '
        Me.chkShowInactiveUsers.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkShowInactiveUsers.AutoSize = True
        Me.chkShowInactiveUsers.Location = New System.Drawing.Point(6, 245)
        Me.chkShowInactiveUsers.Name = "chkShowInactiveUsers"
        Me.chkShowInactiveUsers.Size = New System.Drawing.Size(124, 17)
        Me.chkShowInactiveUsers.TabIndex = 11
        Me.chkShowInactiveUsers.Text = "Show Inactive Users"
        Me.chkShowInactiveUsers.UseVisualStyleBackColor = True
        '
        'frmSecurity
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(530, 319)
        Me.Controls.Add(Me.tcMain)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSecurity"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Security Manager"
        Me.tcMain.ResumeLayout(False)
        Me.tabUsers.ResumeLayout(False)
        Me.tabUsers.PerformLayout()
        Me.tabRoles.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
