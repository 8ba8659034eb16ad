Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMarriageLicense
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
        Me.barLicense = New DevExpress.XtraBars.BarManager
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.btnUnlock = New DevExpress.XtraBars.BarButtonItem
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem
        Me.btnCancel = New DevExpress.XtraBars.BarButtonItem
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem
        Me.btnPreview = New DevExpress.XtraBars.BarButtonItem
        Me.btnExport = New DevExpress.XtraBars.BarButtonItem
        Me.Bar2 = New DevExpress.XtraBars.Bar
        Me.menuMarriage = New DevExpress.XtraBars.BarSubItem
        Me.btnViewDetails = New DevExpress.XtraBars.BarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.LicenseControl = New MarriageLicenseModule.MarriageLicenseControl
        CType(Me.barLicense, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barLicense
        '
        Me.barLicense.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar2})
        Me.barLicense.DockControls.Add(Me.barDockControlTop)
        Me.barLicense.DockControls.Add(Me.barDockControlBottom)
        Me.barLicense.DockControls.Add(Me.barDockControlLeft)
        Me.barLicense.DockControls.Add(Me.barDockControlRight)
        Me.barLicense.Form = Me
        Me.barLicense.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnUnlock, Me.btnSave, Me.btnCancel, Me.btnPrint, Me.btnPreview, Me.btnExport, Me.menuMarriage, Me.btnViewDetails})
        Me.barLicense.MainMenu = Me.Bar2
        Me.barLicense.MaxItemId = 8
        '
        'Bar1
        '
        Me.Bar1.BarName = "Custom 1"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 1
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnUnlock, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnCancel, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPreview), New DevExpress.XtraBars.LinkPersistInfo(Me.btnExport)})
        Me.Bar1.Text = "Custom 1"
        '
        'btnUnlock
        '
        Me.btnUnlock.Caption = "Unlock"
        Me.btnUnlock.Glyph = My.Resources.Resources.unlock
        Me.btnUnlock.Id = 0
        Me.btnUnlock.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U)
        Me.btnUnlock.MergeOrder = 10
        Me.btnUnlock.MergeType = DevExpress.XtraBars.BarMenuMerge.Remove
        Me.btnUnlock.Name = "btnUnlock"
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.Glyph = My.Resources.Resources.save
        Me.btnSave.Id = 1
        Me.btnSave.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S)
        Me.btnSave.MergeOrder = 20
        Me.btnSave.MergeType = DevExpress.XtraBars.BarMenuMerge.Remove
        Me.btnSave.Name = "btnSave"
        '
        'btnCancel
        '
        Me.btnCancel.Caption = "Cancel"
        Me.btnCancel.Glyph = My.Resources.Resources.cancelDoc
        Me.btnCancel.Id = 2
        Me.btnCancel.MergeOrder = 30
        Me.btnCancel.Name = "btnCancel"
        '
        'btnPrint
        '
        Me.btnPrint.Caption = "Print"
        Me.btnPrint.Glyph = My.Resources.Resources.print
        Me.btnPrint.Hint = "Print License"
        Me.btnPrint.Id = 3
        Me.btnPrint.MergeOrder = 40
        Me.btnPrint.Name = "btnPrint"
        '
        'btnPreview
        '
        Me.btnPreview.Caption = "Preview"
        Me.btnPreview.Glyph = My.Resources.Resources.preview
        Me.btnPreview.Id = 4
        Me.btnPreview.MergeOrder = 50
        Me.btnPreview.Name = "btnPreview"
        '
        'btnExport
        '
        Me.btnExport.Caption = "Export"
        Me.btnExport.Hint = "Send this license to the state"
        Me.btnExport.Id = 5
        Me.btnExport.MergeOrder = 60
        Me.btnExport.Name = "btnExport"
        '
        'Bar2
        '
        Me.Bar2.BarName = "Custom 2"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.menuMarriage)})
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Custom 2"
        '
        'menuMarriage
        '
        Me.menuMarriage.Caption = "Marriage Licenses"
        Me.menuMarriage.Id = 6
        Me.menuMarriage.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnViewDetails)})
        Me.menuMarriage.MergeOrder = 850
        Me.menuMarriage.MergeType = DevExpress.XtraBars.BarMenuMerge.Add
        Me.menuMarriage.Name = "menuMarriage"
        '
        'btnViewDetails
        '
        Me.btnViewDetails.Caption = "View Details"
        Me.btnViewDetails.Glyph = My.Resources.Resources.eventDetails
        Me.btnViewDetails.Id = 7
        Me.btnViewDetails.Name = "btnViewDetails"
        '
        'LicenseControl
        '
        Me.LicenseControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LicenseControl.Location = New System.Drawing.Point(0, 0)
        Me.LicenseControl.Name = "LicenseControl"
        Me.LicenseControl.Size = New System.Drawing.Size(970, 680)
        Me.LicenseControl.TabIndex = 0
        '
        'frmMarriageLicense
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(970, 680)
        Me.Controls.Add(Me.LicenseControl)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "frmMarriageLicense"
        Me.Text = "Marriage License"
        CType(Me.barLicense, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents barLicense As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents btnUnlock As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCancel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPreview As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnExport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents menuMarriage As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnViewDetails As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents LicenseControl As MarriageLicenseModule.MarriageLicenseControl
End Class
End Namespace
