' Holds the field declarations, constructor and disposal for a Windows form built from standard
' WinForms controls and DevExpress popup checked lists, plus the private lists, totals, flags and
' helper objects its other code uses. The constructor runs InitializeComponent before anything
' else, so every WithEvents control field is Nothing until then. Dispose frees the designer's
' component container and then always hands off to the base Form.
Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFeeAndReceptionReport_II
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first because the control fields are only assigned there, and
    ''' any code touching them earlier would hit Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure MyBase.Dispose still runs if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone and only the base cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to this worker; assigning a new object to the field
    ''' moves those handlers to it.
    ''' </summary>
    Friend WithEvents bwProcessing As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents popcClasses As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents clbClasses As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents popcBookTypes As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents clbBookTypes As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents gbRecordSep As System.Windows.Forms.GroupBox
    Friend WithEvents radLine As System.Windows.Forms.RadioButton
    Friend WithEvents radShade As System.Windows.Forms.RadioButton
    Friend WithEvents gbLayout As System.Windows.Forms.GroupBox
    Friend WithEvents radLegal As System.Windows.Forms.RadioButton
    Friend WithEvents radLetter As System.Windows.Forms.RadioButton
    Friend WithEvents grpOptions As System.Windows.Forms.GroupBox
    Friend WithEvents chkDisclaimer As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cboDepartments As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents gbNumberRange As System.Windows.Forms.GroupBox
    Friend WithEvents txtDocEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtDocStart As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents gbDateRange As System.Windows.Forms.GroupBox
    Friend WithEvents txtDateEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtDateStart As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbFormat As System.Windows.Forms.GroupBox
    Friend WithEvents radItemSummary As System.Windows.Forms.RadioButton
    Friend WithEvents chkShowClasses As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowCollateral As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowAssessorCollateral As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowAddresses As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowExtended As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowNotes As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowRelating As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowAllParties As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowLegals As System.Windows.Forms.CheckBox
    Friend WithEvents radCustom As System.Windows.Forms.RadioButton
    Friend WithEvents radDetail As System.Windows.Forms.RadioButton
    Friend WithEvents radSummary As System.Windows.Forms.RadioButton
    Friend WithEvents popClasses As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents popBookTypes As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents popInstrumentGroups As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents popcInstrumentGroups As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents clbInstrumentGroups As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents chkFilterRestrictedInstruments As System.Windows.Forms.CheckBox
    Friend WithEvents txtStartTime As System.Windows.Forms.TextBox
    Friend WithEvents txtEndTime As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents gbSort As System.Windows.Forms.GroupBox
    Friend WithEvents radDate As System.Windows.Forms.RadioButton
    Friend WithEvents radNumber As System.Windows.Forms.RadioButton
    Friend WithEvents chkAcctBreakdown As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' These are Microsoft.VisualBasic.Collection objects, which are 1-based and keyed by optional
    ''' strings; each form instance gets its own empty set before the constructor body runs.
    ''' </summary>
    Dim colClasses As New Collection
    Dim colBookTypes As New Collection
    Dim colInstGroups As New Collection
    Dim colDeptUser As New Collection

    ''' <summary>
    ''' Unlike sCssState, this string starts as Nothing, so code reading it before assignment must
    ''' allow for that.
    ''' </summary>
    Dim sCriteria As String

    ''' <summary>
    ''' Decimal with the 0D literal keeps summed money amounts free of binary floating-point
    ''' rounding, e.g. 0.1D + 0.2D is exactly 0.3D.
    ''' </summary>
    Dim dTotalApplied As Decimal = 0D

    ''' <summary>
    ''' Created per form instance as the field initializes, so it exists before InitializeComponent
    ''' runs.
    ''' </summary>
    Dim css As New ControlStateSerialization

    Dim _controlHandler As New ControlHandler
    ''' <summary>
    ''' Starts empty; nothing in these declarations fills it or the control list below.
    ''' </summary>
    Dim _masterListOfControls As New List(Of Handle)
    Dim _allFormControls As New List(Of Control)
    ''' <summary>
    ''' Both flags default to False until set elsewhere.
    ''' </summary>
    Dim bNoData As Boolean
    Dim bReprompt As Boolean

    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string operations on it do not need a null
    ''' check.
    ''' </summary>
    Dim sCssState As String = ""

End Class
End Namespace
