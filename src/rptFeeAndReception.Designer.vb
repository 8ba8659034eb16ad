Namespace BrateNo
Partial Public Class rptFeeAndReception
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents ReportHeader As DataDynamics.ActiveReports.ReportHeader
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Private lblNoResults As DataDynamics.ActiveReports.Label
    Protected lblTitle As DataDynamics.ActiveReports.Label
    Protected lblCountyName As DataDynamics.ActiveReports.Label
    Protected lblDate As DataDynamics.ActiveReports.Label
    Protected lblCriteria As DataDynamics.ActiveReports.Label
    Protected Line As DataDynamics.ActiveReports.Line
    Protected Label1 As DataDynamics.ActiveReports.Label
    Protected Label3 As DataDynamics.ActiveReports.Label
    Protected Label4 As DataDynamics.ActiveReports.Label
    Protected Label5 As DataDynamics.ActiveReports.Label
    Protected Label6 As DataDynamics.ActiveReports.Label
    Protected Label7 As DataDynamics.ActiveReports.Label
    Protected Label8 As DataDynamics.ActiveReports.Label
    Protected Label9 As DataDynamics.ActiveReports.Label
    Protected Label10 As DataDynamics.ActiveReports.Label
    Protected Label11 As DataDynamics.ActiveReports.Label
    Protected Label12 As DataDynamics.ActiveReports.Label
    Protected Label13 As DataDynamics.ActiveReports.Label
    Protected Label14 As DataDynamics.ActiveReports.Label
    Protected Label15 As DataDynamics.ActiveReports.Label
    Protected Line2 As DataDynamics.ActiveReports.Line
    Protected Line1 As DataDynamics.ActiveReports.Line
    Protected txtDocNumber As DataDynamics.ActiveReports.TextBox
    Protected txtRecorded As DataDynamics.ActiveReports.TextBox
    Protected txtDocDate As DataDynamics.ActiveReports.TextBox
    Protected txtInstrument As DataDynamics.ActiveReports.TextBox
    Protected txtBook As DataDynamics.ActiveReports.TextBox
    Protected txtDocPage As DataDynamics.ActiveReports.TextBox
    Protected txtFileNumber As DataDynamics.ActiveReports.TextBox
    Protected txtPages As DataDynamics.ActiveReports.TextBox
    Protected txtConsideration As DataDynamics.ActiveReports.TextBox
    Protected txtFees As DataDynamics.ActiveReports.TextBox
    Protected txtGrantor As DataDynamics.ActiveReports.TextBox
    Protected subGrantorInfo As DataDynamics.ActiveReports.SubReport
    Protected subGrantors As DataDynamics.ActiveReports.SubReport
    Protected txtGrantee As DataDynamics.ActiveReports.TextBox
    Protected subGranteeInfo As DataDynamics.ActiveReports.SubReport
    Protected subGrantees As DataDynamics.ActiveReports.SubReport
    Protected txtReturnTo As DataDynamics.ActiveReports.TextBox
    Protected txtDescription As DataDynamics.ActiveReports.TextBox
    Protected subLegals As DataDynamics.ActiveReports.SubReport
    Protected subRelateTo As DataDynamics.ActiveReports.SubReport
    Protected subRelateFrom As DataDynamics.ActiveReports.SubReport
    Private lblNotes As DataDynamics.ActiveReports.Label
    Protected txtNotes As DataDynamics.ActiveReports.TextBox
    Private lblAssessor As DataDynamics.ActiveReports.Label
    Protected txtAssessor As DataDynamics.ActiveReports.TextBox
    Private lblCollateral As DataDynamics.ActiveReports.Label
    Protected txtCollateral As DataDynamics.ActiveReports.TextBox
    Private lblClasses As DataDynamics.ActiveReports.Label
    Protected txtClasses As DataDynamics.ActiveReports.TextBox
    Protected rtfExtended As DataDynamics.ActiveReports.RichTextBox
    Private subAcctBreakdown As DataDynamics.ActiveReports.SubReport
    Protected Line3 As DataDynamics.ActiveReports.Line
    Private Label16 As DataDynamics.ActiveReports.Label
    Private Label17 As DataDynamics.ActiveReports.Label
    Private txtTotalDocs As DataDynamics.ActiveReports.TextBox
    Private Label18 As DataDynamics.ActiveReports.Label
    Private txtTotalPages As DataDynamics.ActiveReports.TextBox
    Private Label19 As DataDynamics.ActiveReports.Label
    Private txtTotalFees As DataDynamics.ActiveReports.TextBox
    Protected txtDisclaimer As DataDynamics.ActiveReports.TextBox
    Private txtPage As DataDynamics.ActiveReports.TextBox
    Private txtPageCount As DataDynamics.ActiveReports.TextBox
    Protected txtPageOf As DataDynamics.ActiveReports.TextBox

    Private Sub InitializeComponent()
        Me.ReportHeader = New DataDynamics.ActiveReports.ReportHeader
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.lblNoResults = New DataDynamics.ActiveReports.Label
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.lblCountyName = New DataDynamics.ActiveReports.Label
        Me.lblDate = New DataDynamics.ActiveReports.Label
        Me.lblCriteria = New DataDynamics.ActiveReports.Label
        Me.Line = New DataDynamics.ActiveReports.Line
        Me.Label1 = New DataDynamics.ActiveReports.Label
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
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.txtDocNumber = New DataDynamics.ActiveReports.TextBox
        Me.txtRecorded = New DataDynamics.ActiveReports.TextBox
        Me.txtDocDate = New DataDynamics.ActiveReports.TextBox
        Me.txtInstrument = New DataDynamics.ActiveReports.TextBox
        Me.txtBook = New DataDynamics.ActiveReports.TextBox
        Me.txtDocPage = New DataDynamics.ActiveReports.TextBox
        Me.txtFileNumber = New DataDynamics.ActiveReports.TextBox
        Me.txtPages = New DataDynamics.ActiveReports.TextBox
        Me.txtConsideration = New DataDynamics.ActiveReports.TextBox
        Me.txtFees = New DataDynamics.ActiveReports.TextBox
        Me.txtGrantor = New DataDynamics.ActiveReports.TextBox
        Me.subGrantorInfo = New DataDynamics.ActiveReports.SubReport
        Me.subGrantors = New DataDynamics.ActiveReports.SubReport
        Me.txtGrantee = New DataDynamics.ActiveReports.TextBox
        Me.subGranteeInfo = New DataDynamics.ActiveReports.SubReport
        Me.subGrantees = New DataDynamics.ActiveReports.SubReport
        Me.txtReturnTo = New DataDynamics.ActiveReports.TextBox
        Me.txtDescription = New DataDynamics.ActiveReports.TextBox
        Me.subLegals = New DataDynamics.ActiveReports.SubReport
        Me.subRelateTo = New DataDynamics.ActiveReports.SubReport
        Me.subRelateFrom = New DataDynamics.ActiveReports.SubReport
        Me.lblNotes = New DataDynamics.ActiveReports.Label
        Me.txtNotes = New DataDynamics.ActiveReports.TextBox
        Me.lblAssessor = New DataDynamics.ActiveReports.Label
        Me.txtAssessor = New DataDynamics.ActiveReports.TextBox
        Me.lblCollateral = New DataDynamics.ActiveReports.Label
        Me.txtCollateral = New DataDynamics.ActiveReports.TextBox
        Me.lblClasses = New DataDynamics.ActiveReports.Label
        Me.txtClasses = New DataDynamics.ActiveReports.TextBox
        Me.rtfExtended = New DataDynamics.ActiveReports.RichTextBox
        Me.subAcctBreakdown = New DataDynamics.ActiveReports.SubReport
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.Label16 = New DataDynamics.ActiveReports.Label
        Me.Label17 = New DataDynamics.ActiveReports.Label
        Me.txtTotalDocs = New DataDynamics.ActiveReports.TextBox
        Me.Label18 = New DataDynamics.ActiveReports.Label
        Me.txtTotalPages = New DataDynamics.ActiveReports.TextBox
        Me.Label19 = New DataDynamics.ActiveReports.Label
        Me.txtTotalFees = New DataDynamics.ActiveReports.TextBox
        Me.txtDisclaimer = New DataDynamics.ActiveReports.TextBox
        Me.txtPage = New DataDynamics.ActiveReports.TextBox
        Me.txtPageCount = New DataDynamics.ActiveReports.TextBox
        Me.txtPageOf = New DataDynamics.ActiveReports.TextBox
        CType(Me.lblNoResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.txtDocNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRecorded, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInstrument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFileNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConsideration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrantor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrantee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReturnTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAssessor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAssessor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCollateral, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCollateral, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblClasses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClasses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rtfExtended, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalFees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblNoResults})
        Me.ReportHeader.Height = 0.25!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblTitle, Me.lblCountyName, Me.lblDate, Me.lblCriteria, Me.Line, Me.Label1, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Label10, Me.Label11, Me.Label12, Me.Label13, Me.Label14, Me.Label15, Me.Line2})
        Me.PageHeader.Height = 1.03125!
        Me.PageHeader.Name = "PageHeader"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line1, Me.txtDocNumber, Me.txtRecorded, Me.txtDocDate, Me.txtInstrument, Me.txtBook, Me.txtDocPage, Me.txtFileNumber, Me.txtPages, Me.txtConsideration, Me.txtFees, Me.txtGrantor, Me.subGrantorInfo, Me.subGrantors, Me.txtGrantee, Me.subGranteeInfo, Me.subGrantees, Me.txtReturnTo, Me.txtDescription, Me.subLegals, Me.subRelateTo, Me.subRelateFrom, Me.lblNotes, Me.txtNotes, Me.lblAssessor, Me.txtAssessor, Me.lblCollateral, Me.txtCollateral, Me.lblClasses, Me.txtClasses, Me.rtfExtended, Me.subAcctBreakdown})
        Me.Detail.Height = 0.5!
        Me.Detail.Name = "Detail"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line3, Me.Label16, Me.Label17, Me.txtTotalDocs, Me.Label18, Me.txtTotalPages, Me.Label19, Me.txtTotalFees, Me.txtDisclaimer})
        Me.GroupFooter1.Height = 0.875!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtPage, Me.txtPageCount, Me.txtPageOf})
        Me.PageFooter.Height = 0.375!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblNoResults
        '
        Me.lblNoResults.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNoResults.Location = New System.Drawing.PointF(0.0625!, 0.03125!)
        Me.lblNoResults.Name = "lblNoResults"
        Me.lblNoResults.Size = New System.Drawing.SizeF(7.0!, 0.1875!)
        Me.lblNoResults.Text = "No records were found for the selected range."
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.PointF(0.0625!, 0.0!)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.SizeF(5.0!, 0.25!)
        Me.lblTitle.Text = "Fee and Reception Report"
        '
        'lblCountyName
        '
        Me.lblCountyName.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.lblCountyName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblCountyName.Location = New System.Drawing.PointF(7.0!, 0.0!)
        Me.lblCountyName.Name = "lblCountyName"
        Me.lblCountyName.Size = New System.Drawing.SizeF(2.9375!, 0.1875!)
        Me.lblCountyName.Text = ""
        '
        'lblDate
        '
        Me.lblDate.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.lblDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblDate.Location = New System.Drawing.PointF(7.0!, 0.1875!)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.SizeF(2.9375!, 0.1875!)
        Me.lblDate.Text = ""
        '
        'lblCriteria
        '
        Me.lblCriteria.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblCriteria.Location = New System.Drawing.PointF(0.0625!, 0.25!)
        Me.lblCriteria.Name = "lblCriteria"
        Me.lblCriteria.Size = New System.Drawing.SizeF(6.875!, 0.1875!)
        Me.lblCriteria.Text = ""
        '
        'Line
        '
        Me.Line.LineWeight = 1.0!
        Me.Line.Name = "Line"
        Me.Line.X1 = 0.0625!
        Me.Line.X2 = 9.9375!
        Me.Line.Y1 = 0.5!
        Me.Line.Y2 = 0.5!
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.PointF(0.0625!, 0.5625!)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        Me.Label1.Text = "Doc #"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.PointF(1.0625!, 0.5625!)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        Me.Label3.Text = "Recorded"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.PointF(2.3125!, 0.5625!)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        Me.Label4.Text = "Doc Date"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.PointF(3.0625!, 0.5625!)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.SizeF(1.75!, 0.1875!)
        Me.Label5.Text = "Instrument"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.PointF(4.8125!, 0.5625!)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.SizeF(0.625!, 0.1875!)
        Me.Label6.Text = "Book"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.PointF(5.4375!, 0.5625!)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        Me.Label7.Text = "Page"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.PointF(5.9375!, 0.5625!)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        Me.Label8.Text = "File #"
        '
        'Label9
        '
        Me.Label9.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.PointF(6.6875!, 0.5625!)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        Me.Label9.Text = "Pages"
        '
        'Label10
        '
        Me.Label10.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.PointF(7.1875!, 0.5625!)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        Me.Label10.Text = "Consideration"
        '
        'Label11
        '
        Me.Label11.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.PointF(8.4375!, 0.5625!)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.SizeF(1.5!, 0.1875!)
        Me.Label11.Text = "Fees"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.PointF(0.0625!, 0.75!)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.SizeF(2.4375!, 0.1875!)
        Me.Label12.Text = "Grantor"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.PointF(2.5625!, 0.75!)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.SizeF(2.4375!, 0.1875!)
        Me.Label13.Text = "Grantee"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.PointF(5.0625!, 0.75!)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.SizeF(2.5!, 0.1875!)
        Me.Label14.Text = "Return To"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label15.Location = New System.Drawing.PointF(7.625!, 0.75!)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.SizeF(2.3125!, 0.1875!)
        Me.Label15.Text = "Description"
        '
        'Line2
        '
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 9.9375!
        Me.Line2.Y1 = 0.96875!
        Me.Line2.Y2 = 0.96875!
        '
        'Line1
        '
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Visible = False
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 9.9375!
        Me.Line1.Y1 = 0.0!
        Me.Line1.Y2 = 0.0!
        '
        'txtDocNumber
        '
        Me.txtDocNumber.DataField = "DocNumber"
        Me.txtDocNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDocNumber.Location = New System.Drawing.PointF(0.0625!, 0.03125!)
        Me.txtDocNumber.Name = "txtDocNumber"
        Me.txtDocNumber.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        '
        'txtRecorded
        '
        Me.txtRecorded.DataField = "RecordDateTime"
        Me.txtRecorded.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtRecorded.Location = New System.Drawing.PointF(1.0625!, 0.03125!)
        Me.txtRecorded.Name = "txtRecorded"
        Me.txtRecorded.OutputFormat = "M/d/yyyy h:mm tt"
        Me.txtRecorded.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        '
        'txtDocDate
        '
        Me.txtDocDate.DataField = "DocumentDate"
        Me.txtDocDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDocDate.Location = New System.Drawing.PointF(2.3125!, 0.03125!)
        Me.txtDocDate.Name = "txtDocDate"
        Me.txtDocDate.OutputFormat = "M/d/yyyy"
        Me.txtDocDate.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        '
        'txtInstrument
        '
        Me.txtInstrument.DataField = "Instrument"
        Me.txtInstrument.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtInstrument.Location = New System.Drawing.PointF(3.0625!, 0.03125!)
        Me.txtInstrument.Name = "txtInstrument"
        Me.txtInstrument.Size = New System.Drawing.SizeF(1.75!, 0.1875!)
        '
        'txtBook
        '
        Me.txtBook.DataField = "Book"
        Me.txtBook.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtBook.Location = New System.Drawing.PointF(4.8125!, 0.03125!)
        Me.txtBook.Name = "txtBook"
        Me.txtBook.Size = New System.Drawing.SizeF(0.625!, 0.1875!)
        '
        'txtDocPage
        '
        Me.txtDocPage.DataField = "Page"
        Me.txtDocPage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDocPage.Location = New System.Drawing.PointF(5.4375!, 0.03125!)
        Me.txtDocPage.Name = "txtDocPage"
        Me.txtDocPage.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        '
        'txtFileNumber
        '
        Me.txtFileNumber.DataField = "FileNumber"
        Me.txtFileNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtFileNumber.Location = New System.Drawing.PointF(5.9375!, 0.03125!)
        Me.txtFileNumber.Name = "txtFileNumber"
        Me.txtFileNumber.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        '
        'txtPages
        '
        Me.txtPages.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtPages.DataField = "Pages"
        Me.txtPages.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPages.Location = New System.Drawing.PointF(6.6875!, 0.03125!)
        Me.txtPages.Name = "txtPages"
        Me.txtPages.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        '
        'txtConsideration
        '
        Me.txtConsideration.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtConsideration.DataField = "Consideration"
        Me.txtConsideration.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtConsideration.Location = New System.Drawing.PointF(7.1875!, 0.03125!)
        Me.txtConsideration.Name = "txtConsideration"
        Me.txtConsideration.OutputFormat = "$#,##0.00"
        Me.txtConsideration.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        '
        'txtFees
        '
        Me.txtFees.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtFees.DataField = "Fees"
        Me.txtFees.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtFees.Location = New System.Drawing.PointF(8.4375!, 0.03125!)
        Me.txtFees.Name = "txtFees"
        Me.txtFees.OutputFormat = "$#,##0.00"
        Me.txtFees.Size = New System.Drawing.SizeF(1.5!, 0.1875!)
        '
        'txtGrantor
        '
        Me.txtGrantor.DataField = "Grantor"
        Me.txtGrantor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtGrantor.Location = New System.Drawing.PointF(0.0625!, 0.21875!)
        Me.txtGrantor.Name = "txtGrantor"
        Me.txtGrantor.Size = New System.Drawing.SizeF(2.4375!, 0.1875!)
        '
        'subGrantorInfo
        '
        Me.subGrantorInfo.CloseBorder = False
        Me.subGrantorInfo.Location = New System.Drawing.PointF(0.0625!, 0.21875!)
        Me.subGrantorInfo.Name = "subGrantorInfo"
        Me.subGrantorInfo.Report = Nothing
        Me.subGrantorInfo.Size = New System.Drawing.SizeF(2.4375!, 0.0625!)
        Me.subGrantorInfo.Visible = False
        '
        'subGrantors
        '
        Me.subGrantors.CloseBorder = False
        Me.subGrantors.Location = New System.Drawing.PointF(0.0625!, 0.40625!)
        Me.subGrantors.Name = "subGrantors"
        Me.subGrantors.Report = Nothing
        Me.subGrantors.Size = New System.Drawing.SizeF(2.4375!, 0.03125!)
        Me.subGrantors.Visible = False
        '
        'txtGrantee
        '
        Me.txtGrantee.DataField = "Grantee"
        Me.txtGrantee.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtGrantee.Location = New System.Drawing.PointF(2.5625!, 0.21875!)
        Me.txtGrantee.Name = "txtGrantee"
        Me.txtGrantee.Size = New System.Drawing.SizeF(2.4375!, 0.1875!)
        '
        'subGranteeInfo
        '
        Me.subGranteeInfo.CloseBorder = False
        Me.subGranteeInfo.Location = New System.Drawing.PointF(2.5625!, 0.21875!)
        Me.subGranteeInfo.Name = "subGranteeInfo"
        Me.subGranteeInfo.Report = Nothing
        Me.subGranteeInfo.Size = New System.Drawing.SizeF(2.4375!, 0.0625!)
        Me.subGranteeInfo.Visible = False
        '
        'subGrantees
        '
        Me.subGrantees.CloseBorder = False
        Me.subGrantees.Location = New System.Drawing.PointF(2.5625!, 0.40625!)
        Me.subGrantees.Name = "subGrantees"
        Me.subGrantees.Report = Nothing
        Me.subGrantees.Size = New System.Drawing.SizeF(2.4375!, 0.03125!)
        Me.subGrantees.Visible = False
        '
        'txtReturnTo
        '
        Me.txtReturnTo.DataField = "ReturnTo"
        Me.txtReturnTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtReturnTo.Location = New System.Drawing.PointF(5.0625!, 0.21875!)
        Me.txtReturnTo.Name = "txtReturnTo"
        Me.txtReturnTo.Size = New System.Drawing.SizeF(2.5!, 0.1875!)
        '
        'txtDescription
        '
        Me.txtDescription.DataField = "UCCDesc"
        Me.txtDescription.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDescription.Location = New System.Drawing.PointF(7.625!, 0.21875!)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.SizeF(2.3125!, 0.1875!)
        '
        'subLegals
        '
        Me.subLegals.CloseBorder = False
        Me.subLegals.Location = New System.Drawing.PointF(0.25!, 0.46875!)
        Me.subLegals.Name = "subLegals"
        Me.subLegals.Report = Nothing
        Me.subLegals.Size = New System.Drawing.SizeF(9.5!, 0.0625!)
        Me.subLegals.Visible = False
        '
        'subRelateTo
        '
        Me.subRelateTo.CloseBorder = False
        Me.subRelateTo.Location = New System.Drawing.PointF(0.25!, 0.46875!)
        Me.subRelateTo.Name = "subRelateTo"
        Me.subRelateTo.Report = Nothing
        Me.subRelateTo.Size = New System.Drawing.SizeF(4.75!, 0.0625!)
        Me.subRelateTo.Visible = False
        '
        'subRelateFrom
        '
        Me.subRelateFrom.CloseBorder = False
        Me.subRelateFrom.Location = New System.Drawing.PointF(5.0!, 0.46875!)
        Me.subRelateFrom.Name = "subRelateFrom"
        Me.subRelateFrom.Report = Nothing
        Me.subRelateFrom.Size = New System.Drawing.SizeF(4.75!, 0.0625!)
        Me.subRelateFrom.Visible = False
        '
        'lblNotes
        '
        Me.lblNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblNotes.Location = New System.Drawing.PointF(0.25!, 0.46875!)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        Me.lblNotes.Text = "Notes:"
        Me.lblNotes.Visible = False
        '
        'txtNotes
        '
        Me.txtNotes.DataField = "Notes"
        Me.txtNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtNotes.Location = New System.Drawing.PointF(1.3125!, 0.46875!)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.SizeF(8.625!, 0.1875!)
        Me.txtNotes.Visible = False
        '
        'lblAssessor
        '
        Me.lblAssessor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblAssessor.Location = New System.Drawing.PointF(0.25!, 0.46875!)
        Me.lblAssessor.Name = "lblAssessor"
        Me.lblAssessor.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        Me.lblAssessor.Text = "Assessor #:"
        Me.lblAssessor.Visible = False
        '
        'txtAssessor
        '
        Me.txtAssessor.DataField = "AssessorNumbers"
        Me.txtAssessor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtAssessor.Location = New System.Drawing.PointF(1.3125!, 0.46875!)
        Me.txtAssessor.Name = "txtAssessor"
        Me.txtAssessor.Size = New System.Drawing.SizeF(8.625!, 0.1875!)
        Me.txtAssessor.Visible = False
        '
        'lblCollateral
        '
        Me.lblCollateral.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblCollateral.Location = New System.Drawing.PointF(0.25!, 0.46875!)
        Me.lblCollateral.Name = "lblCollateral"
        Me.lblCollateral.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        Me.lblCollateral.Text = "Collateral Info:"
        Me.lblCollateral.Visible = False
        '
        'txtCollateral
        '
        Me.txtCollateral.DataField = "Collateral"
        Me.txtCollateral.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtCollateral.Location = New System.Drawing.PointF(1.3125!, 0.46875!)
        Me.txtCollateral.Name = "txtCollateral"
        Me.txtCollateral.Size = New System.Drawing.SizeF(8.625!, 0.1875!)
        Me.txtCollateral.Visible = False
        '
        'lblClasses
        '
        Me.lblClasses.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblClasses.Location = New System.Drawing.PointF(0.25!, 0.46875!)
        Me.lblClasses.Name = "lblClasses"
        Me.lblClasses.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        Me.lblClasses.Text = "Classes:"
        Me.lblClasses.Visible = False
        '
        'txtClasses
        '
        Me.txtClasses.DataField = "Classes"
        Me.txtClasses.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtClasses.Location = New System.Drawing.PointF(1.3125!, 0.46875!)
        Me.txtClasses.Name = "txtClasses"
        Me.txtClasses.Size = New System.Drawing.SizeF(8.625!, 0.1875!)
        Me.txtClasses.Visible = False
        '
        'rtfExtended
        '
        Me.rtfExtended.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.rtfExtended.Location = New System.Drawing.PointF(0.25!, 0.46875!)
        Me.rtfExtended.Name = "rtfExtended"
        Me.rtfExtended.Size = New System.Drawing.SizeF(9.6875!, 0.0625!)
        Me.rtfExtended.Visible = False
        '
        'subAcctBreakdown
        '
        Me.subAcctBreakdown.CloseBorder = False
        Me.subAcctBreakdown.Location = New System.Drawing.PointF(0.25!, 0.46875!)
        Me.subAcctBreakdown.Name = "subAcctBreakdown"
        Me.subAcctBreakdown.Report = Nothing
        Me.subAcctBreakdown.Size = New System.Drawing.SizeF(3.041667!, 0.0625!)
        Me.subAcctBreakdown.Visible = False
        '
        'Line3
        '
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 9.9375!
        Me.Line3.Y1 = 0.03125!
        Me.Line3.Y2 = 0.03125!
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label16.Location = New System.Drawing.PointF(0.125!, 0.0625!)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        Me.Label16.Text = "Summary"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label17.Location = New System.Drawing.PointF(0.25!, 0.25!)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        Me.Label17.Text = "Total Documents:"
        '
        'txtTotalDocs
        '
        Me.txtTotalDocs.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotalDocs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtTotalDocs.Location = New System.Drawing.PointF(1.5!, 0.25!)
        Me.txtTotalDocs.Name = "txtTotalDocs"
        Me.txtTotalDocs.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label18.Location = New System.Drawing.PointF(0.25!, 0.4375!)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        Me.Label18.Text = "Total Pages:"
        '
        'txtTotalPages
        '
        Me.txtTotalPages.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotalPages.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtTotalPages.Location = New System.Drawing.PointF(1.5!, 0.4375!)
        Me.txtTotalPages.Name = "txtTotalPages"
        Me.txtTotalPages.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label19.Location = New System.Drawing.PointF(0.25!, 0.625!)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        Me.Label19.Text = "Total Fees:"
        '
        'txtTotalFees
        '
        Me.txtTotalFees.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotalFees.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtTotalFees.Location = New System.Drawing.PointF(1.5!, 0.625!)
        Me.txtTotalFees.Name = "txtTotalFees"
        Me.txtTotalFees.OutputFormat = "$#,##0.00"
        Me.txtTotalFees.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        '
        'txtDisclaimer
        '
        Me.txtDisclaimer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDisclaimer.Location = New System.Drawing.PointF(3.0!, 0.25!)
        Me.txtDisclaimer.Name = "txtDisclaimer"
        Me.txtDisclaimer.Size = New System.Drawing.SizeF(6.9375!, 0.0625!)
        Me.txtDisclaimer.Visible = False
        '
        'txtPage
        '
        Me.txtPage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPage.Location = New System.Drawing.PointF(0.0625!, 0.125!)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.SizeF(0.375!, 0.2!)
        Me.txtPage.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
        Me.txtPage.SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        Me.txtPage.Visible = False
        '
        'txtPageCount
        '
        Me.txtPageCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPageCount.Location = New System.Drawing.PointF(0.5!, 0.125!)
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Size = New System.Drawing.SizeF(0.375!, 0.2!)
        Me.txtPageCount.SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        Me.txtPageCount.Visible = False
        '
        'txtPageOf
        '
        Me.txtPageOf.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtPageOf.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPageOf.Location = New System.Drawing.PointF(8.25!, 0.125!)
        Me.txtPageOf.Name = "txtPageOf"
        Me.txtPageOf.Size = New System.Drawing.SizeF(1.6875!, 0.2!)
        '
        'rptFeeAndReception
        '
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.0!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        CType(Me.lblNoResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.txtDocNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRecorded, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInstrument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFileNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConsideration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrantor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrantee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReturnTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAssessor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAssessor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCollateral, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCollateral, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblClasses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClasses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rtfExtended, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalDocs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalFees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
End Namespace
