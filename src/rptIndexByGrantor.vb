Namespace BrateNo
''' <summary>
''' Prints one entry per Documents row, grouped on GrantorInitial. Each entry has grantee,
''' other-grantor and related-document subreports, filled by queries run as the entry formats.
''' ReportStart resets the counters and sets the header text. Detail_Format loads each row's
''' subreport data and decides page breaks, shading and header hiding. The page events count pages
''' and show the current initial. Callers set the public options and a DataSet DataSource with a
''' Documents table before running the report.
''' </summary>
Public Class rptIndexByGrantor

    ''' <summary>
    ''' Initial of the last formatted grantor. It starts as Nothing, which compares equal to an
    ''' empty string, so a first row with an empty grantor name does not count as a change of
    ''' letter.
    ''' </summary>
    Dim sLetter As String
    ''' <summary>
    ''' Index of the next row to read from the Documents table. It advances once per formatted
    ''' detail, so it stays in step only while the detail rows come in that table's order.
    ''' </summary>
    Dim mRow As Integer = 0

    ''' <summary>
    ''' When set, Detail_Format starts a new page each time the upper-cased first letter of the
    ''' grantor changes, and PageHeader_Format puts that letter in txtLetter. When clear, txtLetter
    ''' is blanked.
    ''' </summary>
    Public PageBreakByLetter As Boolean
    ''' <summary>
    ''' When set, entries alternate between white and light gray by the parity of mRow. When clear,
    ''' Line1 is shown at the top of each entry instead.
    ''' </summary>
    Public DoShading As Boolean
    ''' <summary>
    ''' Shows the collateral label and text only for rows whose Collateral value is neither null nor
    ''' blank.
    ''' </summary>
    Public ShowCollateralInfo As Boolean
    ''' <summary>
    ''' Copied into lblCriteria once at ReportStart, so it must be assigned before the report runs.
    ''' </summary>
    Public CriteriaString As String
    ''' <summary>
    ''' Turns on the page-parity checks in Detail_Format and Detail_AfterPrint. A new letter group
    ''' that would begin on an even page gets an extra break, plus a page showing only the lblBlank
    ''' notice.
    ''' </summary>
    Public bDuplex As Boolean

    ''' <summary>
    ''' iDocCount rises only when Detail_Format finds a Documents row for the entry, so entries
    ''' formatted past the end of that table are not counted.
    ''' </summary>
    Dim iDocCount As Integer
    Dim iPageCount As Integer

    ''' <summary>
    ''' Counted in PageStart, so it holds the number of the page being laid out. The duplex checks
    ''' use its parity.
    ''' </summary>
    Dim iCurrentPageNumber As Integer = 0
    Dim colGroupStartPages As New Collection
    Dim bHideHeader As Boolean

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below bind to these sections. InitializeComponent
    ''' creates them and adds them to Sections in the order header, group header, detail, group
    ''' footer, footer.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing

