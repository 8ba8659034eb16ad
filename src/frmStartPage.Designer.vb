Namespace BrateNo
Partial Class frmStartPage
    Inherits System.Windows.Forms.Form

    Friend WithEvents UltraLabel16 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboCashDrawer As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel17 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel19 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblReceiptLoginText As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnReceiptClear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents imlSmall As System.Windows.Forms.ImageList
    Friend WithEvents bwSearch As System.ComponentModel.BackgroundWorker
    Friend WithEvents txtSearchStatus As DevExpress.XtraEditors.TextEdit
    Friend WithEvents gridDocs As DevExpress.XtraGrid.GridControl
    Friend WithEvents txtDocEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtDocStart As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLegal As System.Windows.Forms.TextBox
    Friend WithEvents txtSec As System.Windows.Forms.TextBox
    Friend WithEvents txtRge As System.Windows.Forms.TextBox
    Friend WithEvents txtTwp As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblTRS3 As System.Windows.Forms.Label
    Friend WithEvents lblTRS2 As System.Windows.Forms.Label
    Friend WithEvents lblTRS1 As System.Windows.Forms.Label
    Friend WithEvents radBookType As System.Windows.Forms.RadioButton
    Friend WithEvents radInstrumentType As System.Windows.Forms.RadioButton
    Friend WithEvents cboDocType As System.Windows.Forms.ComboBox
    Friend WithEvents txtPage As System.Windows.Forms.TextBox
    Friend WithEvents cboBook As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboSubdiv As System.Windows.Forms.ComboBox
    Friend WithEvents cboCity As System.Windows.Forms.ComboBox
    Friend WithEvents lblSubdivision As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtBlock As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtLotEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtLotStart As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents radPartiesBoth As System.Windows.Forms.RadioButton
    Friend WithEvents radPartiesGrantee As System.Windows.Forms.RadioButton
    Friend WithEvents radPartiesGrantor As System.Windows.Forms.RadioButton
    Friend WithEvents txtPartyName As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents dtRecordStart As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtRecordEnd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cboGridView As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents linkExpandAllLegals As System.Windows.Forms.LinkLabel
    Friend WithEvents optThisMonthsReceipts As System.Windows.Forms.RadioButton
    Friend WithEvents gcReceipts As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents dtReceiptFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents optSpecificDaysReceipts As System.Windows.Forms.RadioButton
    Friend WithEvents linkReturnDocs As System.Windows.Forms.LinkLabel
End Class
End Namespace
