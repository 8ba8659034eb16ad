' Declares the controls of an options dialog as fields of a partial Windows Forms class. The
' dialog has OK and Cancel buttons and a DevExpress tab control with general, receipting,
' recording, PT55, deed class and holiday pages. Its inputs include check boxes, radio buttons,
' text boxes and DevExpress editors. Because the control fields are WithEvents, methods in the
' class can bind to their events with Handles clauses. A private list of InstrumentExceptionDef
' values sits next to the controls as the form's own state.
Namespace BrateNo
Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' IContainer that can hold the form's components so they can be disposed together. Like every
    ''' reference field here, it is Nothing until assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend access lets other code in the same assembly reach this button and the other controls
    ''' directly, not only through the form.
    ''' </summary>
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    ''' <summary>
    ''' The pages declared below, tpGeneral through tpHolidays, are XtraTabPage objects, and this
    ''' tab control hosts them.
    ''' </summary>
    Friend WithEvents tabOptions As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tpGeneral As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAutoLogin As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DevExpress ButtonEdit is a text editor with embedded buttons, so the path can be typed or
    ''' entered through a button's event.
    ''' </summary>
    Friend WithEvents txtResourcePath As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' SpinEdit holds a numeric value, unlike the plain TextBox inputs used for other numbers on
    ''' this form.
    ''' </summary>
    Friend WithEvents spinMaxDocs As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tpReceipting As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tpRecording As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tpPT55 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tpDeedClasses As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tpHolidays As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents chkDefaultReceiptTime As System.Windows.Forms.CheckBox
    Friend WithEvents txtNextAvailPOANumber As System.Windows.Forms.TextBox
    Friend WithEvents chkPOASequence As System.Windows.Forms.CheckBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents txtIndexedPages As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents cboInstrumentType As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' In WinForms, radio buttons with the same parent container are mutually exclusive, so which
    ''' pairs exclude each other depends on their containers.
    ''' </summary>
    Friend WithEvents radChange As System.Windows.Forms.RadioButton
    Friend WithEvents radDelete As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents radAlways As System.Windows.Forms.RadioButton
    Friend WithEvents radPrompt As System.Windows.Forms.RadioButton
    Friend WithEvents Label51 As System.Windows.Forms.Label
    ''' <summary>
    ''' A TextBox yields a string, so the receipt number must be parsed before it can be used as a
    ''' number.
    ''' </summary>
    Friend WithEvents txtNextAvailReceiptNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' The timeout is also held as text, and chkReceiptSessionTimeout is a separate control that
    ''' can switch it.
    ''' </summary>
    Friend WithEvents txtReceiptSessionTimeout As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkReceiptSessionTimeout As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoEnterPartiesFromCodes As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents chkWarnDuplicateLegal As System.Windows.Forms.CheckBox
    Friend WithEvents chkWarnDuplicateRelating As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents chkWarnPageCountMismatch As System.Windows.Forms.CheckBox
    Friend WithEvents chkWarnOnNoDocDate As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPadLength As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents chkPadAssessorNumber As System.Windows.Forms.CheckBox
    Friend WithEvents txtAssessorTabLabel As System.Windows.Forms.TextBox
    ''' <summary>
    ''' DevExpress TextEdit controls can apply edit masks, which the mask and mask-test pair rely
    ''' on.
    ''' </summary>
    Friend WithEvents txtAssessorNumberMaskTest As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAssessorNumberMask As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtFormat As System.Windows.Forms.TextBox
    Friend WithEvents chkDocNotes As System.Windows.Forms.CheckBox
    Friend WithEvents gbHeadings As System.Windows.Forms.GroupBox
    Friend WithEvents txtNotesHeader As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtLegalHeader As System.Windows.Forms.TextBox
    Friend WithEvents txtSecHeader As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtRgeHeader As System.Windows.Forms.TextBox
    Friend WithEvents txtTwpHeader As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtSubHeader As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Plain state rather than a control: it is not WithEvents and stays Nothing until a list is
    ''' assigned.
    ''' </summary>
    Private userDefinedInstrumentExceptions As List(Of InstrumentExceptionDef)

End Class
End Namespace
