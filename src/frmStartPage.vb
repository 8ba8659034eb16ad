' Holds the start-page form's construction and disposal, the controls it exposes as WithEvents
' fields, and the private state the form keeps on search criteria, receipt login, grid layouts and
' document view modes. The base Form is built first, then InitializeComponent runs, so whatever it
' sets up is ready before the constructor returns. Disposal releases the components container only
' on an explicit dispose, then hands off to the base form in every case. All fields belong to one
' form instance, so their values persist across calls until the form is disposed.
Imports System.ComponentModel
Imports TD.SandDock
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.Utils.Menu
Imports BrateNo.Functions
Imports MarriageLicenseModule
Imports Infragistics.Win
Imports TD.Eyefinder
Imports TD.Themes
Imports DevExpress.XtraGrid.Views.Grid
Imports AutoTorrensModule
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Columns
Imports System.Data.SqlClient
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Imports DevExpress.XtraPrintingLinks

Namespace BrateNo
Partial Public Class frmStartPage
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Base construction has to come first so the Form exists before InitializeComponent works on
    ''' it. Any set-up that uses the controls belongs after InitializeComponent, because a
    ''' WithEvents field reads as Nothing until something assigns it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only when Dispose is called explicitly. When it is False the call
        ' comes from finalization, where other managed objects may already be finalized, so
        ' components is left untouched.
        If disposing Then
            ' The check lets disposal proceed even when components was never assigned; calling
            ' Dispose on Nothing would throw a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whatever the value of disposing, so the base form always gets to release its window
        ' handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Friend gives code anywhere in the same assembly access to these controls. WithEvents lets
    ''' methods bind to their events with Handles clauses, and assigning a new object to such a
    ''' field detaches those handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents cmView As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTodaysDocs As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTodaysReceipts As System.Windows.Forms.MenuItem
    Friend WithEvents HeaderControl2 As TD.Eyefinder.HeaderControl
    Friend WithEvents HeaderControl1 As TD.Eyefinder.HeaderControl
    Friend WithEvents HeaderControl4 As TD.Eyefinder.HeaderControl
    Friend WithEvents HeaderControl5 As TD.Eyefinder.HeaderControl
    Friend WithEvents navBar As TD.Eyefinder.NavigationBar
    Friend WithEvents linkAddReceipt As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlReceipts As System.Windows.Forms.Panel
    Friend WithEvents pnlDocuments As System.Windows.Forms.Panel
    Friend WithEvents pnlWelcome As System.Windows.Forms.Panel
    Friend WithEvents HeaderControl3 As TD.Eyefinder.HeaderControl
    Friend WithEvents navDocuments As TD.Eyefinder.NavigationPane
    Friend WithEvents navReceipts As TD.Eyefinder.NavigationPane
    Friend WithEvents navWelcome As TD.Eyefinder.NavigationPane
    Friend WithEvents linkPOA As System.Windows.Forms.LinkLabel
    Friend WithEvents HeaderControl9 As TD.Eyefinder.HeaderControl
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents HeaderControl10 As TD.Eyefinder.HeaderControl
    Friend WithEvents lblDepartment As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optTodaysDocs As System.Windows.Forms.RadioButton
    Friend WithEvents optThisWeeksDocs As System.Windows.Forms.RadioButton
    Friend WithEvents optSearchResults As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents gbRuralLegal As System.Windows.Forms.GroupBox
    Friend WithEvents lglGrid As BrateNo.ctlLegalGrid

    Friend WithEvents headDocs As TD.Eyefinder.HeaderControl
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox

    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox

    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents hpMain As System.Windows.Forms.HelpProvider
    Friend WithEvents optThisMonthsDocs As System.Windows.Forms.RadioButton
    Friend WithEvents linkChangeUser As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlNavbar As System.Windows.Forms.Panel
    Friend WithEvents optThisWeeksReceipts As System.Windows.Forms.RadioButton
    Friend WithEvents optTodaysReceipts As System.Windows.Forms.RadioButton
    Friend WithEvents headReceipts As TD.Eyefinder.HeaderControl
    Friend WithEvents linkChangeDept As System.Windows.Forms.LinkLabel
    Friend WithEvents linkRefund As System.Windows.Forms.LinkLabel
    Friend WithEvents linkFindDocs As System.Windows.Forms.LinkLabel
    Friend WithEvents linkCollapseAll As System.Windows.Forms.LinkLabel
    Friend WithEvents linkExpandAllParties As System.Windows.Forms.LinkLabel
    Friend WithEvents chkMyDocs As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents imlLarge As System.Windows.Forms.ImageList
    Friend WithEvents pnlReceiptLogin As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel18 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnReceiptLogin As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtPassword As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents linkWelcomeFNRReport As System.Windows.Forms.LinkLabel
    Friend WithEvents linkWelcomeReturnDocs As System.Windows.Forms.LinkLabel
    Friend WithEvents linkWelcomeFindDocs As System.Windows.Forms.LinkLabel
    Friend WithEvents linkCollapseReceipts As System.Windows.Forms.LinkLabel
    Friend WithEvents linkExpandReceipts As System.Windows.Forms.LinkLabel
    Friend WithEvents lblReceiptInfo As System.Windows.Forms.Label
    Friend WithEvents pnlReceiptInfoBar As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cboDocFilterDept As System.Windows.Forms.ComboBox
    Friend WithEvents webWelcome As System.Windows.Forms.WebBrowser
    Friend WithEvents tmrNewsUpdate As System.Windows.Forms.Timer
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents dtReceiptTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnLoadReceiptRange As System.Windows.Forms.Button
    Friend WithEvents btnReport As System.Windows.Forms.Button
    Friend WithEvents pnlWorkflow As System.Windows.Forms.Panel
    Friend WithEvents headWorkflow As TD.Eyefinder.HeaderControl
    Friend WithEvents navWorkflow As TD.Eyefinder.NavigationPane
    Friend WithEvents gridWorkflow As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvWorkflow As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents HeaderControl7 As TD.Eyefinder.HeaderControl
    Friend WithEvents HeaderControl8 As TD.Eyefinder.HeaderControl
    Friend WithEvents tvwWorkflowTasks As System.Windows.Forms.TreeView
    Friend WithEvents gvMain As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents linkCheckOut As System.Windows.Forms.LinkLabel
    Friend WithEvents linkCheckIn As System.Windows.Forms.LinkLabel
    Friend WithEvents btnRefreshWorkflow As System.Windows.Forms.Button
    Friend WithEvents cmWorkflowView As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsbWorkflowOpenView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbWorkflowSetDefaultView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents linkCheckInAll As System.Windows.Forms.LinkLabel
    Friend WithEvents txtReceiptNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnRecQuickSearch As System.Windows.Forms.Button
    Friend WithEvents radReceiptNumber As System.Windows.Forms.RadioButton
    Friend WithEvents splitDocs As System.Windows.Forms.SplitContainer
    Friend WithEvents SearchPanel As Ascend.Windows.Forms.GradientPanel
    Friend WithEvents txtLegalNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtAssessorNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblAssessorNumber As System.Windows.Forms.Label
    Friend WithEvents grpAdditionalFields As System.Windows.Forms.GroupBox
    Friend WithEvents lblCustom3 As System.Windows.Forms.Label
    Friend WithEvents txtCustom3 As System.Windows.Forms.TextBox
    Friend WithEvents lblCustom2 As System.Windows.Forms.Label
    Friend WithEvents txtCustom2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCustom1 As System.Windows.Forms.Label
    Friend WithEvents txtCustom1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkPartiesFullTextSearch As System.Windows.Forms.CheckBox
    Friend WithEvents pnlSearchBar As System.Windows.Forms.Panel
    Friend WithEvents imlExpand As System.Windows.Forms.ImageList

