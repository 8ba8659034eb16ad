Namespace BrateNo
Partial Class frmDocument
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager()
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.mnuDocument = New DevExpress.XtraBars.BarSubItem()
        Me.tbbSave = New DevExpress.XtraBars.BarButtonItem()
        Me.tbbSaveAndNew = New DevExpress.XtraBars.BarButtonItem()
        Me.tbbSaveAndNext = New DevExpress.XtraBars.BarButtonItem()
        Me.tbbCancel = New DevExpress.XtraBars.BarButtonItem()
        Me.tbbUnlock = New DevExpress.XtraBars.BarButtonItem()
        Me.tbbChangeDepartment = New DevExpress.XtraBars.BarButtonItem()
        Me.tbbCopyFields = New DevExpress.XtraBars.BarButtonItem()
        Me.tbbDeleteDoc = New DevExpress.XtraBars.BarButtonItem()
        Me.tbbViewDetails = New DevExpress.XtraBars.BarButtonItem()
        Me.tbbScanMenu = New DevExpress.XtraBars.BarButtonItem()
        Me.tbbPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.tbbEmail = New DevExpress.XtraBars.BarButtonItem()
        Me.tbbLabels = New DevExpress.XtraBars.BarButtonItem()
        Me.blLabels = New DevExpress.XtraBars.BarListItem()
        Me.tbbScan = New DevExpress.XtraBars.BarButtonItem()
        Me.tbbThumbnails = New DevExpress.XtraBars.BarButtonItem()
        Me.tbbShowAnnotations = New DevExpress.XtraBars.BarButtonItem()
        Me.tbbNavFirst = New DevExpress.XtraBars.BarButtonItem()
        Me.tbbNavPrev = New DevExpress.XtraBars.BarButtonItem()
        Me.cboNavType = New DevExpress.XtraBars.BarEditItem()
        Me.tbbNavNext = New DevExpress.XtraBars.BarButtonItem()
        Me.tbbNavLast = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuDirectIndexing = New DevExpress.XtraBars.BarSubItem()
        Me.tbbDIIncrementDocNum = New DevExpress.XtraBars.BarButtonItem()
        Me.tbbDIRememberRecDate = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuReports = New DevExpress.XtraBars.BarSubItem()
        Me.tbbPT55Report = New DevExpress.XtraBars.BarButtonItem()
        Me.popLabels = New DevExpress.XtraBars.PopupMenu()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.splitMain = New System.Windows.Forms.SplitContainer()
        Me.tabSections = New DevExpress.XtraTab.XtraTabControl()
        Me.docMain = New TD.Eyefinder.DocumentPresentation()
        Me.splitImaging = New System.Windows.Forms.SplitContainer()
        Me.imgMain = New Atalasoft.Annotate.UI.AnnotateViewer()
        Me.ImageTypeHeader = New PureComponents.EntrySet.Controls.Header()
        Me.tsImaging = New System.Windows.Forms.ToolStrip()
        Me.pnlThumbs = New System.Windows.Forms.Panel()
        Me.tvThumbs = New Atalasoft.Imaging.WinControls.ThumbnailView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnMoveImageUp = New DevExpress.XtraEditors.SimpleButton()
        Me.btnMoveImageDown = New DevExpress.XtraEditors.SimpleButton()
        Me.selRect = New Atalasoft.Imaging.WinControls.RectangleSelection()
        Me.tsbPreviousImage = New System.Windows.Forms.ToolStripButton()
        Me.tstCurrentImage = New System.Windows.Forms.ToolStripTextBox()
        Me.tsbNextImage = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tscZoom = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbHand = New System.Windows.Forms.ToolStripButton()
        Me.tsbRubberband = New System.Windows.Forms.ToolStripButton()
        Me.tsbSelect = New System.Windows.Forms.ToolStripButton()
        Me.tsbRedact = New System.Windows.Forms.ToolStripButton()
        Me.tsbTextAnn = New System.Windows.Forms.ToolStripButton()
        Me.tsbCopySelection = New System.Windows.Forms.ToolStripButton()
        Me.tsbCopyText = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbRotateRight = New System.Windows.Forms.ToolStripButton()
        Me.tsbRotateLeft = New System.Windows.Forms.ToolStripButton()
        Me.tsbDeskew = New System.Windows.Forms.ToolStripButton()
        Me.tsbDespeckle = New System.Windows.Forms.ToolStripButton()
        Me.tsbRemoveBorders = New System.Windows.Forms.ToolStripButton()
        Me.cmThumbs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tbbThumbInsertBefore = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbbThumbInsertAfter = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbbThumbReplace = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbbThumbDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbbThumbSetType = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmImage = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miImagePopPageWidth = New System.Windows.Forms.ToolStripMenuItem()
        Me.miImagePopWholePage = New System.Windows.Forms.ToolStripMenuItem()
        Me.miImagePopZoom100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.miImagePopZoom75 = New System.Windows.Forms.ToolStripMenuItem()
        Me.miImagePopZoom50 = New System.Windows.Forms.ToolStripMenuItem()
        Me.miImagePopZoom25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.miImagePopRotateRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.miImagePopRotateLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.miImagePopRotate180 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.miImagePopDeskew = New System.Windows.Forms.ToolStripMenuItem()
        Me.miImagePopDespeckle = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.miImagePopInsertBefore = New System.Windows.Forms.ToolStripMenuItem()
        Me.miImagePopInsertAfter = New System.Windows.Forms.ToolStripMenuItem()
        Me.miImagePopReplace = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.miImagePopDeleteImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.miImagePopSetType = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmRelatedDocs = New System.Windows.Forms.ContextMenu()
        Me.miRelatedOpen = New System.Windows.Forms.MenuItem()
        Me.miRelatedNew = New System.Windows.Forms.MenuItem()
        Me.miRelatedDelete = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.miRelatedFullRelease = New System.Windows.Forms.MenuItem()
        Me.miRelatedPartialRelease = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.cmTextAnnotation = New System.Windows.Forms.ContextMenu()
        Me.mnuTADelete = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.mnuTAInsert = New System.Windows.Forms.MenuItem()
        Me.mnuTAInsertDocNum = New System.Windows.Forms.MenuItem()
        Me.mnuTAInsertReleasedBy = New System.Windows.Forms.MenuItem()
        Me.imlMisc = New System.Windows.Forms.ImageList(Me.components)
        Me.imlHighColor = New System.Windows.Forms.ImageList(Me.components)
        Me.hpMain = New System.Windows.Forms.HelpProvider()
        Me.tabMain = New DevExpress.XtraTab.XtraTabPage()
        Me.tabLegal = New DevExpress.XtraTab.XtraTabPage()
        Me.tabRelating = New DevExpress.XtraTab.XtraTabPage()
        Me.tabFees = New DevExpress.XtraTab.XtraTabPage()
        Me.tabExtended = New DevExpress.XtraTab.XtraTabPage()
        Me.tabAssessors = New DevExpress.XtraTab.XtraTabPage()
        Me.tabCollateral = New DevExpress.XtraTab.XtraTabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboInstrument = New System.Windows.Forms.ComboBox()
        Me.btnMoreInstruments = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDocID = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBook = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPage = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dtRecordDate = New DevExpress.XtraEditors.DateEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtRecordTime = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPages = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dtDocDate = New DevExpress.XtraEditors.DateEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtConsideration = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtFileNumber = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtReleasedBy = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtClasses = New System.Windows.Forms.TextBox()
        Me.btnMoreClasses = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtReceivedFrom = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtDateReturned = New DevExpress.XtraEditors.TextEdit()
        Me.txtDateValidated = New DevExpress.XtraEditors.TextEdit()
        Me.pleGrantors = New BrateNo.PartyListEdit()
        Me.pleGrantees = New BrateNo.PartyListEdit()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.cboCity = New System.Windows.Forms.ComboBox()
        Me.lblSubdivision = New System.Windows.Forms.Label()
        Me.cboSubdiv = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtLot = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtLotEnd = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtBlock = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtLegal = New System.Windows.Forms.TextBox()
        Me.lblTRS1 = New System.Windows.Forms.Label()
        Me.txtTwp = New System.Windows.Forms.TextBox()
        Me.lblTRS2 = New System.Windows.Forms.Label()
        Me.txtRge = New System.Windows.Forms.TextBox()
        Me.lblTRS3 = New System.Windows.Forms.Label()
        Me.txtSec = New System.Windows.Forms.TextBox()
        Me.lblCustom1 = New System.Windows.Forms.Label()
        Me.txtCustom1 = New System.Windows.Forms.TextBox()
        Me.lblCustom2 = New System.Windows.Forms.Label()
        Me.txtCustom2 = New System.Windows.Forms.TextBox()
        Me.lblCustom3 = New System.Windows.Forms.Label()
        Me.txtCustom3 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtLegalNotes = New System.Windows.Forms.TextBox()
        Me.lglGrid = New ctlLegalGrid()
        Me.chkHoldLegals = New System.Windows.Forms.CheckBox()
        Me.btnLegalNew = New DevExpress.XtraEditors.SimpleButton()
        Me.btnLegalAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.btnLegalEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.btnLegalCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnLegalDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.btnLegalMoveUp = New DevExpress.XtraEditors.SimpleButton()
        Me.btnLegalMoveDown = New DevExpress.XtraEditors.SimpleButton()
        Me.txtSelectedLegal = New DevExpress.XtraEditors.ButtonEdit()
        Me.lvwLegals = New System.Windows.Forms.ListView()
        Me.chCity = New System.Windows.Forms.ColumnHeader()
        Me.chSub = New System.Windows.Forms.ColumnHeader()
        Me.chLot = New System.Windows.Forms.ColumnHeader()
        Me.chBlock = New System.Windows.Forms.ColumnHeader()
        Me.chTwp = New System.Windows.Forms.ColumnHeader()
        Me.chRge = New System.Windows.Forms.ColumnHeader()
        Me.chSec = New System.Windows.Forms.ColumnHeader()
        Me.chLegal = New System.Windows.Forms.ColumnHeader()
        Me.chCustom1 = New System.Windows.Forms.ColumnHeader()
        Me.chCustom2 = New System.Windows.Forms.ColumnHeader()
        Me.chCustom3 = New System.Windows.Forms.ColumnHeader()
        Me.chNotes = New System.Windows.Forms.ColumnHeader()
        Me.chSort = New System.Windows.Forms.ColumnHeader()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lvwRelateTo = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.btnRelatedNew = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRelatedDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRelatedMoveUp = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRelatedMoveDown = New DevExpress.XtraEditors.SimpleButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lvwRelateFrom = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblReturnTo = New System.Windows.Forms.Label()
        Me.btnEditReturnTo = New System.Windows.Forms.Button()
        Me.lvwFees = New System.Windows.Forms.ListView()
        Me.Item = New System.Windows.Forms.ColumnHeader()
        Me.Fee = New System.Windows.Forms.ColumnHeader()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblTotalFees = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblAmountPaid = New System.Windows.Forms.Label()
        Me.linkViewReceipt = New System.Windows.Forms.LinkLabel()
        Me.gcFields = New DevExpress.XtraGrid.GridControl()
        Me.gvFields = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.gcolFieldID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gcolFieldName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gcolFieldValue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gcolFieldType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.riText = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.riCheck = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.riDate = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.riCombo = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtAssessorFrom = New DevExpress.XtraEditors.TextEdit()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtAssessorTo = New DevExpress.XtraEditors.TextEdit()
        Me.btnAddAssessor = New System.Windows.Forms.Button()
        Me.btnDeleteAssessor = New System.Windows.Forms.Button()
        Me.lvwAssessors = New System.Windows.Forms.ListView()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.linkSelectAllAssessors = New System.Windows.Forms.LinkLabel()
        Me.linkSelectNoneAssessors = New System.Windows.Forms.LinkLabel()
        Me.lblAssessorCount = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtCollateralYear = New DevExpress.XtraEditors.TextEdit()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtCollateralMake = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtCollateralVIN = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtCollateralNotes = New System.Windows.Forms.TextBox()
        Me.btnAddCollateral = New System.Windows.Forms.Button()
        Me.btnEditCollateral = New System.Windows.Forms.Button()
        Me.btnDeleteCollateral = New System.Windows.Forms.Button()
        Me.lvwCollateral = New System.Windows.Forms.ListView()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader()
        Me.linkSelectAllCollateral = New System.Windows.Forms.LinkLabel()
        Me.linkClearCollateral = New System.Windows.Forms.LinkLabel()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popLabels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabSections, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSections.SuspendLayout()
        Me.docMain.SuspendLayout()
        Me.pnlThumbs.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.tabLegal.SuspendLayout()
        Me.tabRelating.SuspendLayout()
        Me.tabFees.SuspendLayout()
        Me.tabExtended.SuspendLayout()
        Me.tabAssessors.SuspendLayout()
        Me.tabCollateral.SuspendLayout()
        Me.lvwLegals.SuspendLayout()
        Me.lvwRelateTo.SuspendLayout()
        Me.lvwRelateFrom.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.lvwFees.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.lvwAssessors.SuspendLayout()
        Me.lvwCollateral.SuspendLayout()
        Me.tsImaging.SuspendLayout()
        Me.cmThumbs.SuspendLayout()
        Me.cmImage.SuspendLayout()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Form = Me
        Me.BarManager1.MainMenu = Me.Bar1
        Me.BarManager1.MaxItemId = 28
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar2})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.mnuDocument, Me.tbbSave, Me.tbbSaveAndNew, Me.tbbSaveAndNext, Me.tbbCancel, Me.tbbUnlock, Me.tbbChangeDepartment, Me.tbbCopyFields, Me.tbbDeleteDoc, Me.tbbViewDetails, Me.tbbScanMenu, Me.tbbPrint, Me.tbbEmail, Me.tbbLabels, Me.blLabels, Me.tbbScan, Me.tbbThumbnails, Me.tbbShowAnnotations, Me.tbbNavFirst, Me.tbbNavPrev, Me.cboNavType, Me.tbbNavNext, Me.tbbNavLast, Me.mnuDirectIndexing, Me.tbbDIIncrementDocNum, Me.tbbDIRememberRecDate, Me.mnuReports, Me.tbbPT55Report})
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox1, Me.RepositoryItemTextEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "Main Menu"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.Text = "Main Menu"
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuDocument), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuDirectIndexing), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuReports)})
        Me.Bar1.OptionsBar.MultiLine = True
        Me.Bar1.OptionsBar.UseWholeRow = True
        '
        'Bar2
        '
        Me.Bar2.BarName = "Document"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 1
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.Text = "Document"
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tbbUnlock), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbSave), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbSaveAndNew), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbSaveAndNext), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbCancel), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbPrint, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbEmail), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbLabels), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbScan), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbThumbnails, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbShowAnnotations), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbNavFirst, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbNavPrev), New DevExpress.XtraBars.LinkPersistInfo(Me.cboNavType), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbNavNext), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbNavLast)})
        '
        'mnuDocument
        '
        Me.mnuDocument.Caption = "&Document"
        Me.mnuDocument.Id = 0
        Me.mnuDocument.MergeOrder = 500
        Me.mnuDocument.Name = "mnuDocument"
        Me.mnuDocument.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tbbSave), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbSaveAndNew), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbSaveAndNext), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbCancel), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbUnlock, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbChangeDepartment, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbCopyFields), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbDeleteDoc), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbViewDetails, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbScanMenu), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbPrint, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbEmail), New DevExpress.XtraBars.LinkPersistInfo(Me.blLabels)})
        '
        'tbbSave
        '
        Me.tbbSave.Caption = "Save"
        Me.tbbSave.Id = 1
        Me.tbbSave.MergeOrder = 100
        Me.tbbSave.Name = "tbbSave"
        '
        'tbbSaveAndNew
        '
        Me.tbbSaveAndNew.Caption = "Save && New"
        Me.tbbSaveAndNew.Id = 2
        Me.tbbSaveAndNew.MergeOrder = 100
        Me.tbbSaveAndNew.Name = "tbbSaveAndNew"
        '
        'tbbSaveAndNext
        '
        Me.tbbSaveAndNext.Caption = "Save && Next"
        Me.tbbSaveAndNext.Id = 3
        Me.tbbSaveAndNext.MergeOrder = 100
        Me.tbbSaveAndNext.Name = "tbbSaveAndNext"
        '
        'tbbCancel
        '
        Me.tbbCancel.Caption = "Cancel"
        Me.tbbCancel.Id = 4
        Me.tbbCancel.MergeOrder = 100
        Me.tbbCancel.Name = "tbbCancel"
        '
        'tbbUnlock
        '
        Me.tbbUnlock.Caption = "Unlock"
        Me.tbbUnlock.Id = 5
        Me.tbbUnlock.MergeOrder = 100
        Me.tbbUnlock.Name = "tbbUnlock"
        '
        'tbbChangeDepartment
        '
        Me.tbbChangeDepartment.Caption = "Change Department..."
        Me.tbbChangeDepartment.Id = 6
        Me.tbbChangeDepartment.Name = "tbbChangeDepartment"
        '
        'tbbCopyFields
        '
        Me.tbbCopyFields.Caption = "Copy Fields..."
        Me.tbbCopyFields.Id = 7
        Me.tbbCopyFields.Name = "tbbCopyFields"
        '
        'tbbDeleteDoc
        '
        Me.tbbDeleteDoc.Caption = "Delete Document"
        Me.tbbDeleteDoc.Id = 8
        Me.tbbDeleteDoc.Name = "tbbDeleteDoc"
        '
        'tbbViewDetails
        '
        Me.tbbViewDetails.Caption = "View Details..."
        Me.tbbViewDetails.Id = 9
        Me.tbbViewDetails.Name = "tbbViewDetails"
        '
        'tbbScanMenu
        '
        Me.tbbScanMenu.Caption = "Scan..."
        Me.tbbScanMenu.Id = 10
        Me.tbbScanMenu.Name = "tbbScanMenu"
        '
        'tbbPrint
        '
        Me.tbbPrint.Caption = "Print"
        Me.tbbPrint.Id = 11
        Me.tbbPrint.MergeOrder = 100
        Me.tbbPrint.Name = "tbbPrint"
        '
        'tbbEmail
        '
        Me.tbbEmail.Caption = "E-mail"
        Me.tbbEmail.Id = 12
        Me.tbbEmail.MergeOrder = 100
        Me.tbbEmail.Name = "tbbEmail"
        '
        'tbbLabels
        '
        Me.tbbLabels.Caption = "Labels"
        Me.tbbLabels.Id = 13
        Me.tbbLabels.MergeOrder = 100
        Me.tbbLabels.Name = "tbbLabels"
        '
        'blLabels
        '
        Me.blLabels.Caption = "Print Label"
        Me.blLabels.Id = 14
        Me.blLabels.Name = "blLabels"
        '
        'tbbScan
        '
        Me.tbbScan.Caption = "Scan"
        Me.tbbScan.Id = 15
        Me.tbbScan.MergeOrder = 100
        Me.tbbScan.Name = "tbbScan"
        '
        'tbbThumbnails
        '
        Me.tbbThumbnails.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.tbbThumbnails.Caption = "Thumbnails"
        Me.tbbThumbnails.Down = True
        Me.tbbThumbnails.Id = 16
        Me.tbbThumbnails.MergeOrder = 100
        Me.tbbThumbnails.Name = "tbbThumbnails"
        '
        'tbbShowAnnotations
        '
        Me.tbbShowAnnotations.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.tbbShowAnnotations.Caption = "Annotations"
        Me.tbbShowAnnotations.Down = True
        Me.tbbShowAnnotations.Id = 17
        Me.tbbShowAnnotations.MergeOrder = 100
        Me.tbbShowAnnotations.Name = "tbbShowAnnotations"
        '
        'tbbNavFirst
        '
        Me.tbbNavFirst.Caption = "First"
        Me.tbbNavFirst.Id = 18
        Me.tbbNavFirst.MergeOrder = 100
        Me.tbbNavFirst.Name = "tbbNavFirst"
        '
        'tbbNavPrev
        '
        Me.tbbNavPrev.Caption = "Previous"
        Me.tbbNavPrev.Id = 19
        Me.tbbNavPrev.MergeOrder = 100
        Me.tbbNavPrev.Name = "tbbNavPrev"
        '
        'cboNavType
        '
        Me.cboNavType.Caption = "Navigate"
        Me.cboNavType.Edit = Me.RepositoryItemComboBox1
        Me.cboNavType.EditValue = "All Dept Docs"
        Me.cboNavType.Id = 20
        Me.cboNavType.MergeOrder = 100
        Me.cboNavType.Name = "cboNavType"
        Me.cboNavType.Width = 100
        '
        'tbbNavNext
        '
        Me.tbbNavNext.Caption = "Next"
        Me.tbbNavNext.Id = 21
        Me.tbbNavNext.MergeOrder = 100
        Me.tbbNavNext.Name = "tbbNavNext"
        '
        'tbbNavLast
        '
        Me.tbbNavLast.Caption = "Last"
        Me.tbbNavLast.Id = 22
        Me.tbbNavLast.MergeOrder = 100
        Me.tbbNavLast.Name = "tbbNavLast"
        '
        'mnuDirectIndexing
        '
        Me.mnuDirectIndexing.Caption = "Direct &Indexing"
        Me.mnuDirectIndexing.Id = 23
        Me.mnuDirectIndexing.MergeOrder = 500
        Me.mnuDirectIndexing.Name = "mnuDirectIndexing"
        Me.mnuDirectIndexing.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tbbDIIncrementDocNum), New DevExpress.XtraBars.LinkPersistInfo(Me.tbbDIRememberRecDate)})
        '
        'tbbDIIncrementDocNum
        '
        Me.tbbDIIncrementDocNum.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.tbbDIIncrementDocNum.Caption = "Increment Document Number"
        Me.tbbDIIncrementDocNum.Id = 24
        Me.tbbDIIncrementDocNum.Name = "tbbDIIncrementDocNum"
        '
        'tbbDIRememberRecDate
        '
        Me.tbbDIRememberRecDate.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.tbbDIRememberRecDate.Caption = "Remember Record Date"
        Me.tbbDIRememberRecDate.Id = 25
        Me.tbbDIRememberRecDate.Name = "tbbDIRememberRecDate"
        '
        'mnuReports
        '
        Me.mnuReports.Caption = "&Reports"
        Me.mnuReports.Id = 26
        Me.mnuReports.MergeOrder = 500
        Me.mnuReports.Name = "mnuReports"
        Me.mnuReports.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tbbPT55Report)})
        '
        'tbbPT55Report
        '
        Me.tbbPT55Report.Caption = "PT-55 Report..."
        Me.tbbPT55Report.Id = 27
        Me.tbbPT55Report.Name = "tbbPT55Report"
        '
        'popLabels
        '
        Me.popLabels.Manager = Me.BarManager1
        Me.popLabels.Name = "popLabels"
        Me.popLabels.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.blLabels)})
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        Me.RepositoryItemComboBox1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"All Dept Docs", "Grid Docs"})
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'splitMain
        '
        Me.splitMain.Panel1.Controls.Add(Me.tabSections)
        Me.splitMain.Panel2.Controls.Add(Me.docMain)
        Me.splitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitMain.Location = New System.Drawing.Point(0, 51)
        Me.splitMain.Name = "splitMain"
        Me.splitMain.Size = New System.Drawing.Size(1000, 649)
        Me.splitMain.SplitterDistance = 520
        Me.splitMain.TabIndex = 0
        '
        'tabSections
        '
        Me.tabSections.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabMain, Me.tabLegal, Me.tabRelating, Me.tabFees, Me.tabExtended, Me.tabAssessors, Me.tabCollateral})
        Me.tabSections.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabSections.Location = New System.Drawing.Point(0, 0)
        Me.tabSections.Name = "tabSections"
        Me.tabSections.SelectedTabPage = Me.tabMain
        Me.tabSections.Size = New System.Drawing.Size(520, 649)
        Me.tabSections.TabIndex = 0
        '
        'docMain
        '
        Me.docMain.Controls.Add(Me.splitImaging)
        Me.docMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.docMain.Location = New System.Drawing.Point(0, 0)
        Me.docMain.Name = "docMain"
        Me.docMain.Size = New System.Drawing.Size(476, 649)
        Me.docMain.TabIndex = 0
        '
        'splitImaging
        '
        Me.splitImaging.Panel1.Controls.Add(Me.imgMain)
        Me.splitImaging.Panel1.Controls.Add(Me.ImageTypeHeader)
        Me.splitImaging.Panel1.Controls.Add(Me.tsImaging)
        Me.splitImaging.Panel2.Controls.Add(Me.pnlThumbs)
        Me.splitImaging.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitImaging.Location = New System.Drawing.Point(0, 0)
        Me.splitImaging.Name = "splitImaging"
        Me.splitImaging.Size = New System.Drawing.Size(476, 649)
        Me.splitImaging.SplitterDistance = 356
        Me.splitImaging.TabIndex = 0
        '
        'imgMain
        '
        Me.imgMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.imgMain.Location = New System.Drawing.Point(0, 50)
        Me.imgMain.Name = "imgMain"
        Me.imgMain.Size = New System.Drawing.Size(356, 599)
        Me.imgMain.TabIndex = 0
        '
        'ImageTypeHeader
        '
        Me.ImageTypeHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.ImageTypeHeader.Location = New System.Drawing.Point(0, 25)
        Me.ImageTypeHeader.Name = "ImageTypeHeader"
        Me.ImageTypeHeader.Size = New System.Drawing.Size(356, 25)
        Me.ImageTypeHeader.TabIndex = 1
        Me.ImageTypeHeader.Text = ""
        Me.ImageTypeHeader.Visible = False
        '
        'tsImaging
        '
        Me.tsImaging.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbPreviousImage, Me.tstCurrentImage, Me.tsbNextImage, Me.ToolStripSeparator1, Me.tscZoom, Me.ToolStripSeparator2, Me.tsbHand, Me.tsbRubberband, Me.tsbSelect, Me.tsbRedact, Me.tsbTextAnn, Me.tsbCopySelection, Me.tsbCopyText, Me.ToolStripSeparator3, Me.tsbRotateRight, Me.tsbRotateLeft, Me.tsbDeskew, Me.tsbDespeckle, Me.tsbRemoveBorders})
        Me.tsImaging.Location = New System.Drawing.Point(0, 0)
        Me.tsImaging.Name = "tsImaging"
        Me.tsImaging.Size = New System.Drawing.Size(356, 25)
        Me.tsImaging.TabIndex = 2
        '
        'pnlThumbs
        '
        Me.pnlThumbs.Controls.Add(Me.tvThumbs)
        Me.pnlThumbs.Controls.Add(Me.Panel1)
        Me.pnlThumbs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlThumbs.Location = New System.Drawing.Point(0, 0)
        Me.pnlThumbs.Name = "pnlThumbs"
        Me.pnlThumbs.Size = New System.Drawing.Size(116, 649)
        Me.pnlThumbs.TabIndex = 0
        '
        'tvThumbs
        '
        Me.tvThumbs.ContextMenuStrip = Me.cmThumbs
        Me.tvThumbs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvThumbs.Location = New System.Drawing.Point(0, 0)
        Me.tvThumbs.Name = "tvThumbs"
        Me.tvThumbs.Size = New System.Drawing.Size(116, 619)
        Me.tvThumbs.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnMoveImageUp)
        Me.Panel1.Controls.Add(Me.btnMoveImageDown)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 619)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(116, 30)
        Me.Panel1.TabIndex = 1
        '
        'btnMoveImageUp
        '
        Me.btnMoveImageUp.Location = New System.Drawing.Point(4, 3)
        Me.btnMoveImageUp.Name = "btnMoveImageUp"
        Me.btnMoveImageUp.Size = New System.Drawing.Size(52, 23)
        Me.btnMoveImageUp.TabIndex = 0
        Me.btnMoveImageUp.Text = "Up"
        '
        'btnMoveImageDown
        '
        Me.btnMoveImageDown.Location = New System.Drawing.Point(60, 3)
        Me.btnMoveImageDown.Name = "btnMoveImageDown"
        Me.btnMoveImageDown.Size = New System.Drawing.Size(52, 23)
        Me.btnMoveImageDown.TabIndex = 1
        Me.btnMoveImageDown.Text = "Down"
        '
        'selRect
        '
        '
        'tsbPreviousImage
        '
        Me.tsbPreviousImage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbPreviousImage.Name = "tsbPreviousImage"
        Me.tsbPreviousImage.Text = "<"
        '
        'tstCurrentImage
        '
        Me.tstCurrentImage.Name = "tstCurrentImage"
        Me.tstCurrentImage.Size = New System.Drawing.Size(60, 25)
        '
        'tsbNextImage
        '
        Me.tsbNextImage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbNextImage.Name = "tsbNextImage"
        Me.tsbNextImage.Text = ">"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'tscZoom
        '
        Me.tscZoom.Name = "tscZoom"
        Me.tscZoom.Size = New System.Drawing.Size(90, 25)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'tsbHand
        '
        Me.tsbHand.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbHand.Name = "tsbHand"
        Me.tsbHand.Text = "Pan"
        '
        'tsbRubberband
        '
        Me.tsbRubberband.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbRubberband.Name = "tsbRubberband"
        Me.tsbRubberband.Text = "Zoom"
        '
        'tsbSelect
        '
        Me.tsbSelect.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbSelect.Name = "tsbSelect"
        Me.tsbSelect.Text = "Select"
        '
        'tsbRedact
        '
        Me.tsbRedact.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbRedact.Name = "tsbRedact"
        Me.tsbRedact.Text = "Redact"
        '
        'tsbTextAnn
        '
        Me.tsbTextAnn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbTextAnn.Name = "tsbTextAnn"
        Me.tsbTextAnn.Text = "Text"
        '
        'tsbCopySelection
        '
        Me.tsbCopySelection.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbCopySelection.Name = "tsbCopySelection"
        Me.tsbCopySelection.Text = "Copy"
        '
        'tsbCopyText
        '
        Me.tsbCopyText.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbCopyText.Name = "tsbCopyText"
        Me.tsbCopyText.Text = "Copy Text"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'tsbRotateRight
        '
        Me.tsbRotateRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbRotateRight.Name = "tsbRotateRight"
        Me.tsbRotateRight.Text = "Rotate Right"
        '
        'tsbRotateLeft
        '
        Me.tsbRotateLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbRotateLeft.Name = "tsbRotateLeft"
        Me.tsbRotateLeft.Text = "Rotate Left"
        '
        'tsbDeskew
        '
        Me.tsbDeskew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbDeskew.Name = "tsbDeskew"
        Me.tsbDeskew.Text = "Deskew"
        '
        'tsbDespeckle
        '
        Me.tsbDespeckle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbDespeckle.Name = "tsbDespeckle"
        Me.tsbDespeckle.Text = "Despeckle"
        '
        'tsbRemoveBorders
        '
        Me.tsbRemoveBorders.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbRemoveBorders.Name = "tsbRemoveBorders"
        Me.tsbRemoveBorders.Text = "Remove Borders"
        '
        'cmThumbs
        '
        Me.cmThumbs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbbThumbInsertBefore, Me.tbbThumbInsertAfter, Me.tbbThumbReplace, Me.ToolStripMenuItem1, Me.tbbThumbDelete, Me.ToolStripSeparator4, Me.tbbThumbSetType})
        Me.cmThumbs.Name = "cmThumbs"
        '
        'tbbThumbInsertBefore
        '
        Me.tbbThumbInsertBefore.Name = "tbbThumbInsertBefore"
        Me.tbbThumbInsertBefore.Text = "Scan Insert Before"
        '
        'tbbThumbInsertAfter
        '
        Me.tbbThumbInsertAfter.Name = "tbbThumbInsertAfter"
        Me.tbbThumbInsertAfter.Text = "Scan Insert After"
        '
        'tbbThumbReplace
        '
        Me.tbbThumbReplace.Name = "tbbThumbReplace"
        Me.tbbThumbReplace.Text = "Scan Replace"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        '
        'tbbThumbDelete
        '
        Me.tbbThumbDelete.Name = "tbbThumbDelete"
        Me.tbbThumbDelete.Text = "Delete Image"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'tbbThumbSetType
        '
        Me.tbbThumbSetType.Name = "tbbThumbSetType"
        Me.tbbThumbSetType.Text = "Image Type"
        '
        'cmImage
        '
        Me.cmImage.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miImagePopPageWidth, Me.miImagePopWholePage, Me.miImagePopZoom100, Me.miImagePopZoom75, Me.miImagePopZoom50, Me.miImagePopZoom25, Me.ToolStripMenuItem2, Me.miImagePopRotateRight, Me.miImagePopRotateLeft, Me.miImagePopRotate180, Me.ToolStripMenuItem7, Me.miImagePopDeskew, Me.miImagePopDespeckle, Me.ToolStripMenuItem8, Me.miImagePopInsertBefore, Me.miImagePopInsertAfter, Me.miImagePopReplace, Me.ToolStripMenuItem9, Me.miImagePopDeleteImage, Me.ToolStripSeparator5, Me.miImagePopSetType})
        Me.cmImage.Name = "cmImage"
        '
        'miImagePopPageWidth
        '
        Me.miImagePopPageWidth.Name = "miImagePopPageWidth"
        Me.miImagePopPageWidth.Text = "Page Width"
        '
        'miImagePopWholePage
        '
        Me.miImagePopWholePage.Name = "miImagePopWholePage"
        Me.miImagePopWholePage.Text = "Whole Page"
        '
        'miImagePopZoom100
        '
        Me.miImagePopZoom100.Name = "miImagePopZoom100"
        Me.miImagePopZoom100.Text = "100%"
        '
        'miImagePopZoom75
        '
        Me.miImagePopZoom75.Name = "miImagePopZoom75"
        Me.miImagePopZoom75.Text = "75%"
        '
        'miImagePopZoom50
        '
        Me.miImagePopZoom50.Name = "miImagePopZoom50"
        Me.miImagePopZoom50.Text = "50%"
        '
        'miImagePopZoom25
        '
        Me.miImagePopZoom25.Name = "miImagePopZoom25"
        Me.miImagePopZoom25.Text = "25%"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        '
        'miImagePopRotateRight
        '
        Me.miImagePopRotateRight.Name = "miImagePopRotateRight"
        Me.miImagePopRotateRight.Text = "Rotate Right"
        '
        'miImagePopRotateLeft
        '
        Me.miImagePopRotateLeft.Name = "miImagePopRotateLeft"
        Me.miImagePopRotateLeft.Text = "Rotate Left"
        '
        'miImagePopRotate180
        '
        Me.miImagePopRotate180.Name = "miImagePopRotate180"
        Me.miImagePopRotate180.Text = "Rotate 180"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        '
        'miImagePopDeskew
        '
        Me.miImagePopDeskew.Name = "miImagePopDeskew"
        Me.miImagePopDeskew.Text = "Deskew"
        '
        'miImagePopDespeckle
        '
        Me.miImagePopDespeckle.Name = "miImagePopDespeckle"
        Me.miImagePopDespeckle.Text = "Despeckle"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        '
        'miImagePopInsertBefore
        '
        Me.miImagePopInsertBefore.Name = "miImagePopInsertBefore"
        Me.miImagePopInsertBefore.Text = "Scan Insert Before"
        '
        'miImagePopInsertAfter
        '
        Me.miImagePopInsertAfter.Name = "miImagePopInsertAfter"
        Me.miImagePopInsertAfter.Text = "Scan Insert After"
        '
        'miImagePopReplace
        '
        Me.miImagePopReplace.Name = "miImagePopReplace"
        Me.miImagePopReplace.Text = "Scan Replace"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        '
        'miImagePopDeleteImage
        '
        Me.miImagePopDeleteImage.Name = "miImagePopDeleteImage"
        Me.miImagePopDeleteImage.Text = "Delete Image"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'miImagePopSetType
        '
        Me.miImagePopSetType.Name = "miImagePopSetType"
        Me.miImagePopSetType.Text = "Image Type"
        '
        'cmRelatedDocs
        '
        Me.cmRelatedDocs.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miRelatedOpen, Me.miRelatedNew, Me.miRelatedDelete, Me.MenuItem1, Me.miRelatedFullRelease, Me.miRelatedPartialRelease, Me.MenuItem4})
        '
        'miRelatedOpen
        '
        Me.miRelatedOpen.Index = 0
        Me.miRelatedOpen.Text = "Open"
        '
        'miRelatedNew
        '
        Me.miRelatedNew.Index = 1
        Me.miRelatedNew.Text = "New..."
        '
        'miRelatedDelete
        '
        Me.miRelatedDelete.Index = 2
        Me.miRelatedDelete.Text = "Delete"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.Text = "-"
        '
        'miRelatedFullRelease
        '
        Me.miRelatedFullRelease.Index = 4
        Me.miRelatedFullRelease.Text = "Full Release"
        '
        'miRelatedPartialRelease
        '
        Me.miRelatedPartialRelease.Index = 5
        Me.miRelatedPartialRelease.Text = "Partial Release"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 6
        Me.MenuItem4.Text = "-"
        '
        'cmTextAnnotation
        '
        Me.cmTextAnnotation.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTADelete, Me.MenuItem2, Me.mnuTAInsert})
        '
        'mnuTADelete
        '
        Me.mnuTADelete.Index = 0
        Me.mnuTADelete.Text = "Delete"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "-"
        '
        'mnuTAInsert
        '
        Me.mnuTAInsert.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTAInsertDocNum, Me.mnuTAInsertReleasedBy})
        Me.mnuTAInsert.Index = 2
        Me.mnuTAInsert.Text = "Insert"
        '
        'mnuTAInsertDocNum
        '
        Me.mnuTAInsertDocNum.Index = 0
        Me.mnuTAInsertDocNum.Text = "Document Number"
        '
        'mnuTAInsertReleasedBy
        '
        Me.mnuTAInsertReleasedBy.Index = 1
        Me.mnuTAInsertReleasedBy.Text = "Released By"
        '
        'imlMisc
        '
        Me.imlMisc.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imlMisc.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlMisc.TransparentColor = System.Drawing.Color.Transparent
        '
        'imlHighColor
        '
        Me.imlHighColor.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imlHighColor.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlHighColor.TransparentColor = System.Drawing.Color.Transparent
        '
        'hpMain
        '
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.Label3)
        Me.tabMain.Controls.Add(Me.cboInstrument)
        Me.tabMain.Controls.Add(Me.btnMoreInstruments)
        Me.tabMain.Controls.Add(Me.Label4)
        Me.tabMain.Controls.Add(Me.txtDocID)
        Me.tabMain.Controls.Add(Me.Label5)
        Me.tabMain.Controls.Add(Me.txtBook)
        Me.tabMain.Controls.Add(Me.Label6)
        Me.tabMain.Controls.Add(Me.txtPage)
        Me.tabMain.Controls.Add(Me.Label8)
        Me.tabMain.Controls.Add(Me.dtRecordDate)
        Me.tabMain.Controls.Add(Me.Label9)
        Me.tabMain.Controls.Add(Me.txtRecordTime)
        Me.tabMain.Controls.Add(Me.Label7)
        Me.tabMain.Controls.Add(Me.txtPages)
        Me.tabMain.Controls.Add(Me.Label10)
        Me.tabMain.Controls.Add(Me.dtDocDate)
        Me.tabMain.Controls.Add(Me.Label11)
        Me.tabMain.Controls.Add(Me.txtConsideration)
        Me.tabMain.Controls.Add(Me.Label12)
        Me.tabMain.Controls.Add(Me.txtFileNumber)
        Me.tabMain.Controls.Add(Me.Label14)
        Me.tabMain.Controls.Add(Me.txtReleasedBy)
        Me.tabMain.Controls.Add(Me.Label13)
        Me.tabMain.Controls.Add(Me.txtDescription)
        Me.tabMain.Controls.Add(Me.Label17)
        Me.tabMain.Controls.Add(Me.txtClasses)
        Me.tabMain.Controls.Add(Me.btnMoreClasses)
        Me.tabMain.Controls.Add(Me.Label15)
        Me.tabMain.Controls.Add(Me.txtReceivedFrom)
        Me.tabMain.Controls.Add(Me.Label16)
        Me.tabMain.Controls.Add(Me.txtDateReturned)
        Me.tabMain.Controls.Add(Me.txtDateValidated)
        Me.tabMain.Controls.Add(Me.pleGrantors)
        Me.tabMain.Controls.Add(Me.pleGrantees)
        Me.tabMain.Controls.Add(Me.Label18)
        Me.tabMain.Controls.Add(Me.txtNotes)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.Size = New System.Drawing.Size(512, 623)
        Me.tabMain.Text = "Main"
        '
        'tabLegal
        '
        Me.tabLegal.Controls.Add(Me.lblCity)
        Me.tabLegal.Controls.Add(Me.cboCity)
        Me.tabLegal.Controls.Add(Me.lblSubdivision)
        Me.tabLegal.Controls.Add(Me.cboSubdiv)
        Me.tabLegal.Controls.Add(Me.Label21)
        Me.tabLegal.Controls.Add(Me.txtLot)
        Me.tabLegal.Controls.Add(Me.Label31)
        Me.tabLegal.Controls.Add(Me.txtLotEnd)
        Me.tabLegal.Controls.Add(Me.Label22)
        Me.tabLegal.Controls.Add(Me.txtBlock)
        Me.tabLegal.Controls.Add(Me.Label26)
        Me.tabLegal.Controls.Add(Me.txtLegal)
        Me.tabLegal.Controls.Add(Me.lblTRS1)
        Me.tabLegal.Controls.Add(Me.txtTwp)
        Me.tabLegal.Controls.Add(Me.lblTRS2)
        Me.tabLegal.Controls.Add(Me.txtRge)
        Me.tabLegal.Controls.Add(Me.lblTRS3)
        Me.tabLegal.Controls.Add(Me.txtSec)
        Me.tabLegal.Controls.Add(Me.lblCustom1)
        Me.tabLegal.Controls.Add(Me.txtCustom1)
        Me.tabLegal.Controls.Add(Me.lblCustom2)
        Me.tabLegal.Controls.Add(Me.txtCustom2)
        Me.tabLegal.Controls.Add(Me.lblCustom3)
        Me.tabLegal.Controls.Add(Me.txtCustom3)
        Me.tabLegal.Controls.Add(Me.Label30)
        Me.tabLegal.Controls.Add(Me.txtLegalNotes)
        Me.tabLegal.Controls.Add(Me.lglGrid)
        Me.tabLegal.Controls.Add(Me.chkHoldLegals)
        Me.tabLegal.Controls.Add(Me.btnLegalNew)
        Me.tabLegal.Controls.Add(Me.btnLegalAdd)
        Me.tabLegal.Controls.Add(Me.btnLegalEdit)
        Me.tabLegal.Controls.Add(Me.btnLegalCancel)
        Me.tabLegal.Controls.Add(Me.btnLegalDelete)
        Me.tabLegal.Controls.Add(Me.btnLegalMoveUp)
        Me.tabLegal.Controls.Add(Me.btnLegalMoveDown)
        Me.tabLegal.Controls.Add(Me.txtSelectedLegal)
        Me.tabLegal.Controls.Add(Me.lvwLegals)
        Me.tabLegal.Name = "tabLegal"
        Me.tabLegal.Size = New System.Drawing.Size(512, 623)
        Me.tabLegal.Text = "Legals"
        '
        'tabRelating
        '
        Me.tabRelating.Controls.Add(Me.Label1)
        Me.tabRelating.Controls.Add(Me.lvwRelateTo)
        Me.tabRelating.Controls.Add(Me.btnRelatedNew)
        Me.tabRelating.Controls.Add(Me.btnRelatedDelete)
        Me.tabRelating.Controls.Add(Me.btnRelatedMoveUp)
        Me.tabRelating.Controls.Add(Me.btnRelatedMoveDown)
        Me.tabRelating.Controls.Add(Me.Label2)
        Me.tabRelating.Controls.Add(Me.lvwRelateFrom)
        Me.tabRelating.Name = "tabRelating"
        Me.tabRelating.Size = New System.Drawing.Size(512, 623)
        Me.tabRelating.Text = "Related"
        '
        'tabFees
        '
        Me.tabFees.Controls.Add(Me.GroupBox1)
        Me.tabFees.Controls.Add(Me.GroupBox2)
        Me.tabFees.Controls.Add(Me.lvwFees)
        Me.tabFees.Controls.Add(Me.GroupBox3)
        Me.tabFees.Name = "tabFees"
        Me.tabFees.Size = New System.Drawing.Size(512, 623)
        Me.tabFees.Text = "Fees"
        '
        'tabExtended
        '
        Me.tabExtended.Controls.Add(Me.gcFields)
        Me.tabExtended.Name = "tabExtended"
        Me.tabExtended.Size = New System.Drawing.Size(512, 623)
        Me.tabExtended.Text = "Extended"
        '
        'tabAssessors
        '
        Me.tabAssessors.Controls.Add(Me.Label24)
        Me.tabAssessors.Controls.Add(Me.txtAssessorFrom)
        Me.tabAssessors.Controls.Add(Me.Label25)
        Me.tabAssessors.Controls.Add(Me.txtAssessorTo)
        Me.tabAssessors.Controls.Add(Me.btnAddAssessor)
        Me.tabAssessors.Controls.Add(Me.btnDeleteAssessor)
        Me.tabAssessors.Controls.Add(Me.lvwAssessors)
        Me.tabAssessors.Controls.Add(Me.linkSelectAllAssessors)
        Me.tabAssessors.Controls.Add(Me.linkSelectNoneAssessors)
        Me.tabAssessors.Controls.Add(Me.lblAssessorCount)
        Me.tabAssessors.Name = "tabAssessors"
        Me.tabAssessors.Size = New System.Drawing.Size(512, 623)
        Me.tabAssessors.Text = "Assessors"
        '
        'tabCollateral
        '
        Me.tabCollateral.Controls.Add(Me.Label29)
        Me.tabCollateral.Controls.Add(Me.txtCollateralYear)
        Me.tabCollateral.Controls.Add(Me.Label32)
        Me.tabCollateral.Controls.Add(Me.txtCollateralMake)
        Me.tabCollateral.Controls.Add(Me.Label33)
        Me.tabCollateral.Controls.Add(Me.txtCollateralVIN)
        Me.tabCollateral.Controls.Add(Me.Label28)
        Me.tabCollateral.Controls.Add(Me.txtCollateralNotes)
        Me.tabCollateral.Controls.Add(Me.btnAddCollateral)
        Me.tabCollateral.Controls.Add(Me.btnEditCollateral)
        Me.tabCollateral.Controls.Add(Me.btnDeleteCollateral)
        Me.tabCollateral.Controls.Add(Me.lvwCollateral)
        Me.tabCollateral.Controls.Add(Me.linkSelectAllCollateral)
        Me.tabCollateral.Controls.Add(Me.linkClearCollateral)
        Me.tabCollateral.Name = "tabCollateral"
        Me.tabCollateral.Size = New System.Drawing.Size(512, 623)
        Me.tabCollateral.Text = "Collateral"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Instrument:"
        '
        'cboInstrument
        '
        Me.cboInstrument.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboInstrument.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboInstrument.Location = New System.Drawing.Point(96, 8)
        Me.cboInstrument.Name = "cboInstrument"
        Me.cboInstrument.Size = New System.Drawing.Size(270, 21)
        Me.cboInstrument.TabIndex = 1
        '
        'btnMoreInstruments
        '
        Me.btnMoreInstruments.Location = New System.Drawing.Point(372, 7)
        Me.btnMoreInstruments.Name = "btnMoreInstruments"
        Me.btnMoreInstruments.Size = New System.Drawing.Size(28, 23)
        Me.btnMoreInstruments.TabIndex = 2
        Me.btnMoreInstruments.Text = "..."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Doc #:"
        '
        'txtDocID
        '
        Me.txtDocID.Location = New System.Drawing.Point(96, 35)
        Me.txtDocID.Name = "txtDocID"
        Me.txtDocID.Size = New System.Drawing.Size(100, 20)
        Me.txtDocID.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(206, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Book:"
        '
        'txtBook
        '
        Me.txtBook.Location = New System.Drawing.Point(246, 35)
        Me.txtBook.Name = "txtBook"
        Me.txtBook.Size = New System.Drawing.Size(60, 20)
        Me.txtBook.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(312, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Page:"
        '
        'txtPage
        '
        Me.txtPage.Location = New System.Drawing.Point(350, 35)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(50, 20)
        Me.txtPage.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Recorded:"
        '
        'dtRecordDate
        '
        Me.dtRecordDate.Location = New System.Drawing.Point(96, 61)
        Me.dtRecordDate.Name = "dtRecordDate"
        Me.dtRecordDate.Size = New System.Drawing.Size(100, 20)
        Me.dtRecordDate.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(206, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(30, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Time:"
        '
        'txtRecordTime
        '
        Me.txtRecordTime.Location = New System.Drawing.Point(246, 61)
        Me.txtRecordTime.Name = "txtRecordTime"
        Me.txtRecordTime.Size = New System.Drawing.Size(80, 20)
        Me.txtRecordTime.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(332, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Pages:"
        '
        'txtPages
        '
        Me.txtPages.Location = New System.Drawing.Point(370, 61)
        Me.txtPages.Name = "txtPages"
        Me.txtPages.Size = New System.Drawing.Size(30, 20)
        Me.txtPages.TabIndex = 14
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 90)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 13)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Doc Date:"
        '
        'dtDocDate
        '
        Me.dtDocDate.Location = New System.Drawing.Point(96, 87)
        Me.dtDocDate.Name = "dtDocDate"
        Me.dtDocDate.Size = New System.Drawing.Size(100, 20)
        Me.dtDocDate.TabIndex = 16
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(206, 90)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(84, 13)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "Consideration:"
        '
        'txtConsideration
        '
        Me.txtConsideration.Location = New System.Drawing.Point(290, 87)
        Me.txtConsideration.Name = "txtConsideration"
        Me.txtConsideration.Size = New System.Drawing.Size(110, 20)
        Me.txtConsideration.TabIndex = 18
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 116)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(42, 13)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "File #:"
        '
        'txtFileNumber
        '
        Me.txtFileNumber.Location = New System.Drawing.Point(96, 113)
        Me.txtFileNumber.Name = "txtFileNumber"
        Me.txtFileNumber.Size = New System.Drawing.Size(100, 20)
        Me.txtFileNumber.TabIndex = 20
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(206, 116)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 13)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "Released By:"
        '
        'txtReleasedBy
        '
        Me.txtReleasedBy.Location = New System.Drawing.Point(290, 113)
        Me.txtReleasedBy.Name = "txtReleasedBy"
        Me.txtReleasedBy.Size = New System.Drawing.Size(110, 20)
        Me.txtReleasedBy.TabIndex = 22
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 142)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 13)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = "Description:"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(96, 139)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(304, 20)
        Me.txtDescription.TabIndex = 24
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(8, 168)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 13)
        Me.Label17.TabIndex = 25
        Me.Label17.Text = "Classes:"
        '
        'txtClasses
        '
        Me.txtClasses.Location = New System.Drawing.Point(96, 165)
        Me.txtClasses.Name = "txtClasses"
        Me.txtClasses.Size = New System.Drawing.Size(270, 20)
        Me.txtClasses.TabIndex = 26
        '
        'btnMoreClasses
        '
        Me.btnMoreClasses.Location = New System.Drawing.Point(372, 164)
        Me.btnMoreClasses.Name = "btnMoreClasses"
        Me.btnMoreClasses.Size = New System.Drawing.Size(28, 23)
        Me.btnMoreClasses.TabIndex = 27
        Me.btnMoreClasses.Text = "..."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 194)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(84, 13)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "Received From:"
        '
        'txtReceivedFrom
        '
        Me.txtReceivedFrom.Location = New System.Drawing.Point(96, 191)
        Me.txtReceivedFrom.Name = "txtReceivedFrom"
        Me.txtReceivedFrom.Size = New System.Drawing.Size(304, 20)
        Me.txtReceivedFrom.TabIndex = 29
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 220)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(108, 13)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "Returned / Valid.:"
        '
        'txtDateReturned
        '
        Me.txtDateReturned.Location = New System.Drawing.Point(96, 217)
        Me.txtDateReturned.Name = "txtDateReturned"
        Me.txtDateReturned.Size = New System.Drawing.Size(100, 20)
        Me.txtDateReturned.TabIndex = 31
        '
        'txtDateValidated
        '
        Me.txtDateValidated.Location = New System.Drawing.Point(206, 217)
        Me.txtDateValidated.Name = "txtDateValidated"
        Me.txtDateValidated.Size = New System.Drawing.Size(100, 20)
        Me.txtDateValidated.TabIndex = 32
        '
        'pleGrantors
        '
        Me.pleGrantors.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pleGrantors.Caption = "Grantor"
        Me.pleGrantors.Location = New System.Drawing.Point(8, 245)
        Me.pleGrantors.Name = "pleGrantors"
        Me.pleGrantors.Size = New System.Drawing.Size(496, 140)
        Me.pleGrantors.TabIndex = 33
        '
        'pleGrantees
        '
        Me.pleGrantees.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pleGrantees.Caption = "Grantee"
        Me.pleGrantees.Location = New System.Drawing.Point(8, 390)
        Me.pleGrantees.Name = "pleGrantees"
        Me.pleGrantees.Size = New System.Drawing.Size(496, 140)
        Me.pleGrantees.TabIndex = 34
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 538)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(36, 13)
        Me.Label18.TabIndex = 35
        Me.Label18.Text = "Notes:"
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.Location = New System.Drawing.Point(96, 535)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(408, 80)
        Me.txtNotes.TabIndex = 36
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(3, 3)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(27, 13)
        Me.lblCity.TabIndex = 0
        Me.lblCity.Text = "City:"
        '
        'cboCity
        '
        Me.cboCity.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCity.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCity.Location = New System.Drawing.Point(6, 19)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(180, 21)
        Me.cboCity.TabIndex = 1
        '
        'lblSubdivision
        '
        Me.lblSubdivision.AutoSize = True
        Me.lblSubdivision.Location = New System.Drawing.Point(189, 3)
        Me.lblSubdivision.Name = "lblSubdivision"
        Me.lblSubdivision.Size = New System.Drawing.Size(64, 13)
        Me.lblSubdivision.TabIndex = 2
        Me.lblSubdivision.Text = "Subdivision:"
        '
        'cboSubdiv
        '
        Me.cboSubdiv.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboSubdiv.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSubdiv.Location = New System.Drawing.Point(192, 19)
        Me.cboSubdiv.Name = "cboSubdiv"
        Me.cboSubdiv.Size = New System.Drawing.Size(180, 21)
        Me.cboSubdiv.TabIndex = 3
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(3, 43)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(24, 13)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "Lot:"
        '
        'txtLot
        '
        Me.txtLot.Location = New System.Drawing.Point(6, 59)
        Me.txtLot.Name = "txtLot"
        Me.txtLot.Size = New System.Drawing.Size(55, 20)
        Me.txtLot.TabIndex = 5
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(63, 62)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(20, 13)
        Me.Label31.TabIndex = 6
        Me.Label31.Text = "-"
        '
        'txtLotEnd
        '
        Me.txtLotEnd.Location = New System.Drawing.Point(75, 59)
        Me.txtLotEnd.Name = "txtLotEnd"
        Me.txtLotEnd.Size = New System.Drawing.Size(55, 20)
        Me.txtLotEnd.TabIndex = 7
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(136, 43)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(36, 13)
        Me.Label22.TabIndex = 8
        Me.Label22.Text = "Block:"
        '
        'txtBlock
        '
        Me.txtBlock.Location = New System.Drawing.Point(139, 59)
        Me.txtBlock.Name = "txtBlock"
        Me.txtBlock.Size = New System.Drawing.Size(55, 20)
        Me.txtBlock.TabIndex = 9
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(201, 43)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(36, 13)
        Me.Label26.TabIndex = 10
        Me.Label26.Text = "Legal:"
        '
        'txtLegal
        '
        Me.txtLegal.Location = New System.Drawing.Point(204, 59)
        Me.txtLegal.Name = "txtLegal"
        Me.txtLegal.Size = New System.Drawing.Size(168, 20)
        Me.txtLegal.TabIndex = 11
        '
        'lblTRS1
        '
        Me.lblTRS1.AutoSize = True
        Me.lblTRS1.Location = New System.Drawing.Point(3, 99)
        Me.lblTRS1.Name = "lblTRS1"
        Me.lblTRS1.Size = New System.Drawing.Size(55, 13)
        Me.lblTRS1.TabIndex = 12
        Me.lblTRS1.Text = "Township:"
        '
        'txtTwp
        '
        Me.txtTwp.Location = New System.Drawing.Point(6, 115)
        Me.txtTwp.Name = "txtTwp"
        Me.txtTwp.Size = New System.Drawing.Size(60, 20)
        Me.txtTwp.TabIndex = 13
        '
        'lblTRS2
        '
        Me.lblTRS2.AutoSize = True
        Me.lblTRS2.Location = New System.Drawing.Point(69, 99)
        Me.lblTRS2.Name = "lblTRS2"
        Me.lblTRS2.Size = New System.Drawing.Size(42, 13)
        Me.lblTRS2.TabIndex = 14
        Me.lblTRS2.Text = "Range:"
        '
        'txtRge
        '
        Me.txtRge.Location = New System.Drawing.Point(72, 115)
        Me.txtRge.Name = "txtRge"
        Me.txtRge.Size = New System.Drawing.Size(60, 20)
        Me.txtRge.TabIndex = 15
        '
        'lblTRS3
        '
        Me.lblTRS3.AutoSize = True
        Me.lblTRS3.Location = New System.Drawing.Point(135, 99)
        Me.lblTRS3.Name = "lblTRS3"
        Me.lblTRS3.Size = New System.Drawing.Size(46, 13)
        Me.lblTRS3.TabIndex = 16
        Me.lblTRS3.Text = "Section:"
        '
        'txtSec
        '
        Me.txtSec.Location = New System.Drawing.Point(138, 115)
        Me.txtSec.Name = "txtSec"
        Me.txtSec.Size = New System.Drawing.Size(60, 20)
        Me.txtSec.TabIndex = 17
        '
        'lblCustom1
        '
        Me.lblCustom1.AutoSize = True
        Me.lblCustom1.Location = New System.Drawing.Point(3, 141)
        Me.lblCustom1.Name = "lblCustom1"
        Me.lblCustom1.Size = New System.Drawing.Size(54, 13)
        Me.lblCustom1.TabIndex = 18
        Me.lblCustom1.Text = "Custom 1:"
        '
        'txtCustom1
        '
        Me.txtCustom1.Location = New System.Drawing.Point(6, 157)
        Me.txtCustom1.Name = "txtCustom1"
        Me.txtCustom1.Size = New System.Drawing.Size(119, 20)
        Me.txtCustom1.TabIndex = 19
        '
        'lblCustom2
        '
        Me.lblCustom2.AutoSize = True
        Me.lblCustom2.Location = New System.Drawing.Point(125, 141)
        Me.lblCustom2.Name = "lblCustom2"
        Me.lblCustom2.Size = New System.Drawing.Size(54, 13)
        Me.lblCustom2.TabIndex = 20
        Me.lblCustom2.Text = "Custom 2:"
        '
        'txtCustom2
        '
        Me.txtCustom2.Location = New System.Drawing.Point(128, 157)
        Me.txtCustom2.Name = "txtCustom2"
        Me.txtCustom2.Size = New System.Drawing.Size(119, 20)
        Me.txtCustom2.TabIndex = 21
        '
        'lblCustom3
        '
        Me.lblCustom3.AutoSize = True
        Me.lblCustom3.Location = New System.Drawing.Point(250, 141)
        Me.lblCustom3.Name = "lblCustom3"
        Me.lblCustom3.Size = New System.Drawing.Size(54, 13)
        Me.lblCustom3.TabIndex = 22
        Me.lblCustom3.Text = "Custom 3:"
        '
        'txtCustom3
        '
        Me.txtCustom3.Location = New System.Drawing.Point(253, 157)
        Me.txtCustom3.Name = "txtCustom3"
        Me.txtCustom3.Size = New System.Drawing.Size(118, 20)
        Me.txtCustom3.TabIndex = 23
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(3, 183)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(36, 13)
        Me.Label30.TabIndex = 24
        Me.Label30.Text = "Notes:"
        '
        'txtLegalNotes
        '
        Me.txtLegalNotes.Location = New System.Drawing.Point(6, 199)
        Me.txtLegalNotes.Name = "txtLegalNotes"
        Me.txtLegalNotes.Size = New System.Drawing.Size(365, 20)
        Me.txtLegalNotes.TabIndex = 25
        '
        'lglGrid
        '
        Me.lglGrid.ActiveColor1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lglGrid.ActiveColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lglGrid.Color1 = System.Drawing.Color.White
        Me.lglGrid.Color2 = System.Drawing.Color.Gainsboro
        Me.lglGrid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lglGrid.GutterWidth = 4
        Me.lglGrid.Location = New System.Drawing.Point(384, 19)
        Me.lglGrid.Name = "lglGrid"
        Me.lglGrid.SelectorColor = System.Drawing.Color.LightGray
        Me.lglGrid.SelectorSize = 70
        Me.lglGrid.Size = New System.Drawing.Size(88, 88)
        Me.lglGrid.TabIndex = 26
        Me.lglGrid.TabStop = False
        '
        'chkHoldLegals
        '
        Me.chkHoldLegals.AutoSize = True
        Me.chkHoldLegals.Location = New System.Drawing.Point(384, 117)
        Me.chkHoldLegals.Name = "chkHoldLegals"
        Me.chkHoldLegals.Size = New System.Drawing.Size(82, 17)
        Me.chkHoldLegals.TabIndex = 27
        Me.chkHoldLegals.Text = "Hold legals"
        '
        'btnLegalNew
        '
        Me.btnLegalNew.Location = New System.Drawing.Point(6, 227)
        Me.btnLegalNew.Name = "btnLegalNew"
        Me.btnLegalNew.Size = New System.Drawing.Size(62, 23)
        Me.btnLegalNew.TabIndex = 28
        Me.btnLegalNew.Text = "New"
        '
        'btnLegalAdd
        '
        Me.btnLegalAdd.Location = New System.Drawing.Point(72, 227)
        Me.btnLegalAdd.Name = "btnLegalAdd"
        Me.btnLegalAdd.Size = New System.Drawing.Size(62, 23)
        Me.btnLegalAdd.TabIndex = 29
        Me.btnLegalAdd.Text = "Save"
        '
        'btnLegalEdit
        '
        Me.btnLegalEdit.Location = New System.Drawing.Point(138, 227)
        Me.btnLegalEdit.Name = "btnLegalEdit"
        Me.btnLegalEdit.Size = New System.Drawing.Size(62, 23)
        Me.btnLegalEdit.TabIndex = 30
        Me.btnLegalEdit.Text = "Edit"
        '
        'btnLegalCancel
        '
        Me.btnLegalCancel.Location = New System.Drawing.Point(204, 227)
        Me.btnLegalCancel.Name = "btnLegalCancel"
        Me.btnLegalCancel.Size = New System.Drawing.Size(62, 23)
        Me.btnLegalCancel.TabIndex = 31
        Me.btnLegalCancel.Text = "Cancel"
        '
        'btnLegalDelete
        '
        Me.btnLegalDelete.Location = New System.Drawing.Point(270, 227)
        Me.btnLegalDelete.Name = "btnLegalDelete"
        Me.btnLegalDelete.Size = New System.Drawing.Size(62, 23)
        Me.btnLegalDelete.TabIndex = 32
        Me.btnLegalDelete.Text = "Delete"
        '
        'btnLegalMoveUp
        '
        Me.btnLegalMoveUp.Location = New System.Drawing.Point(336, 227)
        Me.btnLegalMoveUp.Name = "btnLegalMoveUp"
        Me.btnLegalMoveUp.Size = New System.Drawing.Size(62, 23)
        Me.btnLegalMoveUp.TabIndex = 33
        Me.btnLegalMoveUp.Text = "Up"
        '
        'btnLegalMoveDown
        '
        Me.btnLegalMoveDown.Location = New System.Drawing.Point(402, 227)
        Me.btnLegalMoveDown.Name = "btnLegalMoveDown"
        Me.btnLegalMoveDown.Size = New System.Drawing.Size(62, 23)
        Me.btnLegalMoveDown.TabIndex = 34
        Me.btnLegalMoveDown.Text = "Down"
        '
        'txtSelectedLegal
        '
        Me.txtSelectedLegal.Location = New System.Drawing.Point(6, 256)
        Me.txtSelectedLegal.Name = "txtSelectedLegal"
        Me.txtSelectedLegal.Size = New System.Drawing.Size(466, 20)
        Me.txtSelectedLegal.TabIndex = 35
        Me.txtSelectedLegal.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "<", -1, True, True, False, DevExpress.Utils.HorzAlignment.Center, Nothing, Nothing, "Previous legal", "Prev"), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, ">", -1, True, True, False, DevExpress.Utils.HorzAlignment.Center, Nothing, Nothing, "Next legal", "Next")})
        '
        'lvwLegals
        '
        Me.lvwLegals.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chCity, Me.chSub, Me.chLot, Me.chBlock, Me.chTwp, Me.chRge, Me.chSec, Me.chLegal, Me.chCustom1, Me.chCustom2, Me.chCustom3, Me.chNotes, Me.chSort})
        Me.lvwLegals.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwLegals.FullRowSelect = True
        Me.lvwLegals.HideSelection = False
        Me.lvwLegals.Location = New System.Drawing.Point(6, 282)
        Me.lvwLegals.Name = "lvwLegals"
        Me.lvwLegals.Size = New System.Drawing.Size(500, 334)
        Me.lvwLegals.TabIndex = 36
        Me.lvwLegals.UseCompatibleStateImageBehavior = False
        Me.lvwLegals.View = System.Windows.Forms.View.Details
        '
        'chCity
        '
        Me.chCity.Text = "City"
        Me.chCity.Width = 90
        '
        'chSub
        '
        Me.chSub.Text = "Subdivision"
        Me.chSub.Width = 110
        '
        'chLot
        '
        Me.chLot.Text = "Lot"
        Me.chLot.Width = 45
        '
        'chBlock
        '
        Me.chBlock.Text = "Block"
        Me.chBlock.Width = 45
        '
        'chTwp
        '
        Me.chTwp.Text = "Twp"
        Me.chTwp.Width = 45
        '
        'chRge
        '
        Me.chRge.Text = "Rge"
        Me.chRge.Width = 45
        '
        'chSec
        '
        Me.chSec.Text = "Sec"
        Me.chSec.Width = 45
        '
        'chLegal
        '
        Me.chLegal.Text = "Legal"
        Me.chLegal.Width = 80
        '
        'chCustom1
        '
        Me.chCustom1.Text = "Custom 1"
        Me.chCustom1.Width = 70
        '
        'chCustom2
        '
        Me.chCustom2.Text = "Custom 2"
        Me.chCustom2.Width = 70
        '
        'chCustom3
        '
        Me.chCustom3.Text = "Custom 3"
        Me.chCustom3.Width = 70
        '
        'chNotes
        '
        Me.chNotes.Text = "Notes"
        Me.chNotes.Width = 100
        '
        'chSort
        '
        Me.chSort.Text = ""
        Me.chSort.Width = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "This document relates to:"
        '
        'lvwRelateTo
        '
        Me.lvwRelateTo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lvwRelateTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwRelateTo.FullRowSelect = True
        Me.lvwRelateTo.HideSelection = False
        Me.lvwRelateTo.Location = New System.Drawing.Point(6, 22)
        Me.lvwRelateTo.Name = "lvwRelateTo"
        Me.lvwRelateTo.Size = New System.Drawing.Size(500, 250)
        Me.lvwRelateTo.SmallImageList = Me.imlMisc
        Me.lvwRelateTo.TabIndex = 1
        Me.lvwRelateTo.UseCompatibleStateImageBehavior = False
        Me.lvwRelateTo.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Doc #"
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Book"
        Me.ColumnHeader2.Width = 70
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Page"
        Me.ColumnHeader3.Width = 70
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Instrument"
        Me.ColumnHeader4.Width = 200
        '
        'btnRelatedNew
        '
        Me.btnRelatedNew.Location = New System.Drawing.Point(6, 278)
        Me.btnRelatedNew.Name = "btnRelatedNew"
        Me.btnRelatedNew.Size = New System.Drawing.Size(62, 23)
        Me.btnRelatedNew.TabIndex = 2
        Me.btnRelatedNew.Text = "New"
        '
        'btnRelatedDelete
        '
        Me.btnRelatedDelete.Location = New System.Drawing.Point(72, 278)
        Me.btnRelatedDelete.Name = "btnRelatedDelete"
        Me.btnRelatedDelete.Size = New System.Drawing.Size(62, 23)
        Me.btnRelatedDelete.TabIndex = 3
        Me.btnRelatedDelete.Text = "Delete"
        '
        'btnRelatedMoveUp
        '
        Me.btnRelatedMoveUp.Location = New System.Drawing.Point(138, 278)
        Me.btnRelatedMoveUp.Name = "btnRelatedMoveUp"
        Me.btnRelatedMoveUp.Size = New System.Drawing.Size(62, 23)
        Me.btnRelatedMoveUp.TabIndex = 4
        Me.btnRelatedMoveUp.Text = "Up"
        '
        'btnRelatedMoveDown
        '
        Me.btnRelatedMoveDown.Location = New System.Drawing.Point(204, 278)
        Me.btnRelatedMoveDown.Name = "btnRelatedMoveDown"
        Me.btnRelatedMoveDown.Size = New System.Drawing.Size(62, 23)
        Me.btnRelatedMoveDown.TabIndex = 5
        Me.btnRelatedMoveDown.Text = "Down"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 312)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(204, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Documents that relate to this one:"
        '
        'lvwRelateFrom
        '
        Me.lvwRelateFrom.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.lvwRelateFrom.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwRelateFrom.FullRowSelect = True
        Me.lvwRelateFrom.HideSelection = False
        Me.lvwRelateFrom.Location = New System.Drawing.Point(6, 328)
        Me.lvwRelateFrom.Name = "lvwRelateFrom"
        Me.lvwRelateFrom.Size = New System.Drawing.Size(500, 288)
        Me.lvwRelateFrom.SmallImageList = Me.imlMisc
        Me.lvwRelateFrom.TabIndex = 7
        Me.lvwRelateFrom.UseCompatibleStateImageBehavior = False
        Me.lvwRelateFrom.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Doc #"
        Me.ColumnHeader5.Width = 100
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Book"
        Me.ColumnHeader6.Width = 70
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Page"
        Me.ColumnHeader7.Width = 70
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Instrument"
        Me.ColumnHeader8.Width = 200
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblCustomer)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(245, 100)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.Text = "Customer"
        '
        'lblCustomer
        '
        Me.lblCustomer.Location = New System.Drawing.Point(8, 18)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(229, 74)
        Me.lblCustomer.TabIndex = 0
        Me.lblCustomer.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblReturnTo)
        Me.GroupBox2.Controls.Add(Me.btnEditReturnTo)
        Me.GroupBox2.Location = New System.Drawing.Point(257, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(249, 100)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.Text = "Return To"
        '
        'lblReturnTo
        '
        Me.lblReturnTo.Location = New System.Drawing.Point(8, 18)
        Me.lblReturnTo.Name = "lblReturnTo"
        Me.lblReturnTo.Size = New System.Drawing.Size(200, 74)
        Me.lblReturnTo.TabIndex = 0
        Me.lblReturnTo.Text = ""
        '
        'btnEditReturnTo
        '
        Me.btnEditReturnTo.Location = New System.Drawing.Point(212, 16)
        Me.btnEditReturnTo.Name = "btnEditReturnTo"
        Me.btnEditReturnTo.Size = New System.Drawing.Size(31, 23)
        Me.btnEditReturnTo.TabIndex = 1
        Me.btnEditReturnTo.Text = "..."
        '
        'lvwFees
        '
        Me.lvwFees.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Item, Me.Fee})
        Me.lvwFees.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwFees.FullRowSelect = True
        Me.lvwFees.HideSelection = False
        Me.lvwFees.Location = New System.Drawing.Point(6, 112)
        Me.lvwFees.Name = "lvwFees"
        Me.lvwFees.Size = New System.Drawing.Size(500, 400)
        Me.lvwFees.TabIndex = 2
        Me.lvwFees.UseCompatibleStateImageBehavior = False
        Me.lvwFees.View = System.Windows.Forms.View.Details
        '
        'Item
        '
        Me.Item.Text = "Item"
        Me.Item.Width = 300
        '
        'Fee
        '
        Me.Fee.Text = "Fee"
        Me.Fee.Width = 100
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.lblTotalFees)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.lblAmountPaid)
        Me.GroupBox3.Controls.Add(Me.linkViewReceipt)
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 518)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(500, 96)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.Text = "Totals"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(8, 20)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(66, 13)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Total fees:"
        '
        'lblTotalFees
        '
        Me.lblTotalFees.Location = New System.Drawing.Point(100, 20)
        Me.lblTotalFees.Name = "lblTotalFees"
        Me.lblTotalFees.Size = New System.Drawing.Size(100, 13)
        Me.lblTotalFees.TabIndex = 1
        Me.lblTotalFees.Text = "$0.00"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(8, 42)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(72, 13)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "Amount paid:"
        '
        'lblAmountPaid
        '
        Me.lblAmountPaid.Location = New System.Drawing.Point(100, 42)
        Me.lblAmountPaid.Name = "lblAmountPaid"
        Me.lblAmountPaid.Size = New System.Drawing.Size(100, 13)
        Me.lblAmountPaid.TabIndex = 3
        Me.lblAmountPaid.Text = "$0.00"
        '
        'linkViewReceipt
        '
        Me.linkViewReceipt.AutoSize = True
        Me.linkViewReceipt.Location = New System.Drawing.Point(8, 68)
        Me.linkViewReceipt.Name = "linkViewReceipt"
        Me.linkViewReceipt.Size = New System.Drawing.Size(80, 13)
        Me.linkViewReceipt.TabIndex = 4
        Me.linkViewReceipt.Text = "View receipt..."
        '
        'gcFields
        '
        Me.gcFields.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcFields.Location = New System.Drawing.Point(0, 0)
        Me.gcFields.MainView = Me.gvFields
        Me.gcFields.Name = "gcFields"
        Me.gcFields.Size = New System.Drawing.Size(512, 623)
        Me.gcFields.TabIndex = 0
        Me.gcFields.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.riText, Me.riCheck, Me.riDate, Me.riCombo})
        Me.gcFields.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvFields})
        '
        'gvFields
        '
        Me.gvFields.GridControl = Me.gcFields
        Me.gvFields.Name = "gvFields"
        Me.gvFields.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.gcolFieldID, Me.gcolFieldName, Me.gcolFieldValue, Me.gcolFieldType})
        '
        'gcolFieldID
        '
        Me.gcolFieldID.Caption = "ID"
        Me.gcolFieldID.FieldName = "FieldID"
        Me.gcolFieldID.Name = "gcolFieldID"
        Me.gcolFieldID.Visible = False
        Me.gcolFieldID.OptionsColumn.AllowEdit = False
        '
        'gcolFieldName
        '
        Me.gcolFieldName.Caption = "Field"
        Me.gcolFieldName.FieldName = "FieldName"
        Me.gcolFieldName.Name = "gcolFieldName"
        Me.gcolFieldName.Visible = True
        Me.gcolFieldName.VisibleIndex = 0
        Me.gcolFieldName.OptionsColumn.AllowEdit = False
        '
        'gcolFieldValue
        '
        Me.gcolFieldValue.Caption = "Value"
        Me.gcolFieldValue.FieldName = "FieldValue"
        Me.gcolFieldValue.Name = "gcolFieldValue"
        Me.gcolFieldValue.Visible = True
        Me.gcolFieldValue.VisibleIndex = 1
        '
        'gcolFieldType
        '
        Me.gcolFieldType.Caption = "Type"
        Me.gcolFieldType.FieldName = "FieldType"
        Me.gcolFieldType.Name = "gcolFieldType"
        Me.gcolFieldType.Visible = False
        Me.gcolFieldType.OptionsColumn.AllowEdit = False
        '
        'riText
        '
        Me.riText.AutoHeight = False
        Me.riText.Name = "riText"
        '
        'riCheck
        '
        Me.riCheck.AutoHeight = False
        Me.riCheck.Name = "riCheck"
        '
        'riDate
        '
        Me.riDate.AutoHeight = False
        Me.riDate.Name = "riDate"
        '
        'riCombo
        '
        Me.riCombo.AutoHeight = False
        Me.riCombo.Name = "riCombo"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 9)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(30, 13)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "From:"
        '
        'txtAssessorFrom
        '
        Me.txtAssessorFrom.Location = New System.Drawing.Point(48, 6)
        Me.txtAssessorFrom.Name = "txtAssessorFrom"
        Me.txtAssessorFrom.Size = New System.Drawing.Size(150, 20)
        Me.txtAssessorFrom.TabIndex = 1
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(206, 9)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(20, 13)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "To:"
        '
        'txtAssessorTo
        '
        Me.txtAssessorTo.Location = New System.Drawing.Point(234, 6)
        Me.txtAssessorTo.Name = "txtAssessorTo"
        Me.txtAssessorTo.Size = New System.Drawing.Size(150, 20)
        Me.txtAssessorTo.TabIndex = 3
        '
        'btnAddAssessor
        '
        Me.btnAddAssessor.Location = New System.Drawing.Point(392, 4)
        Me.btnAddAssessor.Name = "btnAddAssessor"
        Me.btnAddAssessor.Size = New System.Drawing.Size(55, 23)
        Me.btnAddAssessor.TabIndex = 4
        Me.btnAddAssessor.Text = "Add"
        '
        'btnDeleteAssessor
        '
        Me.btnDeleteAssessor.Location = New System.Drawing.Point(451, 4)
        Me.btnDeleteAssessor.Name = "btnDeleteAssessor"
        Me.btnDeleteAssessor.Size = New System.Drawing.Size(55, 23)
        Me.btnDeleteAssessor.TabIndex = 5
        Me.btnDeleteAssessor.Text = "Delete"
        '
        'lvwAssessors
        '
        Me.lvwAssessors.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9})
        Me.lvwAssessors.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwAssessors.FullRowSelect = True
        Me.lvwAssessors.HideSelection = False
        Me.lvwAssessors.Location = New System.Drawing.Point(6, 32)
        Me.lvwAssessors.Name = "lvwAssessors"
        Me.lvwAssessors.Size = New System.Drawing.Size(500, 560)
        Me.lvwAssessors.TabIndex = 6
        Me.lvwAssessors.UseCompatibleStateImageBehavior = False
        Me.lvwAssessors.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Assessor #"
        Me.ColumnHeader9.Width = 200
        '
        'linkSelectAllAssessors
        '
        Me.linkSelectAllAssessors.AutoSize = True
        Me.linkSelectAllAssessors.Location = New System.Drawing.Point(6, 600)
        Me.linkSelectAllAssessors.Name = "linkSelectAllAssessors"
        Me.linkSelectAllAssessors.Size = New System.Drawing.Size(50, 13)
        Me.linkSelectAllAssessors.TabIndex = 7
        Me.linkSelectAllAssessors.Text = "Select all"
        '
        'linkSelectNoneAssessors
        '
        Me.linkSelectNoneAssessors.AutoSize = True
        Me.linkSelectNoneAssessors.Location = New System.Drawing.Point(80, 600)
        Me.linkSelectNoneAssessors.Name = "linkSelectNoneAssessors"
        Me.linkSelectNoneAssessors.Size = New System.Drawing.Size(60, 13)
        Me.linkSelectNoneAssessors.TabIndex = 8
        Me.linkSelectNoneAssessors.Text = "Select none"
        '
        'lblAssessorCount
        '
        Me.lblAssessorCount.Location = New System.Drawing.Point(360, 600)
        Me.lblAssessorCount.Name = "lblAssessorCount"
        Me.lblAssessorCount.Size = New System.Drawing.Size(140, 13)
        Me.lblAssessorCount.TabIndex = 9
        Me.lblAssessorCount.Text = ""
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(6, 6)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(30, 13)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Year:"
        '
        'txtCollateralYear
        '
        Me.txtCollateralYear.Location = New System.Drawing.Point(6, 22)
        Me.txtCollateralYear.Name = "txtCollateralYear"
        Me.txtCollateralYear.Size = New System.Drawing.Size(50, 20)
        Me.txtCollateralYear.TabIndex = 1
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(62, 6)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(30, 13)
        Me.Label32.TabIndex = 2
        Me.Label32.Text = "Make:"
        '
        'txtCollateralMake
        '
        Me.txtCollateralMake.Location = New System.Drawing.Point(62, 22)
        Me.txtCollateralMake.Name = "txtCollateralMake"
        Me.txtCollateralMake.Size = New System.Drawing.Size(140, 20)
        Me.txtCollateralMake.TabIndex = 3
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(208, 6)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(24, 13)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "VIN:"
        '
        'txtCollateralVIN
        '
        Me.txtCollateralVIN.Location = New System.Drawing.Point(208, 22)
        Me.txtCollateralVIN.Name = "txtCollateralVIN"
        Me.txtCollateralVIN.Size = New System.Drawing.Size(160, 20)
        Me.txtCollateralVIN.TabIndex = 5
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 48)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(36, 13)
        Me.Label28.TabIndex = 6
        Me.Label28.Text = "Notes:"
        '
        'txtCollateralNotes
        '
        Me.txtCollateralNotes.Location = New System.Drawing.Point(6, 64)
        Me.txtCollateralNotes.Name = "txtCollateralNotes"
        Me.txtCollateralNotes.Size = New System.Drawing.Size(362, 20)
        Me.txtCollateralNotes.TabIndex = 7
        '
        'btnAddCollateral
        '
        Me.btnAddCollateral.Location = New System.Drawing.Point(376, 20)
        Me.btnAddCollateral.Name = "btnAddCollateral"
        Me.btnAddCollateral.Size = New System.Drawing.Size(65, 23)
        Me.btnAddCollateral.TabIndex = 8
        Me.btnAddCollateral.Text = "Add"
        '
        'btnEditCollateral
        '
        Me.btnEditCollateral.Location = New System.Drawing.Point(441, 20)
        Me.btnEditCollateral.Name = "btnEditCollateral"
        Me.btnEditCollateral.Size = New System.Drawing.Size(65, 23)
        Me.btnEditCollateral.TabIndex = 9
        Me.btnEditCollateral.Text = "Edit"
        '
        'btnDeleteCollateral
        '
        Me.btnDeleteCollateral.Location = New System.Drawing.Point(441, 62)
        Me.btnDeleteCollateral.Name = "btnDeleteCollateral"
        Me.btnDeleteCollateral.Size = New System.Drawing.Size(65, 23)
        Me.btnDeleteCollateral.TabIndex = 10
        Me.btnDeleteCollateral.Text = "Delete"
        '
        'lvwCollateral
        '
        Me.lvwCollateral.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13})
        Me.lvwCollateral.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwCollateral.FullRowSelect = True
        Me.lvwCollateral.HideSelection = False
        Me.lvwCollateral.Location = New System.Drawing.Point(6, 92)
        Me.lvwCollateral.Name = "lvwCollateral"
        Me.lvwCollateral.Size = New System.Drawing.Size(500, 500)
        Me.lvwCollateral.TabIndex = 11
        Me.lvwCollateral.UseCompatibleStateImageBehavior = False
        Me.lvwCollateral.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Year"
        Me.ColumnHeader10.Width = 50
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Make"
        Me.ColumnHeader11.Width = 120
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "VIN"
        Me.ColumnHeader12.Width = 150
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Notes"
        Me.ColumnHeader13.Width = 160
        '
        'linkSelectAllCollateral
        '
        Me.linkSelectAllCollateral.AutoSize = True
        Me.linkSelectAllCollateral.Location = New System.Drawing.Point(6, 600)
        Me.linkSelectAllCollateral.Name = "linkSelectAllCollateral"
        Me.linkSelectAllCollateral.Size = New System.Drawing.Size(50, 13)
        Me.linkSelectAllCollateral.TabIndex = 12
        Me.linkSelectAllCollateral.Text = "Select all"
        '
        'linkClearCollateral
        '
        Me.linkClearCollateral.AutoSize = True
        Me.linkClearCollateral.Location = New System.Drawing.Point(80, 600)
        Me.linkClearCollateral.Name = "linkClearCollateral"
        Me.linkClearCollateral.Size = New System.Drawing.Size(30, 13)
        Me.linkClearCollateral.TabIndex = 13
        Me.linkClearCollateral.Text = "Clear"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Name = "barDockControlTop"
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.Name = "barDockControlBottom"
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.Name = "barDockControlLeft"
        '
        'barDockControlRight
        '
        Me.barDockControlRight.Name = "barDockControlRight"
        '
        'frmDocument
        '
        Me.Controls.Add(Me.splitMain)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.KeyPreview = True
        Me.Name = "frmDocument"
        Me.Text = "Document"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popLabels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabSections, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riCombo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.lvwCollateral.ResumeLayout(False)
        Me.lvwAssessors.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.lvwFees.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.lvwRelateFrom.ResumeLayout(False)
        Me.lvwRelateTo.ResumeLayout(False)
        Me.lvwLegals.ResumeLayout(False)
        Me.tabCollateral.ResumeLayout(False)
        Me.tabCollateral.PerformLayout()
        Me.tabAssessors.ResumeLayout(False)
        Me.tabAssessors.PerformLayout()
        Me.tabExtended.ResumeLayout(False)
        Me.tabExtended.PerformLayout()
        Me.tabFees.ResumeLayout(False)
        Me.tabFees.PerformLayout()
        Me.tabRelating.ResumeLayout(False)
        Me.tabRelating.PerformLayout()
        Me.tabLegal.ResumeLayout(False)
        Me.tabLegal.PerformLayout()
        Me.tabMain.ResumeLayout(False)
        Me.tabMain.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlThumbs.ResumeLayout(False)
        Me.pnlThumbs.PerformLayout()
        Me.docMain.ResumeLayout(False)
        Me.tabSections.ResumeLayout(False)
        Me.tsImaging.ResumeLayout(False)
        Me.tsImaging.PerformLayout()
        Me.cmThumbs.ResumeLayout(False)
        Me.cmImage.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Friend WithEvents chSec As System.Windows.Forms.ColumnHeader
    Friend WithEvents chLegal As System.Windows.Forms.ColumnHeader
    Friend WithEvents chCustom1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chCustom2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chCustom3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chNotes As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSort As System.Windows.Forms.ColumnHeader
    Friend WithEvents tabExtended As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents pleGrantees As BrateNo.PartyListEdit
    Friend WithEvents pleGrantors As BrateNo.PartyListEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboInstrument As System.Windows.Forms.ComboBox
    Friend WithEvents txtDocID As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtPages As System.Windows.Forms.TextBox
    Friend WithEvents txtRecordTime As System.Windows.Forms.TextBox
    Friend WithEvents btnMoreInstruments As System.Windows.Forms.Button
    Friend WithEvents txtPage As System.Windows.Forms.TextBox
    Friend WithEvents txtBook As System.Windows.Forms.TextBox
    Friend WithEvents txtReleasedBy As System.Windows.Forms.TextBox
    Friend WithEvents txtConsideration As System.Windows.Forms.TextBox
    Friend WithEvents txtFileNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents btnMoreClasses As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtClasses As System.Windows.Forms.TextBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtReceivedFrom As System.Windows.Forms.TextBox
    Friend WithEvents btnEditReturnTo As System.Windows.Forms.Button
    Friend WithEvents lblSubdivision As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lblCustom3 As System.Windows.Forms.Label
    Friend WithEvents lblCustom2 As System.Windows.Forms.Label
    Friend WithEvents lblCustom1 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblTRS3 As System.Windows.Forms.Label
    Friend WithEvents lblTRS2 As System.Windows.Forms.Label
    Friend WithEvents lblTRS1 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btnLegalMoveDown As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnLegalMoveUp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnLegalDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnLegalEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnLegalCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnLegalAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtLotEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtLot As System.Windows.Forms.TextBox
End Class
End Namespace
