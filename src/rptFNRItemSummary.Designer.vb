Namespace BrateNo
Partial Public Class rptFNRItemSummary
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents ReportHeader As DataDynamics.ActiveReports.ReportHeader
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents ReportFooter As DataDynamics.ActiveReports.ReportFooter
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Private lblNoResults As DataDynamics.ActiveReports.Label
    Private lblTitle As DataDynamics.ActiveReports.Label
    Private lblCountyName As DataDynamics.ActiveReports.Label
    Private lblDate As DataDynamics.ActiveReports.Label
    Private lblCriteria As DataDynamics.ActiveReports.Label
    Private Line As DataDynamics.ActiveReports.Line
    Private Label1 As DataDynamics.ActiveReports.Label
    Private Label3 As DataDynamics.ActiveReports.Label
    Private Label4 As DataDynamics.ActiveReports.Label
    Private Label5 As DataDynamics.ActiveReports.Label
    Private Line2 As DataDynamics.ActiveReports.Line
    Private Line1 As DataDynamics.ActiveReports.Line
    Private txtInstrument As DataDynamics.ActiveReports.TextBox
    Private txtCount As DataDynamics.ActiveReports.TextBox
    Private txtPages As DataDynamics.ActiveReports.TextBox
    Private txtFees As DataDynamics.ActiveReports.TextBox
    Private Line3 As DataDynamics.ActiveReports.Line
    Private Label6 As DataDynamics.ActiveReports.Label
    Private txtTotalCount As DataDynamics.ActiveReports.TextBox
    Private txtTotalPages As DataDynamics.ActiveReports.TextBox
    Private txtTotalFees As DataDynamics.ActiveReports.TextBox
    Private txtPage As DataDynamics.ActiveReports.TextBox
    Private txtPageCount As DataDynamics.ActiveReports.TextBox
    Private txtPageOf As DataDynamics.ActiveReports.TextBox

    Private Sub InitializeComponent()
        Me.ReportHeader = New DataDynamics.ActiveReports.ReportHeader
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.ReportFooter = New DataDynamics.ActiveReports.ReportFooter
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
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.txtInstrument = New DataDynamics.ActiveReports.TextBox
        Me.txtCount = New DataDynamics.ActiveReports.TextBox
        Me.txtPages = New DataDynamics.ActiveReports.TextBox
        Me.txtFees = New DataDynamics.ActiveReports.TextBox
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.txtTotalCount = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalPages = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalFees = New DataDynamics.ActiveReports.TextBox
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
        CType(Me.txtInstrument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalFees, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblTitle, Me.lblCountyName, Me.lblDate, Me.lblCriteria, Me.Line, Me.Label1, Me.Label3, Me.Label4, Me.Label5, Me.Line2})
        Me.PageHeader.Height = 0.84375!
        Me.PageHeader.Name = "PageHeader"
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line1, Me.txtInstrument, Me.txtCount, Me.txtPages, Me.txtFees})
        Me.Detail.Height = 0.1875!
        Me.Detail.Name = "Detail"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line3, Me.Label6, Me.txtTotalCount, Me.txtTotalPages, Me.txtTotalFees})
        Me.ReportFooter.Height = 0.375!
        Me.ReportFooter.Name = "ReportFooter"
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
        Me.lblNoResults.Size = New System.Drawing.SizeF(7.375!, 0.1875!)
        Me.lblNoResults.Text = "No records were found for the selected range."
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.PointF(0.0625!, 0.0!)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.SizeF(3.75!, 0.25!)
        Me.lblTitle.Text = "Receipt Item Summary"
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
        'lblCriteria
        '
        Me.lblCriteria.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblCriteria.Location = New System.Drawing.PointF(0.0625!, 0.25!)
        Me.lblCriteria.Name = "lblCriteria"
        Me.lblCriteria.Size = New System.Drawing.SizeF(4.375!, 0.1875!)
        Me.lblCriteria.Text = ""
        '
        'Line
        '
        Me.Line.LineWeight = 1.0!
        Me.Line.Name = "Line"
        Me.Line.X1 = 0.0625!
        Me.Line.X2 = 7.4375!
        Me.Line.Y1 = 0.5!
        Me.Line.Y2 = 0.5!
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.PointF(0.0625!, 0.5625!)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.SizeF(3.5!, 0.1875!)
        Me.Label1.Text = "Item"
        '
        'Label3
        '
        Me.Label3.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.PointF(3.625!, 0.5625!)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        Me.Label3.Text = "Count"
        '
        'Label4
        '
        Me.Label4.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.PointF(4.6875!, 0.5625!)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        Me.Label4.Text = "Pages"
        '
        'Label5
        '
        Me.Label5.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.PointF(5.75!, 0.5625!)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.SizeF(1.6875!, 0.1875!)
        Me.Label5.Text = "Fees"
        '
        'Line2
        '
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 7.4375!
        Me.Line2.Y1 = 0.78125!
        Me.Line2.Y2 = 0.78125!
        '
        'Line1
        '
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Visible = False
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 7.4375!
        Me.Line1.Y1 = 0.0!
        Me.Line1.Y2 = 0.0!
        '
        'txtInstrument
        '
        Me.txtInstrument.DataField = "Instrument"
        Me.txtInstrument.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtInstrument.Location = New System.Drawing.PointF(0.0625!, 0.0!)
        Me.txtInstrument.Name = "txtInstrument"
        Me.txtInstrument.Size = New System.Drawing.SizeF(3.5!, 0.1875!)
        '
        'txtCount
        '
        Me.txtCount.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtCount.DataField = "InstrumentCount"
        Me.txtCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtCount.Location = New System.Drawing.PointF(3.625!, 0.0!)
        Me.txtCount.Name = "txtCount"
        Me.txtCount.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        '
        'txtPages
        '
        Me.txtPages.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtPages.DataField = "TotalPages"
        Me.txtPages.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPages.Location = New System.Drawing.PointF(4.6875!, 0.0!)
        Me.txtPages.Name = "txtPages"
        Me.txtPages.OutputFormat = "#,##0"
        Me.txtPages.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        '
        'txtFees
        '
        Me.txtFees.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtFees.DataField = "TotalFees"
        Me.txtFees.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtFees.Location = New System.Drawing.PointF(5.75!, 0.0!)
        Me.txtFees.Name = "txtFees"
        Me.txtFees.OutputFormat = "$#,##0.00"
        Me.txtFees.Size = New System.Drawing.SizeF(1.6875!, 0.1875!)
        '
        'Line3
        '
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = 3.625!
        Me.Line3.X2 = 7.4375!
        Me.Line3.Y1 = 0.0625!
        Me.Line3.Y2 = 0.0625!
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.PointF(0.0625!, 0.125!)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.SizeF(3.5!, 0.1875!)
        Me.Label6.Text = "Totals:"
        '
        'txtTotalCount
        '
        Me.txtTotalCount.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotalCount.DataField = "InstrumentCount"
        Me.txtTotalCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalCount.Location = New System.Drawing.PointF(3.625!, 0.125!)
        Me.txtTotalCount.Name = "txtTotalCount"
        Me.txtTotalCount.OutputFormat = "#,##0"
        Me.txtTotalCount.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        Me.txtTotalCount.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        '
        'txtTotalPages
        '
        Me.txtTotalPages.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotalPages.DataField = "TotalPages"
        Me.txtTotalPages.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalPages.Location = New System.Drawing.PointF(4.6875!, 0.125!)
        Me.txtTotalPages.Name = "txtTotalPages"
        Me.txtTotalPages.OutputFormat = "#,##0"
        Me.txtTotalPages.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        Me.txtTotalPages.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        '
        'txtTotalFees
        '
        Me.txtTotalFees.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotalFees.DataField = "TotalFees"
        Me.txtTotalFees.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalFees.Location = New System.Drawing.PointF(5.75!, 0.125!)
        Me.txtTotalFees.Name = "txtTotalFees"
        Me.txtTotalFees.OutputFormat = "$#,##0.00"
        Me.txtTotalFees.Size = New System.Drawing.SizeF(1.6875!, 0.1875!)
        Me.txtTotalFees.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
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
        'rptFNRItemSummary
        '
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.ReportFooter)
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
        CType(Me.txtInstrument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalFees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
End Namespace
