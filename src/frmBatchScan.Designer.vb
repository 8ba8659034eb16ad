Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBatchScan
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
        Me.lvwPages = New System.Windows.Forms.ListView()
        Me.tsBatch = New System.Windows.Forms.ToolStrip()
        Me.tsbScan = New System.Windows.Forms.ToolStripButton()
        Me.tsbAssign = New System.Windows.Forms.ToolStripButton()
        Me.tsbReview = New System.Windows.Forms.ToolStripButton()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.imlThumbs = New System.Windows.Forms.ImageList(Me.components)
        Me.asTwain = New Atalasoft.Twain.Acquisition()
        Me.tsBatch.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvwPages
        '
        Me.lvwPages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwPages.HideSelection = False
        Me.lvwPages.LargeImageList = Me.imlThumbs
        Me.lvwPages.Location = New System.Drawing.Point(0, 25)
        Me.lvwPages.Name = "lvwPages"
        Me.lvwPages.Size = New System.Drawing.Size(784, 514)
        Me.lvwPages.TabIndex = 1
        Me.lvwPages.UseCompatibleStateImageBehavior = False
        '
        'tsBatch
        '
        Me.tsBatch.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbScan, Me.tsbAssign, Me.tsbReview, Me.tsbDelete, Me.ToolStripSeparator1, Me.tsbSave})
        Me.tsBatch.Location = New System.Drawing.Point(0, 0)
        Me.tsBatch.Name = "tsBatch"
        Me.tsBatch.Size = New System.Drawing.Size(784, 25)
        Me.tsBatch.TabIndex = 0
        '
        'tsbScan
        '
        Me.tsbScan.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbScan.Name = "tsbScan"
        Me.tsbScan.Text = "Scan..."
        '
        'tsbAssign
        '
        Me.tsbAssign.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbAssign.Name = "tsbAssign"
        Me.tsbAssign.Text = "Assign to Document..."
        '
        'tsbReview
        '
        Me.tsbReview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbReview.Name = "tsbReview"
        Me.tsbReview.Text = "Review"
        '
        'tsbDelete
        '
        Me.tsbDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Text = "Delete Page"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'tsbSave
        '
        Me.tsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Text = "Save to Documents"
        '
        'lblStatus
        '
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblStatus.Location = New System.Drawing.Point(0, 539)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(784, 22)
        Me.lblStatus.TabIndex = 2
        Me.lblStatus.Text = ""
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'imlThumbs
        '
        Me.imlThumbs.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.imlThumbs.ImageSize = New System.Drawing.Size(96, 96)
        Me.imlThumbs.TransparentColor = System.Drawing.Color.Transparent
        '
        'asTwain
        '
        Me.asTwain.Parent = Me
        '
        'frmBatchScan
        '
        Me.Controls.Add(Me.lvwPages)
        Me.Controls.Add(Me.tsBatch)
        Me.Controls.Add(Me.lblStatus)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Name = "frmBatchScan"
        Me.Text = "Batch Scan"
        Me.tsBatch.ResumeLayout(False)
        Me.tsBatch.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvwPages As System.Windows.Forms.ListView
    Friend WithEvents tsBatch As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbScan As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAssign As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbReview As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents imlThumbs As System.Windows.Forms.ImageList
    Friend WithEvents asTwain As Atalasoft.Twain.Acquisition
End Class
End Namespace