#Region "Properties"


    ''' <summary>
    ''' Dim at class level makes these fields Private. Because they are Strings they start as
    ''' Nothing rather than empty, so any code that reads them before they are set must allow for
    ''' Nothing.
    ''' </summary>
    Dim sCriteriaString As String
    Dim sTractCriteria As String
    ''' <summary>
    ''' Starts as False until it is assigned.
    ''' </summary>
    Dim bTIEnable As Boolean



    ''' <summary>
    ''' Friend, so it can be read or set from elsewhere in the assembly. A Date field starts as
    ''' Date.MinValue until it is assigned, and code comparing against it should expect that value
    ''' before any receipt login has been recorded.
    ''' </summary>
    Friend dtLastReceiptLogin As Date
    ''' <summary>
    ''' Starts as 0 until it is assigned, so 0 cannot be told apart from a drawer that was never
    ''' set.
    ''' </summary>
    Friend iCashDrawerID As Integer


    ''' <summary>
    ''' Starts as Nothing, so code that reads it before any assignment has to check for Nothing.
    ''' </summary>
    Dim pLastPane As TD.Eyefinder.NavigationPane


#End Region


#Region "Methods"

    ''' <summary>
    ''' Both tables are Nothing until a DataTable is assigned, so reading their rows or columns
    ''' first would throw.
    ''' </summary>
    Dim dtMessages As DataTable
    Dim dtDocsTemplate As DataTable
    ''' <summary>
    ''' A Visual Basic Collection indexes from 1, not 0, and can also look items up by string key.
    ''' It is Nothing until it is created with New.
    ''' </summary>
    Dim colSearchDocs As Microsoft.VisualBasic.Collection

    ''' <summary>
    ''' Times a search; a list shown without a search stops it unstarted. Elapsed keeps adding up
    ''' across Start and Stop pairs unless Reset or Restart is called.
    ''' </summary>
    Dim sw As New Diagnostics.Stopwatch

    ''' <summary>
    ''' The single As String clause applies to all three names, so each one is a separate String
    ''' field that starts as Nothing.
    ''' </summary>
    Dim sGridLayoutTRS, sGridLayoutCity, sGridLayoutParty As String

#End Region


    ''' <summary>
    ''' An enum field starts at the value 0, which is whichever DocGridViewEnum member has the value
    ''' 0, until it is assigned.
    ''' </summary>
    Dim mCurrentDocGridView As DocGridViewEnum
    ''' <summary>
    ''' One As Boolean clause covers both names. Every Boolean field declared here starts as False,
    ''' so any mode these flags switch on is off when the form is created.
    ''' </summary>
    Dim bUseSTR, bPartyFullText As Boolean
    ''' <summary>
    ''' Starts as False, so the receipt grid counts as not valid until code sets this flag to True.
    ''' </summary>
    Dim bReceiptGridValid As Boolean
    ''' <summary>
    ''' Both flags start as False. Nothing in this declaration stops them from being True at the
    ''' same time.
    ''' </summary>
    Dim bMetesMode, bSubdivisionOnlyMode As Boolean


End Class
End Namespace
