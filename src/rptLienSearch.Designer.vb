Namespace BrateNo
Partial Public Class rptLienSearch
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents ReportHeader As DataDynamics.ActiveReports.ReportHeader
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Private lblNoResults As DataDynamics.ActiveReports.Label
    Private lblTitle As DataDynamics.ActiveReports.Label
    Private lblCountyName As DataDynamics.ActiveReports.Label
    Private lblDate As DataDynamics.ActiveReports.Label
    Private lblCriteria As DataDynamics.ActiveReports.Label
    Private lblDates As DataDynamics.ActiveReports.Label
    Private Line As DataDynamics.ActiveReports.Line
    Private Label1 As DataDynamics.ActiveReports.Label
    Private Label3 As DataDynamics.ActiveReports.Label
    Private Label4 As DataDynamics.ActiveReports.Label
    Private Label5 As DataDynamics.ActiveReports.Label
    Private Label6 As DataDynamics.ActiveReports.Label
    Private Label7 As DataDynamics.ActiveReports.Label
    Private Label8 As DataDynamics.ActiveReports.Label
    Private Line2 As DataDynamics.ActiveReports.Line
    Private Line1 As DataDynamics.ActiveReports.Line
    Private txtDocNumber As DataDynamics.ActiveReports.TextBox
    Private txtRecorded As DataDynamics.ActiveReports.TextBox
    Private txtInstrument As DataDynamics.ActiveReports.TextBox
    Private txtBook As DataDynamics.ActiveReports.TextBox
    Private txtDocPage As DataDynamics.ActiveReports.TextBox
    Private subGrantors As DataDynamics.ActiveReports.SubReport
    Private subGrantees As DataDynamics.ActiveReports.SubReport
    Private subLegals As DataDynamics.ActiveReports.SubReport
    Private subRelateTo As DataDynamics.ActiveReports.SubReport
    Private subRelateFrom As DataDynamics.ActiveReports.SubReport
    Private Line3 As DataDynamics.ActiveReports.Line
    Private Label9 As DataDynamics.ActiveReports.Label
    Private txtTotalDocs As DataDynamics.ActiveReports.TextBox
    Private txtDisclaimer As DataDynamics.ActiveReports.TextBox
    Private txtPage As DataDynamics.ActiveReports.TextBox
    Private txtPageCount As DataDynamics.ActiveReports.TextBox
    Private txtPageOf As DataDynamics.ActiveReports.TextBox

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
        Me.lblDates = New DataDynamics.ActiveReports.Label
        Me.Line = New DataDynamics.ActiveReports.Line
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.txtDocNumber = New DataDynamics.ActiveReports.TextBox
        Me.txtRecorded = New DataDynamics.ActiveReports.TextBox
        Me.txtInstrument = New DataDynamics.ActiveReports.TextBox
        Me.txtBook = New DataDynamics.ActiveReports.TextBox
        Me.txtDocPage = New DataDynamics.ActiveReports.TextBox
        Me.subGrantors = New DataDynamics.ActiveReports.SubReport
        Me.subGrantees = New DataDynamics.ActiveReports.SubReport
        Me.subLegals = New DataDynamics.ActiveReports.SubReport
        Me.subRelateTo = New DataDynamics.ActiveReports.SubReport
        Me.subRelateFrom = New DataDynamics.ActiveReports.SubReport
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.txtTotalDocs = New DataDynamics.ActiveReports.TextBox
        Me.txtDisclaimer = New DataDynamics.ActiveReports.TextBox
        Me.txtPage = New DataDynamics.ActiveReports.TextBox
        Me.txtPageCount = New DataDynamics.ActiveReports.TextBox
        Me.txtPageOf = New DataDynamics.ActiveReports.TextBox
        CType(Me.lblNoResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRecorded, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInstrument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalDocs, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblTitle, Me.lblCountyName, Me.lblDate, Me.lblCriteria, Me.lblDates, Me.Line, Me.Label1, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.Line2})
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
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line1, Me.txtDocNumber, Me.txtRecorded, Me.txtInstrument, Me.txtBook, Me.txtDocPage, Me.subGrantors, Me.subGrantees, Me.subLegals, Me.subRelateTo, Me.subRelateFrom})
        Me.Detail.Height = 0.25!
        Me.Detail.Name = "Detail"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line3, Me.Label9, Me.txtTotalDocs})
        Me.GroupFooter1.Height = 0.3125!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtDisclaimer, Me.txtPage, Me.txtPageCount, Me.txtPageOf})
        Me.PageFooter.Height = 0.4375!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblNoResults
        '
        Me.lblNoResults.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNoResults.Location = New System.Drawing.PointF(0.0625!, 0.03125!)
        Me.lblNoResults.Name = "lblNoResults"
        Me.lblNoResults.Size = New System.Drawing.SizeF(7.0!, 0.1875!)
        Me.lblNoResults.Text = "No documents were found for the selected parties and dates."
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.PointF(0.0625!, 0.0!)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.SizeF(5.0!, 0.25!)
        Me.lblTitle.Text = "Lien Search Report"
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
        'lblDates
        '
        Me.lblDates.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblDates.Location = New System.Drawing.PointF(0.0625!, 0.4375!)
        Me.lblDates.Name = "lblDates"
        Me.lblDates.Size = New System.Drawing.SizeF(6.875!, 0.1875!)
        Me.lblDates.Text = ""
        '
        'Line
        '
        Me.Line.LineWeight = 1.0!
        Me.Line.Name = "Line"
        Me.Line.X1 = 0.0625!
        Me.Line.X2 = 9.9375!
        Me.Line.Y1 = 0.6875!
        Me.Line.Y2 = 0.6875!
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.PointF(0.0625!, 0.75!)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        Me.Label1.Text = "Doc #"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.PointF(1.0625!, 0.75!)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        Me.Label3.Text = "Recorded"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.PointF(2.3125!, 0.75!)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.SizeF(1.75!, 0.1875!)
        Me.Label4.Text = "Instrument"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.PointF(4.0625!, 0.75!)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.SizeF(0.625!, 0.1875!)
        Me.Label5.Text = "Book"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.PointF(4.6875!, 0.75!)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        Me.Label6.Text = "Page"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.PointF(5.25!, 0.75!)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.SizeF(2.3125!, 0.1875!)
        Me.Label7.Text = "Grantor"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.PointF(7.625!, 0.75!)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.SizeF(2.3125!, 0.1875!)
        Me.Label8.Text = "Grantee"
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
        'txtInstrument
        '
        Me.txtInstrument.DataField = "Instrument"
        Me.txtInstrument.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtInstrument.Location = New System.Drawing.PointF(2.3125!, 0.03125!)
        Me.txtInstrument.Name = "txtInstrument"
        Me.txtInstrument.Size = New System.Drawing.SizeF(1.75!, 0.1875!)
        '
        'txtBook
        '
        Me.txtBook.DataField = "Book"
        Me.txtBook.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtBook.Location = New System.Drawing.PointF(4.0625!, 0.03125!)
        Me.txtBook.Name = "txtBook"
        Me.txtBook.Size = New System.Drawing.SizeF(0.625!, 0.1875!)
        '
        'txtDocPage
        '
        Me.txtDocPage.DataField = "Page"
        Me.txtDocPage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDocPage.Location = New System.Drawing.PointF(4.6875!, 0.03125!)
        Me.txtDocPage.Name = "txtDocPage"
        Me.txtDocPage.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        '
        'subGrantors
        '
        Me.subGrantors.CloseBorder = False
        Me.subGrantors.Location = New System.Drawing.PointF(5.25!, 0.03125!)
        Me.subGrantors.Name = "subGrantors"
        Me.subGrantors.Report = Nothing
        Me.subGrantors.Size = New System.Drawing.SizeF(2.3125!, 0.1875!)
        '
        'subGrantees
        '
        Me.subGrantees.CloseBorder = False
        Me.subGrantees.Location = New System.Drawing.PointF(7.625!, 0.03125!)
        Me.subGrantees.Name = "subGrantees"
        Me.subGrantees.Report = Nothing
        Me.subGrantees.Size = New System.Drawing.SizeF(2.3125!, 0.1875!)
        '
        'subLegals
        '
        Me.subLegals.CloseBorder = False
        Me.subLegals.Location = New System.Drawing.PointF(0.25!, 0.25!)
        Me.subLegals.Name = "subLegals"
        Me.subLegals.Report = Nothing
        Me.subLegals.Size = New System.Drawing.SizeF(9.5!, 0.0625!)
        Me.subLegals.Visible = False
        '
        'subRelateTo
        '
        Me.subRelateTo.CloseBorder = False
        Me.subRelateTo.Location = New System.Drawing.PointF(0.25!, 0.25!)
        Me.subRelateTo.Name = "subRelateTo"
        Me.subRelateTo.Report = Nothing
        Me.subRelateTo.Size = New System.Drawing.SizeF(4.75!, 0.0625!)
        Me.subRelateTo.Visible = False
        '
        'subRelateFrom
        '
        Me.subRelateFrom.CloseBorder = False
        Me.subRelateFrom.Location = New System.Drawing.PointF(5.0!, 0.25!)
        Me.subRelateFrom.Name = "subRelateFrom"
        Me.subRelateFrom.Report = Nothing
        Me.subRelateFrom.Size = New System.Drawing.SizeF(4.75!, 0.0625!)
        Me.subRelateFrom.Visible = False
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
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.PointF(0.0625!, 0.0625!)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        Me.Label9.Text = "Total Documents:"
        '
        'txtTotalDocs
        '
        Me.txtTotalDocs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtTotalDocs.Location = New System.Drawing.PointF(1.3125!, 0.0625!)
        Me.txtTotalDocs.Name = "txtTotalDocs"
        Me.txtTotalDocs.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        '
        'txtDisclaimer
        '
        Me.txtDisclaimer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDisclaimer.Location = New System.Drawing.PointF(0.0625!, 0.0!)
        Me.txtDisclaimer.Name = "txtDisclaimer"
        Me.txtDisclaimer.Size = New System.Drawing.SizeF(9.875!, 0.0625!)
        Me.txtDisclaimer.Visible = False
        '
        'txtPage
        '
        Me.txtPage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPage.Location = New System.Drawing.PointF(0.0625!, 0.25!)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.SizeF(0.375!, 0.2!)
        Me.txtPage.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
        Me.txtPage.SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        Me.txtPage.Visible = False
        '
        'txtPageCount
        '
        Me.txtPageCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPageCount.Location = New System.Drawing.PointF(0.5!, 0.25!)
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Size = New System.Drawing.SizeF(0.375!, 0.2!)
        Me.txtPageCount.SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        Me.txtPageCount.Visible = False
        '
        'txtPageOf
        '
        Me.txtPageOf.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtPageOf.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPageOf.Location = New System.Drawing.PointF(8.25!, 0.25!)
        Me.txtPageOf.Name = "txtPageOf"
        Me.txtPageOf.Size = New System.Drawing.SizeF(1.6875!, 0.2!)
        '
        'rptLienSearch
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
        CType(Me.lblDates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRecorded, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInstrument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalDocs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
End Namespace
