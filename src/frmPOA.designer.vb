Namespace BrateNo
Partial Class frmPOA
    Inherits System.Windows.Forms.Form

    Friend WithEvents linkClearSelection As System.Windows.Forms.LinkLabel
    Friend WithEvents btnSelect As Infragistics.Win.Misc.UltraButton
    Friend WithEvents hpMain As System.Windows.Forms.HelpProvider
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtAddress1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtZip As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtState As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtCity As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtAddress2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPOANum As System.Windows.Forms.TextBox
    Friend WithEvents lblPOANumber As System.Windows.Forms.Label
    Friend WithEvents lblVoid As System.Windows.Forms.Label
    Friend WithEvents dtPOADate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPOATime As System.Windows.Forms.TextBox
    Friend WithEvents lblCharges As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents btnSaveNew As System.Windows.Forms.Button
    Friend WithEvents btnVoid As System.Windows.Forms.Button
    Friend WithEvents imlSmall As System.Windows.Forms.ImageList
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cboCashDrawers As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents comboGroups As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents mnuPOA As DevExpress.XtraBars.BarSubItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents tbbPrintPOA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbViewDetails As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbEndorseChecks As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbVoidPOA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents tbbPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button

End Class
End Namespace
