Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCitySub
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCitySub))
        Me.tvCitySubs = New System.Windows.Forms.TreeView()
        Me.imlIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.btnAddCity = New System.Windows.Forms.Button()
        Me.btnAddSubdiv = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnMerge = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'tvCitySubs
        '
        Me.tvCitySubs.HideSelection = False
        Me.tvCitySubs.ImageIndex = 0
        Me.tvCitySubs.ImageList = Me.imlIcons
        Me.tvCitySubs.LabelEdit = True
        Me.tvCitySubs.Location = New System.Drawing.Point(12, 12)
        Me.tvCitySubs.Name = "tvCitySubs"
        Me.tvCitySubs.SelectedImageIndex = 0
        Me.tvCitySubs.Size = New System.Drawing.Size(397, 386)
        Me.tvCitySubs.TabIndex = 0
        '
        'imlIcons
        '
        Me.imlIcons.ImageStream = CType(resources.GetObject("imlIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlIcons.TransparentColor = System.Drawing.Color.Fuchsia
        Me.imlIcons.Images.SetKeyName(0, "city")
        Me.imlIcons.Images.SetKeyName(1, "subdiv")
        '
        'btnAddCity
        '
        Me.btnAddCity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddCity.Location = New System.Drawing.Point(422, 12)
        Me.btnAddCity.Name = "btnAddCity"
        Me.btnAddCity.Size = New System.Drawing.Size(105, 23)
        Me.btnAddCity.TabIndex = 1
        Me.btnAddCity.Text = "Add City"
        Me.btnAddCity.UseVisualStyleBackColor = True
        '
        'btnAddSubdiv
        '
        Me.btnAddSubdiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddSubdiv.Location = New System.Drawing.Point(422, 41)
        Me.btnAddSubdiv.Name = "btnAddSubdiv"
        Me.btnAddSubdiv.Size = New System.Drawing.Size(105, 23)
        Me.btnAddSubdiv.TabIndex = 2
        Me.btnAddSubdiv.Text = "Add Subdivision"
        Me.btnAddSubdiv.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(422, 346)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(105, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(422, 375)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(105, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(422, 70)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(105, 23)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnMerge
        '
        Me.btnMerge.Location = New System.Drawing.Point(422, 99)
        Me.btnMerge.Name = "btnMerge"
        Me.btnMerge.Size = New System.Drawing.Size(105, 23)
        Me.btnMerge.TabIndex = 6
        Me.btnMerge.Text = "Merge Utility..."
        Me.btnMerge.UseVisualStyleBackColor = True
        '
        'frmCitySub
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(539, 410)
        Me.Controls.Add(Me.btnMerge)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnAddSubdiv)
        Me.Controls.Add(Me.btnAddCity)
        Me.Controls.Add(Me.tvCitySubs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCitySub"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "City & Subdivision Management"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tvCitySubs As System.Windows.Forms.TreeView
    Friend WithEvents btnAddCity As System.Windows.Forms.Button
    Friend WithEvents btnAddSubdiv As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents imlIcons As System.Windows.Forms.ImageList
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnMerge As System.Windows.Forms.Button
End Class
End Namespace
