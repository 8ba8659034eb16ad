Namespace BrateNo
Partial Class frmPreview
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents arView As DataDynamics.ActiveReports.Viewer.Viewer
    Friend WithEvents imlTools As System.Windows.Forms.ImageList
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPreview))
        Me.arView = New DataDynamics.ActiveReports.Viewer.Viewer
        Me.imlTools = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'arView
        '
        Me.arView.BackColor = System.Drawing.SystemColors.Control
        Me.arView.ColorTheme = DataDynamics.ActiveReports.Toolbar.ColorTheme.Professional
        Me.arView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.arView.Document = New DataDynamics.ActiveReports.Document.Document("ARNet Document")
        Me.arView.Location = New System.Drawing.Point(0, 0)
        Me.arView.Name = "arView"
        Me.arView.ReportViewer.BackColor = System.Drawing.SystemColors.Control
        Me.arView.ReportViewer.CurrentPage = 0
        Me.arView.ReportViewer.MultiplePageCols = 3
        Me.arView.ReportViewer.MultiplePageRows = 2
        Me.arView.ReportViewer.ViewType = DataDynamics.ActiveReports.Viewer.ViewType.Normal
        Me.arView.Size = New System.Drawing.Size(983, 643)
        Me.arView.TabIndex = 0
        Me.arView.TableOfContents.Text = "Contents"
        Me.arView.TableOfContents.Width = 200
        Me.arView.TabTitleLength = 35
        Me.arView.Toolbar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'imlTools
        '
        Me.imlTools.ImageStream = CType(resources.GetObject("imlTools.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlTools.TransparentColor = System.Drawing.Color.Fuchsia
        Me.imlTools.Images.SetKeyName(0, "")
        Me.imlTools.Images.SetKeyName(1, "word")
        Me.imlTools.Images.SetKeyName(2, "excel")
        Me.imlTools.Images.SetKeyName(3, "pdf2")
        Me.imlTools.Images.SetKeyName(4, "pdf")
        Me.imlTools.Images.SetKeyName(5, "criteria")
        Me.imlTools.Images.SetKeyName(6, "email")
        Me.imlTools.Images.SetKeyName(7, "tif")
        '
        'frmPreview
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(983, 643)
        Me.Controls.Add(Me.arView)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPreview"
        Me.Text = "Preview"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
