Imports DataDynamics.ActiveReports 
Imports DataDynamics.ActiveReports.Document 

Namespace BrateNo
''' <summary>
''' Landscape report that prints one detail row per document. The caller sets the public fields
''' below before the run, and the Detail_Format handler fills each row's party and legal subreports
''' from the database.
''' </summary>
Public Class rptIndexByReception
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' This is the row index into the Documents table. Only Detail_Format changes it, adding one
    ''' per row it reads; it is not reset between runs of the same instance.
    ''' </summary>
    Dim mRow As Integer = 0
    ''' <summary>
    ''' When True, the legals subreport is hidden on every row and the collateral line moves up to
    ''' take its space.
    ''' </summary>
    Public ExcludeLegals As Boolean
    ''' <summary>
    ''' When True, rows alternate between white and gray. When False, each row shows Line1 as a
    ''' separator instead.
    ''' </summary>
    Public DoShading As Boolean
    ''' <summary>
    ''' Collateral text is shown only when this is True and the row's Collateral value is neither
    ''' null nor empty.
    ''' </summary>
    Public ShowCollateralInfo As Boolean
    ''' <summary>
    ''' ReportStart copies this into lblCriteria, so it must be set before the report runs.
    ''' </summary>
    Public CriteriaString As String
    Dim iDocCount As Integer
   ''' <summary>
   ''' Line1 starts hidden and is made visible only on rows formatted while DoShading is False.
   ''' </summary>
   Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
   Friend WithEvents txtDocID As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtCollateral As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblCollateral As DataDynamics.ActiveReports.Label
    Dim iPageCount As Integer

    Public Sub New()
        MyBase.New()

        'This call is needed by the active designer.
        InitializeComponent()

    End Sub
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing

    Private Label As DataDynamics.ActiveReports.Label
    Private lblCriteria As DataDynamics.ActiveReports.Label
    Private lblCountyName As DataDynamics.ActiveReports.Label
    Private lblDate As DataDynamics.ActiveReports.Label
    Private Line As DataDynamics.ActiveReports.Line
    Private lblDoc As DataDynamics.ActiveReports.Label
    Private lblDocDate As DataDynamics.ActiveReports.Label
    Private lblRecDate As DataDynamics.ActiveReports.Label
    Private lblType As DataDynamics.ActiveReports.Label
    Private lblBook As DataDynamics.ActiveReports.Label
    Private lblPage As DataDynamics.ActiveReports.Label
    Private lblGrantor As DataDynamics.ActiveReports.Label
   Private lblGrantee As DataDynamics.ActiveReports.Label
   Private lblAmount As DataDynamics.ActiveReports.Label
    Private TextBox As DataDynamics.ActiveReports.TextBox
    Private TextBox1 As DataDynamics.ActiveReports.TextBox
    Private TextBox2 As DataDynamics.ActiveReports.TextBox
    Private TextBox3 As DataDynamics.ActiveReports.TextBox
    Private TextBox4 As DataDynamics.ActiveReports.TextBox
    Private TextBox5 As DataDynamics.ActiveReports.TextBox
    Private TextBox6 As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' SubGrantors, subGrantees and SubLegals have no report at design time. Detail_Format assigns
    ''' a new one for each row.
    ''' </summary>
    Private SubGrantors As DataDynamics.ActiveReports.SubReport
    Private subGrantees As DataDynamics.ActiveReports.SubReport
    Private SubLegals As DataDynamics.ActiveReports.SubReport
    Private Picture As DataDynamics.ActiveReports.Picture
    Private txtPage As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' txtPageCount and txtPage are both PageCount summaries. Only txtPage runs over all pages, so
    ''' it gives the current page number, while txtPageCount gives the total.
    ''' </summary>
    Private txtPageCount As DataDynamics.ActiveReports.TextBox
    Private txtPageOf As DataDynamics.ActiveReports.TextBox

   Private Sub InitializeComponent()
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptIndexByReception))
      Me.Detail = New DataDynamics.ActiveReports.Detail
      Me.TextBox = New DataDynamics.ActiveReports.TextBox
      Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
      Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
      Me.TextBox3 = New DataDynamics.ActiveReports.TextBox
      Me.TextBox4 = New DataDynamics.ActiveReports.TextBox
      Me.TextBox5 = New DataDynamics.ActiveReports.TextBox
      Me.TextBox6 = New DataDynamics.ActiveReports.TextBox
      Me.SubGrantors = New DataDynamics.ActiveReports.SubReport
      Me.subGrantees = New DataDynamics.ActiveReports.SubReport
      Me.SubLegals = New DataDynamics.ActiveReports.SubReport
      Me.Line1 = New DataDynamics.ActiveReports.Line
      Me.txtDocID = New DataDynamics.ActiveReports.TextBox
      Me.txtCollateral = New DataDynamics.ActiveReports.TextBox
      Me.lblCollateral = New DataDynamics.ActiveReports.Label
      Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
      Me.Label = New DataDynamics.ActiveReports.Label
      Me.lblCriteria = New DataDynamics.ActiveReports.Label
      Me.lblCountyName = New DataDynamics.ActiveReports.Label
      Me.lblDate = New DataDynamics.ActiveReports.Label
      Me.Line = New DataDynamics.ActiveReports.Line
      Me.lblDoc = New DataDynamics.ActiveReports.Label
      Me.lblDocDate = New DataDynamics.ActiveReports.Label
      Me.lblRecDate = New DataDynamics.ActiveReports.Label
      Me.lblType = New DataDynamics.ActiveReports.Label
      Me.lblBook = New DataDynamics.ActiveReports.Label
      Me.lblPage = New DataDynamics.ActiveReports.Label
      Me.lblGrantor = New DataDynamics.ActiveReports.Label
      Me.lblGrantee = New DataDynamics.ActiveReports.Label
      Me.lblAmount = New DataDynamics.ActiveReports.Label
      Me.Line2 = New DataDynamics.ActiveReports.Line
      Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
      Me.Picture = New DataDynamics.ActiveReports.Picture
      Me.txtPage = New DataDynamics.ActiveReports.TextBox
      Me.txtPageCount = New DataDynamics.ActiveReports.TextBox
      Me.txtPageOf = New DataDynamics.ActiveReports.TextBox
      CType(Me.TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.txtDocID, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.txtCollateral, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblCollateral, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Label, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblDoc, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblDocDate, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblRecDate, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblType, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblBook, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblGrantor, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblGrantee, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
      '
      'Detail
      '
      Me.Detail.CanShrink = True
      Me.Detail.ColumnSpacing = 0!
      Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.TextBox, Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.TextBox4, Me.TextBox5, Me.TextBox6, Me.SubGrantors, Me.subGrantees, Me.SubLegals, Me.Line1, Me.txtDocID, Me.txtCollateral, Me.lblCollateral})
      Me.Detail.Height = 0.5!
      Me.Detail.KeepTogether = True
      Me.Detail.Name = "Detail"
      '
      'TextBox
      '
      Me.TextBox.DataField = "DocNumber"
      Me.TextBox.Height = 0.1875!
      Me.TextBox.Left = 0.0625!
      Me.TextBox.Name = "TextBox"
      Me.TextBox.Style = "font-size: 8.25pt; font-family: Tahoma; ddo-char-set: 0"
      Me.TextBox.Text = "TextBox"
      Me.TextBox.Top = 0!
      Me.TextBox.Width = 0.7815!
      '
      'TextBox1
      '
      Me.TextBox1.DataField = "DocumentDate"
      Me.TextBox1.Height = 0.1875!
      Me.TextBox1.Left = 0.844!
      Me.TextBox1.Name = "TextBox1"
      Me.TextBox1.OutputFormat = resources.GetString("TextBox1.OutputFormat")
      Me.TextBox1.Style = "font-size: 8.25pt; font-family: Tahoma; ddo-char-set: 0"
      Me.TextBox1.Text = "TextBox1"
      Me.TextBox1.Top = 0!
      Me.TextBox1.Width = 0.7915001!
      '
      'TextBox2
      '
      Me.TextBox2.DataField = "RecordDateTime"
      Me.TextBox2.Height = 0.1875!
      Me.TextBox2.Left = 1.636!
      Me.TextBox2.Name = "TextBox2"
      Me.TextBox2.OutputFormat = resources.GetString("TextBox2.OutputFormat")
      Me.TextBox2.Style = "font-size: 8.25pt; font-family: Tahoma; ddo-char-set: 0"
      Me.TextBox2.Text = "TextBox2"
      Me.TextBox2.Top = 0!
      Me.TextBox2.Width = 1.499!
      '
      'TextBox3
      '
      Me.TextBox3.DataField = "Type"
      Me.TextBox3.Height = 0.1875!
      Me.TextBox3.Left = 3.135!
      Me.TextBox3.Name = "TextBox3"
      Me.TextBox3.Style = "font-size: 8.25pt; font-family: Tahoma; ddo-char-set: 0; white-space: nowrap"
      Me.TextBox3.Text = "TextBox3"
      Me.TextBox3.Top = 0!
      Me.TextBox3.Width = 1.125!
      '
      'TextBox4
      '
      Me.TextBox4.DataField = "Book"
      Me.TextBox4.Height = 0.1875!
      Me.TextBox4.Left = 4.323!
      Me.TextBox4.Name = "TextBox4"
      Me.TextBox4.Style = "font-size: 8.25pt; font-family: Tahoma; ddo-char-set: 0"
      Me.TextBox4.Text = "TextBox4"
      Me.TextBox4.Top = 0!
      Me.TextBox4.Width = 0.6144996!
      '
      'TextBox5
      '
      Me.TextBox5.DataField = "Page"
      Me.TextBox5.Height = 0.1875!
      Me.TextBox5.Left = 5.0!
      Me.TextBox5.Name = "TextBox5"
      Me.TextBox5.Style = "font-size: 8.25pt; font-family: Tahoma; ddo-char-set: 0"
      Me.TextBox5.Text = "TextBox5"
      Me.TextBox5.Top = 0!
      Me.TextBox5.Width = 0.4375!
      '
      'TextBox6
      '
      Me.TextBox6.DataField = "Consideration"
      Me.TextBox6.Height = 0.1875!
      Me.TextBox6.Left = 9.1875!
      Me.TextBox6.Name = "TextBox6"
      Me.TextBox6.OutputFormat = resources.GetString("TextBox6.OutputFormat")
      Me.TextBox6.Style = "font-size: 8.25pt; font-family: Tahoma; ddo-char-set: 0"
      Me.TextBox6.Text = "TextBox6"
      Me.TextBox6.Top = 0!
      Me.TextBox6.Width = 0.75!
      '
      'SubGrantors
      '
      Me.SubGrantors.CloseBorder = False
      Me.SubGrantors.Height = 0.0625!
      Me.SubGrantors.Left = 5.625!
      Me.SubGrantors.Name = "SubGrantors"
      Me.SubGrantors.Report = Nothing
      Me.SubGrantors.Top = 0!
      Me.SubGrantors.Width = 1.375!
      '
      'subGrantees
      '
      Me.subGrantees.CloseBorder = False
      Me.subGrantees.Height = 0.0625!
      Me.subGrantees.Left = 7.375!
      Me.subGrantees.Name = "subGrantees"
      Me.subGrantees.Report = Nothing
      Me.subGrantees.Top = 0!
      Me.subGrantees.Width = 1.6875!
      '
      'SubLegals
      '
      Me.SubLegals.CloseBorder = False
      Me.SubLegals.Height = 0.0625!
      Me.SubLegals.Left = 0.3125!
      Me.SubLegals.Name = "SubLegals"
      Me.SubLegals.Report = Nothing
      Me.SubLegals.Top = 0.25!
      Me.SubLegals.Width = 9.5625!
      '
      'Line1
      '
      Me.Line1.Height = 0!
      Me.Line1.Left = 0.0625!
      Me.Line1.LineWeight = 1.0!
      Me.Line1.Name = "Line1"
      Me.Line1.Top = 0!
      Me.Line1.Visible = False
      Me.Line1.Width = 9.875!
      Me.Line1.X1 = 0.0625!
      Me.Line1.X2 = 9.9375!
      Me.Line1.Y1 = 0!
      Me.Line1.Y2 = 0!
      '
      'txtDocID
      '
      Me.txtDocID.DataField = "DocID"
      Me.txtDocID.Height = 0.1875!
      Me.txtDocID.Left = 7.0625!
      Me.txtDocID.Name = "txtDocID"
      Me.txtDocID.Text = "TextBox7"
      Me.txtDocID.Top = 0.0625!
      Me.txtDocID.Visible = False
      Me.txtDocID.Width = 0.1875!
      '
      'txtCollateral
      '
      Me.txtCollateral.DataField = "Collateral"
      Me.txtCollateral.Height = 0.125!
      Me.txtCollateral.Left = 1.0625!
      Me.txtCollateral.Name = "txtCollateral"
      Me.txtCollateral.Style = "font-size: 8.25pt; font-family: Tahoma; ddo-char-set: 0"
      Me.txtCollateral.Text = "TextBox7"
      Me.txtCollateral.Top = 0.375!
      Me.txtCollateral.Width = 8.8125!
      '
      'lblCollateral
      '
      Me.lblCollateral.Height = 0.125!
      Me.lblCollateral.HyperLink = Nothing
      Me.lblCollateral.Left = 0.125!
      Me.lblCollateral.Name = "lblCollateral"
      Me.lblCollateral.Style = "font-weight: bold; font-size: 8.25pt; font-family: Tahoma; ddo-char-set: 0"
      Me.lblCollateral.Text = "Collateral Info:"
      Me.lblCollateral.Top = 0.375!
      Me.lblCollateral.Width = 0.9375!
      '
      'PageHeader
      '
      Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label, Me.lblCriteria, Me.lblCountyName, Me.lblDate, Me.Line, Me.lblDoc, Me.lblDocDate, Me.lblRecDate, Me.lblType, Me.lblBook, Me.lblPage, Me.lblGrantor, Me.lblGrantee, Me.lblAmount, Me.Line2})
      Me.PageHeader.Height = 0.75!
      Me.PageHeader.Name = "PageHeader"
      '
      'Label
      '
      Me.Label.Height = 0.3125!
      Me.Label.HyperLink = Nothing
      Me.Label.Left = 0.0625!
      Me.Label.Name = "Label"
      Me.Label.Style = "font-weight: bold; font-size: 12pt; font-family: Tahoma; ddo-char-set: 0"
      Me.Label.Text = "Reception Number Index Report"
      Me.Label.Top = 0!
      Me.Label.Width = 3.25!
      '
      'lblCriteria
      '
      Me.lblCriteria.Height = 0.2!
      Me.lblCriteria.HyperLink = Nothing
      Me.lblCriteria.Left = 0.0625!
      Me.lblCriteria.Name = "lblCriteria"
      Me.lblCriteria.Style = "font-size: 9.75pt; font-family: Tahoma; ddo-char-set: 0"
      Me.lblCriteria.Text = ""
      Me.lblCriteria.Top = 0.25!
      Me.lblCriteria.Width = 7.1875!
      '
      'lblCountyName
      '
      Me.lblCountyName.Height = 0.2!
      Me.lblCountyName.HyperLink = Nothing
      Me.lblCountyName.Left = 7.375!
      Me.lblCountyName.Name = "lblCountyName"
      Me.lblCountyName.Style = "text-align: right; font-weight: bold; font-size: 9.75pt; font-family: Tahoma; dd" & _
          "o-char-set: 0"
      Me.lblCountyName.Text = "County Name"
      Me.lblCountyName.Top = 0.0625!
      Me.lblCountyName.Width = 2.5625!
      '
      'lblDate
      '
      Me.lblDate.Height = 0.2!
      Me.lblDate.HyperLink = Nothing
      Me.lblDate.Left = 7.375!
      Me.lblDate.Name = "lblDate"
      Me.lblDate.Style = "text-align: right; font-size: 9.75pt; font-family: Tahoma; ddo-char-set: 0"
      Me.lblDate.Text = ""
      Me.lblDate.Top = 0.25!
      Me.lblDate.Width = 2.5625!
      '
      'Line
      '
      Me.Line.Height = 0!
      Me.Line.Left = 0.0625!
      Me.Line.LineColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
      Me.Line.LineWeight = 4.0!
      Me.Line.Name = "Line"
      Me.Line.Top = 0.5!
      Me.Line.Width = 9.875!
      Me.Line.X1 = 0.0625!
      Me.Line.X2 = 9.9375!
      Me.Line.Y1 = 0.5!
      Me.Line.Y2 = 0.5!
      '
      'lblDoc
      '
      Me.lblDoc.Height = 0.1875!
      Me.lblDoc.HyperLink = Nothing
      Me.lblDoc.Left = 0.0625!
      Me.lblDoc.Name = "lblDoc"
      Me.lblDoc.Style = "font-weight: bold; font-size: 8.25pt; font-family: Tahoma; ddo-char-set: 0"
      Me.lblDoc.Text = "Doc #"
      Me.lblDoc.Top = 0.5625!
      Me.lblDoc.Width = 0.625!
      '
      'lblDocDate
      '
      Me.lblDocDate.Height = 0.1875!
      Me.lblDocDate.HyperLink = Nothing
      Me.lblDocDate.Left = 0.844!
      Me.lblDocDate.Name = "lblDocDate"
      Me.lblDocDate.Style = "font-weight: bold; font-size: 8.25pt; font-family: Tahoma; ddo-char-set: 0"
      Me.lblDocDate.Text = "Doc Date"
      Me.lblDocDate.Top = 0.562!
      Me.lblDocDate.Width = 0.6875!
      '
      'lblRecDate
      '
      Me.lblRecDate.Height = 0.1875!
      Me.lblRecDate.HyperLink = Nothing
      Me.lblRecDate.Left = 1.636!
      Me.lblRecDate.Name = "lblRecDate"
      Me.lblRecDate.Style = "font-weight: bold; font-size: 8.25pt; font-family: Tahoma; ddo-char-set: 0"
      Me.lblRecDate.Text = "Rec Date"
      Me.lblRecDate.Top = 0.562!
      Me.lblRecDate.Width = 0.6875!
      '
      'lblType
      '
      Me.lblType.Height = 0.1875!
      Me.lblType.HyperLink = Nothing
      Me.lblType.Left = 3.135!
      Me.lblType.Name = "lblType"
      Me.lblType.Style = "font-weight: bold; font-size: 8.25pt; font-family: Tahoma; ddo-char-set: 0"
      Me.lblType.Text = "Type"
      Me.lblType.Top = 0.562!
      Me.lblType.Width = 0.875!
      '
      'lblBook
      '
      Me.lblBook.Height = 0.1875!
      Me.lblBook.HyperLink = Nothing
      Me.lblBook.Left = 4.323!
      Me.lblBook.Name = "lblBook"
      Me.lblBook.Style = "font-weight: bold; font-size: 8.25pt; font-family: Tahoma; ddo-char-set: 0"
      Me.lblBook.Text = "Book"
      Me.lblBook.Top = 0.562!
      Me.lblBook.Width = 0.5!
      '
      'lblPage
      '
      Me.lblPage.Height = 0.1875!
      Me.lblPage.HyperLink = Nothing
      Me.lblPage.Left = 5.0!
      Me.lblPage.Name = "lblPage"
      Me.lblPage.Style = "font-weight: bold; font-size: 8.25pt; font-family: Tahoma; ddo-char-set: 0"
      Me.lblPage.Text = "Page"
      Me.lblPage.Top = 0.5625!
      Me.lblPage.Width = 0.375!
      '
      'lblGrantor
      '
      Me.lblGrantor.Height = 0.1875!
      Me.lblGrantor.HyperLink = Nothing
      Me.lblGrantor.Left = 5.5625!
      Me.lblGrantor.Name = "lblGrantor"
      Me.lblGrantor.Style = "font-weight: bold; font-size: 8.25pt; font-family: Tahoma; ddo-char-set: 0"
      Me.lblGrantor.Text = "Grantor"
      Me.lblGrantor.Top = 0.5625!
      Me.lblGrantor.Width = 1.25!
      '
      'lblGrantee
      '
      Me.lblGrantee.Height = 0.1875!
      Me.lblGrantee.HyperLink = Nothing
      Me.lblGrantee.Left = 7.375!
      Me.lblGrantee.Name = "lblGrantee"
      Me.lblGrantee.Style = "font-weight: bold; font-size: 8.25pt; font-family: Tahoma; ddo-char-set: 0"
      Me.lblGrantee.Text = "Grantee"
      Me.lblGrantee.Top = 0.5625!
      Me.lblGrantee.Width = 0.9375!
      '
      'lblAmount
      '
      Me.lblAmount.Height = 0.1875!
      Me.lblAmount.HyperLink = Nothing
      Me.lblAmount.Left = 9.1875!
      Me.lblAmount.Name = "lblAmount"
      Me.lblAmount.Style = "font-weight: bold; font-size: 8.25pt; font-family: Tahoma; ddo-char-set: 0"
      Me.lblAmount.Text = "Amount"
      Me.lblAmount.Top = 0.5625!
      Me.lblAmount.Width = 0.6875!
      '
      'Line2
      '
      Me.Line2.Height = 0!
      Me.Line2.Left = 0.0625!
      Me.Line2.LineColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
      Me.Line2.LineWeight = 1.0!
      Me.Line2.Name = "Line2"
      Me.Line2.Top = 0.75!
      Me.Line2.Width = 9.875!
      Me.Line2.X1 = 0.0625!
      Me.Line2.X2 = 9.9375!
      Me.Line2.Y1 = 0.75!
      Me.Line2.Y2 = 0.75!
      '
      'PageFooter
      '
      Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Picture, Me.txtPage, Me.txtPageCount, Me.txtPageOf})
      Me.PageFooter.Height = 0.4583333!
      Me.PageFooter.Name = "PageFooter"
      '
      'Picture
      '
      Me.Picture.Height = 0.4375!
      Me.Picture.ImageData = CType(resources.GetObject("Picture.ImageData"), System.IO.Stream)
      Me.Picture.Left = 0.0625!
      Me.Picture.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
      Me.Picture.LineWeight = 0!
      Me.Picture.Name = "Picture"
      Me.Picture.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
      Me.Picture.Top = 0!
      Me.Picture.Width = 2.0!
      '
      'txtPage
      '
      Me.txtPage.Height = 0.2!
      Me.txtPage.Left = 2.3125!
      Me.txtPage.Name = "txtPage"
      Me.txtPage.Style = "font-size: 9.75pt; font-family: Tahoma; ddo-char-set: 0"
      Me.txtPage.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
      Me.txtPage.SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
      Me.txtPage.Text = Nothing
      Me.txtPage.Top = 0.125!
      Me.txtPage.Visible = False
      Me.txtPage.Width = 0.375!
      '
      'txtPageCount
      '
      Me.txtPageCount.Height = 0.2!
      Me.txtPageCount.Left = 2.8125!
      Me.txtPageCount.Name = "txtPageCount"
      Me.txtPageCount.Style = "font-size: 9.75pt; font-family: Tahoma; ddo-char-set: 0"
      Me.txtPageCount.SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
      Me.txtPageCount.Text = Nothing
      Me.txtPageCount.Top = 0.125!
      Me.txtPageCount.Visible = False
      Me.txtPageCount.Width = 0.375!
      '
      'txtPageOf
      '
      Me.txtPageOf.Height = 0.2!
      Me.txtPageOf.Left = 8.25!
      Me.txtPageOf.Name = "txtPageOf"
      Me.txtPageOf.Style = "text-align: right; font-size: 9.75pt; font-family: Tahoma; ddo-char-set: 0"
      Me.txtPageOf.Text = Nothing
      Me.txtPageOf.Top = 0.125!
      Me.txtPageOf.Width = 1.6875!
      '
      'rptIndexByReception
      '
      Me.MasterReport = False
      Me.PageSettings.Margins.Bottom = 0.5!
      Me.PageSettings.Margins.Left = 0.5!
      Me.PageSettings.Margins.Right = 0.5!
      Me.PageSettings.Margins.Top = 0.5!
      Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
      Me.PageSettings.PaperHeight = 11.0!
      Me.PageSettings.PaperWidth = 8.5!
      Me.PrintWidth = 10.0!
      Me.Sections.Add(Me.PageHeader)
      Me.Sections.Add(Me.Detail)
      Me.Sections.Add(Me.PageFooter)
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" & _
                  "l; font-size: 10pt; color: Black", "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                  "lic", "Heading2", "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
      CType(Me.TextBox, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.txtDocID, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.txtCollateral, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblCollateral, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Label, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblDoc, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblDocDate, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblRecDate, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblType, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblBook, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblGrantor, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblGrantee, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

   End Sub

   ''' <summary>
   ''' Runs once before any detail row, so the header text and the record-time format apply to the
   ''' whole report.
   ''' </summary>
   Private Sub rptIndexByReception_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
      lblCountyName.Text = GetOption("county_name")
      ' This uses the named Long Date and Short Time formats, so the header layout follows the
      ' machine's regional settings.
      lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
      lblCriteria.Text = CriteriaString

      ' Only the exact value "yes" selects seconds in the record time. Any other value shows
      ' minutes only.
      If GetOption("use_long_time_format") = "yes" Then
         TextBox2.OutputFormat = "M/d/yyyy h:mm:ss tt"
      Else
         TextBox2.OutputFormat = "M/d/yyyy h:mm tt"
      End If

   End Sub

   ''' <summary>
   ''' Runs for each detail row. It opens a connection, runs three queries for the current DocID,
   ''' binds the results to new subreport instances, and then sets visibility, positions, shading
   ''' and a bookmark.
   ''' </summary>
   Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

      ' This stays Nothing when mRow has passed the last document row. In that case the bookmark
      ' below is skipped.
      Dim g_row As DataRow 'Represents a row of data in a DataTable
      Dim GrantorDR As DataTable
      Dim GranteeDR As DataTable
      Dim LegalsDR As DataTable

      ' A new connection is opened and closed for every row, so a report with N documents makes N
      ' connections and runs 3N queries.
      Dim uLegalsCon As New OleDb.OleDbConnection
      Dim uLegalsCmd As New OleDb.OleDbCommand
      Dim uLegalsDA As New OleDb.OleDbDataAdapter
      Dim uLegalsDR As OleDb.OleDbDataReader
      ' This is the upward shift applied to the collateral controls: 0 when legals are shown,
      ' 0.125 when they are not.
      Dim LegalsHeight As Decimal

      GrantorDR = New DataTable
      GranteeDR = New DataTable
      LegalsDR = New DataTable

      ' The document ID comes from the hidden bound txtDocID box. Val gives 0 for blank or
      ' non-numeric text, so the queries below then return no rows.
      Dim DocID As Long = Val(txtDocID.Text)

      ' mRow is this report's own cursor into the Documents table. It advances once per Detail
      ' format, so it assumes each document row is formatted exactly once and in order.
      If DirectCast(DataSource, DataSet).Tables("Documents").Rows.Count > mRow Then
         g_row = DirectCast(DataSource, DataSet).Tables("Documents").Rows(mRow)

         uLegalsCon.ConnectionString = DBConStr
         uLegalsCon.Open()

         ' Get Grantees Info
         uLegalsCmd.Connection = uLegalsCon
         ' This one positional OLE DB parameter is reused by all three queries below, so each
         ' query must keep exactly one "?" placeholder.
         uLegalsCmd.Parameters.AddWithValue("?", DocID)
         uLegalsCmd.CommandText = "Select DocID, PartyName From Parties Where DocID = ? And PartyType = 2 Order by PartyName"
         uLegalsDA.SelectCommand = uLegalsCmd
         ' The grantee and grantor tables are filled even when they are empty, so a document with
         ' no parties still gets a subreport with zero rows.
         uLegalsDA.Fill(GranteeDR)
         ' Get Grantors Info
         uLegalsCmd.CommandText = "Select DocID, PartyName From Parties Where DocID = ? And PartyType = 1 Order by Partyname"
         uLegalsDA.SelectCommand = uLegalsCmd
         uLegalsDA.Fill(GrantorDR)
         ' Get Legals Info
         uLegalsCmd.CommandText = "SELECT Legals.DocID, Legals.Block, Legals.Lot, Legals.Twp, Legals.Rge, Legals.Sec, Legals.Legal, Legals.Notes, Legals.Custom1, Legals.Custom2, Legals.Custom3, Cities.CityName, Subdivisions.SubdivisionName FROM (Legals LEFT JOIN Cities ON Legals.CityID = Cities.CityID) LEFT JOIN Subdivisions ON Legals.SubdivisionID = Subdivisions.SubdivisionID WHERE Legals.DocID = ? ORDER BY Legals.Sort"
         uLegalsDA.SelectCommand = uLegalsCmd
         uLegalsDA.Fill(LegalsDR)

         uLegalsCmd.Dispose()
         uLegalsCon.Close()
         uLegalsCon.Close()

         ' Each row gets a new subreport instance bound to its own party table.
         subGrantees.Report = New rptSubParty
         subGrantees.Report.DataSource = GranteeDR

         SubGrantors.Report = New rptSubParty
         SubGrantors.Report.DataSource = GrantorDR

         If ExcludeLegals Then
            SubLegals.Visible = False
            ' With no legals shown, the collateral line moves up by 0.125, from 0.375 to 0.25,
            ' into the space SubLegals would have used.
            LegalsHeight = 0.125
         Else
            ' SubLegals is shown only when at least one legal row came back. Otherwise it is
            ' hidden, the same as when ExcludeLegals is set.
            If LegalsDR.Rows.Count > 0 Then

               SubLegals.Visible = True
               SubLegals.Report = New rptSubIRLegals
               SubLegals.Report.DataSource = LegalsDR
               ' With legals shown, the collateral line stays at 0.375, just below SubLegals at
               ' 0.25.
               LegalsHeight = 0

            Else
               SubLegals.Visible = False
               LegalsHeight = 0.125
            End If
         End If

         ' Appending "" turns a DBNull value into an empty string, so both null and empty
         ' collateral are hidden.
         If ShowCollateralInfo And (g_row.Item("Collateral") & "") <> "" Then
            txtCollateral.Visible = True
            ' For example, 0.375 - 0 = 0.375 with legals shown, and 0.375 - 0.125 = 0.25 without
            ' them.
            txtCollateral.Top = (0.375 - LegalsHeight)
            lblCollateral.Visible = True
            lblCollateral.Top = (0.375 - LegalsHeight)
         Else
            txtCollateral.Visible = False
            lblCollateral.Visible = False
         End If


         ' This increment is inside the row check. A format call past the last row leaves mRow
         ' unchanged, so that row repeats the previous row's shading.
         mRow += 1

      End If

      If DoShading Then
         ' mRow has already been advanced for this row, so the first row (mRow 1) is white and the
         ' second (mRow 2) is gray.
         If (mRow / 2) = Int(mRow / 2) Then
            Detail.BackColor = Color.FromArgb(220, 220, 220)
         Else
            Detail.BackColor = Color.White
         End If
      Else
         ' Without shading, the top rule line is what separates the rows.
         Line1.Visible = True

      End If

      ' Adds one viewer bookmark for each document number.
      If g_row IsNot Nothing Then Me.Detail.AddBookmark("Doc #" & g_row.Item("DocNumber"))

   End Sub

   ''' <summary>
   ''' This handler and PageFooter_Format have no body, so the footer's output comes only from
   ''' BeforePrint.
   ''' </summary>
   Private Sub PageFooter_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.AfterPrint

   End Sub

   ''' <summary>
   ''' txtPage is a running page count, which gives the current page, and txtPageCount holds the
   ''' total. Both are hidden and shown only through this combined text.
   ''' </summary>
   Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint
      'figure the page x of y
      txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text

   End Sub

   Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
   End Sub
End Class
End Namespace
