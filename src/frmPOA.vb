' Declares a Windows form's controls and its working state as fields, then builds the controls
' through InitializeComponent when the form is constructed. The customer, charge and payment
' controls are declared WithEvents, so handler methods with Handles clauses bind to them
' automatically. Running amounts are kept as Double fields. Three DataTables are created together
' with the form, so they exist before any handler runs. Dispose frees the designer container and
' then passes control to the base form.
Option Explicit On
Imports DevExpress
Imports PureComponents.EntrySet

Namespace BrateNo
Partial Public Class frmPOA
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cboCustomer As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lvwCharges As System.Windows.Forms.ListView
    Friend WithEvents gbPayments As System.Windows.Forms.GroupBox
    Friend WithEvents btnDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtAmount As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtReference As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblReference As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPaymentType As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboPaymentType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ugPayments As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtBalance As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPOABalance As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtOutstandingCharges As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtNewOutstandingCharges As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtNewPOABalance As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtNewBalance As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents linkAutoPay As System.Windows.Forms.LinkLabel

    ''' <summary>
    ''' These are Friend, so other code in the same assembly can set the drawer and the customer
    ''' before the form is shown.
    ''' </summary>
    Friend iCashDrawerID As Integer
    Friend SelectedCustomerID As Integer
    Private bRefRequired As Boolean
    Private dTotalPayments As Double
    Private dTotalPayoffs As Double
    Private dCustomerBalance As Double
    Private dPOABalance As Double
    Private dOutstandingCharges As Double
    ''' <summary>
    ''' Dim at class level makes these tables Private. Each form instance creates them once, and
    ''' they never start as Nothing.
    ''' </summary>
    Dim dtCharges As New DataTable
    Dim dtPayments As New DataTable
    Dim dtPOAs As New DataTable
    Private bEditMode As Boolean
    Private bDirty As Boolean
    Private ciCustomer As modMain.CustomerInfo
    Private bRefundMode As Boolean
    Private bVoided As Boolean
    ''' <summary>
    ''' These flags start False and, being Public, stay False unless code outside the form sets
    ''' them.
    ''' </summary>
    Public bCanVoid As Boolean = False
    Public bCanEndorse As Boolean = False
    Private sVoidMemo As String = ""
    Private iUserID As Integer
    Private css As New ControlStateSerialization
    Public iReceiptID As Integer

    ''' <summary>
    ''' InitializeComponent must run first, because every control field above stays Nothing until it
    ''' does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False on the finalizer path, where other managed objects must not be
        ' touched.
        If disposing Then
            ' components stays Nothing when the designer adds no container-owned components, so
            ' this check avoids a null reference.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' This runs on both paths, so the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
