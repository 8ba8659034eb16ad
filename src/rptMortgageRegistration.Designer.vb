Namespace BrateNo
Partial Public Class rptMortgageRegistration
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    Private lblTitle As DataDynamics.ActiveReports.Label
    Private lblYear As DataDynamics.ActiveReports.Label
    Friend WithEvents txtYear As DataDynamics.ActiveReports.TextBox
    Private txtCountyName As DataDynamics.ActiveReports.TextBox
    Private txtPhone As DataDynamics.ActiveReports.TextBox
    Private lblFees3 As DataDynamics.ActiveReports.Label
    Private lblFees4 As DataDynamics.ActiveReports.Label
    Private lblFees5 As DataDynamics.ActiveReports.Label
    Private txtPage As DataDynamics.ActiveReports.TextBox
    Private txtPageCount As DataDynamics.ActiveReports.TextBox
    Private txtPageOf As DataDynamics.ActiveReports.TextBox

    Private Sub InitializeComponent()
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.lblYear = New DataDynamics.ActiveReports.Label
        Me.txtYear = New DataDynamics.ActiveReports.TextBox
        Me.Label43 = New DataDynamics.ActiveReports.Label
        Me.txtCountyName = New DataDynamics.ActiveReports.TextBox
        Me.Label44 = New DataDynamics.ActiveReports.Label
        Me.txtPhone = New DataDynamics.ActiveReports.TextBox
        Me.Label33 = New DataDynamics.ActiveReports.Label
        Me.Label34 = New DataDynamics.ActiveReports.Label
        Me.Label35 = New DataDynamics.ActiveReports.Label
        Me.Label36 = New DataDynamics.ActiveReports.Label
        Me.lblFees3 = New DataDynamics.ActiveReports.Label
        Me.lblFees4 = New DataDynamics.ActiveReports.Label
        Me.lblFees5 = New DataDynamics.ActiveReports.Label
        Me.Line15 = New DataDynamics.ActiveReports.Line
        Me.txtMonth = New DataDynamics.ActiveReports.TextBox
        Me.txtFiledOpt = New DataDynamics.ActiveReports.TextBox
        Me.txtFiledFeeReq = New DataDynamics.ActiveReports.TextBox
        Me.txtIndebtedness = New DataDynamics.ActiveReports.TextBox
        Me.txtFees3 = New DataDynamics.ActiveReports.TextBox
        Me.txtFees4 = New DataDynamics.ActiveReports.TextBox
        Me.txtFees5 = New DataDynamics.ActiveReports.TextBox
        Me.txtDiff3 = New DataDynamics.ActiveReports.TextBox
        Me.txtDiff4 = New DataDynamics.ActiveReports.TextBox
        Me.txtDiff5 = New DataDynamics.ActiveReports.TextBox
        Me.txtDiff453 = New DataDynamics.ActiveReports.TextBox
        Me.Line49 = New DataDynamics.ActiveReports.Line
        Me.Label38 = New DataDynamics.ActiveReports.Label
        Me.txtFiledOptTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtFiledFeeReqTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtIndebtednessTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtFees3Total = New DataDynamics.ActiveReports.TextBox
        Me.txtFees4Total = New DataDynamics.ActiveReports.TextBox
        Me.txtFees5Total = New DataDynamics.ActiveReports.TextBox
        Me.txtDiff3Total = New DataDynamics.ActiveReports.TextBox
        Me.txtDiff4Total = New DataDynamics.ActiveReports.TextBox
        Me.txtDiff5Total = New DataDynamics.ActiveReports.TextBox
        Me.txtDiff453Total = New DataDynamics.ActiveReports.TextBox
        Me.Shape1 = New DataDynamics.ActiveReports.Shape
        Me.Label42 = New DataDynamics.ActiveReports.Label
        Me.Label37 = New DataDynamics.ActiveReports.Label
        Me.txtDateSubmitted = New DataDynamics.ActiveReports.TextBox
        Me.Line16 = New DataDynamics.ActiveReports.Line
        Me.Label39 = New DataDynamics.ActiveReports.Label
        Me.txtEmail = New DataDynamics.ActiveReports.TextBox
        Me.Line17 = New DataDynamics.ActiveReports.Line
        Me.Label41 = New DataDynamics.ActiveReports.Label
        Me.txtCertifiedBy = New DataDynamics.ActiveReports.TextBox
        Me.Line18 = New DataDynamics.ActiveReports.Line
        Me.Label40 = New DataDynamics.ActiveReports.Label
        Me.txtCountyCertified = New DataDynamics.ActiveReports.TextBox
        Me.Line19 = New DataDynamics.ActiveReports.Line
        Me.txtPage = New DataDynamics.ActiveReports.TextBox
        Me.txtPageCount = New DataDynamics.ActiveReports.TextBox
        Me.txtPageOf = New DataDynamics.ActiveReports.TextBox
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCountyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFees3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFees4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFees5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFiledOpt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFiledFeeReq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndebtedness, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFees3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFees4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFees5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiff3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiff4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiff5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiff453, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFiledOptTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFiledFeeReqTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndebtednessTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFees3Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFees4Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFees5Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiff3Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiff4Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiff5Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiff453Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateSubmitted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCertifiedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCountyCertified, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblTitle, Me.lblYear, Me.txtYear, Me.Label43, Me.txtCountyName, Me.Label44, Me.txtPhone, Me.Label33, Me.Label34, Me.Label35, Me.Label36, Me.lblFees3, Me.lblFees4, Me.lblFees5, Me.Line15})
        Me.PageHeader1.Height = 1.0!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Detail1
        '
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtMonth, Me.txtFiledOpt, Me.txtFiledFeeReq, Me.txtIndebtedness, Me.txtFees3, Me.txtFees4, Me.txtFees5, Me.txtDiff3, Me.txtDiff4, Me.txtDiff5, Me.txtDiff453})
        Me.Detail1.Height = 0.1875!
        Me.Detail1.Name = "Detail1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line49, Me.Label38, Me.txtFiledOptTotal, Me.txtFiledFeeReqTotal, Me.txtIndebtednessTotal, Me.txtFees3Total, Me.txtFees4Total, Me.txtFees5Total, Me.txtDiff3Total, Me.txtDiff4Total, Me.txtDiff5Total, Me.txtDiff453Total, Me.Shape1, Me.Label42, Me.Label37, Me.txtDateSubmitted, Me.Line16, Me.Label39, Me.txtEmail, Me.Line17, Me.Label41, Me.txtCertifiedBy, Me.Line18, Me.Label40, Me.txtCountyCertified, Me.Line19})
        Me.GroupFooter1.Height = 2.125!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtPage, Me.txtPageCount, Me.txtPageOf})
        Me.PageFooter1.Height = 0.375!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.PointF(0.0625!, 0.0!)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.SizeF(4.0!, 0.25!)
        Me.lblTitle.Text = "Mortgage Registration Report"
        '
        'lblYear
        '
        Me.lblYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblYear.Location = New System.Drawing.PointF(0.0625!, 0.3125!)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        Me.lblYear.Text = "Year:"
        '
        'txtYear
        '
        Me.txtYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtYear.Location = New System.Drawing.PointF(0.5625!, 0.3125!)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label43.Location = New System.Drawing.PointF(6.5!, 0.0!)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        Me.Label43.Text = "County:"
        '
        'txtCountyName
        '
        Me.txtCountyName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtCountyName.Location = New System.Drawing.PointF(7.25!, 0.0!)
        Me.txtCountyName.Name = "txtCountyName"
        Me.txtCountyName.Size = New System.Drawing.SizeF(2.6875!, 0.1875!)
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label44.Location = New System.Drawing.PointF(6.5!, 0.1875!)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        Me.Label44.Text = "Phone:"
        '
        'txtPhone
        '
        Me.txtPhone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPhone.Location = New System.Drawing.PointF(7.25!, 0.1875!)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.SizeF(2.6875!, 0.1875!)
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label33.Location = New System.Drawing.PointF(0.0625!, 0.625!)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.SizeF(1.0!, 0.3125!)
        Me.Label33.Text = "Month"
        '
        'Label34
        '
        Me.Label34.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label34.Location = New System.Drawing.PointF(1.125!, 0.625!)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.SizeF(1.0!, 0.3125!)
        Me.Label34.Text = "Mortgages Filed"
        '
        'Label35
        '
        Me.Label35.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label35.Location = New System.Drawing.PointF(2.1875!, 0.625!)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.SizeF(1.25!, 0.3125!)
        Me.Label35.Text = "Filed Requiring Fee"
        '
        'Label36
        '
        Me.Label36.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label36.Location = New System.Drawing.PointF(3.5!, 0.625!)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.SizeF(1.5!, 0.3125!)
        Me.Label36.Text = "Indebtedness"
        '
        'lblFees3
        '
        Me.lblFees3.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.lblFees3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFees3.Location = New System.Drawing.PointF(5.0625!, 0.625!)
        Me.lblFees3.Name = "lblFees3"
        Me.lblFees3.Size = New System.Drawing.SizeF(1.25!, 0.3125!)
        Me.lblFees3.Text = "Total Fees"
        '
        'lblFees4
        '
        Me.lblFees4.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.lblFees4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFees4.Location = New System.Drawing.PointF(6.375!, 0.625!)
        Me.lblFees4.Name = "lblFees4"
        Me.lblFees4.Size = New System.Drawing.SizeF(1.25!, 0.3125!)
        Me.lblFees4.Text = "Registration Fees"
        '
        'lblFees5
        '
        Me.lblFees5.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.lblFees5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFees5.Location = New System.Drawing.PointF(7.6875!, 0.625!)
        Me.lblFees5.Name = "lblFees5"
        Me.lblFees5.Size = New System.Drawing.SizeF(1.25!, 0.3125!)
        Me.lblFees5.Text = "Heritage Fees"
        '
        'Line15
        '
        Me.Line15.LineWeight = 1.0!
        Me.Line15.Name = "Line15"
        Me.Line15.X1 = 0.0625!
        Me.Line15.X2 = 9.9375!
        Me.Line15.Y1 = 0.96875!
        Me.Line15.Y2 = 0.96875!
        '
        'txtMonth
        '
        Me.txtMonth.DataField = "RecordMonth"
        Me.txtMonth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtMonth.Location = New System.Drawing.PointF(0.0625!, 0.0!)
        Me.txtMonth.Name = "txtMonth"
        Me.txtMonth.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        '
        'txtFiledOpt
        '
        Me.txtFiledOpt.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtFiledOpt.DataField = "NumberFiled"
        Me.txtFiledOpt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtFiledOpt.Location = New System.Drawing.PointF(1.125!, 0.0!)
        Me.txtFiledOpt.Name = "txtFiledOpt"
        Me.txtFiledOpt.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        '
        'txtFiledFeeReq
        '
        Me.txtFiledFeeReq.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtFiledFeeReq.DataField = "NumberFiledReqFee"
        Me.txtFiledFeeReq.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtFiledFeeReq.Location = New System.Drawing.PointF(2.1875!, 0.0!)
        Me.txtFiledFeeReq.Name = "txtFiledFeeReq"
        Me.txtFiledFeeReq.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        '
        'txtIndebtedness
        '
        Me.txtIndebtedness.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtIndebtedness.DataField = "Indebtedness"
        Me.txtIndebtedness.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtIndebtedness.Location = New System.Drawing.PointF(3.5!, 0.0!)
        Me.txtIndebtedness.Name = "txtIndebtedness"
        Me.txtIndebtedness.OutputFormat = "$#,##0.00"
        Me.txtIndebtedness.Size = New System.Drawing.SizeF(1.5!, 0.1875!)
        '
        'txtFees3
        '
        Me.txtFees3.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtFees3.DataField = "Col3FeesCollected"
        Me.txtFees3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtFees3.Location = New System.Drawing.PointF(5.0625!, 0.0!)
        Me.txtFees3.Name = "txtFees3"
        Me.txtFees3.OutputFormat = "$#,##0.00"
        Me.txtFees3.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        '
        'txtFees4
        '
        Me.txtFees4.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtFees4.DataField = "Col4FeesCollected"
        Me.txtFees4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtFees4.Location = New System.Drawing.PointF(6.375!, 0.0!)
        Me.txtFees4.Name = "txtFees4"
        Me.txtFees4.OutputFormat = "$#,##0.00"
        Me.txtFees4.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        '
        'txtFees5
        '
        Me.txtFees5.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtFees5.DataField = "Col5FeesCollected"
        Me.txtFees5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtFees5.Location = New System.Drawing.PointF(7.6875!, 0.0!)
        Me.txtFees5.Name = "txtFees5"
        Me.txtFees5.OutputFormat = "$#,##0.00"
        Me.txtFees5.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        '
        'txtDiff3
        '
        Me.txtDiff3.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtDiff3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDiff3.Location = New System.Drawing.PointF(9.0!, 0.0!)
        Me.txtDiff3.Name = "txtDiff3"
        Me.txtDiff3.OutputFormat = "$#,##0.00"
        Me.txtDiff3.Size = New System.Drawing.SizeF(0.9!, 0.1875!)
        Me.txtDiff3.Visible = False
        '
        'txtDiff4
        '
        Me.txtDiff4.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtDiff4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDiff4.Location = New System.Drawing.PointF(9.0!, 0.0!)
        Me.txtDiff4.Name = "txtDiff4"
        Me.txtDiff4.OutputFormat = "$#,##0.00"
        Me.txtDiff4.Size = New System.Drawing.SizeF(0.9!, 0.1875!)
        Me.txtDiff4.Visible = False
        '
        'txtDiff5
        '
        Me.txtDiff5.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtDiff5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDiff5.Location = New System.Drawing.PointF(9.0!, 0.0!)
        Me.txtDiff5.Name = "txtDiff5"
        Me.txtDiff5.OutputFormat = "$#,##0.00"
        Me.txtDiff5.Size = New System.Drawing.SizeF(0.9!, 0.1875!)
        Me.txtDiff5.Visible = False
        '
        'txtDiff453
        '
        Me.txtDiff453.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtDiff453.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDiff453.Location = New System.Drawing.PointF(9.0!, 0.0!)
        Me.txtDiff453.Name = "txtDiff453"
        Me.txtDiff453.OutputFormat = "$#,##0.00"
        Me.txtDiff453.Size = New System.Drawing.SizeF(0.9!, 0.1875!)
        Me.txtDiff453.Visible = False
        '
        'Line49
        '
        Me.Line49.LineWeight = 1.0!
        Me.Line49.Name = "Line49"
        Me.Line49.X1 = 0.0625!
        Me.Line49.X2 = 9.9375!
        Me.Line49.Y1 = 0.03125!
        Me.Line49.Y2 = 0.03125!
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label38.Location = New System.Drawing.PointF(0.0625!, 0.0625!)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        Me.Label38.Text = "Totals"
        '
        'txtFiledOptTotal
        '
        Me.txtFiledOptTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtFiledOptTotal.DataField = "NumberFiled"
        Me.txtFiledOptTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFiledOptTotal.Location = New System.Drawing.PointF(1.125!, 0.0625!)
        Me.txtFiledOptTotal.Name = "txtFiledOptTotal"
        Me.txtFiledOptTotal.OutputFormat = "#,##0"
        Me.txtFiledOptTotal.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        Me.txtFiledOptTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        '
        'txtFiledFeeReqTotal
        '
        Me.txtFiledFeeReqTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtFiledFeeReqTotal.DataField = "NumberFiledReqFee"
        Me.txtFiledFeeReqTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFiledFeeReqTotal.Location = New System.Drawing.PointF(2.1875!, 0.0625!)
        Me.txtFiledFeeReqTotal.Name = "txtFiledFeeReqTotal"
        Me.txtFiledFeeReqTotal.OutputFormat = "#,##0"
        Me.txtFiledFeeReqTotal.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        Me.txtFiledFeeReqTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        '
        'txtIndebtednessTotal
        '
        Me.txtIndebtednessTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtIndebtednessTotal.DataField = "Indebtedness"
        Me.txtIndebtednessTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtIndebtednessTotal.Location = New System.Drawing.PointF(3.5!, 0.0625!)
        Me.txtIndebtednessTotal.Name = "txtIndebtednessTotal"
        Me.txtIndebtednessTotal.OutputFormat = "$#,##0.00"
        Me.txtIndebtednessTotal.Size = New System.Drawing.SizeF(1.5!, 0.1875!)
        Me.txtIndebtednessTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        '
        'txtFees3Total
        '
        Me.txtFees3Total.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtFees3Total.DataField = "Col3FeesCollected"
        Me.txtFees3Total.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFees3Total.Location = New System.Drawing.PointF(5.0625!, 0.0625!)
        Me.txtFees3Total.Name = "txtFees3Total"
        Me.txtFees3Total.OutputFormat = "$#,##0.00"
        Me.txtFees3Total.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        Me.txtFees3Total.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        '
        'txtFees4Total
        '
        Me.txtFees4Total.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtFees4Total.DataField = "Col4FeesCollected"
        Me.txtFees4Total.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFees4Total.Location = New System.Drawing.PointF(6.375!, 0.0625!)
        Me.txtFees4Total.Name = "txtFees4Total"
        Me.txtFees4Total.OutputFormat = "$#,##0.00"
        Me.txtFees4Total.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        Me.txtFees4Total.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        '
        'txtFees5Total
        '
        Me.txtFees5Total.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtFees5Total.DataField = "Col5FeesCollected"
        Me.txtFees5Total.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtFees5Total.Location = New System.Drawing.PointF(7.6875!, 0.0625!)
        Me.txtFees5Total.Name = "txtFees5Total"
        Me.txtFees5Total.OutputFormat = "$#,##0.00"
        Me.txtFees5Total.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        Me.txtFees5Total.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        '
        'txtDiff3Total
        '
        Me.txtDiff3Total.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtDiff3Total.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDiff3Total.Location = New System.Drawing.PointF(9.0!, 0.0625!)
        Me.txtDiff3Total.Name = "txtDiff3Total"
        Me.txtDiff3Total.OutputFormat = "$#,##0.00"
        Me.txtDiff3Total.Size = New System.Drawing.SizeF(0.9!, 0.1875!)
        Me.txtDiff3Total.Visible = False
        '
        'txtDiff4Total
        '
        Me.txtDiff4Total.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtDiff4Total.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDiff4Total.Location = New System.Drawing.PointF(9.0!, 0.0625!)
        Me.txtDiff4Total.Name = "txtDiff4Total"
        Me.txtDiff4Total.OutputFormat = "$#,##0.00"
        Me.txtDiff4Total.Size = New System.Drawing.SizeF(0.9!, 0.1875!)
        Me.txtDiff4Total.Visible = False
        '
        'txtDiff5Total
        '
        Me.txtDiff5Total.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtDiff5Total.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDiff5Total.Location = New System.Drawing.PointF(9.0!, 0.0625!)
        Me.txtDiff5Total.Name = "txtDiff5Total"
        Me.txtDiff5Total.OutputFormat = "$#,##0.00"
        Me.txtDiff5Total.Size = New System.Drawing.SizeF(0.9!, 0.1875!)
        Me.txtDiff5Total.Visible = False
        '
        'txtDiff453Total
        '
        Me.txtDiff453Total.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtDiff453Total.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDiff453Total.Location = New System.Drawing.PointF(9.0!, 0.0625!)
        Me.txtDiff453Total.Name = "txtDiff453Total"
        Me.txtDiff453Total.OutputFormat = "$#,##0.00"
        Me.txtDiff453Total.Size = New System.Drawing.SizeF(0.9!, 0.1875!)
        Me.txtDiff453Total.Visible = False
        '
        'Shape1
        '
        Me.Shape1.Location = New System.Drawing.PointF(0.0625!, 0.4375!)
        Me.Shape1.Name = "Shape1"
        Me.Shape1.Size = New System.Drawing.SizeF(6.0!, 1.625!)
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label42.Location = New System.Drawing.PointF(0.1875!, 0.5!)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.SizeF(5.75!, 0.1875!)
        Me.Label42.Text = "I certify that the above is a true report of the mortgages registered in this county."
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label37.Location = New System.Drawing.PointF(0.1875!, 0.8125!)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        Me.Label37.Text = "Date Submitted:"
        '
        'txtDateSubmitted
        '
        Me.txtDateSubmitted.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDateSubmitted.Location = New System.Drawing.PointF(1.5!, 0.8125!)
        Me.txtDateSubmitted.Name = "txtDateSubmitted"
        Me.txtDateSubmitted.Size = New System.Drawing.SizeF(4.375!, 0.1875!)
        '
        'Line16
        '
        Me.Line16.LineWeight = 1.0!
        Me.Line16.Name = "Line16"
        Me.Line16.X1 = 1.5!
        Me.Line16.X2 = 5.875!
        Me.Line16.Y1 = 1.0!
        Me.Line16.Y2 = 1.0!
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label39.Location = New System.Drawing.PointF(0.1875!, 1.125!)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        Me.Label39.Text = "E-mail:"
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtEmail.Location = New System.Drawing.PointF(1.5!, 1.125!)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.SizeF(4.375!, 0.1875!)
        '
        'Line17
        '
        Me.Line17.LineWeight = 1.0!
        Me.Line17.Name = "Line17"
        Me.Line17.X1 = 1.5!
        Me.Line17.X2 = 5.875!
        Me.Line17.Y1 = 1.3125!
        Me.Line17.Y2 = 1.3125!
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label41.Location = New System.Drawing.PointF(0.1875!, 1.4375!)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        Me.Label41.Text = "Certified By:"
        '
        'txtCertifiedBy
        '
        Me.txtCertifiedBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtCertifiedBy.Location = New System.Drawing.PointF(1.5!, 1.4375!)
        Me.txtCertifiedBy.Name = "txtCertifiedBy"
        Me.txtCertifiedBy.Size = New System.Drawing.SizeF(4.375!, 0.1875!)
        '
        'Line18
        '
        Me.Line18.LineWeight = 1.0!
        Me.Line18.Name = "Line18"
        Me.Line18.X1 = 1.5!
        Me.Line18.X2 = 5.875!
        Me.Line18.Y1 = 1.625!
        Me.Line18.Y2 = 1.625!
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label40.Location = New System.Drawing.PointF(0.1875!, 1.75!)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        Me.Label40.Text = "County:"
        '
        'txtCountyCertified
        '
        Me.txtCountyCertified.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtCountyCertified.Location = New System.Drawing.PointF(1.5!, 1.75!)
        Me.txtCountyCertified.Name = "txtCountyCertified"
        Me.txtCountyCertified.Size = New System.Drawing.SizeF(4.375!, 0.1875!)
        '
        'Line19
        '
        Me.Line19.LineWeight = 1.0!
        Me.Line19.Name = "Line19"
        Me.Line19.X1 = 1.5!
        Me.Line19.X2 = 5.875!
        Me.Line19.Y1 = 1.9375!
        Me.Line19.Y2 = 1.9375!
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
        'rptMortgageRegistration
        '
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.0!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCountyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFees3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFees4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFees5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFiledOpt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFiledFeeReq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndebtedness, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFees3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFees4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFees5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiff3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiff4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiff5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiff453, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFiledOptTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFiledFeeReqTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndebtednessTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFees3Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFees4Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFees5Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiff3Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiff4Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiff5Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiff453Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateSubmitted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCertifiedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCountyCertified, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
End Namespace
