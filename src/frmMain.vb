' Declares the main window's DevExpress bar layout (dock areas, menus, toolbars, quick-search
' editor and status items) and the state fields the form keeps between events. The constructor
' builds every declared control through InitializeComponent before anything else can touch these
' fields. Dispose releases the components container, then hands the rest of the teardown to the
' base form.
Imports BrateNo.Export
Imports DevExpress.XtraPrinting
Imports System.Drawing.Drawing2D
Imports BrateNo.NDRIN
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports System.Collections.Generic
Imports DevExpress.XtraBars
Imports BrateNo.BrateNoExternal
Imports System.Deployment.Application
Imports System.Windows.Forms.Integration
Imports BrateNo

Namespace BrateNo
    Partial Public Class frmMain
        Inherits System.Windows.Forms.Form

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        ''' <summary>
        ''' A DevExpress BarManager docks its bars into these four edge controls, one per side of
        ''' the form.
        ''' </summary>
        Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
        Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
        Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
        Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
        ''' <summary>
        ''' WithEvents lets the form attach handlers to this manager and to each bar item below with
        ''' Handles clauses; until InitializeComponent runs, every one of these fields is Nothing.
        ''' </summary>
        Friend WithEvents bmTools As DevExpress.XtraBars.BarManager
        Friend WithEvents tbMain As DevExpress.XtraBars.Bar
        Friend WithEvents tbStandard As DevExpress.XtraBars.Bar
        ''' <summary>
        ''' Sub-items act as drop-down menus that group the button and check items declared after
        ''' them.
        ''' </summary>
        Friend WithEvents mnuFile As DevExpress.XtraBars.BarSubItem
        Friend WithEvents mnuEdit As DevExpress.XtraBars.BarSubItem
        Friend WithEvents mnuView As DevExpress.XtraBars.BarSubItem
        Friend WithEvents mnuTools As DevExpress.XtraBars.BarSubItem
        Friend WithEvents mnuWindow As DevExpress.XtraBars.BarSubItem
        Friend WithEvents mnuHelp As DevExpress.XtraBars.BarSubItem
        Friend WithEvents tbbDocSearch As DevExpress.XtraBars.BarCheckItem
        ''' <summary>
        ''' A BarMdiChildrenListItem builds its list from the MDI child windows open at the time it
        ''' is expanded, so it needs no upkeep here.
        ''' </summary>
        Friend WithEvents tbbMDIList As DevExpress.XtraBars.BarMdiChildrenListItem
        Friend WithEvents tbbContents As DevExpress.XtraBars.BarButtonItem
        Friend WithEvents tbbOnlineSupport As DevExpress.XtraBars.BarButtonItem
        Friend WithEvents mnuFileNew As DevExpress.XtraBars.BarSubItem
        Friend WithEvents tbbNewDoc As DevExpress.XtraBars.BarButtonItem
        Friend WithEvents tbbNewReceipt As DevExpress.XtraBars.BarButtonItem
        Friend WithEvents tbbExit As DevExpress.XtraBars.BarButtonItem
        Friend WithEvents tbbAbout As DevExpress.XtraBars.BarButtonItem
        Friend WithEvents tbbExport As DevExpress.XtraBars.BarButtonItem
        Friend WithEvents BarSubItem9 As DevExpress.XtraBars.BarSubItem
        Friend WithEvents tbbViewWelcome As DevExpress.XtraBars.BarButtonItem
        Friend WithEvents tbbViewReceipts As DevExpress.XtraBars.BarButtonItem
        Friend WithEvents tbbViewDocuments As DevExpress.XtraBars.BarButtonItem
        Friend WithEvents tbbViewCustomers As DevExpress.XtraBars.BarButtonItem
        Friend WithEvents mnuToolsManage As DevExpress.XtraBars.BarSubItem
        Friend WithEvents tbbManageDepts As DevExpress.XtraBars.BarButtonItem
        Friend WithEvents tbbManageFeeStructures As DevExpress.XtraBars.BarButtonItem
        Friend WithEvents tbbManageInstruments As DevExpress.XtraBars.BarButtonItem
        Friend WithEvents tbbUserManager As DevExpress.XtraBars.BarButtonItem
        Friend WithEvents tbbOptions As DevExpress.XtraBars.BarButtonItem
        ''' <summary>
        ''' A BarEditItem hosts an in-place editor inside a bar; the repository item on the next
        ''' line is the kind of text editor such an item takes.
        ''' </summary>
        Friend WithEvents tbeQuickSearch As DevExpress.XtraBars.BarEditItem
        Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Friend WithEvents tbbQuickSearchButton As DevExpress.XtraBars.BarButtonItem
        Friend WithEvents tbbSaveView As DevExpress.XtraBars.BarButtonItem
        ''' <summary>
        ''' Static items show read-only text and are updated by assigning their Caption.
        ''' </summary>
        Friend WithEvents sbStatus As DevExpress.XtraBars.Bar
        Friend WithEvents siMain As DevExpress.XtraBars.BarStaticItem
        Friend WithEvents BarListItem1 As DevExpress.XtraBars.BarListItem
        Friend WithEvents siUser As DevExpress.XtraBars.BarStaticItem
        Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
        Friend WithEvents siDataSource As DevExpress.XtraBars.BarStaticItem
        Friend WithEvents siDept As DevExpress.XtraBars.BarStaticItem
        Friend WithEvents tbbRestoreGridView As DevExpress.XtraBars.BarButtonItem
        Friend WithEvents tbbManageAccounts As DevExpress.XtraBars.BarButtonItem
        Friend WithEvents tbbDatabaseServer As DevExpress.XtraBars.BarButtonItem
        Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
        Friend WithEvents blLabels As DevExpress.XtraBars.BarListItem
        Friend WithEvents popLabels As DevExpress.XtraBars.PopupMenu
        Friend WithEvents tbbLabelDesigner As DevExpress.XtraBars.BarButtonItem
        Friend WithEvents tbbReturnDocs As DevExpress.XtraBars.BarButtonItem
        Friend WithEvents tbbManageCitySub As DevExpress.XtraBars.BarButtonItem

        ''' <summary>
        ''' These fields start at their default values (False or Nothing) when the form is created;
        ''' none is set in the constructor.
        ''' </summary>
        Private bLoggedIn As Boolean
        Friend fStart As frmStartPage
        Private mStartPageVisible As Boolean
        Friend fSplash As frmSplash
        ''' <summary>
        ''' A Visual Basic Collection is indexed from 1, not 0, and it stays Nothing until something
        ''' assigns it.
        ''' </summary>
        Private mLabels As Collection
        Private bSubdivisionOnlyMode As Boolean
        Private _govLotsForm As frmGovernmentLotLookup
        Private sPayOrderInst As String

        ''' <summary>
        ''' MyBase.New must come before InitializeComponent so the form exists before its child
        ''' controls are created and added to it.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            InitializeComponent()
        End Sub

        'Form overrides dispose to clean up the component list.
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' The disposing flag is True only on an explicit Dispose call; managed components are
            ' released only in that case, not during finalization.
            If disposing Then
                ' The container can be Nothing if no components were ever added to it, so it is
                ' checked before use.
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            ' This always runs, whichever branch was taken, so the base form can release its
            ' window handle and its child controls.
            MyBase.Dispose(disposing)
        End Sub

    End Class
End Namespace