#Region " ActiveReports Designer generated code "

    Private Line As DataDynamics.ActiveReports.Line
    Private Label As DataDynamics.ActiveReports.Label
    Private lblCountyName As DataDynamics.ActiveReports.Label
    Private lblDate As DataDynamics.ActiveReports.Label
    Private lblCriteria As DataDynamics.ActiveReports.Label
    Private Label1 As DataDynamics.ActiveReports.Label
    Private Label2 As DataDynamics.ActiveReports.Label
    Private Label3 As DataDynamics.ActiveReports.Label
    Private Label4 As DataDynamics.ActiveReports.Label
    Private Label5 As DataDynamics.ActiveReports.Label
    Private Label6 As DataDynamics.ActiveReports.Label
    Private Label7 As DataDynamics.ActiveReports.Label
    Private Label8 As DataDynamics.ActiveReports.Label
    Private Label9 As DataDynamics.ActiveReports.Label
    Private Label10 As DataDynamics.ActiveReports.Label
    Private Label11 As DataDynamics.ActiveReports.Label
    Private Label12 As DataDynamics.ActiveReports.Label
    Private Label13 As DataDynamics.ActiveReports.Label
    Private Label14 As DataDynamics.ActiveReports.Label
    Private Label15 As DataDynamics.ActiveReports.Label
    Private Line2 As DataDynamics.ActiveReports.Line
    Private txtGrantor As DataDynamics.ActiveReports.TextBox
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
    Private SubGrantees As DataDynamics.ActiveReports.SubReport
    Private txtDocID As DataDynamics.ActiveReports.TextBox
    Private txtPartyID As DataDynamics.ActiveReports.TextBox
    Private subGrantors As DataDynamics.ActiveReports.SubReport
    Private subRelateFrom As DataDynamics.ActiveReports.SubReport
    Private Picture As DataDynamics.ActiveReports.Picture
    Private txtPage As DataDynamics.ActiveReports.TextBox
    Private txtPageCount As DataDynamics.ActiveReports.TextBox
    Private txtPageOf As DataDynamics.ActiveReports.TextBox
    Private txtLetter As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Builds the whole layout. The public options are read only later, during the run, so they can
    ''' be set at any time between construction and running.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Active Reports Designer
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptIndexByGrantor))
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.txtGrantor = New DataDynamics.ActiveReports.TextBox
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
        Me.SubGrantees = New DataDynamics.ActiveReports.SubReport
        Me.txtDocID = New DataDynamics.ActiveReports.TextBox
        Me.txtPartyID = New DataDynamics.ActiveReports.TextBox
        Me.subGrantors = New DataDynamics.ActiveReports.SubReport
        Me.subRelateFrom = New DataDynamics.ActiveReports.SubReport
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.lblCollateral = New DataDynamics.ActiveReports.Label
        Me.txtCollateral = New DataDynamics.ActiveReports.TextBox
        Me.pbDuplex = New DataDynamics.ActiveReports.PageBreak
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.Line = New DataDynamics.ActiveReports.Line
        Me.Label = New DataDynamics.ActiveReports.Label
        Me.lblCountyName = New DataDynamics.ActiveReports.Label
        Me.lblDate = New DataDynamics.ActiveReports.Label
        Me.lblCriteria = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.Label12 = New DataDynamics.ActiveReports.Label
        Me.Label13 = New DataDynamics.ActiveReports.Label
        Me.Label14 = New DataDynamics.ActiveReports.Label
        Me.Label15 = New DataDynamics.ActiveReports.Label
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.lblBlank = New DataDynamics.ActiveReports.Label
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.Picture = New DataDynamics.ActiveReports.Picture
        Me.txtPage = New DataDynamics.ActiveReports.TextBox
        Me.txtPageCount = New DataDynamics.ActiveReports.TextBox
        Me.txtPageOf = New DataDynamics.ActiveReports.TextBox
        Me.txtLetter = New DataDynamics.ActiveReports.TextBox
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.txtGrantor, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.lblCollateral, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCollateral, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtGrantor, Me.TextBox2, Me.TextBox3, Me.TextBox4, Me.TextBox5, Me.TextBox6, Me.TextBox7, Me.TextBox8, Me.TextBox9, Me.TextBox10, Me.TextBox11, Me.subRelateTo, Me.SubGrantees, Me.txtDocID, Me.txtPartyID, Me.subGrantors, Me.subRelateFrom, Me.Line1, Me.lblCollateral, Me.txtCollateral, Me.pbDuplex})
        Me.Detail.Height = 0.538!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtGrantor
        '
        Me.txtGrantor.DataField = "Grantor"
        Me.txtGrantor.Height = 0.156!
        Me.txtGrantor.Left = 0.0625!
        Me.txtGrantor.Name = "txtGrantor"
        Me.txtGrantor.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma; white-space: nowrap"
        Me.txtGrantor.Text = "Grantor"
        Me.txtGrantor.Top = 0.0!
        Me.txtGrantor.Width = 1.813!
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
        Me.TextBox4.Left = 4.937!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox4.Text = "DocNumber"
        Me.TextBox4.Top = 0.0!
        Me.TextBox4.Width = 0.7399998!
        '
        'TextBox5
        '
        Me.TextBox5.DataField = "FileNumber"
        Me.TextBox5.Height = 0.1875!
        Me.TextBox5.Left = 5.062!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox5.Text = "FileNumber"
        Me.TextBox5.Top = 0.187!
        Me.TextBox5.Width = 0.6875!
        '
        'TextBox6
        '
        Me.TextBox6.DataField = "Book"
        Me.TextBox6.Height = 0.1875!
        Me.TextBox6.Left = 5.687!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox6.Text = "Book"
        Me.TextBox6.Top = 0.0!
        Me.TextBox6.Width = 0.75!
        '
        'TextBox7
        '
        Me.TextBox7.DataField = "Consideration"
        Me.TextBox7.Height = 0.1875!
        Me.TextBox7.Left = 5.75!
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.OutputFormat = resources.GetString("TextBox7.OutputFormat")
        Me.TextBox7.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox7.Text = "Consideration"
        Me.TextBox7.Top = 0.187!
        Me.TextBox7.Width = 1.0!
        '
        'TextBox8
        '
        Me.TextBox8.DataField = "Page"
        Me.TextBox8.Height = 0.1875!
        Me.TextBox8.Left = 6.688!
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
        Me.TextBox10.DataField = "RecordDateTime"
        Me.TextBox10.Height = 0.1875!
        Me.TextBox10.Left = 6.75!
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.OutputFormat = resources.GetString("TextBox10.OutputFormat")
        Me.TextBox10.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox10.Text = "RecDateTime"
        Me.TextBox10.Top = 0.1875!
        Me.TextBox10.Width = 1.6875!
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
        Me.subRelateTo.Left = 8.1875!
        Me.subRelateTo.Name = "subRelateTo"
        Me.subRelateTo.Report = Nothing
        Me.subRelateTo.Top = 0.1875!
        Me.subRelateTo.Width = 1.75!
        '
        'SubGrantees
        '
        Me.SubGrantees.CloseBorder = False
        Me.SubGrantees.Height = 0.156!
        Me.SubGrantees.Left = 2.0625!
        Me.SubGrantees.Name = "SubGrantees"
        Me.SubGrantees.Report = Nothing
        Me.SubGrantees.ReportName = "rptSubParty"
        Me.SubGrantees.Top = 0.0!
        Me.SubGrantees.Width = 1.375!
        '
        'txtDocID
        '
        Me.txtDocID.DataField = "DocID"
        Me.txtDocID.Height = 0.125!
        Me.txtDocID.Left = 1.875!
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
        Me.txtPartyID.Left = 1.875!
        Me.txtPartyID.Name = "txtPartyID"
        Me.txtPartyID.Style = "ddo-char-set: 0"
        Me.txtPartyID.Text = "TextBox"
        Me.txtPartyID.Top = 0.1875!
        Me.txtPartyID.Visible = False
        Me.txtPartyID.Width = 0.125!
        '
        'subGrantors
        '
        Me.subGrantors.CloseBorder = False
        Me.subGrantors.Height = 0.1875!
        Me.subGrantors.Left = 0.0625!
        Me.subGrantors.Name = "subGrantors"
        Me.subGrantors.Report = Nothing
        Me.subGrantors.ReportName = "rptSubParty"
        Me.subGrantors.Top = 0.125!
        Me.subGrantors.Width = 1.8125!
        '
        'subRelateFrom
        '
        Me.subRelateFrom.CloseBorder = False
        Me.subRelateFrom.Height = 0.0625!
        Me.subRelateFrom.Left = 8.1875!
        Me.subRelateFrom.Name = "subRelateFrom"
        Me.subRelateFrom.Report = Nothing
        Me.subRelateFrom.Top = 0.25!
        Me.subRelateFrom.Width = 1.75!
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
        'txtCollateral
        '
        Me.txtCollateral.DataField = "Collateral"
        Me.txtCollateral.Height = 0.1875!
        Me.txtCollateral.Left = 1.0625!
        Me.txtCollateral.Name = "txtCollateral"
        Me.txtCollateral.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.txtCollateral.Text = Nothing
        Me.txtCollateral.Top = 0.375!
        Me.txtCollateral.Width = 8.875!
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
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line, Me.Label, Me.lblCountyName, Me.lblDate, Me.lblCriteria, Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Label10, Me.Label11, Me.Label12, Me.Label13, Me.Label14, Me.Label15, Me.Line2, Me.lblBlank})
        Me.PageHeader.Height = 0.9479167!
        Me.PageHeader.Name = "PageHeader"
        '
        'Line
        '
        Me.Line.Height = 0.0!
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
        'Label
        '
        Me.Label.Height = 0.3125!
        Me.Label.HyperLink = Nothing
        Me.Label.Left = 0.0625!
        Me.Label.Name = "Label"
        Me.Label.Style = "ddo-char-set: 0; font-weight: bold; font-size: 12pt; font-family: Tahoma"
        Me.Label.Text = "Index Report By Grantor"
        Me.Label.Top = 0.0!
        Me.Label.Width = 2.5625!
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
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 7.375!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "ddo-char-set: 0; text-align: right; font-size: 9.75pt; font-family: Tahoma"
        Me.lblDate.Text = ""
        Me.lblDate.Top = 0.25!
        Me.lblDate.Width = 2.5625!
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
        'Label1
        '
        Me.Label1.Height = 0.1875!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.0625!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label1.Text = "Grantor"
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
        Me.Label2.Text = "Grantee"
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
        Me.Label5.Left = 4.937!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label5.Text = "Doc #"
        Me.Label5.Top = 0.562!
        Me.Label5.Width = 0.625!
        '
        'Label6
        '
        Me.Label6.Height = 0.1875!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 5.062!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label6.Text = "FileNo"
        Me.Label6.Top = 0.7500001!
        Me.Label6.Width = 0.625!
        '
        'Label7
        '
        Me.Label7.Height = 0.1875!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 5.687!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label7.Text = "Book"
        Me.Label7.Top = 0.562!
        Me.Label7.Width = 0.625!
        '
        'Label8
        '
        Me.Label8.Height = 0.1875!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 5.75!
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
        Me.Label9.Left = 6.688!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label9.Text = "Page"
        Me.Label9.Top = 0.562!
        Me.Label9.Width = 0.5625!
        '
        'Label10
        '
        Me.Label10.Height = 0.1875!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 7.6875!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label10.Text = "DocDate"
        Me.Label10.Top = 0.5625!
        Me.Label10.Width = 0.75!
        '
        'Label11
        '
        Me.Label11.Height = 0.1875!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 6.75!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label11.Text = "RecDateTime"
        Me.Label11.Top = 0.7500001!
        Me.Label11.Width = 1.0!
        '
        'Label12
        '
        Me.Label12.Height = 0.1875!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 8.8125!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label12.Text = "Released By"
        Me.Label12.Top = 0.5625!
        Me.Label12.Width = 0.875!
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
        'Label15
        '
        Me.Label15.Height = 0.1875!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 8.1875!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label15.Text = "Related"
        Me.Label15.Top = 0.75!
        Me.Label15.Width = 0.5!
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
        'lblBlank
        '
        Me.lblBlank.Height = 0.375!
        Me.lblBlank.HyperLink = Nothing
        Me.lblBlank.Left = 2.5!
        Me.lblBlank.Name = "lblBlank"
        Me.lblBlank.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 12pt; font-fa" & _
            "mily: Tahoma; vertical-align: middle"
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
        Me.Picture.Left = 0.04166667!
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
        Me.txtPage.Left = 2.125!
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
        Me.txtPageCount.Left = 2.625!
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
        Me.txtLetter.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 14.25pt; font-" & _
            "family: Tahoma"
        Me.txtLetter.Text = Nothing
        Me.txtLetter.Top = 0.0625!
        Me.txtLetter.Width = 0.5!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.DataField = "GrantorInitial"
        Me.GroupHeader1.Height = 0.01041667!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'rptIndexByGrantor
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norm" & _
                    "al; font-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                    "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtGrantor, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.lblCollateral, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCollateral, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBlank, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLetter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

    Private Sub rptIndexByGrantor_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles MyBase.FetchData

    End Sub

    ''' <summary>
    ''' Counts every page start, beginning from the 0 set in ReportStart, so the first page is 1 and
    ''' the duplex checks treat 2, 4, 6 as even pages.
    ''' </summary>
    Private Sub rptIndexByGrantor_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PageStart
        iCurrentPageNumber = iCurrentPageNumber + 1
    End Sub

    ''' <summary>
    ''' Runs once before any section formats. It fills the header labels and gives each subreport an
    ''' initial report object. It also picks the output format for the record date and time column.
    ''' </summary>
    Private Sub rptIndexByGrantor_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' One instance, with its header hidden, serves subRelateTo for the whole run.
        ' Detail_Format only swaps its DataSource per entry.
        Dim subDocs As New rptSubFNRRelated
        subDocs.ShowHeader = False

        ' GetOption supplies the county name shown at the top right of every page header.
        Me.lblCountyName.Text = GetOption("county_name")
        ' VB named formats, so the long date and short time follow the current culture, joined by
        ' a single space.
        Me.lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
        Me.lblCriteria.Text = CriteriaString

        ' These two party subreports are replaced with new instances for every entry in
        ' Detail_Format, so these first instances serve only until the first row is read.
        Me.SubGrantees.Report = New rptSubParty

        Me.subGrantors.Report = New rptSubParty

        Me.subRelateTo.Report = subDocs

        ' Reset here so that page parity counts from 1 on every run of the report.
        iCurrentPageNumber = 0
        mRow = 0

        ' Only the exact value "yes" adds seconds. Any other value, including a missing one, gives
        ' "M/d/yyyy h:mm tt".
        If GetOption("use_long_time_format") = "yes" Then
            Me.TextBox10.OutputFormat = "M/d/yyyy h:mm:ss tt"
        Else
            Me.TextBox10.OutputFormat = "M/d/yyyy h:mm tt"
        End If
    End Sub

    ''' <summary>
    ''' Re-checks the letter after each entry prints, so header visibility for the page that follows
    ''' is set from the initial stored during Format. On duplex runs, a different initial on an even
    ''' page hides the header; otherwise the header is shown.
    ''' </summary>
    Private Sub Detail_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.AfterPrint
        ' When letter breaks are on, Format has already stored this row's initial in sLetter, so
        ' this normally takes the Else branch and restores the full header after a separator page.
        If sLetter <> UCase(Left(Me.txtGrantor.Text, 1)) Then
            If bDuplex Then
                If iCurrentPageNumber Mod 2 = 0 Then
                    Me.HideHeader(True)
                Else
                    Me.HideHeader(False)
                End If
            End If
        Else
            If bDuplex Then Me.HideHeader(False)
        End If
    End Sub

    ''' <summary>
    ''' Runs once per entry. It reads the hidden DocID and PartyID, queries the parties and related
    ''' documents through OleDb, and binds the results to the subreports. It then sets collateral
    ''' visibility, letter page breaks, shading and the bookmark. mRow must match the order in which
    ''' the engine feeds detail rows.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim conPrimary As New OleDb.OleDbConnection
        Dim cmdPrimary As New OleDb.OleDbCommand
        Dim adpPrimary As New OleDb.OleDbDataAdapter
        Dim sSQL As String
        Dim drRecord As DataRow
        Dim drGrantees As System.Data.OleDb.OleDbDataReader
        Dim dtGrantees As New DataTable
        Dim dtGrantors As New DataTable
        Dim dtRelateTo As New DataTable
        Dim dtRelateFrom As New DataTable
        Dim lDocumentID As Long
        Dim lPartyID As Integer

        ' Read from hidden bound text boxes. The two queries below build their SQL from these
        ' numbers.
        lDocumentID = CLng(Me.txtDocID.Value)
        ' CLng and CInt throw on a DBNull or non-numeric value, so every bound row needs both IDs.
        lPartyID = CInt(Me.txtPartyID.Value)

        ' The extra duplex break and the hidden header are off by default and are turned on again
        ' only when this row starts a new letter.
        Me.pbDuplex.Enabled = False
        bHideHeader = False

        ' If the detail formats beyond the last Documents row, drRecord stays Nothing and no
        ' subreport data is loaded.
        If CType(DataSource, DataSet).Tables("Documents").Rows.Count > mRow Then
            drRecord = CType(DataSource, DataSet).Tables("Documents").Rows(mRow)
            iDocCount = iDocCount + 1

            ' A fresh connection per entry, using the shared DBConStr. The Finally block closes
            ' and disposes it even when a query fails, and the exception then propagates out of
            ' Format.
            conPrimary.ConnectionString = DBConStr

            Try
            conPrimary.Open()
            cmdPrimary.Connection = conPrimary

            'Get grantees
            sSQL = "Select DocID, PartyName, PartyID From Parties Where DocID = " & lDocumentID & " And PartyType = 2 " & _
                   "Order by SortOrder"

            cmdPrimary.CommandText = SQLCompat(sSQL)
            adpPrimary.SelectCommand = cmdPrimary
            ' Grantees are parties with PartyType 2, in SortOrder, and they feed SubGrantees.
            adpPrimary.Fill(dtGrantees)

            'Get grantors
            sSQL = "Select DocID, PartyName, PartyID From Parties Where DocID = " & lDocumentID & " And PartyType = 1 AND PartyID <> " & lPartyID & " " & _
                   "Order by SortOrder"
            cmdPrimary.CommandText = SQLCompat(sSQL)
            adpPrimary.SelectCommand = cmdPrimary
            ' Grantors exclude this row's own PartyID. subGrantors therefore lists only the
            ' document's other grantors beneath the name already shown in txtGrantor.
            adpPrimary.Fill(dtGrantors)

            ' This is a union of three sets: stored references with no linked document
            ' (RelatedDocID <= 0), which use their own number, book and page and a blank
            ' instrument name; documents this one points to; and documents that point to this one.
            sSQL = "Select RelatedDocs.DocID, RelatedDocs.RelatedDocNumber AS DocNumber, RelatedDocs.RelatedBook AS Book, RelatedDocs.RelatedPage AS Page, '' AS InstrumentName, PrimaryID " & _
                "FROM RelatedDocs " & _
                "WHERE RelatedDocs.DocID = " & lDocumentID & " AND RelatedDocs.RelatedDocID <= 0 " & _
                "UNION SELECT RelatedDocs.DocID, Documents.DocNumber, DocInstruments.Book, DocInstruments.Page, Instruments.Name AS InstrumentName, PrimaryID " & _
                "FROM RelatedDocs INNER JOIN Documents ON RelatedDocs.RelatedDocID = Documents.DocID LEFT JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE /> LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID " & _
                "WHERE RelatedDocs.DocID = " & lDocumentID & " " & _
                "UNION SELECT RelatedDocs.RelatedDocID AS DocID, Documents.DocNumber, DocInstruments.Book, DocInstruments.Page, Instruments.Name as InstrumentName, PrimaryID " & _
                "FROM RelatedDocs INNER JOIN Documents ON RelatedDocs.DocID = Documents.DocID LEFT JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE /> LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID " & _
                "WHERE RelatedDocs.RelatedDocID = " & lDocumentID & " ORDER BY PrimaryID"
            cmdPrimary.CommandText = SQLCompat(sSQL)

            ' The same command and adapter serve all three fills; only CommandText changes between
            ' them.
            adpPrimary.SelectCommand = cmdPrimary
            adpPrimary.Fill(dtRelateTo)

            Finally
            cmdPrimary.Dispose()
            adpPrimary.Dispose()

            conPrimary.Close()

            conPrimary.Dispose()
            End Try

            'Assign datasource and datamember
            Me.SubGrantees.Report = New rptSubParty
            ' A new rptSubParty per entry keeps each entry's grantee list bound to its own table.
            Me.SubGrantees.Report.DataSource = dtGrantees

            'Assign datasource and datamember
            Me.subGrantors.Report = New rptSubParty
            Me.subGrantors.Report.DataSource = dtGrantors

            ' Unlike the party subreports, this reuses the rptSubFNRRelated instance created in
            ' ReportStart and replaces only its data.
            Me.subRelateTo.Report.DataSource = dtRelateTo

            ' Advanced only when a row was read, and before the shading test below, which relies
            ' on the advanced value.
            mRow += 1
        End If

        ' Appending "" turns a DBNull collateral value into an empty string, so null and blank
        ' both hide the collateral line.
        If ShowCollateralInfo AndAlso Not drRecord Is Nothing AndAlso (drRecord("Collateral") & "" <> "") Then
            Me.txtCollateral.Visible = True
            Me.lblCollateral.Visible = True
        Else
            Me.txtCollateral.Visible = False
            Me.lblCollateral.Visible = False
        End If

        If PageBreakByLetter Then
            ' A change of initial forces the group onto a new page. On duplex runs, if the current
            ' page number is even (for example 4), the extra page break is enabled and the header
            ' is hidden. That page then shows only the lblBlank notice.
            If sLetter <> UCase(Left(Me.txtGrantor.Text, 1)) Then
                ' The break is set on the group header, which is grouped on GrantorInitial, so the
                ' new page comes before the group that starts with this entry.
                Me.GroupHeader1.NewPage = DataDynamics.ActiveReports.NewPage.Before

                If bDuplex Then
                    If iCurrentPageNumber Mod 2 = 0 Then
                        Me.pbDuplex.Enabled = True
                        Me.HideHeader(True)
                    Else
                        Me.HideHeader(False)
                    End If
                End If

                ' Stored before the entry prints, so Detail_AfterPrint and later entries compare
                ' against this initial.
                sLetter = UCase(Left(Me.txtGrantor.Text, 1))
            Else
                ' Same initial as the previous entry, so no break is forced before this entry.
                Me.Detail.NewPage = DataDynamics.ActiveReports.NewPage.None
                If bDuplex Then Me.HideHeader(False)
                sLetter = UCase(Left(Me.txtGrantor.Text, 1))
            End If
        End If
        If DoShading Then
            ' mRow has already been advanced for this row, so the first row (mRow = 1) is white,
            ' the second (2) is gray 220, and so on.
            If mRow / 2 = Int(mRow / 2) Then
                Me.Detail.BackColor = Color.FromArgb(220, 220, 220)
            Else
                Me.Detail.BackColor = Color.White
            End If
        Else
            ' Without shading, a rule at the top of each entry separates the records.
            Me.Line1.Visible = True
        End If

        If Not drRecord Is Nothing Then
            ' Adds one bookmark per document, such as "Doc #1234", to the report's table of
            ' contents.
            Me.Detail.AddBookmark(CType("Doc #" & drRecord("DocNumber"), String))
        End If

    End Sub

    ''' <summary>
    ''' Toggles every page header control together with the footer letter. lblBlank is shown only
    ''' while the rest is hidden.
    ''' </summary>
    Public Sub HideHeader(ByVal Hide As Boolean)
        ' The full header and the footer letter are hidden or shown together, and lblBlank always
        ' takes the opposite state. A page is therefore either a normal page or a notice-only
        ' page.
        If Hide Then
            Me.Label.Visible = False
            Me.lblDate.Visible = False
            Me.lblCountyName.Visible = False
            Me.lblCriteria.Visible = False
            Me.Line.Visible = False
            Me.Label1.Visible = False
            Me.Label2.Visible = False
            Me.Label3.Visible = False
            Me.Label4.Visible = False
            Me.Label5.Visible = False
            Me.Label6.Visible = False
            Me.Label7.Visible = False
            Me.Label8.Visible = False
            Me.Label9.Visible = False
            Me.Label10.Visible = False
            Me.Label11.Visible = False
            Me.Label12.Visible = False
            Me.Label13.Visible = False
            Me.Label14.Visible = False
            Me.Label15.Visible = False
            Me.Line2.Visible = False
            Me.lblBlank.Visible = True
            Me.txtLetter.Visible = False

        Else
            Me.Label.Visible = True
            Me.lblDate.Visible = True
            Me.lblCountyName.Visible = True
            Me.lblCriteria.Visible = True
            Me.Line.Visible = True
            Me.Label1.Visible = True
            Me.Label2.Visible = True
            Me.Label3.Visible = True
            Me.Label4.Visible = True
            Me.Label5.Visible = True
            Me.Label6.Visible = True
            Me.Label7.Visible = True
            Me.Label8.Visible = True
            Me.Label9.Visible = True
            Me.Label10.Visible = True
            Me.Label11.Visible = True
            Me.Label12.Visible = True
            Me.Label13.Visible = True
            Me.Label14.Visible = True
            Me.Label15.Visible = True
            Me.Line2.Visible = True
            Me.lblBlank.Visible = False
            Me.txtLetter.Visible = True
        End If
    End Sub

    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint
        ' txtPage is a running page count and txtPageCount is the total. Both are hidden, and
        ' their values are combined here, for example "Page 3 of 12".
        Me.txtPageOf.Text = "Page " & Me.txtPage.Text & " of " & Me.txtPageCount.Text
    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' txtLetter sits in the page footer but is filled here. When letter breaks are off, it is
        ' cleared so no letter appears.
        If Me.PageBreakByLetter Then
            ' Uses the grantor currently bound to the detail, so the page shows the initial of the
            ' row being laid out when the header formats.
            Me.txtLetter.Text = UCase(Left(Me.txtGrantor.Text, 1))
        Else
            Me.txtLetter.Text = ""
        End If
    End Sub

End Class
End Namespace
