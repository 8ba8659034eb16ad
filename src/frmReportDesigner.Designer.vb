Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportDesigner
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportDesigner))
        Me.MyDesigner = New DataDynamics.ActiveReports.Design.Designer()
        Me.MyPropertyGrid = New System.Windows.Forms.PropertyGrid()
        Me.MyReportExplorer = New DataDynamics.ActiveReports.Design.ReportExplorer()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.MainTools = New System.Windows.Forms.ToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.btnOpen = New System.Windows.Forms.ToolStripButton()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.miFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.miNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.miOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.miExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.miImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.miReportProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.miPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.miExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.miEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.miUndo = New System.Windows.Forms.ToolStripMenuItem()
        Me.miRedo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.miCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.miCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.miPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.miDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.miSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.MyToolbox = New DataDynamics.ActiveReports.Design.Toolbox.Toolbox()
        Me.lvwFields = New System.Windows.Forms.ListView()
        Me.ToolImagesSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.ToolStripContainer = New System.Windows.Forms.ToolStripContainer()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.MainTools.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.MyToolbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.ToolStripContainer.ContentPanel.SuspendLayout()
        Me.ToolStripContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'MyDesigner
        '
        Me.MyDesigner.AllowDrop = True
        Me.MyDesigner.ColorTheme = DataDynamics.ActiveReports.Toolbar.ColorTheme.Custom
        Me.MyDesigner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyDesigner.EnablePreview = False
        Me.MyDesigner.EnableScripting = False
        Me.MyDesigner.IsDirty = True
        Me.MyDesigner.Location = New System.Drawing.Point(3, 3)
        Me.MyDesigner.LockControls = False
        Me.MyDesigner.Name = "MyDesigner"
        Me.MyDesigner.PropertyGrid = Me.MyPropertyGrid
        Me.MyDesigner.ReportTabsVisible = True
        Me.MyDesigner.ShowDataSourceIcon = False
        Me.MyDesigner.Size = New System.Drawing.Size(525, 687)
        Me.MyDesigner.TabIndex = 0
        Me.MyDesigner.Toolbox = Nothing
        Me.MyDesigner.ToolBoxItem = Nothing
        '
        'MyPropertyGrid
        '
        Me.MyPropertyGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPropertyGrid.Location = New System.Drawing.Point(0, 0)
        Me.MyPropertyGrid.Name = "MyPropertyGrid"
        Me.MyPropertyGrid.Size = New System.Drawing.Size(291, 362)
        Me.MyPropertyGrid.TabIndex = 0
        '
        'MyReportExplorer
        '
        Me.MyReportExplorer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyReportExplorer.Location = New System.Drawing.Point(0, 0)
        Me.MyReportExplorer.Name = "MyReportExplorer"
        Me.MyReportExplorer.ReportDesigner = Me.MyDesigner
        Me.MyReportExplorer.Size = New System.Drawing.Size(291, 353)
        Me.MyReportExplorer.TabIndex = 1
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer3)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(1020, 719)
        Me.SplitContainer1.SplitterDistance = 725
        Me.SplitContainer1.TabIndex = 6
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(186, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(539, 719)
        Me.TabControl1.TabIndex = 12
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.MainTools)
        Me.TabPage1.Controls.Add(Me.MainMenu)
        Me.TabPage1.Controls.Add(Me.MyDesigner)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(531, 693)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'MainTools
        '
        Me.MainTools.Dock = System.Windows.Forms.DockStyle.None
        Me.MainTools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnOpen, Me.btnSave})
        Me.MainTools.Location = New System.Drawing.Point(173, 471)
        Me.MainTools.Name = "MainTools"
        Me.MainTools.Size = New System.Drawing.Size(81, 25)
        Me.MainTools.TabIndex = 9
        Me.MainTools.Text = "Standard"
        '
        'btnNew
        '
        Me.btnNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(23, 22)
        Me.btnNew.Text = "New"
        '
        'btnOpen
        '
        Me.btnOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpen.Image = CType(resources.GetObject("btnOpen.Image"), System.Drawing.Image)
        Me.btnOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(23, 22)
        Me.btnOpen.Text = "Open"
        '
        'btnSave
        '
        Me.btnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(23, 22)
        Me.btnSave.Text = "Save"
        '
        'MainMenu
        '
        Me.MainMenu.Dock = System.Windows.Forms.DockStyle.None
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miFile, Me.miEdit})
        Me.MainMenu.Location = New System.Drawing.Point(329, 471)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(84, 24)
        Me.MainMenu.TabIndex = 8
        Me.MainMenu.Text = "Main Menu"
        '
        'miFile
        '
        Me.miFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miNew, Me.miOpen, Me.miSave, Me.ToolStripMenuItem5, Me.miImport, Me.miExport, Me.ToolStripMenuItem1, Me.miReportProperties, Me.miPreview, Me.ToolStripMenuItem4, Me.miExit})
        Me.miFile.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.miFile.Name = "miFile"
        Me.miFile.Size = New System.Drawing.Size(37, 20)
        Me.miFile.Text = "&File"
        '
        'miNew
        '
        Me.miNew.Image = CType(resources.GetObject("miNew.Image"), System.Drawing.Image)
        Me.miNew.Name = "miNew"
        Me.miNew.Size = New System.Drawing.Size(174, 22)
        Me.miNew.Text = "&New"
        '
        'miOpen
        '
        Me.miOpen.Image = CType(resources.GetObject("miOpen.Image"), System.Drawing.Image)
        Me.miOpen.Name = "miOpen"
        Me.miOpen.Size = New System.Drawing.Size(174, 22)
        Me.miOpen.Text = "&Open..."
        '
        'miSave
        '
        Me.miSave.Image = CType(resources.GetObject("miSave.Image"), System.Drawing.Image)
        Me.miSave.Name = "miSave"
        Me.miSave.Size = New System.Drawing.Size(174, 22)
        Me.miSave.Text = "&Save..."
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(171, 6)
        '
        'miExport
        '
        Me.miExport.Name = "miExport"
        Me.miExport.Size = New System.Drawing.Size(174, 22)
        Me.miExport.Text = "Export..."
        '
        'miImport
        '
        Me.miImport.Name = "miImport"
        Me.miImport.Size = New System.Drawing.Size(174, 22)
        Me.miImport.Text = "Import..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(171, 6)
        '
        'miReportProperties
        '
        Me.miReportProperties.Name = "miReportProperties"
        Me.miReportProperties.Size = New System.Drawing.Size(174, 22)
        Me.miReportProperties.Text = "Repor&t Properties..."
        '
        'miPreview
        '
        Me.miPreview.Name = "miPreview"
        Me.miPreview.Size = New System.Drawing.Size(174, 22)
        Me.miPreview.Text = "P&review"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(171, 6)
        '
        'miExit
        '
        Me.miExit.Name = "miExit"
        Me.miExit.Size = New System.Drawing.Size(174, 22)
        Me.miExit.Text = "E&xit"
        '
        'miEdit
        '
        Me.miEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miUndo, Me.miRedo, Me.ToolStripMenuItem2, Me.miCut, Me.miCopy, Me.miPaste, Me.miDelete, Me.ToolStripMenuItem3, Me.miSelectAll})
        Me.miEdit.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.miEdit.Name = "miEdit"
        Me.miEdit.Size = New System.Drawing.Size(39, 20)
        Me.miEdit.Text = "&Edit"
        '
        'miUndo
        '
        Me.miUndo.Image = CType(resources.GetObject("miUndo.Image"), System.Drawing.Image)
        Me.miUndo.Name = "miUndo"
        Me.miUndo.Size = New System.Drawing.Size(122, 22)
        Me.miUndo.Text = "&Undo"
        '
        'miRedo
        '
        Me.miRedo.Image = CType(resources.GetObject("miRedo.Image"), System.Drawing.Image)
        Me.miRedo.Name = "miRedo"
        Me.miRedo.Size = New System.Drawing.Size(122, 22)
        Me.miRedo.Text = "&Redo"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(119, 6)
        '
        'miCut
        '
        Me.miCut.Image = CType(resources.GetObject("miCut.Image"), System.Drawing.Image)
        Me.miCut.Name = "miCut"
        Me.miCut.Size = New System.Drawing.Size(122, 22)
        Me.miCut.Text = "Cu&t"
        '
        'miCopy
        '
        Me.miCopy.Image = CType(resources.GetObject("miCopy.Image"), System.Drawing.Image)
        Me.miCopy.Name = "miCopy"
        Me.miCopy.Size = New System.Drawing.Size(122, 22)
        Me.miCopy.Text = "&Copy"
        '
        'miPaste
        '
        Me.miPaste.Image = CType(resources.GetObject("miPaste.Image"), System.Drawing.Image)
        Me.miPaste.Name = "miPaste"
        Me.miPaste.Size = New System.Drawing.Size(122, 22)
        Me.miPaste.Text = "&Paste"
        '
        'miDelete
        '
        Me.miDelete.Image = CType(resources.GetObject("miDelete.Image"), System.Drawing.Image)
        Me.miDelete.Name = "miDelete"
        Me.miDelete.Size = New System.Drawing.Size(122, 22)
        Me.miDelete.Text = "&Delete"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(119, 6)
        '
        'miSelectAll
        '
        Me.miSelectAll.Name = "miSelectAll"
        Me.miSelectAll.Size = New System.Drawing.Size(122, 22)
        Me.miSelectAll.Text = "Select &All"
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Left
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.MyToolbox)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.lvwFields)
        Me.SplitContainer3.Size = New System.Drawing.Size(186, 719)
        Me.SplitContainer3.SplitterDistance = 355
        Me.SplitContainer3.TabIndex = 10
        '
        'MyToolbox
        '
        Me.MyToolbox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyToolbox.Location = New System.Drawing.Point(0, 0)
        Me.MyToolbox.Name = "MyToolbox"
        Me.MyToolbox.Size = New System.Drawing.Size(186, 355)
        Me.MyToolbox.TabIndex = 9
        '
        'lvwFields
        '
        Me.lvwFields.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwFields.Location = New System.Drawing.Point(0, 0)
        Me.lvwFields.Name = "lvwFields"
        Me.lvwFields.Size = New System.Drawing.Size(186, 360)
        Me.lvwFields.SmallImageList = Me.ToolImagesSmall
        Me.lvwFields.TabIndex = 8
        Me.lvwFields.UseCompatibleStateImageBehavior = False
        Me.lvwFields.View = System.Windows.Forms.View.SmallIcon
        '
        'ToolImagesSmall
        '
        Me.ToolImagesSmall.ImageStream = CType(resources.GetObject("ToolImagesSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ToolImagesSmall.TransparentColor = System.Drawing.Color.Black
        Me.ToolImagesSmall.Images.SetKeyName(0, "folder")
        Me.ToolImagesSmall.Images.SetKeyName(1, "field")
        Me.ToolImagesSmall.Images.SetKeyName(2, "section")
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.MyReportExplorer)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.MyPropertyGrid)
        Me.SplitContainer2.Size = New System.Drawing.Size(291, 719)
        Me.SplitContainer2.SplitterDistance = 353
        Me.SplitContainer2.TabIndex = 0
        '
        'ToolStripContainer
        '
        Me.ToolStripContainer.BottomToolStripPanelVisible = False
        '
        'ToolStripContainer.ContentPanel
        '
        Me.ToolStripContainer.ContentPanel.Controls.Add(Me.SplitContainer1)
        Me.ToolStripContainer.ContentPanel.Size = New System.Drawing.Size(1020, 719)
        Me.ToolStripContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer.Name = "ToolStripContainer"
        Me.ToolStripContainer.RightToolStripPanelVisible = False
        Me.ToolStripContainer.Size = New System.Drawing.Size(1020, 744)
        Me.ToolStripContainer.TabIndex = 7
        Me.ToolStripContainer.Text = "ToolStripContainer1"
        '
        'frmReportDesigner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1020, 744)
        Me.Controls.Add(Me.ToolStripContainer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MainMenu
        Me.Name = "frmReportDesigner"
        Me.Text = "Report Designer"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.MainTools.ResumeLayout(False)
        Me.MainTools.PerformLayout()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        CType(Me.MyToolbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.ToolStripContainer.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer.ResumeLayout(False)
        Me.ToolStripContainer.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MyDesigner As DataDynamics.ActiveReports.Design.Designer
    Friend WithEvents MyReportExplorer As DataDynamics.ActiveReports.Design.ReportExplorer
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents MyPropertyGrid As System.Windows.Forms.PropertyGrid
    Friend WithEvents ToolStripContainer As System.Windows.Forms.ToolStripContainer
    Friend WithEvents ToolImagesSmall As System.Windows.Forms.ImageList
    Friend WithEvents lvwFields As System.Windows.Forms.ListView
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents MyToolbox As DataDynamics.ActiveReports.Design.Toolbox.Toolbox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents miFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miUndo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miRedo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainTools As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents miPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miReportProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miImport As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
