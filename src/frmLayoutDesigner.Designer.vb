Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLayoutDesigner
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLayoutDesigner))
        Me.propMain = New System.Windows.Forms.PropertyGrid()
        Me.menuProps = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.tvParts = New System.Windows.Forms.TreeView()
        Me.imgPreview = New Atalasoft.Annotate.UI.AnnotateViewer()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.tsMain = New System.Windows.Forms.ToolStrip()
        Me.tsbNew = New System.Windows.Forms.ToolStripButton()
        Me.tsbOpen = New System.Windows.Forms.ToolStripButton()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAddField = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton()
        Me.tsbPreview = New System.Windows.Forms.ToolStripButton()
        Me.annControl = New Atalasoft.Annotate.UI.AnnotationController()
        Me.menuProps.SuspendLayout()
        Me.tsMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'propMain
        '
        Me.propMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.propMain.ContextMenuStrip = Me.menuProps
        Me.propMain.Location = New System.Drawing.Point(525, 118)
        Me.propMain.Name = "propMain"
        Me.propMain.Size = New System.Drawing.Size(211, 349)
        Me.propMain.TabIndex = 0
        '
        'menuProps
        '
        Me.menuProps.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miRemove})
        Me.menuProps.Name = "menuProps"
        Me.menuProps.Size = New System.Drawing.Size(118, 26)
        '
        'miRemove
        '
        Me.miRemove.Name = "miRemove"
        Me.miRemove.Size = New System.Drawing.Size(117, 22)
        Me.miRemove.Text = "Remove"
        '
        'tvParts
        '
        Me.tvParts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvParts.HideSelection = False
        Me.tvParts.Location = New System.Drawing.Point(525, 28)
        Me.tvParts.Name = "tvParts"
        Me.tvParts.Size = New System.Drawing.Size(211, 84)
        Me.tvParts.TabIndex = 2
        '
        'imgPreview
        '
        Me.imgPreview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imgPreview.AntialiasDisplay = Atalasoft.Imaging.WinControls.AntialiasDisplayMode.ScaleToGray
        Me.imgPreview.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.imgPreview.DefaultSecurity = Nothing
        Me.imgPreview.DisplayProfile = Nothing
        Me.imgPreview.Location = New System.Drawing.Point(3, 28)
        Me.imgPreview.Magnifier.BackColor = System.Drawing.Color.White
        Me.imgPreview.Magnifier.BorderColor = System.Drawing.Color.Black
        Me.imgPreview.Magnifier.Size = New System.Drawing.Size(100, 100)
        Me.imgPreview.Name = "imgPreview"
        Me.imgPreview.OutputProfile = Nothing
        Me.imgPreview.RotationSnapInterval = 0.0!
        Me.imgPreview.RotationSnapThreshold = 0.0!
        Me.imgPreview.Selection = Nothing
        Me.imgPreview.Size = New System.Drawing.Size(516, 439)
        Me.imgPreview.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.Default
        Me.imgPreview.TabIndex = 3
        Me.imgPreview.Text = "AnnotateViewer1"
        Me.imgPreview.ToolTip = Nothing
        Me.imgPreview.UndoManager.Levels = 0
        '
        'dlgOpen
        '
        Me.dlgOpen.FileName = "OpenFileDialog1"
        '
        'tsMain
        '
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tsbOpen, Me.tsbSave, Me.ToolStripSeparator1, Me.tsbAddField, Me.ToolStripSeparator2, Me.tsbPrint, Me.tsbPreview})
        Me.tsMain.Location = New System.Drawing.Point(0, 0)
        Me.tsMain.Name = "tsMain"
        Me.tsMain.Size = New System.Drawing.Size(739, 25)
        Me.tsMain.TabIndex = 8
        Me.tsMain.Text = "ToolStrip1"
        '
        'tsbNew
        '
        Me.tsbNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNew.Image = CType(resources.GetObject("tsbNew.Image"), System.Drawing.Image)
        Me.tsbNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNew.Name = "tsbNew"
        Me.tsbNew.Size = New System.Drawing.Size(23, 22)
        Me.tsbNew.Text = "New Template"
        '
        'tsbOpen
        '
        Me.tsbOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOpen.Image = CType(resources.GetObject("tsbOpen.Image"), System.Drawing.Image)
        Me.tsbOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOpen.Name = "tsbOpen"
        Me.tsbOpen.Size = New System.Drawing.Size(23, 22)
        Me.tsbOpen.Text = "Open Template"
        '
        'tsbSave
        '
        Me.tsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSave.Image = CType(resources.GetObject("tsbSave.Image"), System.Drawing.Image)
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(23, 22)
        Me.tsbSave.Text = "Save Template"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAddField
        '
        Me.tsbAddField.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAddField.Image = CType(resources.GetObject("tsbAddField.Image"), System.Drawing.Image)
        Me.tsbAddField.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAddField.Name = "tsbAddField"
        Me.tsbAddField.Size = New System.Drawing.Size(23, 22)
        Me.tsbAddField.Text = "Add Field"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbPrint
        '
        Me.tsbPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrint.Image = CType(resources.GetObject("tsbPrint.Image"), System.Drawing.Image)
        Me.tsbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrint.Name = "tsbPrint"
        Me.tsbPrint.Size = New System.Drawing.Size(23, 22)
        Me.tsbPrint.Text = "Print"
        '
        'tsbPreview
        '
        Me.tsbPreview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPreview.Image = CType(resources.GetObject("tsbPreview.Image"), System.Drawing.Image)
        Me.tsbPreview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPreview.Name = "tsbPreview"
        Me.tsbPreview.Size = New System.Drawing.Size(23, 22)
        Me.tsbPreview.Text = "Preview"
        '
        'annControl
        '
        Me.annControl.ActiveAnnotation = Nothing
        Me.annControl.ClipToDocument = True
        Me.annControl.CurrentLayer = Nothing
        Me.annControl.DefaultSecurity = Nothing
        Me.annControl.Layers = CType(resources.GetObject("annControl.Layers"), Atalasoft.Annotate.UI.LayerCollection)
        Me.annControl.Parent = Me.imgPreview
        Me.annControl.RotationSnapInterval = 0.0!
        Me.annControl.RotationSnapThreshold = 0.0!
        Me.annControl.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.Default
        Me.annControl.ToolTip = Nothing
        Me.annControl.UndoManager.Levels = 0
        '
        'frmLayoutDesigner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(739, 470)
        Me.Controls.Add(Me.tsMain)
        Me.Controls.Add(Me.imgPreview)
        Me.Controls.Add(Me.tvParts)
        Me.Controls.Add(Me.propMain)
        Me.Name = "frmLayoutDesigner"
        Me.Text = "Receipt Designer"
        Me.menuProps.ResumeLayout(False)
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents propMain As System.Windows.Forms.PropertyGrid
    Friend WithEvents tvParts As System.Windows.Forms.TreeView
    Friend WithEvents imgPreview As Atalasoft.Annotate.UI.AnnotateViewer
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tsMain As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAddField As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuProps As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents miRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents annControl As Atalasoft.Annotate.UI.AnnotationController
End Class
End Namespace
