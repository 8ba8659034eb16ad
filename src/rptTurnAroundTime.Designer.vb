Namespace BrateNo
Partial Public Class rptTurnAroundTime
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Private lblTitle As DataDynamics.ActiveReports.Label
    Private lblCountyName As DataDynamics.ActiveReports.Label
    Private lblDate As DataDynamics.ActiveReports.Label
    Private lblCriteria As DataDynamics.ActiveReports.Label
    Private Line As DataDynamics.ActiveReports.Line
    Private Label1 As DataDynamics.ActiveReports.Label
    Private Label3 As DataDynamics.ActiveReports.Label
    Private Label4 As DataDynamics.ActiveReports.Label
    Private Label5 As DataDynamics.ActiveReports.Label
    Private Label6 As DataDynamics.ActiveReports.Label
    Private Label7 As DataDynamics.ActiveReports.Label
    Private Label8 As DataDynamics.ActiveReports.Label
    Private Label9 As DataDynamics.ActiveReports.Label
    Private Line2 As DataDynamics.ActiveReports.Line
    Private Line1 As DataDynamics.ActiveReports.Line
    Private txtDocNumber As DataDynamics.ActiveReports.TextBox
    Private txtInstrument As DataDynamics.ActiveReports.TextBox
    Private txtRecorded As DataDynamics.ActiveReports.TextBox
    Private txtDocDate As DataDynamics.ActiveReports.TextBox
    Private txtReturned As DataDynamics.ActiveReports.TextBox
    Private txtPages As DataDynamics.ActiveReports.TextBox
    Private txtDays As DataDynamics.ActiveReports.TextBox
    Private txtReturnTo As DataDynamics.ActiveReports.TextBox
    Private Line3 As DataDynamics.ActiveReports.Line
    Private Label10 As DataDynamics.ActiveReports.Label
    Private txtTotalDocs As DataDynamics.ActiveReports.TextBox
    Private Label11 As DataDynamics.ActiveReports.Label
    Private txtAverageDays As DataDynamics.ActiveReports.TextBox
    Private txtPage As DataDynamics.ActiveReports.TextBox
    Private txtPageCount As DataDynamics.ActiveReports.TextBox
    Private txtPageOf As DataDynamics.ActiveReports.TextBox

    Private Sub InitializeComponent()
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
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
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.txtDocNumber = New DataDynamics.ActiveReports.TextBox
        Me.txtInstrument = New DataDynamics.ActiveReports.TextBox
        Me.txtRecorded = New DataDynamics.ActiveReports.TextBox
        Me.txtDocDate = New DataDynamics.ActiveReports.TextBox
        Me.txtReturned = New DataDynamics.ActiveReports.TextBox
        Me.txtPages = New DataDynamics.ActiveReports.TextBox
        Me.txtDays = New DataDynamics.ActiveReports.TextBox
        Me.txtReturnTo = New DataDynamics.ActiveReports.TextBox
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.txtTotalDocs = New DataDynamics.ActiveReports.TextBox
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.txtAverageDays = New DataDynamics.ActiveReports.TextBox
        Me.txtPage = New DataDynamics.ActiveReports.TextBox
        Me.txtPageCount = New DataDynamics.ActiveReports.TextBox
        Me.txtPageOf = New DataDynamics.ActiveReports.TextBox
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
        CType(Me.txtDocNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInstrument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRecorded, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReturned, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReturnTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAverageDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblTitle, Me.lblCountyName, Me.lblDate, Me.lblCriteria, Me.Line, Me.Label1, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Line2})
        Me.PageHeader.Height = 0.84375!
        Me.PageHeader.Name = "PageHeader"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line1, Me.txtDocNumber, Me.txtInstrument, Me.txtRecorded, Me.txtDocDate, Me.txtReturned, Me.txtPages, Me.txtDays, Me.txtReturnTo})
        Me.Detail.Height = 0.1875!
        Me.Detail.Name = "Detail"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line3, Me.Label10, Me.txtTotalDocs, Me.Label11, Me.txtAverageDays})
        Me.GroupFooter1.Height = 0.5!
        Me.GroupFooter1.Name = "GroupFooter1"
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
        Me.lblTitle.Text = "Turn Around Time Report"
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
        Me.Label1.Size = New System.Drawing.SizeF(0.875!, 0.1875!)
        Me.Label1.Text = "Doc #"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.PointF(0.9375!, 0.5625!)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.SizeF(1.5!, 0.1875!)
        Me.Label3.Text = "Instrument"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.PointF(2.4375!, 0.5625!)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        Me.Label4.Text = "Recorded"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.PointF(3.6875!, 0.5625!)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        Me.Label5.Text = "Doc Date"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.PointF(4.4375!, 0.5625!)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        Me.Label6.Text = "Returned"
        '
        'Label7
        '
        Me.Label7.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.PointF(5.1875!, 0.5625!)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        Me.Label7.Text = "Pages"
        '
        'Label8
        '
        Me.Label8.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.PointF(5.6875!, 0.5625!)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        Me.Label8.Text = "Days"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.PointF(6.25!, 0.5625!)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.SizeF(1.1875!, 0.1875!)
        Me.Label9.Text = "Return To"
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
        'txtDocNumber
        '
        Me.txtDocNumber.DataField = "DocNumber"
        Me.txtDocNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDocNumber.Location = New System.Drawing.PointF(0.0625!, 0.0!)
        Me.txtDocNumber.Name = "txtDocNumber"
        Me.txtDocNumber.Size = New System.Drawing.SizeF(0.875!, 0.1875!)
        '
        'txtInstrument
        '
        Me.txtInstrument.DataField = "Instrument"
        Me.txtInstrument.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtInstrument.Location = New System.Drawing.PointF(0.9375!, 0.0!)
        Me.txtInstrument.Name = "txtInstrument"
        Me.txtInstrument.Size = New System.Drawing.SizeF(1.5!, 0.1875!)
        '
        'txtRecorded
        '
        Me.txtRecorded.DataField = "RecordDateTime"
        Me.txtRecorded.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtRecorded.Location = New System.Drawing.PointF(2.4375!, 0.0!)
        Me.txtRecorded.Name = "txtRecorded"
        Me.txtRecorded.OutputFormat = "M/d/yyyy h:mm tt"
        Me.txtRecorded.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        '
        'txtDocDate
        '
        Me.txtDocDate.DataField = "DocumentDate"
        Me.txtDocDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDocDate.Location = New System.Drawing.PointF(3.6875!, 0.0!)
        Me.txtDocDate.Name = "txtDocDate"
        Me.txtDocDate.OutputFormat = "M/d/yyyy"
        Me.txtDocDate.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        '
        'txtReturned
        '
        Me.txtReturned.DataField = "DateReturned"
        Me.txtReturned.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtReturned.Location = New System.Drawing.PointF(4.4375!, 0.0!)
        Me.txtReturned.Name = "txtReturned"
        Me.txtReturned.OutputFormat = "M/d/yyyy"
        Me.txtReturned.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        '
        'txtPages
        '
        Me.txtPages.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtPages.DataField = "Pages"
        Me.txtPages.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPages.Location = New System.Drawing.PointF(5.1875!, 0.0!)
        Me.txtPages.Name = "txtPages"
        Me.txtPages.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        '
        'txtDays
        '
        Me.txtDays.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtDays.DataField = "TotalDays"
        Me.txtDays.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDays.Location = New System.Drawing.PointF(5.6875!, 0.0!)
        Me.txtDays.Name = "txtDays"
        Me.txtDays.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        '
        'txtReturnTo
        '
        Me.txtReturnTo.DataField = "ReturnTo"
        Me.txtReturnTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtReturnTo.Location = New System.Drawing.PointF(6.25!, 0.0!)
        Me.txtReturnTo.Name = "txtReturnTo"
        Me.txtReturnTo.Size = New System.Drawing.SizeF(1.1875!, 0.1875!)
        '
        'Line3
        '
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 7.4375!
        Me.Line3.Y1 = 0.0625!
        Me.Line3.Y2 = 0.0625!
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.PointF(3.6875!, 0.125!)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.SizeF(1.5!, 0.1875!)
        Me.Label10.Text = "Total Documents:"
        '
        'txtTotalDocs
        '
        Me.txtTotalDocs.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotalDocs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtTotalDocs.Location = New System.Drawing.PointF(5.1875!, 0.125!)
        Me.txtTotalDocs.Name = "txtTotalDocs"
        Me.txtTotalDocs.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.PointF(3.6875!, 0.3125!)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.SizeF(1.5!, 0.1875!)
        Me.Label11.Text = "Average Days:"
        '
        'txtAverageDays
        '
        Me.txtAverageDays.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtAverageDays.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtAverageDays.Location = New System.Drawing.PointF(5.1875!, 0.3125!)
        Me.txtAverageDays.Name = "txtAverageDays"
        Me.txtAverageDays.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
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
        'rptTurnAroundTime
        '
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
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
        CType(Me.txtDocNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInstrument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRecorded, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReturned, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReturnTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalDocs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAverageDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
End Namespace
