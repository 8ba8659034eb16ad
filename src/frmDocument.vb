' Declares the document form's controls and the state it keeps per open document, as one part of a
' partial class. The layout nests two split containers: a thumbnail strip and an annotation viewer
' for page images, and a DevExpress tab control with main, fees, relating and legal pages.
' Controls are declared WithEvents so their events can be bound with Handles clauses. The fields
' below the designer region hold mode flags, mouse tracking, document identity and OCR and
' annotation objects shared by the form's members.
Imports BrateNo.CustomDocumentEvents
Imports DevExpress.XtraTab
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports BrateNo.DocumentLaborTypeEnum
Imports System.Drawing.Drawing2D
Imports Atalasoft.Annotate.Layout
Imports DevExpress.Data.Utils


Namespace BrateNo
Partial Public Class frmDocument
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access lets any code in the same assembly reach these controls, not only this form.
    ''' </summary>
    Friend WithEvents pnlThumbs As System.Windows.Forms.Panel
    Friend WithEvents imlMisc As System.Windows.Forms.ImageList
    Friend WithEvents cmRelatedDocs As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents miRelatedNew As System.Windows.Forms.MenuItem
    Friend WithEvents miRelatedOpen As System.Windows.Forms.MenuItem
    Friend WithEvents miRelatedDelete As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents miRelatedFullRelease As System.Windows.Forms.MenuItem
    Friend WithEvents miRelatedPartialRelease As System.Windows.Forms.MenuItem
    Friend WithEvents hpMain As System.Windows.Forms.HelpProvider
    Friend WithEvents imlHighColor As System.Windows.Forms.ImageList
    Friend WithEvents cmTextAnnotation As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuTADelete As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTAInsert As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTAInsertDocNum As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' splitMain and splitImaging are nested, so the imaging area sits inside one panel of the
    ''' outer split.
    ''' </summary>
    Friend WithEvents splitMain As System.Windows.Forms.SplitContainer
    Friend WithEvents splitImaging As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' The Atalasoft ThumbnailView shows page thumbnails, and the AnnotateViewer shows the current
    ''' image with annotation layers over it.
    ''' </summary>
    Friend WithEvents tvThumbs As Atalasoft.Imaging.WinControls.ThumbnailView
    Friend WithEvents imgMain As Atalasoft.Annotate.UI.AnnotateViewer
    ''' <summary>
    ''' tabSections hosts four pages: tabMain, tabFees, tabRelating and tabLegal.
    ''' </summary>
    Friend WithEvents tabSections As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabMain As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabFees As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents linkViewReceipt As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblReturnTo As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    ''' <summary>
    ''' lvwFees has two columns, Item and Fee.
    ''' </summary>
    Friend WithEvents lvwFees As System.Windows.Forms.ListView
    Friend WithEvents Item As System.Windows.Forms.ColumnHeader
    Friend WithEvents Fee As System.Windows.Forms.ColumnHeader
    Friend WithEvents tabRelating As DevExpress.XtraTab.XtraTabPage
    ''' <summary>
    ''' lvwRelateFrom and lvwRelateTo each get four generic column headers.
    ''' </summary>
    Friend WithEvents lvwRelateFrom As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lvwRelateTo As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tabLegal As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lglGrid As ctlLegalGrid
    ''' <summary>
    ''' lvwLegals has six columns: city, subdivision, lot, block, township and range.
    ''' </summary>
    Friend WithEvents lvwLegals As System.Windows.Forms.ListView
    Friend WithEvents chCity As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSub As System.Windows.Forms.ColumnHeader
    Friend WithEvents chLot As System.Windows.Forms.ColumnHeader
    Friend WithEvents chBlock As System.Windows.Forms.ColumnHeader
    Friend WithEvents chTwp As System.Windows.Forms.ColumnHeader
    Friend WithEvents chRge As System.Windows.Forms.ColumnHeader
#End Region
    ''' <summary>
    ''' These fields sit outside the designer region and are not WithEvents, so no Handles clause
    ''' can bind to them.
    ''' </summary>
    Friend ExportedToNDRIN As Boolean
    ''' <summary>
    ''' Long is 64-bit in VB.NET, wider than the Integer coordinates WinForms mouse events supply,
    ''' so stored values widen without loss.
    ''' </summary>
    Private lMouseDownX As Long
    Private lMouseDownY As Long
    Private bDragMode As Boolean
    Private bShiftDown As Boolean
    Private bControlDown As Boolean
    ''' <summary>
    ''' Friend flags such as bEditMode, BackIndexMode and bDirty can be read and set by other types
    ''' in the assembly.
    ''' </summary>
    Friend bEditMode As Boolean
    Friend BackIndexMode As Boolean

    Private bLegalEditMode As Boolean
    Private bLegalAddMode As Boolean

    ''' <summary>
    ''' lDocID is Public, so any caller holding the form can read or change it.
    ''' </summary>
    Public lDocID As Long
    Private iDeptID As Integer
    ''' <summary>
    ''' iDeptID and iOriginalDeptID are two separate fields, so a current department can be compared
    ''' with the starting one.
    ''' </summary>
    Private iOriginalDeptID As Integer
    Friend bDirty As Boolean
    
    Private iiPrimary As InstrumentInfo
    Private mLocked As Boolean
    Private iCurrentImage As Integer
    Friend iTotalImages As Integer
    Private iReceiptID As Integer
    Private bUseSTR As Boolean
    Private bCanRelease As Boolean
    Private DocNumber As String
    Private sMainInstrument As String
    Private bPT55Instrument As Boolean
    Private bAnnCreateMode As Boolean
    ''' <summary>
    ''' annText and annRedact are typed as Atalasoft text and rectangle annotations.
    ''' </summary>
    Private annText As Atalasoft.Annotate.UI.TextAnnotation
    Private annRedact As Atalasoft.Annotate.UI.RectangleAnnotation

    ''' <summary>
    ''' The OCR engine and its glyph reader loader come from Atalasoft.Ocr.
    ''' </summary>
    Private _OCREngine As Atalasoft.Ocr.OcrEngine
    Private _OCRLoader As Atalasoft.Ocr.GlyphReaderLoader
    Private _LastSelectedControl As Control
    Private _WorkingForm As frmWorking

    Private bMetesMode As Boolean
    Private bSubdivisionOnlyMode As Boolean
    Private bCanAddTRS As Boolean
    Friend mReturnTo As CustomerInfo
    Private sReturnedDate As String
    Private sValidatedDate As String
    Friend FromWorkflow As Boolean
    Friend OpenedFrom As DocOpenSource

    Private mValidator As DocValidator

    ''' <summary>
    ''' A VB Collection indexes from 1, not 0, so loops over mLabels must start at 1.
    ''' </summary>
    Private mLabels As Collection
    Private showTransRedactions As Boolean

End Class
End Namespace
