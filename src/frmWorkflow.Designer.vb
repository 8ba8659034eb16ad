Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkflow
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWorkflow))
        Me.tvwMain = New System.Windows.Forms.TreeView()
        Me.imlSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.imlButtons = New System.Windows.Forms.ImageList(Me.components)
        Me.chkAllowValidateOwnWork = New System.Windows.Forms.CheckBox()
        Me.GradientCaption1 = New Ascend.Windows.Forms.GradientCaption()
        Me.chkUseDueDates = New System.Windows.Forms.CheckBox()
        Me.tsMain = New System.Windows.Forms.ToolStrip()
        Me.tsbNewTask = New System.Windows.Forms.ToolStripButton()
        Me.tsbNewSchema = New System.Windows.Forms.ToolStripButton()
        Me.tsbAddUser = New System.Windows.Forms.ToolStripButton()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCheckoutDuration = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboIndexFocus = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboValidateFocus = New System.Windows.Forms.ComboBox()
        Me.tsMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tvwMain
        '
        Me.tvwMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tvwMain.ImageKey = "folder"
        Me.tvwMain.ImageList = Me.imlSmall
        Me.tvwMain.Location = New System.Drawing.Point(12, 38)
        Me.tvwMain.Name = "tvwMain"
        Me.tvwMain.SelectedImageKey = "folder"
        Me.tvwMain.Size = New System.Drawing.Size(284, 374)
        Me.tvwMain.TabIndex = 0
        '
        'imlSmall
        '
        Me.imlSmall.ImageStream = CType(resources.GetObject("imlSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlSmall.TransparentColor = System.Drawing.Color.Black
        Me.imlSmall.Images.SetKeyName(0, "task")
        Me.imlSmall.Images.SetKeyName(1, "schema")
        Me.imlSmall.Images.SetKeyName(2, "folder")
        Me.imlSmall.Images.SetKeyName(3, "options")
        Me.imlSmall.Images.SetKeyName(4, "user")
        '
        'imlButtons
        '
        Me.imlButtons.ImageStream = CType(resources.GetObject("imlButtons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlButtons.TransparentColor = System.Drawing.Color.Fuchsia
        Me.imlButtons.Images.SetKeyName(0, "BuilderDialog_moveup.bmp")
        Me.imlButtons.Images.SetKeyName(1, "BuilderDialog_movedown.bmp")
        '
        'chkAllowValidateOwnWork
        '
        Me.chkAllowValidateOwnWork.AutoSize = True
        Me.chkAllowValidateOwnWork.Location = New System.Drawing.Point(319, 107)
        Me.chkAllowValidateOwnWork.Name = "chkAllowValidateOwnWork"
        Me.chkAllowValidateOwnWork.Size = New System.Drawing.Size(219, 17)
        Me.chkAllowValidateOwnWork.TabIndex = 3
        Me.chkAllowValidateOwnWork.Text = "Allow users to validate their own indexing"
        Me.chkAllowValidateOwnWork.UseVisualStyleBackColor = True
        '
        'GradientCaption1
        '
        Me.GradientCaption1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GradientCaption1.Location = New System.Drawing.Point(302, 38)
        Me.GradientCaption1.Name = "GradientCaption1"
        Me.GradientCaption1.Size = New System.Drawing.Size(335, 24)
        Me.GradientCaption1.TabIndex = 1
        Me.GradientCaption1.Text = "Options"
        '
        'chkUseDueDates
        '
        Me.chkUseDueDates.AutoSize = True
        Me.chkUseDueDates.Enabled = False
        Me.chkUseDueDates.Location = New System.Drawing.Point(319, 84)
        Me.chkUseDueDates.Name = "chkUseDueDates"
        Me.chkUseDueDates.Size = New System.Drawing.Size(138, 17)
        Me.chkUseDueDates.TabIndex = 2
        Me.chkUseDueDates.Text = "Use due dates on tasks"
        Me.chkUseDueDates.UseVisualStyleBackColor = True
        '
        'tsMain
        '
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNewTask, Me.tsbNewSchema, Me.tsbAddUser})
        Me.tsMain.Location = New System.Drawing.Point(0, 0)
        Me.tsMain.Name = "tsMain"
        Me.tsMain.Size = New System.Drawing.Size(649, 25)
        Me.tsMain.TabIndex = 3
        Me.tsMain.Text = "ToolStrip1"
        '
        'tsbNewTask
        '
        Me.tsbNewTask.Image = CType(resources.GetObject("tsbNewTask.Image"), System.Drawing.Image)
        Me.tsbNewTask.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNewTask.Name = "tsbNewTask"
        Me.tsbNewTask.Size = New System.Drawing.Size(78, 22)
        Me.tsbNewTask.Text = "New Task"
        '
        'tsbNewSchema
        '
        Me.tsbNewSchema.Image = CType(resources.GetObject("tsbNewSchema.Image"), System.Drawing.Image)
        Me.tsbNewSchema.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNewSchema.Name = "tsbNewSchema"
        Me.tsbNewSchema.Size = New System.Drawing.Size(96, 22)
        Me.tsbNewSchema.Text = "New Schema"
        '
        'tsbAddUser
        '
        Me.tsbAddUser.Image = CType(resources.GetObject("tsbAddUser.Image"), System.Drawing.Image)
        Me.tsbAddUser.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAddUser.Name = "tsbAddUser"
        Me.tsbAddUser.Size = New System.Drawing.Size(83, 22)
        Me.tsbAddUser.Text = "Add user..."
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(562, 389)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(316, 139)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(194, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Document checkout duration (in hours):"
        '
        'txtCheckoutDuration
        '
        Me.txtCheckoutDuration.Location = New System.Drawing.Point(319, 155)
        Me.txtCheckoutDuration.Name = "txtCheckoutDuration"
        Me.txtCheckoutDuration.Size = New System.Drawing.Size(100, 20)
        Me.txtCheckoutDuration.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(316, 192)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(193, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Designate default focus when indexing:"
        '
        'cboIndexFocus
        '
        Me.cboIndexFocus.FormattingEnabled = True
        Me.cboIndexFocus.Location = New System.Drawing.Point(319, 209)
        Me.cboIndexFocus.Name = "cboIndexFocus"
        Me.cboIndexFocus.Size = New System.Drawing.Size(193, 21)
        Me.cboIndexFocus.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(316, 237)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(199, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Designate default focus when validating:"
        '
        'cboValidateFocus
        '
        Me.cboValidateFocus.FormattingEnabled = True
        Me.cboValidateFocus.Location = New System.Drawing.Point(319, 254)
        Me.cboValidateFocus.Name = "cboValidateFocus"
        Me.cboValidateFocus.Size = New System.Drawing.Size(193, 21)
        Me.cboValidateFocus.TabIndex = 9
        '
        'frmWorkflow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(649, 424)
        Me.Controls.Add(Me.cboValidateFocus)
        Me.Controls.Add(Me.cboIndexFocus)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCheckoutDuration)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkAllowValidateOwnWork)
        Me.Controls.Add(Me.tsMain)
        Me.Controls.Add(Me.GradientCaption1)
        Me.Controls.Add(Me.chkUseDueDates)
        Me.Controls.Add(Me.tvwMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWorkflow"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Workflow Management"
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tvwMain As System.Windows.Forms.TreeView
    Friend WithEvents imlSmall As System.Windows.Forms.ImageList
    Friend WithEvents tsMain As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNewTask As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkUseDueDates As System.Windows.Forms.CheckBox
    Friend WithEvents tsbNewSchema As System.Windows.Forms.ToolStripButton
    Friend WithEvents GradientCaption1 As Ascend.Windows.Forms.GradientCaption
    Friend WithEvents chkAllowValidateOwnWork As System.Windows.Forms.CheckBox
    Friend WithEvents imlButtons As System.Windows.Forms.ImageList
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCheckoutDuration As System.Windows.Forms.TextBox
    Friend WithEvents tsbAddUser As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboIndexFocus As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboValidateFocus As System.Windows.Forms.ComboBox
End Class
End Namespace
