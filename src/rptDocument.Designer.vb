Namespace BrateNo
Partial Public Class rptDocument
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Private lblTitle As DataDynamics.ActiveReports.Label
    Private lblCountyName As DataDynamics.ActiveReports.Label
    Private lblDate As DataDynamics.ActiveReports.Label
    Private Line As DataDynamics.ActiveReports.Line
    Private Label1 As DataDynamics.ActiveReports.Label
    Private txtDocNumber As DataDynamics.ActiveReports.TextBox
    Private Label2 As DataDynamics.ActiveReports.Label
    Private txtRecorded As DataDynamics.ActiveReports.TextBox
    Private Label3 As DataDynamics.ActiveReports.Label
    Private txtInstrument As DataDynamics.ActiveReports.TextBox
    Private Label4 As DataDynamics.ActiveReports.Label
    Private txtDocDate As DataDynamics.ActiveReports.TextBox
    Private Label5 As DataDynamics.ActiveReports.Label
    Private txtBookPage As DataDynamics.ActiveReports.TextBox
    Private Label6 As DataDynamics.ActiveReports.Label
    Private txtDepartment As DataDynamics.ActiveReports.TextBox
    Private Label7 As DataDynamics.ActiveReports.Label
    Private txtPages As DataDynamics.ActiveReports.TextBox
    Private Label8 As DataDynamics.ActiveReports.Label
    Private txtConsideration As DataDynamics.ActiveReports.TextBox
    Private Label9 As DataDynamics.ActiveReports.Label
    Private txtFileNumber As DataDynamics.ActiveReports.TextBox
    Private Label10 As DataDynamics.ActiveReports.Label
    Private txtReceivedFrom As DataDynamics.ActiveReports.TextBox
    Private Label11 As DataDynamics.ActiveReports.Label
    Private txtReturnTo As DataDynamics.ActiveReports.TextBox
    Private Label12 As DataDynamics.ActiveReports.Label
    Private txtDescription As DataDynamics.ActiveReports.TextBox
    Private lblGrantors As DataDynamics.ActiveReports.Label
    Private lblGrantees As DataDynamics.ActiveReports.Label
    Private subGrantors As DataDynamics.ActiveReports.SubReport
    Private subGrantees As DataDynamics.ActiveReports.SubReport
    Private lblLegals As DataDynamics.ActiveReports.Label
    Private subLegals As DataDynamics.ActiveReports.SubReport
    Private lblRelated As DataDynamics.ActiveReports.Label
    Private subRelated As DataDynamics.ActiveReports.SubReport
    Private lblImages As DataDynamics.ActiveReports.Label
    Private subImages As DataDynamics.ActiveReports.SubReport
    Private lblNotes As DataDynamics.ActiveReports.Label
    Private txtNotes As DataDynamics.ActiveReports.TextBox
    Private txtPage As DataDynamics.ActiveReports.TextBox
    Private txtPageCount As DataDynamics.ActiveReports.TextBox
    Private txtPageOf As DataDynamics.ActiveReports.TextBox

    Private Sub InitializeComponent()
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.lblCountyName = New DataDynamics.ActiveReports.Label
        Me.lblDate = New DataDynamics.ActiveReports.Label
        Me.Line = New DataDynamics.ActiveReports.Line
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.txtDocNumber = New DataDynamics.ActiveReports.TextBox
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.txtRecorded = New DataDynamics.ActiveReports.TextBox
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.txtInstrument = New DataDynamics.ActiveReports.TextBox
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.txtDocDate = New DataDynamics.ActiveReports.TextBox
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.txtBookPage = New DataDynamics.ActiveReports.TextBox
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.txtDepartment = New DataDynamics.ActiveReports.TextBox
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.txtPages = New DataDynamics.ActiveReports.TextBox
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.txtConsideration = New DataDynamics.ActiveReports.TextBox
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.txtFileNumber = New DataDynamics.ActiveReports.TextBox
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.txtReceivedFrom = New DataDynamics.ActiveReports.TextBox
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.txtReturnTo = New DataDynamics.ActiveReports.TextBox
        Me.Label12 = New DataDynamics.ActiveReports.Label
        Me.txtDescription = New DataDynamics.ActiveReports.TextBox
        Me.lblGrantors = New DataDynamics.ActiveReports.Label
        Me.lblGrantees = New DataDynamics.ActiveReports.Label
        Me.subGrantors = New DataDynamics.ActiveReports.SubReport
        Me.subGrantees = New DataDynamics.ActiveReports.SubReport
        Me.lblLegals = New DataDynamics.ActiveReports.Label
        Me.subLegals = New DataDynamics.ActiveReports.SubReport
        Me.lblRelated = New DataDynamics.ActiveReports.Label
        Me.subRelated = New DataDynamics.ActiveReports.SubReport
        Me.lblImages = New DataDynamics.ActiveReports.Label
        Me.subImages = New DataDynamics.ActiveReports.SubReport
        Me.lblNotes = New DataDynamics.ActiveReports.Label
        Me.txtNotes = New DataDynamics.ActiveReports.TextBox
        Me.txtPage = New DataDynamics.ActiveReports.TextBox
        Me.txtPageCount = New DataDynamics.ActiveReports.TextBox
        Me.txtPageOf = New DataDynamics.ActiveReports.TextBox
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRecorded, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInstrument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBookPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDepartment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConsideration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFileNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReceivedFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReturnTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrantors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrantees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLegals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRelated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblImages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblTitle, Me.lblCountyName, Me.lblDate, Me.Line})
        Me.PageHeader.Height = 0.5625!
        Me.PageHeader.Name = "PageHeader"
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label1, Me.txtDocNumber, Me.Label2, Me.txtRecorded, Me.Label3, Me.txtInstrument, Me.Label4, Me.txtDocDate, Me.Label5, Me.txtBookPage, Me.Label6, Me.txtDepartment, Me.Label7, Me.txtPages, Me.Label8, Me.txtConsideration, Me.Label9, Me.txtFileNumber, Me.Label10, Me.txtReceivedFrom, Me.Label11, Me.txtReturnTo, Me.Label12, Me.txtDescription, Me.lblGrantors, Me.lblGrantees, Me.subGrantors, Me.subGrantees, Me.lblLegals, Me.subLegals, Me.lblRelated, Me.subRelated, Me.lblImages, Me.subImages, Me.lblNotes, Me.txtNotes})
        Me.Detail.Height = 1.5!
        Me.Detail.Name = "Detail"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtPage, Me.txtPageCount, Me.txtPageOf})
        Me.PageFooter.Height = 0.375!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.PointF(0.0625!, 0.0!)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.SizeF(3.75!, 0.25!)
        Me.lblTitle.Text = "Document Report"
        '
        'lblCountyName
        '
        Me.lblCountyName.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.lblCountyName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblCountyName.Location = New System.Drawing.PointF(4.5!, 0.0!)
        Me.lblCountyName.Name = "lblCountyName"
        Me.lblCountyName.Size = New System.Drawing.SizeF(2.9375!, 0.1875!)
        Me.lblCountyName.Text = ""
        '
        'lblDate
        '
        Me.lblDate.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.lblDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblDate.Location = New System.Drawing.PointF(4.5!, 0.1875!)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.SizeF(2.9375!, 0.1875!)
        Me.lblDate.Text = ""
        '
        'Line
        '
        Me.Line.LineWeight = 1.0!
        Me.Line.Name = "Line"
        Me.Line.X1 = 0.0625!
        Me.Line.X2 = 7.4375!
        Me.Line.Y1 = 0.4375!
        Me.Line.Y2 = 0.4375!
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.PointF(0.0625!, 0.0625!)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.SizeF(1.125!, 0.1875!)
        Me.Label1.Text = "Document #:"
        '
        'txtDocNumber
        '
        Me.txtDocNumber.DataField = "DocNumber"
        Me.txtDocNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtDocNumber.Location = New System.Drawing.PointF(1.1875!, 0.0625!)
        Me.txtDocNumber.Name = "txtDocNumber"
        Me.txtDocNumber.Size = New System.Drawing.SizeF(2.5!, 0.1875!)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.PointF(3.8125!, 0.0625!)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.SizeF(1.125!, 0.1875!)
        Me.Label2.Text = "Recorded:"
        '
        'txtRecorded
        '
        Me.txtRecorded.DataField = "RecordDateTime"
        Me.txtRecorded.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtRecorded.Location = New System.Drawing.PointF(4.9375!, 0.0625!)
        Me.txtRecorded.Name = "txtRecorded"
        Me.txtRecorded.OutputFormat = "M/d/yyyy h:mm tt"
        Me.txtRecorded.Size = New System.Drawing.SizeF(2.5!, 0.1875!)
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.PointF(0.0625!, 0.25!)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.SizeF(1.125!, 0.1875!)
        Me.Label3.Text = "Instrument:"
        '
        'txtInstrument
        '
        Me.txtInstrument.DataField = "Instrument"
        Me.txtInstrument.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtInstrument.Location = New System.Drawing.PointF(1.1875!, 0.25!)
        Me.txtInstrument.Name = "txtInstrument"
        Me.txtInstrument.Size = New System.Drawing.SizeF(2.5!, 0.1875!)
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.PointF(3.8125!, 0.25!)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.SizeF(1.125!, 0.1875!)
        Me.Label4.Text = "Document Date:"
        '
        'txtDocDate
        '
        Me.txtDocDate.DataField = "DocumentDate"
        Me.txtDocDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDocDate.Location = New System.Drawing.PointF(4.9375!, 0.25!)
        Me.txtDocDate.Name = "txtDocDate"
        Me.txtDocDate.OutputFormat = "M/d/yyyy"
        Me.txtDocDate.Size = New System.Drawing.SizeF(2.5!, 0.1875!)
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.PointF(0.0625!, 0.4375!)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.SizeF(1.125!, 0.1875!)
        Me.Label5.Text = "Book/Page:"
        '
        'txtBookPage
        '
        Me.txtBookPage.DataField = "BookPage"
        Me.txtBookPage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtBookPage.Location = New System.Drawing.PointF(1.1875!, 0.4375!)
        Me.txtBookPage.Name = "txtBookPage"
        Me.txtBookPage.Size = New System.Drawing.SizeF(2.5!, 0.1875!)
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.PointF(3.8125!, 0.4375!)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.SizeF(1.125!, 0.1875!)
        Me.Label6.Text = "Department:"
        '
        'txtDepartment
        '
        Me.txtDepartment.DataField = "DeptName"
        Me.txtDepartment.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDepartment.Location = New System.Drawing.PointF(4.9375!, 0.4375!)
        Me.txtDepartment.Name = "txtDepartment"
        Me.txtDepartment.Size = New System.Drawing.SizeF(2.5!, 0.1875!)
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.PointF(0.0625!, 0.625!)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.SizeF(1.125!, 0.1875!)
        Me.Label7.Text = "Pages:"
        '
        'txtPages
        '
        Me.txtPages.DataField = "Pages"
        Me.txtPages.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPages.Location = New System.Drawing.PointF(1.1875!, 0.625!)
        Me.txtPages.Name = "txtPages"
        Me.txtPages.Size = New System.Drawing.SizeF(2.5!, 0.1875!)
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.PointF(3.8125!, 0.625!)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.SizeF(1.125!, 0.1875!)
        Me.Label8.Text = "Consideration:"
        '
        'txtConsideration
        '
        Me.txtConsideration.DataField = "Consideration"
        Me.txtConsideration.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtConsideration.Location = New System.Drawing.PointF(4.9375!, 0.625!)
        Me.txtConsideration.Name = "txtConsideration"
        Me.txtConsideration.OutputFormat = "$#,##0.00"
        Me.txtConsideration.Size = New System.Drawing.SizeF(2.5!, 0.1875!)
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.PointF(0.0625!, 0.8125!)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.SizeF(1.125!, 0.1875!)
        Me.Label9.Text = "File #:"
        '
        'txtFileNumber
        '
        Me.txtFileNumber.DataField = "FileNumber"
        Me.txtFileNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtFileNumber.Location = New System.Drawing.PointF(1.1875!, 0.8125!)
        Me.txtFileNumber.Name = "txtFileNumber"
        Me.txtFileNumber.Size = New System.Drawing.SizeF(2.5!, 0.1875!)
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.PointF(3.8125!, 0.8125!)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.SizeF(1.125!, 0.1875!)
        Me.Label10.Text = "Received From:"
        '
        'txtReceivedFrom
        '
        Me.txtReceivedFrom.DataField = "ReceivedFrom"
        Me.txtReceivedFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtReceivedFrom.Location = New System.Drawing.PointF(4.9375!, 0.8125!)
        Me.txtReceivedFrom.Name = "txtReceivedFrom"
        Me.txtReceivedFrom.Size = New System.Drawing.SizeF(2.5!, 0.1875!)
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.PointF(0.0625!, 1.0!)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.SizeF(1.125!, 0.1875!)
        Me.Label11.Text = "Return To:"
        '
        'txtReturnTo
        '
        Me.txtReturnTo.DataField = "FullReturnTo"
        Me.txtReturnTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtReturnTo.Location = New System.Drawing.PointF(1.1875!, 1.0!)
        Me.txtReturnTo.Name = "txtReturnTo"
        Me.txtReturnTo.Size = New System.Drawing.SizeF(2.5!, 0.1875!)
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.PointF(3.8125!, 1.0!)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.SizeF(1.125!, 0.1875!)
        Me.Label12.Text = "Description:"
        '
        'txtDescription
        '
        Me.txtDescription.DataField = "UCCDesc"
        Me.txtDescription.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDescription.Location = New System.Drawing.PointF(4.9375!, 1.0!)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.SizeF(2.5!, 0.1875!)
        '
        'lblGrantors
        '
        Me.lblGrantors.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblGrantors.Location = New System.Drawing.PointF(0.0625!, 1.25!)
        Me.lblGrantors.Name = "lblGrantors"
        Me.lblGrantors.Size = New System.Drawing.SizeF(3.5!, 0.1875!)
        Me.lblGrantors.Text = "Grantors"
        '
        'lblGrantees
        '
        Me.lblGrantees.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblGrantees.Location = New System.Drawing.PointF(3.8125!, 1.25!)
        Me.lblGrantees.Name = "lblGrantees"
        Me.lblGrantees.Size = New System.Drawing.SizeF(3.5!, 0.1875!)
        Me.lblGrantees.Text = "Grantees"
        '
        'subGrantors
        '
        Me.subGrantors.CloseBorder = False
        Me.subGrantors.Location = New System.Drawing.PointF(0.0625!, 1.4375!)
        Me.subGrantors.Name = "subGrantors"
        Me.subGrantors.Report = Nothing
        Me.subGrantors.Size = New System.Drawing.SizeF(3.520833!, 0.0625!)
        '
        'subGrantees
        '
        Me.subGrantees.CloseBorder = False
        Me.subGrantees.Location = New System.Drawing.PointF(3.8125!, 1.4375!)
        Me.subGrantees.Name = "subGrantees"
        Me.subGrantees.Report = Nothing
        Me.subGrantees.Size = New System.Drawing.SizeF(3.520833!, 0.0625!)
        '
        'lblLegals
        '
        Me.lblLegals.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblLegals.Location = New System.Drawing.PointF(0.0625!, 1.5625!)
        Me.lblLegals.Name = "lblLegals"
        Me.lblLegals.Size = New System.Drawing.SizeF(3.0!, 0.1875!)
        Me.lblLegals.Text = "Legal Descriptions"
        '
        'subLegals
        '
        Me.subLegals.CloseBorder = False
        Me.subLegals.Location = New System.Drawing.PointF(0.25!, 1.5625!)
        Me.subLegals.Name = "subLegals"
        Me.subLegals.Report = Nothing
        Me.subLegals.Size = New System.Drawing.SizeF(7.0!, 0.0625!)
        '
        'lblRelated
        '
        Me.lblRelated.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRelated.Location = New System.Drawing.PointF(0.0625!, 1.5625!)
        Me.lblRelated.Name = "lblRelated"
        Me.lblRelated.Size = New System.Drawing.SizeF(3.0!, 0.1875!)
        Me.lblRelated.Text = "Related Documents"
        '
        'subRelated
        '
        Me.subRelated.CloseBorder = False
        Me.subRelated.Location = New System.Drawing.PointF(0.25!, 1.5625!)
        Me.subRelated.Name = "subRelated"
        Me.subRelated.Report = Nothing
        Me.subRelated.Size = New System.Drawing.SizeF(4.0!, 0.0625!)
        '
        'lblImages
        '
        Me.lblImages.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblImages.Location = New System.Drawing.PointF(0.0625!, 1.5625!)
        Me.lblImages.Name = "lblImages"
        Me.lblImages.Size = New System.Drawing.SizeF(3.0!, 0.1875!)
        Me.lblImages.Text = "Images"
        '
        'subImages
        '
        Me.subImages.CloseBorder = False
        Me.subImages.Location = New System.Drawing.PointF(0.25!, 1.5625!)
        Me.subImages.Name = "subImages"
        Me.subImages.Report = Nothing
        Me.subImages.Size = New System.Drawing.SizeF(2.0!, 0.0625!)
        '
        'lblNotes
        '
        Me.lblNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNotes.Location = New System.Drawing.PointF(0.0625!, 1.5625!)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.SizeF(3.0!, 0.1875!)
        Me.lblNotes.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.DataField = "Notes"
        Me.txtNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtNotes.Location = New System.Drawing.PointF(0.25!, 1.5625!)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.SizeF(7.1875!, 0.1875!)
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
        Me.txtPageOf.Location = New System.Drawing.PointF(5.75!, 0.125!)
        Me.txtPageOf.Name = "txtPageOf"
        Me.txtPageOf.Size = New System.Drawing.SizeF(1.6875!, 0.2!)
        '
        'rptDocument
        '
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRecorded, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInstrument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBookPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDepartment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConsideration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFileNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReceivedFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReturnTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrantors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrantees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLegals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRelated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblImages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
End Namespace
