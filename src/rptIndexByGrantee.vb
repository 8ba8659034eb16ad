Imports System.Windows.Forms
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports System.Data

Namespace BrateNo
''' <summary>
''' Landscape report that prints one Detail row per bound record, keyed by its hidden DocID and
''' PartyID fields, and fills the grantor, other-grantee and related-document subreports from
''' queries run in Detail_Format. ReportStart resets the counters and builds the subreports.
''' PageStart counts pages. Detail_Format and Detail_AfterPrint combine that count with sLetter to
''' break pages per grantee initial and, for duplex, to insert a page whose header shows only the
''' lblBlank notice.
''' </summary>
Public Class rptIndexByGrantee
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Position in the "Documents" table of DataSource, advanced once per formatted row.
    ''' </summary>
    Private mRow As Integer = 0
    ''' <summary>
    ''' Caller-set switches read during formatting. PageBreakByLetter starts a new page at each
    ''' change of grantee initial. DoShading alternates row colours instead of showing Line1.
    ''' ShowCollateralInfo allows the collateral line to appear.
    ''' </summary>
    Public PageBreakByLetter As Boolean
    Public DoShading As Boolean
    Public ShowCollateralInfo As Boolean
    ''' <summary>
    ''' Copied into lblCriteria in ReportStart, so it must be assigned before the report runs.
    ''' </summary>
    Public CriteriaString As String
    ''' <summary>
    ''' Affects page breaks only together with PageBreakByLetter in Detail_Format. Detail_AfterPrint
    ''' toggles the header on it regardless of PageBreakByLetter.
    ''' </summary>
    Public bDuplex As Boolean
    ''' <summary>
    ''' Incremented once per Documents row that Detail_Format reads.
    ''' </summary>
    Private iDocCount As Integer
    ''' <summary>
    ''' Counts printed page footers. The duplex logic reads iCurrentPageNumber instead.
    ''' </summary>
    Private iPageCount As Integer = 0
    Private iCurrentPageNumber As Integer = 0
    Private colGroupStartPages As New Collection

    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtCollateral As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblCollateral As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Sits at the top of Detail and is disabled again on every Format call. Enabling it adds the
    ''' extra page break used for duplex padding.
    ''' </summary>
    Friend WithEvents pbDuplex As DataDynamics.ActiveReports.PageBreak
    ''' <summary>
    ''' Groups on the granteeinitial data field, while the page-break logic compares the first
    ''' letter of the txtGrantee text. The two agree only if that field holds the grantee's initial.
    ''' </summary>
    Friend WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Private WithEvents Label8 As DataDynamics.ActiveReports.Label
    Private WithEvents Label9 As DataDynamics.ActiveReports.Label
    Private WithEvents Label11 As DataDynamics.ActiveReports.Label
    Private WithEvents Label10 As DataDynamics.ActiveReports.Label
    Private WithEvents Label15 As DataDynamics.ActiveReports.Label
    Private WithEvents Label12 As DataDynamics.ActiveReports.Label
    Private WithEvents Label13 As DataDynamics.ActiveReports.Label
    Private WithEvents Label14 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Hidden at design time. HideHeader shows it in place of the whole header on duplex padding
    ''' pages.
    ''' </summary>
    Friend WithEvents lblBlank As DataDynamics.ActiveReports.Label

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

#Region "ActiveReports Designer generated code"
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing
    Private Line As DataDynamics.ActiveReports.Line
    Private Label As DataDynamics.ActiveReports.Label
    Private lblCriteria As DataDynamics.ActiveReports.Label
    Private lblCountyName As DataDynamics.ActiveReports.Label
    Private lblDate As DataDynamics.ActiveReports.Label
    Private txtGrantee As DataDynamics.ActiveReports.TextBox
    Private TextBox2 As DataDynamics.ActiveReports.TextBox
    Private TextBox3 As DataDynamics.ActiveReports.TextBox
    Private TextBox4 As DataDynamics.ActiveReports.TextBox
    Private TextBox5 As DataDynamics.ActiveReports.TextBox
    Private TextBox6 As DataDynamics.ActiveReports.TextBox
    Private TextBox7 As DataDynamics.ActiveReports.TextBox
    Private TextBox8 As DataDynamics.ActiveReports.TextBox
    Private TextBox9 As DataDynamics.ActiveReports.TextBox
    Private TextBox10 As DataDynamics.ActiveReports.TextBox
    Private TextBox11 As DataDynamics.ActiveReports.TextBox
    Private subRelateTo As DataDynamics.ActiveReports.SubReport
    Private SubGrantors As DataDynamics.ActiveReports.SubReport
    Private txtDocID As DataDynamics.ActiveReports.TextBox
    Private txtPartyID As DataDynamics.ActiveReports.TextBox
    Private subGrantees As DataDynamics.ActiveReports.SubReport
    Private subRelateFrom As DataDynamics.ActiveReports.SubReport
    Private Picture As DataDynamics.ActiveReports.Picture
    Private txtPage As DataDynamics.ActiveReports.TextBox
    Private txtPageCount As DataDynamics.ActiveReports.TextBox
    Private txtPageOf As DataDynamics.ActiveReports.TextBox
    Private txtLetter As DataDynamics.ActiveReports.TextBox

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptIndexByGrantee))
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.txtGrantee = New DataDynamics.ActiveReports.TextBox
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox3 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox4 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox5 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox6 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox7 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox8 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox9 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox10 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox11 = New DataDynamics.ActiveReports.TextBox
        Me.subRelateTo = New DataDynamics.ActiveReports.SubReport
        Me.SubGrantors = New DataDynamics.ActiveReports.SubReport
        Me.txtDocID = New DataDynamics.ActiveReports.TextBox
        Me.txtPartyID = New DataDynamics.ActiveReports.TextBox
        Me.subGrantees = New DataDynamics.ActiveReports.SubReport
        Me.subRelateFrom = New DataDynamics.ActiveReports.SubReport
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.txtCollateral = New DataDynamics.ActiveReports.TextBox
        Me.lblCollateral = New DataDynamics.ActiveReports.Label
        Me.pbDuplex = New DataDynamics.ActiveReports.PageBreak
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.Line = New DataDynamics.ActiveReports.Line
        Me.Label = New DataDynamics.ActiveReports.Label
        Me.lblCriteria = New DataDynamics.ActiveReports.Label
        Me.lblCountyName = New DataDynamics.ActiveReports.Label
        Me.lblDate = New DataDynamics.ActiveReports.Label
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.Label15 = New DataDynamics.ActiveReports.Label
        Me.Label12 = New DataDynamics.ActiveReports.Label
        Me.Label13 = New DataDynamics.ActiveReports.Label
        Me.Label14 = New DataDynamics.ActiveReports.Label
        Me.lblBlank = New DataDynamics.ActiveReports.Label
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.Picture = New DataDynamics.ActiveReports.Picture
        Me.txtPage = New DataDynamics.ActiveReports.TextBox
        Me.txtPageCount = New DataDynamics.ActiveReports.TextBox
        Me.txtPageOf = New DataDynamics.ActiveReports.TextBox
        Me.txtLetter = New DataDynamics.ActiveReports.TextBox
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.txtGrantee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPartyID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCollateral, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCollateral, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBlank, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLetter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtGrantee, Me.TextBox2, Me.TextBox3, Me.TextBox4, Me.TextBox5, Me.TextBox6, Me.TextBox7, Me.TextBox8, Me.TextBox9, Me.TextBox10, Me.TextBox11, Me.subRelateTo, Me.SubGrantors, Me.txtDocID, Me.txtPartyID, Me.subGrantees, Me.subRelateFrom, Me.Line1, Me.txtCollateral, Me.lblCollateral, Me.pbDuplex})
        Me.Detail.Height = 0.5833333!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtGrantee
        '
        Me.txtGrantee.DataField = "Grantee"
        Me.txtGrantee.Height = 0.1875!
        Me.txtGrantee.Left = 0.0625!
        Me.txtGrantee.Name = "txtGrantee"
        Me.txtGrantee.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma; white-space: nowrap"
        Me.txtGrantee.Text = Nothing
        Me.txtGrantee.Top = 0.0!
        Me.txtGrantee.Width = 1.75!
        '
        'TextBox2
        '
        Me.TextBox2.DataField = "Type"
        Me.TextBox2.Height = 0.1875!
        Me.TextBox2.Left = 3.625!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma; white-space: nowrap"
        Me.TextBox2.Text = "Type"
        Me.TextBox2.Top = 0.0!
        Me.TextBox2.Width = 1.3125!
        '
        'TextBox3
        '
        Me.TextBox3.CanShrink = True
        Me.TextBox3.DataField = "UCCDesc"
        Me.TextBox3.Height = 0.1875!
        Me.TextBox3.Left = 3.625!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma; white-space: nowrap"
        Me.TextBox3.Text = "Description"
        Me.TextBox3.Top = 0.1875!
        Me.TextBox3.Width = 1.4375!
        '
        'TextBox4
        '
        Me.TextBox4.DataField = "DocNumber"
        Me.TextBox4.Height = 0.1875!
        Me.TextBox4.Left = 5.0!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox4.Text = "DocNumber"
        Me.TextBox4.Top = 0.0!
        Me.TextBox4.Width = 0.7500005!
        '
        'TextBox5
        '
        Me.TextBox5.CanShrink = True
        Me.TextBox5.DataField = "FileNumber"
        Me.TextBox5.Height = 0.1875!
        Me.TextBox5.Left = 5.125!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox5.Text = "FileNumber"
        Me.TextBox5.Top = 0.1875!
        Me.TextBox5.Width = 0.6875!
        '
        'TextBox6
        '
        Me.TextBox6.DataField = "Book"
        Me.TextBox6.Height = 0.1875!
        Me.TextBox6.Left = 5.75!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox6.Text = "Book"
        Me.TextBox6.Top = 0.0!
        Me.TextBox6.Width = 0.75!
        '
        'TextBox7
        '
        Me.TextBox7.CanShrink = True
        Me.TextBox7.DataField = "Consideration"
        Me.TextBox7.Height = 0.1875!
        Me.TextBox7.Left = 5.812!
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.OutputFormat = resources.GetString("TextBox7.OutputFormat")
        Me.TextBox7.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox7.Text = "Consideration"
        Me.TextBox7.Top = 0.187!
        Me.TextBox7.Width = 0.8850002!
        '
        'TextBox8
        '
        Me.TextBox8.DataField = "Page"
        Me.TextBox8.Height = 0.1875!
        Me.TextBox8.Left = 6.875!
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox8.Text = "Page"
        Me.TextBox8.Top = 0.0!
        Me.TextBox8.Width = 0.625!
        '
        'TextBox9
        '
        Me.TextBox9.DataField = "DocumentDate"
        Me.TextBox9.Height = 0.1875!
        Me.TextBox9.Left = 7.6875!
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.OutputFormat = resources.GetString("TextBox9.OutputFormat")
        Me.TextBox9.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox9.Text = "DocDate"
        Me.TextBox9.Top = 0.0!
        Me.TextBox9.Width = 0.75!
        '
        'TextBox10
        '
        Me.TextBox10.CanShrink = True
        Me.TextBox10.DataField = "RecordDateTime"
        Me.TextBox10.Height = 0.1875!
        Me.TextBox10.Left = 6.697001!
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.OutputFormat = resources.GetString("TextBox10.OutputFormat")
        Me.TextBox10.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox10.Text = "RecDateTime"
        Me.TextBox10.Top = 0.187!
        Me.TextBox10.Width = 1.552999!
        '
        'TextBox11
        '
        Me.TextBox11.DataField = "ReleasedBy"
        Me.TextBox11.Height = 0.1875!
        Me.TextBox11.Left = 8.8125!
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox11.Text = "RelsdBy"
        Me.TextBox11.Top = 0.0!
        Me.TextBox11.Width = 0.9375!
        '
        'subRelateTo
        '
        Me.subRelateTo.CloseBorder = False
        Me.subRelateTo.Height = 0.0625!
        Me.subRelateTo.Left = 8.25!
        Me.subRelateTo.Name = "subRelateTo"
        Me.subRelateTo.Report = Nothing
        Me.subRelateTo.Top = 0.1875!
        Me.subRelateTo.Width = 1.6875!
        '
        'SubGrantors
        '
        Me.SubGrantors.CloseBorder = False
        Me.SubGrantors.Height = 0.156!
        Me.SubGrantors.Left = 2.0625!
        Me.SubGrantors.Name = "SubGrantors"
        Me.SubGrantors.Report = Nothing
        Me.SubGrantors.ReportName = "rptSubParty"
        Me.SubGrantors.Top = 0.0!
        Me.SubGrantors.Width = 1.375!
        '
        'txtDocID
        '
        Me.txtDocID.DataField = "DocID"
        Me.txtDocID.Height = 0.1875!
        Me.txtDocID.Left = 1.8125!
        Me.txtDocID.Name = "txtDocID"
        Me.txtDocID.Style = "ddo-char-set: 0"
        Me.txtDocID.Text = "TextBox"
        Me.txtDocID.Top = 0.0!
        Me.txtDocID.Visible = False
        Me.txtDocID.Width = 0.125!
        '
        'txtPartyID
        '
        Me.txtPartyID.DataField = "PartyID"
        Me.txtPartyID.Height = 0.1875!
        Me.txtPartyID.Left = 1.8125!
        Me.txtPartyID.Name = "txtPartyID"
        Me.txtPartyID.Style = "ddo-char-set: 0"
        Me.txtPartyID.Text = "TextBox"
        Me.txtPartyID.Top = 0.1875!
        Me.txtPartyID.Visible = False
        Me.txtPartyID.Width = 0.125!
        '
        'subGrantees
        '
        Me.subGrantees.CloseBorder = False
        Me.subGrantees.Height = 0.1875!
        Me.subGrantees.Left = 0.0625!
        Me.subGrantees.Name = "subGrantees"
        Me.subGrantees.Report = Nothing
        Me.subGrantees.ReportName = "rptSubParty"
        Me.subGrantees.Top = 0.1875!
        Me.subGrantees.Width = 1.75!
        '
        'subRelateFrom
        '
        Me.subRelateFrom.CloseBorder = False
        Me.subRelateFrom.Height = 0.0625!
        Me.subRelateFrom.Left = 8.25!
        Me.subRelateFrom.Name = "subRelateFrom"
        Me.subRelateFrom.Report = Nothing
        Me.subRelateFrom.Top = 0.25!
        Me.subRelateFrom.Width = 1.6875!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0!
        Me.Line1.Visible = False
        Me.Line1.Width = 9.875!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 9.9375!
        Me.Line1.Y1 = 0.0!
        Me.Line1.Y2 = 0.0!
        '
        'txtCollateral
        '
        Me.txtCollateral.CanShrink = True
        Me.txtCollateral.DataField = "Collateral"
        Me.txtCollateral.Height = 0.1875!
        Me.txtCollateral.Left = 1.0625!
        Me.txtCollateral.Name = "txtCollateral"
        Me.txtCollateral.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.txtCollateral.Text = Nothing
        Me.txtCollateral.Top = 0.375!
        Me.txtCollateral.Width = 8.875!
        '
        'lblCollateral
        '
        Me.lblCollateral.Height = 0.1875!
        Me.lblCollateral.HyperLink = Nothing
        Me.lblCollateral.Left = 0.125!
        Me.lblCollateral.Name = "lblCollateral"
        Me.lblCollateral.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.lblCollateral.Text = "Collateral Info:"
        Me.lblCollateral.Top = 0.375!
        Me.lblCollateral.Width = 0.9375!
        '
        'pbDuplex
        '
        Me.pbDuplex.Height = 0.0625!
        Me.pbDuplex.Left = 0.0!
        Me.pbDuplex.Name = "pbDuplex"
        Me.pbDuplex.Size = New System.Drawing.SizeF(6.5!, 0.0625!)
        Me.pbDuplex.Top = 0.0!
        Me.pbDuplex.Width = 6.5!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line, Me.Label, Me.lblCriteria, Me.lblCountyName, Me.lblDate, Me.Line2, Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Label11, Me.Label10, Me.Label15, Me.Label12, Me.Label13, Me.Label14, Me.lblBlank})
        Me.PageHeader.Height = 0.9479166!
        Me.PageHeader.Name = "PageHeader"
        '
        'Line
        '
        Me.Line.Height = 0.0!
        Me.Line.Left = 0.0!
        Me.Line.LineColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line.LineWeight = 4.0!
        Me.Line.Name = "Line"
        Me.Line.Top = 0.5!
        Me.Line.Width = 9.9375!
        Me.Line.X1 = 0.0!
        Me.Line.X2 = 9.9375!
        Me.Line.Y1 = 0.5!
        Me.Line.Y2 = 0.5!
        '
        'Label
        '
        Me.Label.Height = 0.3125!
        Me.Label.HyperLink = Nothing
        Me.Label.Left = 0.0625!
        Me.Label.Name = "Label"
        Me.Label.Style = "ddo-char-set: 0; font-weight: bold; font-size: 12pt; font-family: Tahoma"
        Me.Label.Text = "Index Report By Grantee"
        Me.Label.Top = 0.0!
        Me.Label.Width = 2.5625!
        '
        'lblCriteria
        '
        Me.lblCriteria.Height = 0.2!
        Me.lblCriteria.HyperLink = Nothing
        Me.lblCriteria.Left = 0.0625!
        Me.lblCriteria.Name = "lblCriteria"
        Me.lblCriteria.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Tahoma"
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
        Me.lblCountyName.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 9.75pt; font-f" & _
            "amily: Tahoma"
        Me.lblCountyName.Text = "County Name"
        Me.lblCountyName.Top = 0.0625!
        Me.lblCountyName.Width = 2.5625!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.1875!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 7.375!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "ddo-char-set: 0; text-align: right; font-size: 9.75pt; font-family: Tahoma"
        Me.lblDate.Text = ""
        Me.lblDate.Top = 0.25!
        Me.lblDate.Width = 2.5625!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.9375!
        Me.Line2.Width = 9.875!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 9.9375!
        Me.Line2.Y1 = 0.9375!
        Me.Line2.Y2 = 0.9375!
        '
        'Label1
        '
        Me.Label1.Height = 0.1875!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.0625!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label1.Text = "Grantee"
        Me.Label1.Top = 0.75!
        Me.Label1.Width = 1.25!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 2.0625!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label2.Text = "Grantor"
        Me.Label2.Top = 0.75!
        Me.Label2.Width = 1.375!
        '
        'Label3
        '
        Me.Label3.Height = 0.1875!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 3.625!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label3.Text = "Type"
        Me.Label3.Top = 0.5625!
        Me.Label3.Width = 0.6875!
        '
        'Label4
        '
        Me.Label4.Height = 0.1875!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 3.625!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label4.Text = "Description"
        Me.Label4.Top = 0.75!
        Me.Label4.Width = 0.9375!
        '
        'Label5
        '
        Me.Label5.Height = 0.1875!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 5.0!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label5.Text = "Doc #"
        Me.Label5.Top = 0.5625!
        Me.Label5.Width = 0.6875!
        '
        'Label6
        '
        Me.Label6.Height = 0.1875!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 5.125!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label6.Text = "FileNo"
        Me.Label6.Top = 0.75!
        Me.Label6.Width = 0.625!
        '
        'Label7
        '
        Me.Label7.Height = 0.1875!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 5.75!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label7.Text = "Book"
        Me.Label7.Top = 0.573!
        Me.Label7.Width = 0.625!
        '
        'Label8
        '
        Me.Label8.Height = 0.1875!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 5.812!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label8.Text = "Consideration"
        Me.Label8.Top = 0.7500001!
        Me.Label8.Width = 0.875!
        '
        'Label9
        '
        Me.Label9.Height = 0.1875!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 6.875!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label9.Text = "Page"
        Me.Label9.Top = 0.5625!
        Me.Label9.Width = 0.5625!
        '
        'Label11
        '
        Me.Label11.Height = 0.1875!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 6.697001!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label11.Text = "RecDateTime"
        Me.Label11.Top = 0.7600001!
        Me.Label11.Width = 1.0!
        '
        'Label10
        '
        Me.Label10.Height = 0.1875!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 7.625!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label10.Text = "DocDate"
        Me.Label10.Top = 0.5625!
        Me.Label10.Width = 0.75!
        '
        'Label15
        '
        Me.Label15.Height = 0.1875!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 8.25!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label15.Text = "Related"
        Me.Label15.Top = 0.7500001!
        Me.Label15.Width = 0.5!
        '
        'Label12
        '
        Me.Label12.Height = 0.1875!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 8.75!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label12.Text = "Released By"
        Me.Label12.Top = 0.5625!
        Me.Label12.Width = 0.9375!
        '
        'Label13
        '
        Me.Label13.Height = 0.1875!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 9.0!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label13.Text = "Book"
        Me.Label13.Top = 0.75!
        Me.Label13.Width = 0.5!
        '
        'Label14
        '
        Me.Label14.Height = 0.1875!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 9.625!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label14.Text = "Page"
        Me.Label14.Top = 0.75!
        Me.Label14.Width = 0.3125!
        '
        'lblBlank
        '
        Me.lblBlank.Height = 0.375!
        Me.lblBlank.HyperLink = Nothing
        Me.lblBlank.Left = 2.5!
        Me.lblBlank.Name = "lblBlank"
        Me.lblBlank.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 12pt; font-fam" & _
            "ily: Tahoma; vertical-align: middle"
        Me.lblBlank.Text = "The next group of records begins on the following page."
        Me.lblBlank.Top = 0.0625!
        Me.lblBlank.Visible = False
        Me.lblBlank.Width = 5.0!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Picture, Me.txtPage, Me.txtPageCount, Me.txtPageOf, Me.txtLetter})
        Me.PageFooter.Height = 0.4583333!
        Me.PageFooter.Name = "PageFooter"
        '
        'Picture
        '
        Me.Picture.Height = 0.4375!
        Me.Picture.ImageData = CType(resources.GetObject("Picture.ImageData"), System.IO.Stream)
        Me.Picture.Left = 0.0625!
        Me.Picture.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Picture.LineWeight = 0.0!
        Me.Picture.Name = "Picture"
        Me.Picture.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
        Me.Picture.Top = 0.0!
        Me.Picture.Width = 2.0!
        '
        'txtPage
        '
        Me.txtPage.Height = 0.2!
        Me.txtPage.Left = 2.145833!
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Tahoma"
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
        Me.txtPageCount.Left = 2.645833!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Tahoma"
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
        Me.txtPageOf.Style = "ddo-char-set: 0; text-align: right; font-size: 9.75pt; font-family: Tahoma"
        Me.txtPageOf.Text = Nothing
        Me.txtPageOf.Top = 0.125!
        Me.txtPageOf.Width = 1.6875!
        '
        'txtLetter
        '
        Me.txtLetter.Height = 0.3125!
        Me.txtLetter.Left = 4.75!
        Me.txtLetter.Name = "txtLetter"
        Me.txtLetter.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 14.25pt; font" & _
            "-family: Tahoma"
        Me.txtLetter.Text = Nothing
        Me.txtLetter.Top = 0.0625!
        Me.txtLetter.Width = 0.5!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.DataField = "granteeinitial"
        Me.GroupHeader1.Height = 0.01041667!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'rptIndexByGrantee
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
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" & _
                    "l; font-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                    "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtGrantee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPartyID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCollateral, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCollateral, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBlank, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLetter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

    ''' <summary>
    ''' Upper-cased first letter of the last grantee handled by Detail_Format. It starts as Nothing,
    ''' which VB compares as an empty string. So for grantee "adams" the first row sees "A" against
    ''' "" and is treated as a change of letter.
    ''' </summary>
    Private sLetter As String

    Private Sub rptIndexByGrantee_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData

    End Sub

    Private Sub rptIndexByGrantee_PageEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageEnd

    End Sub

    Private Sub rptIndexByGrantee_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageStart
        ' Counts started pages from zero, reset in ReportStart. Its parity drives the duplex
        ' decisions.
        iCurrentPageNumber = iCurrentPageNumber + 1
    End Sub

    Private Sub rptIndexByGrantee_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd

    End Sub

    Private Sub rptIndexByGrantee_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' One rptSubFNRRelated serves the whole run with its header hidden. Detail_Format only
        ' swaps its DataSource.
        Dim subRelate As New rptSubFNRRelated
        subRelate.ShowHeader = False

        lblCountyName.Text = GetOption("county_name")
        lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
        lblCriteria.Text = CriteriaString
        ' These rptSubParty instances are replaced for each row that Detail_Format reads from
        ' Documents.
        SubGrantors.Report = New rptSubParty
        subGrantees.Report = New rptSubParty
        subRelateTo.Report = subRelate

        ' Both counters are reset, so a second run of the same instance starts page parity and
        ' table position from zero.
        iCurrentPageNumber = 0
        mRow = 0

        ' Only the exact value "yes" adds seconds to the recorded time.
        If GetOption("use_long_time_format") = "yes" Then
            ' Adds seconds, e.g. 2:05:09 PM instead of the 2:05 PM given by the else branch.
            TextBox10.OutputFormat = "M/d/yyyy h:mm:ss tt"
        Else
            TextBox10.OutputFormat = "M/d/yyyy h:mm tt"
        End If
    End Sub


    ''' <summary>
    ''' Runs after the row prints, so the header visibility set here applies to the next page
    ''' header. A row with the same initial always restores the full header when duplex is on.
    ''' </summary>
    Private Sub Detail_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.AfterPrint
        ' When PageBreakByLetter is on, Detail_Format has already stored this row's initial in
        ' sLetter, so the duplex case restores the full header. When it is off, sLetter stays
        ' Nothing, so any non-empty grantee differs and the header follows page parity.
        If sLetter <> UCase(Left(txtGrantee.Text, 1)) Then
            If bDuplex = True Then
                If iCurrentPageNumber Mod 2 = 0 Then
                    HideHeader(True)
                Else
                    HideHeader(False)
                End If
            End If
        Else
            If bDuplex = True Then
                HideHeader(False)
            End If
        End If
    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim lDocID As Long
        Dim lPartyID As Long
        Dim tmpRow As DataRow = Nothing
        Dim rsGrantors As DataTable = New DataTable
        Dim rsGrantees As DataTable = New DataTable
        Dim rsRelated As DataTable = New DataTable
        Dim rsRelateFrom As DataTable = New DataTable
        Dim cmd As OleDb.OleDbCommand
        Dim sSQL As String

        Dim con As OleDb.OleDbConnection = New OleDb.OleDbConnection
        cmd = New OleDb.OleDbCommand
        Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
        Dim dr As OleDb.OleDbDataReader

        ' The hidden txtDocID and txtPartyID hold the bound keys used in every query below. CLng
        ' fails if either value is missing.
        lDocID = CLng(txtDocID.Value)
        lPartyID = CLng(txtPartyID.Value)

        ' Reset on every row, so the duplex break fires only on the row that enables it below.
        pbDuplex.Enabled = False

        Dim iCurrentPage As Integer
        iCurrentPage = Me.PageNumber

        ' Each Format call reads the next row of the "Documents" table by position, not by the
        ' bound record. DataSource must be a DataSet with that table, in the same order as the
        ' rows the report binds. Once mRow reaches the row count, tmpRow stays Nothing and no
        ' queries run.
        If CType(DataSource, DataSet).Tables("Documents").Rows.Count > mRow Then
            ' tmpRow is used only for the Collateral test and the bookmark further down.
            tmpRow = CType(DataSource, DataSet).Tables("Documents").Rows(mRow)
            iDocCount = iDocCount + 1

            ' A connection is opened and closed for every formatted row, using DBConStr.
            con.ConnectionString = DBConStr
            Try
            ' The Try covers opening and all three queries. If any of them throws, Finally still
            ' disposes the command and adapter and closes the connection. The exception then
            ' leaves Format before the subreports are reassigned or mRow advances.
            con.Open()
            cmd.Connection = con

            ' Excludes this row's own PartyID, so the grantee already printed in txtGrantee is not
            ' listed again under subGrantees.
            cmd.CommandText = "Select DocID, PartyName From Parties Where DocID = " & lDocID & " And PartyType = 2 AND PartyID <> " & lPartyID & " Order by SortOrder"
            ' The same command and adapter serve all three queries; only CommandText changes
            ' between fills.
            da.SelectCommand = cmd
            da.Fill(rsGrantees)

            ' Grantors are all type-1 parties of the document. Unlike the grantee query, none are
            ' excluded.
            cmd.CommandText = "Select DocID, PartyName From Parties Where DocID = " & lDocID & " And PartyType = 1 Order by SortOrder"
            da.SelectCommand = cmd
            da.Fill(rsGrantors)

            ' The union collects related documents in both directions: typed-in references with no
            ' linked DocID (RelatedDocID <= 0), linked documents, and documents that point back to
            ' this one. Only this query passes through SQLCompat.
            sSQL = "Select RelatedDocs.DocID, RelatedDocs.RelatedDocNumber AS DocNumber, RelatedDocs.RelatedBook AS Book, RelatedDocs.RelatedPage AS Page, '' AS InstrumentName, PrimaryID FROM RelatedDocs WHERE RelatedDocs.DocID = " & lDocID & " AND RelatedDocs.RelatedDocID <= 0 UNION SELECT RelatedDocs.DocID, Documents.DocNumber, DocInstruments.Book, DocInstruments.Page, Instruments.Name AS InstrumentName, PrimaryID FROM RelatedDocs INNER JOIN Documents ON RelatedDocs.RelatedDocID = Documents.DocID LEFT JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE /> LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID WHERE RelatedDocs.DocID = " & lDocID & " UNION SELECT RelatedDocs.RelatedDocID AS DocID, Documents.DocNumber, DocInstruments.Book, DocInstruments.Page, Instruments.Name as InstrumentName, PrimaryID FROM RelatedDocs INNER JOIN Documents ON RelatedDocs.DocID = Documents.DocID LEFT JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE /> LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID WHERE RelatedDocs.RelatedDocID IN (" & lDocID & ") ORDER BY PrimaryID"
            ' The assembled text contains <TRUE /> markers and is passed through SQLCompat before
            ' it runs.
            cmd.CommandText = SQLCompat(sSQL)
            da.SelectCommand = cmd
            da.Fill(rsRelated)
            Finally
            cmd.Dispose()
            da.Dispose()
            con.Close()

            con.Dispose()
            End Try

            ' A new rptSubParty is created for every row so each row gets its own data source.
            ' subRelateTo reuses the single rptSubFNRRelated built in ReportStart and only its
            ' DataSource changes.
            subGrantees.Report = New rptSubParty
            subGrantees.Report.DataSource = rsGrantees

            SubGrantors.Report = New rptSubParty
            SubGrantors.Report.DataSource = rsGrantors

            ' Relies on subRelateTo.Report having been set in ReportStart, since this line only
            ' replaces the DataSource.
            subRelateTo.Report.DataSource = rsRelated

            ' Advanced only when a row was read, so the Documents position and the shading parity
            ' below stay in step.
            mRow = mRow + 1
        End If

        ' AndAlso stops before tmpRow is indexed when it is Nothing. Appending "" turns a DBNull
        ' Collateral into an empty string, so a null or empty value hides both the label and the
        ' text.
        If ShowCollateralInfo AndAlso Not tmpRow Is Nothing AndAlso tmpRow("Collateral") & "" <> "" Then
            txtCollateral.Visible = True
            lblCollateral.Visible = True
        Else
            txtCollateral.Visible = False
            lblCollateral.Visible = False
        End If

        ' Only with PageBreakByLetter on does Format update sLetter; otherwise sLetter stays
        ' Nothing for the whole run.
        If PageBreakByLetter Then
            If Not sLetter = UCase(Left(txtGrantee.Text, 1)) Then
                ' Set on the first change of initial and never cleared, so every later group also
                ' starts a new page.
                Me.GroupHeader1.NewPage = DataDynamics.ActiveReports.NewPage.Before
                If bDuplex = True Then
                    ' Parity comes from pages counted in PageStart. On an even page, pbDuplex adds
                    ' an extra break and the header is swapped for the lblBlank notice.
                    If iCurrentPageNumber Mod 2 = 0 Then
                        pbDuplex.Enabled = True
                        HideHeader(True)
                    Else
                        HideHeader(False)
                    End If
                End If
                sLetter = UCase(Left(txtGrantee.Text, 1))
            Else
                ' Same initial as the previous row, so the Detail section requests no page break.
                Me.Detail.NewPage = DataDynamics.ActiveReports.NewPage.None
                If bDuplex = True Then
                    HideHeader(False)
                End If
                sLetter = UCase(Left(txtGrantee.Text, 1))
            End If
        End If

        If DoShading Then
            ' mRow has already been advanced for this row, so the first row (mRow = 1) prints
            ' white and the second (mRow = 2) prints gray.
            If mRow / 2 = Int(mRow / 2) Then
                Detail.BackColor = Color.FromArgb(220, 220, 220)
            Else
                Detail.BackColor = Color.White
            End If
        Else
            ' Without shading, Line1 is shown as the row separator instead. Once shown, it stays
            ' visible.
            Line1.Visible = True
        End If

        If Not tmpRow Is Nothing Then
            ' Each document row gets a bookmark by its document number for navigation in the
            ' viewer.
            Me.Detail.AddBookmark("Doc #" & tmpRow("DocNumber"))
        End If

    End Sub

    ''' <summary>
    ''' Hide = True replaces every header element with the lblBlank notice, and False reverses this.
    ''' A control added to the page header has to be listed in both branches.
    ''' </summary>
    Public Sub HideHeader(ByVal Hide As Boolean)
        If Hide Then
            Label.Visible = False
            lblDate.Visible = False
            lblCountyName.Visible = False
            lblCriteria.Visible = False
            Line.Visible = False

            Label1.Visible = False
            Label2.Visible = False
            Label3.Visible = False
            Label4.Visible = False
            Label5.Visible = False
            Label6.Visible = False
            Label7.Visible = False
            Label8.Visible = False
            Label9.Visible = False
            Label10.Visible = False
            Label11.Visible = False
            Label12.Visible = False
            Label13.Visible = False
            Label14.Visible = False
            Label15.Visible = False
            Line2.Visible = False
            lblBlank.Visible = True
            ' txtLetter sits in the page footer, not the header, but is hidden and shown together
            ' with the header controls.
            txtLetter.Visible = False
        Else
            Label.Visible = True
            lblDate.Visible = True
            lblCountyName.Visible = True
            lblCriteria.Visible = True
            Line.Visible = True

            Label1.Visible = True
            Label2.Visible = True
            Label3.Visible = True
            Label4.Visible = True
            Label5.Visible = True
            Label6.Visible = True
            Label7.Visible = True
            Label8.Visible = True
            Label9.Visible = True
            Label10.Visible = True
            Label11.Visible = True
            Label12.Visible = True
            Label13.Visible = True
            Label14.Visible = True
            Label15.Visible = True
            Line2.Visible = True
            lblBlank.Visible = False
            txtLetter.Visible = True
        End If
    End Sub

    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint
        ' txtPage is a running page count and txtPageCount the total. Both are hidden and only
        ' combined here.
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text
        iPageCount = iPageCount + 1
    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format

    End Sub

    Private Sub PageHeader_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.BeforePrint

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' With PageBreakByLetter off, the footer letter is blanked rather than left from an
        ' earlier page.
        If PageBreakByLetter = True Then
            ' Takes the initial from whatever grantee txtGrantee holds when the page header
            ' formats.
            txtLetter.Text = UCase(Left(txtGrantee.Text, 1))
        Else
            txtLetter.Text = ""
        End If
    End Sub

    Private Sub GroupFooter1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format

    End Sub
End Class
End Namespace
