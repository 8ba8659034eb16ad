' Declares the receipt form's controls and the private and shared state it keeps, and handles the
' form's construction and disposal. The constructor calls InitializeComponent. Each WithEvents
' control field is Nothing until something assigns it. The Public DataTables and ID fields, and
' the Friend customer and change fields, can be read or set by other code in the assembly. The
' remaining fields are private to the class. Dispose releases the component container, then hands
' off to the base Form so it can tear down the window.
Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmReceipt
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These are declared WithEvents, so any method with a Handles clause on one of them is wired
    ''' to whichever control instance is assigned. Assigning a different control moves those
    ''' handlers to it.
    ''' </summary>
    Friend WithEvents btnAddInstrument As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblReceiptTotal As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboInstrumentType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ugPayments As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblPaymentTotal As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblProof As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblReturnTo As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents btnPayments As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton3 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents hpMain As System.Windows.Forms.HelpProvider
    Friend WithEvents btnClone As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDeleteCharge As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnMoveDown As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnMoveUp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnEditCharge As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSaveNew As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtReceivedFrom As System.Windows.Forms.TextBox
    Friend WithEvents txtReceiptTime As System.Windows.Forms.TextBox
    Friend WithEvents lblVoid As System.Windows.Forms.Label
    Friend WithEvents lblItemCount As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboCashDrawers As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtClone As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboUser As System.Windows.Forms.ComboBox
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents btnSuspend As System.Windows.Forms.Button
    Friend WithEvents chkPrintReceipt As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintLabels As System.Windows.Forms.CheckBox
    Friend WithEvents imlSmall As System.Windows.Forms.ImageList
    Friend WithEvents gridEntries As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvEntries As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblAddReceiptItem As System.Windows.Forms.Label
    Friend WithEvents lblPOA As System.Windows.Forms.Label
    Friend WithEvents ImlGr As System.Windows.Forms.ImageList
    Friend WithEvents linkDetails As System.Windows.Forms.LinkLabel
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents mnuReceipt As DevExpress.XtraBars.BarSubItem
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents tbbUnlock As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbCancel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbPrintReceipt As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbViewDetails As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbEndorseChecks As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbVoidReceipt As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarAndDockingController1 As DevExpress.XtraBars.BarAndDockingController
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents deReceiptDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtReceiptNumber As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Each table is created empty along with the form and has no columns until code defines them.
    ''' Because they are Public, callers can fill or read them directly.
    ''' </summary>
    Public dtCharges As New DataTable
    Public dtInputs As New DataTable
    Public dtFees As New DataTable
    Public dtPayments As New DataTable
    ''' <summary>
    ''' Both IDs are 0 until assigned, since Integer fields default to zero.
    ''' </summary>
    Public iCashDrawerID As Integer
    Public iReceiptID As Integer
    ''' <summary>
    ''' A bare Dim at class level makes these fields Private. Like the IDs above, they start at 0.
    ''' </summary>
    Dim iNextEntryID As Integer
    Dim iNextPaymentID As Integer
    Dim iDeptID As Integer
    ''' <summary>
    ''' These Decimal totals start at 0 and hold decimal fractions exactly, so sums of money do not
    ''' pick up binary rounding error the way Double would.
    ''' </summary>
    Dim dReceiptTotal As Decimal
    Dim dPaymentTotal As Decimal
    Dim dProof As Decimal
    ''' <summary>
    ''' Flags given an explicit False start in the same state as the flags below that have no
    ''' initializer, because Boolean fields default to False.
    ''' </summary>
    Dim bViewMode As Boolean = False
    Dim bEditMode As Boolean = False
    Dim bDirty As Boolean = False
    Dim bVoided As Boolean = False
    Dim bElectronicRecording As Boolean
    ''' <summary>
    ''' These are Visual Basic Collection objects, so their indexes start at 1, not 0.
    ''' </summary>
    Dim colDocuments As New Collection
    Dim colDocsToDelete As New Collection
    Dim bPrintReturnLabels As Boolean
    Dim bOverridePrintLabels As Boolean
    Dim bUneditable As Boolean = False
    Dim colRemovedItems As New Collection
    Dim bSuspending As Boolean = False
    Dim bSuspended As Boolean = False
    Dim iUserID As Integer
    Dim sTypeName As String = ""
    Dim colAddedItems As New Collection
    Dim colChanges As New Collection
    ''' <summary>
    ''' Unlike the other tables, this one is not created with the form. It is Nothing until assigned
    ''' and must be checked before use.
    ''' </summary>
    Dim dtOriginalPayments As DataTable
    Dim bNew As Boolean = False
    Dim dtTransactions As New DataTable
    Dim bPaidInFull As Boolean

    Dim bPaymentsApplied As Boolean
    Dim bPaidByMultiplePOAs As Boolean
    Dim sVoidMemo As String = ""
    Dim dReceiptAmount As Decimal
    ''' <summary>
    ''' This field has no initializer, so it is Nothing until assigned, whereas sTypeName and
    ''' sVoidMemo start as empty strings.
    ''' </summary>
    Dim sAutoFileNumber As String

    ''' <summary>
    ''' Friend access lets other code in the same assembly set the customer records and the change
    ''' amount, type and reference on the form directly.
    ''' </summary>
    Friend ciCustomer As CustomerInfo
    Friend ciReturnTo As CustomerInfo
    Friend dChange As Decimal
    Friend sChangeType As String
    Friend sChangeRef As String

    ''' <summary>
    ''' Code added to this constructor that touches a control should come after the
    ''' InitializeComponent call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True when called through Dispose and False when called from the finalizer,
        ' where other managed objects may already be finalized. That is why components is only
        ' disposed in the first case.
        If disposing Then
            ' components may be Nothing when the form holds no container components, so it is
            ' checked before the call.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' This call runs whether or not disposing is True, so the base Form always releases its
        ' window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
