Namespace BrateNo
Partial Public Class rptWorkflowDetails
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupHeader2 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents GroupFooter2 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents ReportFooter As DataDynamics.ActiveReports.ReportFooter
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Private lblTitle As DataDynamics.ActiveReports.Label
    Private lblCountyName As DataDynamics.ActiveReports.Label
    Private lblDate As DataDynamics.ActiveReports.Label
    Private lblCriteria As DataDynamics.ActiveReports.Label
    Private Line As DataDynamics.ActiveReports.Line
    Private Label1 As DataDynamics.ActiveReports.Label
    Private Label3 As DataDynamics.ActiveReports.Label
    Private Label4 As DataDynamics.ActiveReports.Label
    Private Line2 As DataDynamics.ActiveReports.Line
    Private txtUserName As DataDynamics.ActiveReports.TextBox
    Private txtFullName As DataDynamics.ActiveReports.TextBox
    Private txtTask As DataDynamics.ActiveReports.TextBox
    Private txtCompleted As DataDynamics.ActiveReports.TextBox
    Private txtDocNumber As DataDynamics.ActiveReports.TextBox
    Private txtInstrument As DataDynamics.ActiveReports.TextBox
    Private Label5 As DataDynamics.ActiveReports.Label
    Private txtTaskTotal As DataDynamics.ActiveReports.TextBox
    Private Label6 As DataDynamics.ActiveReports.Label
    Private txtUserTotal As DataDynamics.ActiveReports.TextBox
    Private Line4 As DataDynamics.ActiveReports.Line
    Private Label7 As DataDynamics.ActiveReports.Label
    Private txtTotal As DataDynamics.ActiveReports.TextBox
    Private txtPage As DataDynamics.ActiveReports.TextBox
    Private txtPageCount As DataDynamics.ActiveReports.TextBox
    Private txtPageOf As DataDynamics.ActiveReports.TextBox

    Private Sub InitializeComponent()
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.GroupHeader2 = New DataDynamics.ActiveReports.GroupHeader
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.GroupFooter2 = New DataDynamics.ActiveReports.GroupFooter
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.ReportFooter = New DataDynamics.ActiveReports.ReportFooter
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.lblCountyName = New DataDynamics.ActiveReports.Label
        Me.lblDate = New DataDynamics.ActiveReports.Label
        Me.lblCriteria = New DataDynamics.ActiveReports.Label
        Me.Line = New DataDynamics.ActiveReports.Line
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.txtUserName = New DataDynamics.ActiveReports.TextBox
        Me.txtFullName = New DataDynamics.ActiveReports.TextBox
        Me.txtTask = New DataDynamics.ActiveReports.TextBox
        Me.txtCompleted = New DataDynamics.ActiveReports.TextBox
        Me.txtDocNumber = New DataDynamics.ActiveReports.TextBox
        Me.txtInstrument = New DataDynamics.ActiveReports.TextBox
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.txtTaskTotal = New DataDynamics.ActiveReports.TextBox
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.txtUserTotal = New DataDynamics.ActiveReports.TextBox
        Me.Line4 = New DataDynamics.ActiveReports.Line
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.txtTotal = New DataDynamics.ActiveReports.TextBox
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
        CType(Me.txtUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFullName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTask, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompleted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInstrument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaskTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblTitle, Me.lblCountyName, Me.lblDate, Me.lblCriteria, Me.Line, Me.Label1, Me.Label3, Me.Label4, Me.Line2})
        Me.PageHeader.Height = 0.84375!
        Me.PageHeader.Name = "PageHeader"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtUserName, Me.txtFullName})
        Me.GroupHeader1.DataField = "UserName"
        Me.GroupHeader1.Height = 0.25!
        Me.GroupHeader1.KeepTogether = True
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtTask})
        Me.GroupHeader2.DataField = "TaskName"
        Me.GroupHeader2.Height = 0.1875!
        Me.GroupHeader2.KeepTogether = True
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtCompleted, Me.txtDocNumber, Me.txtInstrument})
        Me.Detail.Height = 0.1875!
        Me.Detail.Name = "Detail"
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label5, Me.txtTaskTotal})
        Me.GroupFooter2.Height = 0.25!
        Me.GroupFooter2.Name = "GroupFooter2"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label6, Me.txtUserTotal})
        Me.GroupFooter1.Height = 0.3125!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line4, Me.Label7, Me.txtTotal})
        Me.ReportFooter.Height = 0.375!
        Me.ReportFooter.Name = "ReportFooter"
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
        Me.lblTitle.Text = "Workflow Details Report"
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
        Me.Label1.Location = New System.Drawing.PointF(0.5!, 0.5625!)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.SizeF(1.5!, 0.1875!)
        Me.Label1.Text = "Completed"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.PointF(2.0625!, 0.5625!)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        Me.Label3.Text = "Doc #"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.PointF(3.375!, 0.5625!)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.SizeF(3.0!, 0.1875!)
        Me.Label4.Text = "Instrument"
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
        'txtUserName
        '
        Me.txtUserName.DataField = "UserName"
        Me.txtUserName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtUserName.Location = New System.Drawing.PointF(0.0625!, 0.03125!)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.SizeF(1.5!, 0.1875!)
        '
        'txtFullName
        '
        Me.txtFullName.DataField = "FullName"
        Me.txtFullName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtFullName.Location = New System.Drawing.PointF(1.625!, 0.03125!)
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.Size = New System.Drawing.SizeF(3.0!, 0.1875!)
        '
        'txtTask
        '
        Me.txtTask.DataField = "TaskName"
        Me.txtTask.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTask.Location = New System.Drawing.PointF(0.25!, 0.0!)
        Me.txtTask.Name = "txtTask"
        Me.txtTask.Size = New System.Drawing.SizeF(3.0!, 0.1875!)
        '
        'txtCompleted
        '
        Me.txtCompleted.DataField = "EventDateTime"
        Me.txtCompleted.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtCompleted.Location = New System.Drawing.PointF(0.5!, 0.0!)
        Me.txtCompleted.Name = "txtCompleted"
        Me.txtCompleted.OutputFormat = "M/d/yyyy h:mm tt"
        Me.txtCompleted.Size = New System.Drawing.SizeF(1.5!, 0.1875!)
        '
        'txtDocNumber
        '
        Me.txtDocNumber.DataField = "DocNumber"
        Me.txtDocNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDocNumber.Location = New System.Drawing.PointF(2.0625!, 0.0!)
        Me.txtDocNumber.Name = "txtDocNumber"
        Me.txtDocNumber.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        '
        'txtInstrument
        '
        Me.txtInstrument.DataField = "Instrument"
        Me.txtInstrument.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtInstrument.Location = New System.Drawing.PointF(3.375!, 0.0!)
        Me.txtInstrument.Name = "txtInstrument"
        Me.txtInstrument.Size = New System.Drawing.SizeF(3.0!, 0.1875!)
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.PointF(0.5!, 0.03125!)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.SizeF(1.5!, 0.1875!)
        Me.Label5.Text = "Task Total:"
        '
        'txtTaskTotal
        '
        Me.txtTaskTotal.DataField = "EntryID"
        Me.txtTaskTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtTaskTotal.Location = New System.Drawing.PointF(2.0625!, 0.03125!)
        Me.txtTaskTotal.Name = "txtTaskTotal"
        Me.txtTaskTotal.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        Me.txtTaskTotal.SummaryFunc = DataDynamics.ActiveReports.SummaryFunc.Count
        Me.txtTaskTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.PointF(0.25!, 0.0625!)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.SizeF(1.75!, 0.1875!)
        Me.Label6.Text = "User Total:"
        '
        'txtUserTotal
        '
        Me.txtUserTotal.DataField = "EntryID"
        Me.txtUserTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtUserTotal.Location = New System.Drawing.PointF(2.0625!, 0.0625!)
        Me.txtUserTotal.Name = "txtUserTotal"
        Me.txtUserTotal.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        Me.txtUserTotal.SummaryFunc = DataDynamics.ActiveReports.SummaryFunc.Count
        Me.txtUserTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        '
        'Line4
        '
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 7.4375!
        Me.Line4.Y1 = 0.0625!
        Me.Line4.Y2 = 0.0625!
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.PointF(0.25!, 0.125!)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.SizeF(1.75!, 0.1875!)
        Me.Label7.Text = "Total:"
        '
        'txtTotal
        '
        Me.txtTotal.DataField = "EntryID"
        Me.txtTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotal.Location = New System.Drawing.PointF(2.0625!, 0.125!)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        Me.txtTotal.SummaryFunc = DataDynamics.ActiveReports.SummaryFunc.Count
        Me.txtTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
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
        'rptWorkflowDetails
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
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.ReportFooter)
        Me.Sections.Add(Me.PageFooter)
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFullName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompleted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInstrument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaskTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
End Namespace
