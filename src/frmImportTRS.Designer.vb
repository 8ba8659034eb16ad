Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportTRS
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
  Friend WithEvents txtImportPath As Infragistics.Win.UltraWinEditors.UltraTextEditor
  Friend WithEvents btnImport As Infragistics.Win.Misc.UltraButton

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton()
    Me.txtImportPath = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
    Me.btnImport = New Infragistics.Win.Misc.UltraButton()
    Me.pbDownload = New System.Windows.Forms.ProgressBar()
    Me.btnDownload = New Infragistics.Win.Misc.UltraButton()
    Me.lblDownloadStatus = New System.Windows.Forms.Label()
    Me.SuspendLayout()
    '
    'txtImportPath
    '
    EditorButton1.Text = "..."
    Me.txtImportPath.ButtonsRight.Add(EditorButton1)
    Me.txtImportPath.Location = New System.Drawing.Point(16, 32)
    Me.txtImportPath.Name = "txtImportPath"
    Me.txtImportPath.Size = New System.Drawing.Size(240, 21)
    Me.txtImportPath.TabIndex = 0
    '
    'btnImport
    '
    Me.btnImport.Location = New System.Drawing.Point(240, 240)
    Me.btnImport.Name = "btnImport"
    Me.btnImport.TabIndex = 1
    Me.btnImport.Text = "Import"
    '
    'pbDownload
    '
    Me.pbDownload.Location = New System.Drawing.Point(8, 304)
    Me.pbDownload.Name = "pbDownload"
    Me.pbDownload.Size = New System.Drawing.Size(288, 23)
    Me.pbDownload.TabIndex = 2
    '
    'btnDownload
    '
    Me.btnDownload.Location = New System.Drawing.Point(304, 304)
    Me.btnDownload.Name = "btnDownload"
    Me.btnDownload.TabIndex = 3
    Me.btnDownload.Text = "Download"
    '
    'lblDownloadStatus
    '
    Me.lblDownloadStatus.Location = New System.Drawing.Point(8, 288)
    Me.lblDownloadStatus.Name = "lblDownloadStatus"
    Me.lblDownloadStatus.Size = New System.Drawing.Size(280, 16)
    Me.lblDownloadStatus.TabIndex = 4
    Me.lblDownloadStatus.Text = "Ready..."
    '
    'frmImportTRS
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(384, 334)
    Me.Controls.Add(Me.lblDownloadStatus)
    Me.Controls.Add(Me.btnDownload)
    Me.Controls.Add(Me.pbDownload)
    Me.Controls.Add(Me.btnImport)
    Me.Controls.Add(Me.txtImportPath)
    Me.Name = "frmImportTRS"
    Me.Text = "Import Land Sections"
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents pbDownload As System.Windows.Forms.ProgressBar
  Friend WithEvents btnDownload As Infragistics.Win.Misc.UltraButton
  Friend WithEvents lblDownloadStatus As System.Windows.Forms.Label
End Class
End Namespace
