Namespace BrateNo
Partial Public Class rptCustOpenItems
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents ReportFooter As DataDynamics.ActiveReports.ReportFooter
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Private lblOffice As DataDynamics.ActiveReports.Label
    Private lblAdd1 As DataDynamics.ActiveReports.Label
    Private lblAdd2 As DataDynamics.ActiveReports.Label
    Private lblCityStateZip As DataDynamics.ActiveReports.Label
    Private lblTitle As DataDynamics.ActiveReports.Label
    Private lblPeriod As DataDynamics.ActiveReports.Label
    Private lblDate As DataDynamics.ActiveReports.Label
    Private lblCriteria As DataDynamics.ActiveReports.Label
    Private Line As DataDynamics.ActiveReports.Line
    Private Label1 As DataDynamics.ActiveReports.Label
    Private txtCustomer As DataDynamics.ActiveReports.TextBox
    Private lblItems As DataDynamics.ActiveReports.Label
    Private lblReceiptNumber As DataDynamics.ActiveReports.Label
    Private lblDocNumber As DataDynamics.ActiveReports.Label
    Private lblRecordDate As DataDynamics.ActiveReports.Label
    Private lblInstrument As DataDynamics.ActiveReports.Label
    Private lblPaid As DataDynamics.ActiveReports.Label
    Private lblDebited As DataDynamics.ActiveReports.Label
    Private lblCharged As DataDynamics.ActiveReports.Label
    Private lblOutstanding As DataDynamics.ActiveReports.Label
    Private Line1 As DataDynamics.ActiveReports.Line
    Private subItems As DataDynamics.ActiveReports.SubReport
    Private subPOAs As DataDynamics.ActiveReports.SubReport
    Private Line2 As DataDynamics.ActiveReports.Line
    Private Label4 As DataDynamics.ActiveReports.Label
    Private txtTotalDue As DataDynamics.ActiveReports.TextBox
    Private Label5 As DataDynamics.ActiveReports.Label
    Private txtTotalUnposted As DataDynamics.ActiveReports.TextBox
    Private txtMemo As DataDynamics.ActiveReports.TextBox
    Private txtPage As DataDynamics.ActiveReports.TextBox
    Private txtPageCount As DataDynamics.ActiveReports.TextBox
    Private txtPageOf As DataDynamics.ActiveReports.TextBox

    Private Sub InitializeComponent()
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.ReportFooter = New DataDynamics.ActiveReports.ReportFooter
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.lblOffice = New DataDynamics.ActiveReports.Label
        Me.lblAdd1 = New DataDynamics.ActiveReports.Label
        Me.lblAdd2 = New DataDynamics.ActiveReports.Label
        Me.lblCityStateZip = New DataDynamics.ActiveReports.Label
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.lblPeriod = New DataDynamics.ActiveReports.Label
        Me.lblDate = New DataDynamics.ActiveReports.Label
        Me.lblCriteria = New DataDynamics.ActiveReports.Label
        Me.Line = New DataDynamics.ActiveReports.Line
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.txtCustomer = New DataDynamics.ActiveReports.TextBox
        Me.lblItems = New DataDynamics.ActiveReports.Label
        Me.lblReceiptNumber = New DataDynamics.ActiveReports.Label
        Me.lblDocNumber = New DataDynamics.ActiveReports.Label
        Me.lblRecordDate = New DataDynamics.ActiveReports.Label
        Me.lblInstrument = New DataDynamics.ActiveReports.Label
        Me.lblPaid = New DataDynamics.ActiveReports.Label
        Me.lblDebited = New DataDynamics.ActiveReports.Label
        Me.lblCharged = New DataDynamics.ActiveReports.Label
        Me.lblOutstanding = New DataDynamics.ActiveReports.Label
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.subItems = New DataDynamics.ActiveReports.SubReport
        Me.subPOAs = New DataDynamics.ActiveReports.SubReport
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.txtTotalDue = New DataDynamics.ActiveReports.TextBox
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.txtTotalUnposted = New DataDynamics.ActiveReports.TextBox
        Me.txtMemo = New DataDynamics.ActiveReports.TextBox
        Me.txtPage = New DataDynamics.ActiveReports.TextBox
        Me.txtPageCount = New DataDynamics.ActiveReports.TextBox
        Me.txtPageOf = New DataDynamics.ActiveReports.TextBox
        CType(Me.lblOffice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdd1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdd2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCityStateZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceiptNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDocNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRecordDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInstrument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDebited, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCharged, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOutstanding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalDue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalUnposted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblOffice, Me.lblAdd1, Me.lblAdd2, Me.lblCityStateZip, Me.lblTitle, Me.lblPeriod, Me.lblDate, Me.lblCriteria, Me.Line})
        Me.PageHeader.Height = 1.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label1, Me.txtCustomer, Me.lblItems, Me.lblReceiptNumber, Me.lblDocNumber, Me.lblRecordDate, Me.lblInstrument, Me.lblPaid, Me.lblDebited, Me.lblCharged, Me.lblOutstanding, Me.Line1, Me.subItems, Me.subPOAs})
        Me.Detail.Height = 1.5!
        Me.Detail.Name = "Detail"
        '
        'ReportFooter
        '
        Me.ReportFooter.CanShrink = True
        Me.ReportFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line2, Me.Label4, Me.txtTotalDue, Me.Label5, Me.txtTotalUnposted, Me.txtMemo})
        Me.ReportFooter.Height = 1.0!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtPage, Me.txtPageCount, Me.txtPageOf})
        Me.PageFooter.Height = 0.375!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblOffice
        '
        Me.lblOffice.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblOffice.Location = New System.Drawing.PointF(0.0625!, 0.0!)
        Me.lblOffice.Name = "lblOffice"
        Me.lblOffice.Size = New System.Drawing.SizeF(3.75!, 0.1875!)
        Me.lblOffice.Text = ""
        '
        'lblAdd1
        '
        Me.lblAdd1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblAdd1.Location = New System.Drawing.PointF(0.0625!, 0.1875!)
        Me.lblAdd1.Name = "lblAdd1"
        Me.lblAdd1.Size = New System.Drawing.SizeF(3.75!, 0.1875!)
        Me.lblAdd1.Text = ""
        '
        'lblAdd2
        '
        Me.lblAdd2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblAdd2.Location = New System.Drawing.PointF(0.0625!, 0.375!)
        Me.lblAdd2.Name = "lblAdd2"
        Me.lblAdd2.Size = New System.Drawing.SizeF(3.75!, 0.1875!)
        Me.lblAdd2.Text = ""
        '
        'lblCityStateZip
        '
        Me.lblCityStateZip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblCityStateZip.Location = New System.Drawing.PointF(0.0625!, 0.5625!)
        Me.lblCityStateZip.Name = "lblCityStateZip"
        Me.lblCityStateZip.Size = New System.Drawing.SizeF(3.75!, 0.1875!)
        Me.lblCityStateZip.Text = ""
        '
        'lblTitle
        '
        Me.lblTitle.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.PointF(4.0!, 0.0!)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.SizeF(3.4375!, 0.25!)
        Me.lblTitle.Text = "Customer Invoice"
        '
        'lblPeriod
        '
        Me.lblPeriod.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.lblPeriod.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblPeriod.Location = New System.Drawing.PointF(4.0!, 0.25!)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Size = New System.Drawing.SizeF(3.4375!, 0.1875!)
        Me.lblPeriod.Text = ""
        '
        'lblDate
        '
        Me.lblDate.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.lblDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblDate.Location = New System.Drawing.PointF(4.0!, 0.4375!)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.SizeF(3.4375!, 0.1875!)
        Me.lblDate.Text = ""
        '
        'lblCriteria
        '
        Me.lblCriteria.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.lblCriteria.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblCriteria.Location = New System.Drawing.PointF(4.0!, 0.625!)
        Me.lblCriteria.Name = "lblCriteria"
        Me.lblCriteria.Size = New System.Drawing.SizeF(3.4375!, 0.1875!)
        Me.lblCriteria.Text = ""
        '
        'Line
        '
        Me.Line.LineWeight = 1.0!
        Me.Line.Name = "Line"
        Me.Line.X1 = 0.0625!
        Me.Line.X2 = 7.4375!
        Me.Line.Y1 = 0.9375!
        Me.Line.Y2 = 0.9375!
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.PointF(0.0625!, 0.0625!)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.SizeF(0.875!, 0.1875!)
        Me.Label1.Text = "Customer:"
        '
        'txtCustomer
        '
        Me.txtCustomer.DataField = "CustomerInfo"
        Me.txtCustomer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtCustomer.Location = New System.Drawing.PointF(1.0!, 0.0625!)
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.Size = New System.Drawing.SizeF(3.0!, 0.1875!)
        '
        'lblItems
        '
        Me.lblItems.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblItems.Location = New System.Drawing.PointF(0.0625!, 0.34375!)
        Me.lblItems.Name = "lblItems"
        Me.lblItems.Size = New System.Drawing.SizeF(3.0!, 0.1875!)
        Me.lblItems.Text = "Open Items"
        '
        'lblReceiptNumber
        '
        Me.lblReceiptNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblReceiptNumber.Location = New System.Drawing.PointF(0.0625!, 0.5625!)
        Me.lblReceiptNumber.Name = "lblReceiptNumber"
        Me.lblReceiptNumber.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        Me.lblReceiptNumber.Text = "Receipt #"
        '
        'lblDocNumber
        '
        Me.lblDocNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDocNumber.Location = New System.Drawing.PointF(0.8125!, 0.5625!)
        Me.lblDocNumber.Name = "lblDocNumber"
        Me.lblDocNumber.Size = New System.Drawing.SizeF(0.8125!, 0.1875!)
        Me.lblDocNumber.Text = "Doc #"
        '
        'lblRecordDate
        '
        Me.lblRecordDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRecordDate.Location = New System.Drawing.PointF(1.625!, 0.5625!)
        Me.lblRecordDate.Name = "lblRecordDate"
        Me.lblRecordDate.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        Me.lblRecordDate.Text = "Date"
        '
        'lblInstrument
        '
        Me.lblInstrument.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblInstrument.Location = New System.Drawing.PointF(2.375!, 0.5625!)
        Me.lblInstrument.Name = "lblInstrument"
        Me.lblInstrument.Size = New System.Drawing.SizeF(1.75!, 0.1875!)
        Me.lblInstrument.Text = "Instrument"
        '
        'lblPaid
        '
        Me.lblPaid.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.lblPaid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblPaid.Location = New System.Drawing.PointF(4.1875!, 0.5625!)
        Me.lblPaid.Name = "lblPaid"
        Me.lblPaid.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        Me.lblPaid.Text = "Paid"
        '
        'lblDebited
        '
        Me.lblDebited.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.lblDebited.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDebited.Location = New System.Drawing.PointF(4.9375!, 0.5625!)
        Me.lblDebited.Name = "lblDebited"
        Me.lblDebited.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        Me.lblDebited.Text = "Debited"
        '
        'lblCharged
        '
        Me.lblCharged.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.lblCharged.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCharged.Location = New System.Drawing.PointF(5.6875!, 0.5625!)
        Me.lblCharged.Name = "lblCharged"
        Me.lblCharged.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        Me.lblCharged.Text = "Charged"
        '
        'lblOutstanding
        '
        Me.lblOutstanding.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.lblOutstanding.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblOutstanding.Location = New System.Drawing.PointF(6.4375!, 0.5625!)
        Me.lblOutstanding.Name = "lblOutstanding"
        Me.lblOutstanding.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        Me.lblOutstanding.Text = "Outstanding"
        '
        'Line1
        '
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 7.4375!
        Me.Line1.Y1 = 0.75!
        Me.Line1.Y2 = 0.75!
        '
        'subItems
        '
        Me.subItems.CloseBorder = False
        Me.subItems.Location = New System.Drawing.PointF(0.0625!, 0.78125!)
        Me.subItems.Name = "subItems"
        Me.subItems.Report = Nothing
        Me.subItems.Size = New System.Drawing.SizeF(7.375!, 0.0625!)
        '
        'subPOAs
        '
        Me.subPOAs.CloseBorder = False
        Me.subPOAs.Location = New System.Drawing.PointF(0.0625!, 0.8125!)
        Me.subPOAs.Name = "subPOAs"
        Me.subPOAs.Report = Nothing
        Me.subPOAs.Size = New System.Drawing.SizeF(7.375!, 0.0625!)
        '
        'Line2
        '
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 7.4375!
        Me.Line2.Y1 = 0.0625!
        Me.Line2.Y2 = 0.0625!
        '
        'Label4
        '
        Me.Label4.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.PointF(4.125!, 0.125!)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.SizeF(2.125!, 0.1875!)
        Me.Label4.Text = "Total Due:"
        '
        'txtTotalDue
        '
        Me.txtTotalDue.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotalDue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtTotalDue.Location = New System.Drawing.PointF(6.3125!, 0.125!)
        Me.txtTotalDue.Name = "txtTotalDue"
        Me.txtTotalDue.OutputFormat = "$#,##0.00"
        Me.txtTotalDue.Size = New System.Drawing.SizeF(1.125!, 0.1875!)
        '
        'Label5
        '
        Me.Label5.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.PointF(4.125!, 0.3125!)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.SizeF(2.125!, 0.1875!)
        Me.Label5.Text = "Unapplied Payments:"
        '
        'txtTotalUnposted
        '
        Me.txtTotalUnposted.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotalUnposted.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtTotalUnposted.Location = New System.Drawing.PointF(6.3125!, 0.3125!)
        Me.txtTotalUnposted.Name = "txtTotalUnposted"
        Me.txtTotalUnposted.OutputFormat = "$#,##0.00"
        Me.txtTotalUnposted.Size = New System.Drawing.SizeF(1.125!, 0.1875!)
        '
        'txtMemo
        '
        Me.txtMemo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtMemo.Location = New System.Drawing.PointF(0.0625!, 0.5625!)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.SizeF(7.375!, 0.1875!)
        Me.txtMemo.Visible = False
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
        'rptCustOpenItems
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
        Me.Sections.Add(Me.ReportFooter)
        Me.Sections.Add(Me.PageFooter)
        CType(Me.lblOffice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAdd1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAdd2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCityStateZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceiptNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDocNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRecordDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInstrument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDebited, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCharged, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOutstanding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalDue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalUnposted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
End Namespace
