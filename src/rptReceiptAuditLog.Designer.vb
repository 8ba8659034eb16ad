Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rptReceiptAuditLog
    Inherits DataDynamics.ActiveReports.ActiveReport

    'ActiveReports overrides Dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents lblCriteria As DataDynamics.ActiveReports.Label
    Private WithEvents lblCountyName As DataDynamics.ActiveReports.Label
    Private WithEvents lblDate As DataDynamics.ActiveReports.Label
    Private WithEvents Line As DataDynamics.ActiveReports.Line
    Friend WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Friend WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Picture As DataDynamics.ActiveReports.Picture
    Private WithEvents txtPage As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPageCount As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPageOf As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label5 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label6 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label7 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label8 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label9 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtRecNum As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtRecDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtRUser As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCreateDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtEventDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtLUser As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTitle As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDetails As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents SubDetails As DataDynamics.ActiveReports.SubReport
    Private WithEvents lblMemo As DataDynamics.ActiveReports.Label
    Private WithEvents txtMemo As DataDynamics.ActiveReports.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptReceiptAuditLog))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.lblCriteria = New DataDynamics.ActiveReports.Label
        Me.lblCountyName = New DataDynamics.ActiveReports.Label
        Me.lblDate = New DataDynamics.ActiveReports.Label
        Me.Line = New DataDynamics.ActiveReports.Line
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.txtRecNum = New DataDynamics.ActiveReports.TextBox
        Me.txtRecDate = New DataDynamics.ActiveReports.TextBox
        Me.txtRUser = New DataDynamics.ActiveReports.TextBox
        Me.txtCreateDate = New DataDynamics.ActiveReports.TextBox
        Me.txtEventDate = New DataDynamics.ActiveReports.TextBox
        Me.txtLUser = New DataDynamics.ActiveReports.TextBox
        Me.txtTitle = New DataDynamics.ActiveReports.TextBox
        Me.txtDetails = New DataDynamics.ActiveReports.TextBox
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.SubDetails = New DataDynamics.ActiveReports.SubReport
        Me.lblMemo = New DataDynamics.ActiveReports.Label
        Me.txtMemo = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.Picture = New DataDynamics.ActiveReports.Picture
        Me.txtPage = New DataDynamics.ActiveReports.TextBox
        Me.txtPageCount = New DataDynamics.ActiveReports.TextBox
        Me.txtPageOf = New DataDynamics.ActiveReports.TextBox
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRecNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRecDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreateDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEventDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Label2, Me.lblCriteria, Me.lblCountyName, Me.lblDate, Me.Line, Me.Label3, Me.Label1, Me.Line2})
        Me.PageHeader1.Height = 0.6979167!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Label4
        '
        Me.Label4.Height = 0.1875!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 2.125!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label4.Text = "Creator"
        Me.Label4.Top = 0.5!
        Me.Label4.Width = 0.5625!
        '
        'Label5
        '
        Me.Label5.Height = 0.1875!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 2.9375!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label5.Text = "Created Date"
        Me.Label5.Top = 0.5!
        Me.Label5.Width = 0.9375!
        '
        'Label6
        '
        Me.Label6.Height = 0.1875!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 4.375!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label6.Text = "Change Date and Time"
        Me.Label6.Top = 0.5!
        Me.Label6.Width = 1.375!
        '
        'Label7
        '
        Me.Label7.Height = 0.1875!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 5.8125!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label7.Text = "Changed by"
        Me.Label7.Top = 0.5!
        Me.Label7.Width = 0.75!
        '
        'Label8
        '
        Me.Label8.Height = 0.1875!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 6.625!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label8.Text = "Title"
        Me.Label8.Top = 0.5!
        Me.Label8.Width = 0.75!
        '
        'Label9
        '
        Me.Label9.Height = 0.1875!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 7.8125!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label9.Text = "Details"
        Me.Label9.Top = 0.5!
        Me.Label9.Width = 0.875!
        '
        'Label2
        '
        Me.Label2.Height = 0.25!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.0625!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "ddo-char-set: 0; font-weight: bold; font-size: 12pt; font-family: Tahoma"
        Me.Label2.Text = "Receipt Audit Log Report"
        Me.Label2.Top = 0!
        Me.Label2.Width = 2.75!
        '
        'lblCriteria
        '
        Me.lblCriteria.Height = 0.1875!
        Me.lblCriteria.HyperLink = Nothing
        Me.lblCriteria.Left = 0.0625!
        Me.lblCriteria.Name = "lblCriteria"
        Me.lblCriteria.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Tahoma"
        Me.lblCriteria.Text = ""
        Me.lblCriteria.Top = 0.1875!
        Me.lblCriteria.Width = 4.75!
        '
        'lblCountyName
        '
        Me.lblCountyName.Height = 0.1875!
        Me.lblCountyName.HyperLink = Nothing
        Me.lblCountyName.Left = 7.375!
        Me.lblCountyName.Name = "lblCountyName"
        Me.lblCountyName.Style = "ddo-char-set: 0; text-align: right; font-size: 9.75pt; font-family: Tahoma"
        Me.lblCountyName.Text = ""
        Me.lblCountyName.Top = 0!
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
        Me.lblDate.Top = 0.1875!
        Me.lblDate.Width = 2.5625!
        '
        'Line
        '
        Me.Line.Height = 0!
        Me.Line.Left = 0.0625!
        Me.Line.LineColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line.LineWeight = 4.0!
        Me.Line.Name = "Line"
        Me.Line.Top = 0.4375!
        Me.Line.Width = 9.875!
        Me.Line.X1 = 0.0625!
        Me.Line.X2 = 9.9375!
        Me.Line.Y1 = 0.4375!
        Me.Line.Y2 = 0.4375!
        '
        'Label3
        '
        Me.Label3.Height = 0.1875!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.8125!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label3.Text = "Receipt Date"
        Me.Label3.Top = 0.5!
        Me.Label3.Width = 0.875!
        '
        'Label1
        '
        Me.Label1.Height = 0.1875!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.0625!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label1.Text = "Receipt #"
        Me.Label1.Top = 0.5!
        Me.Label1.Width = 0.625!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.6875!
        Me.Line2.Width = 9.875!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 9.9375!
        Me.Line2.Y1 = 0.6875!
        Me.Line2.Y2 = 0.6875!
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtRecNum, Me.txtRecDate, Me.txtRUser, Me.txtCreateDate, Me.txtEventDate, Me.txtLUser, Me.txtTitle, Me.txtDetails, Me.Line1, Me.SubDetails, Me.lblMemo, Me.txtMemo})
        Me.Detail1.Height = 0.4168334!
        Me.Detail1.KeepTogether = True
        Me.Detail1.Name = "Detail1"
        '
        'txtRecNum
        '
        Me.txtRecNum.DataField = "ReceiptNumber"
        Me.txtRecNum.Height = 0.1875!
        Me.txtRecNum.Left = 0.0625!
        Me.txtRecNum.Name = "txtRecNum"
        Me.txtRecNum.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.txtRecNum.Text = Nothing
        Me.txtRecNum.Top = 0!
        Me.txtRecNum.Width = 0.6875!
        '
        'txtRecDate
        '
        Me.txtRecDate.DataField = "ReceiptDateTime"
        Me.txtRecDate.Height = 0.1875!
        Me.txtRecDate.Left = 0.812!
        Me.txtRecDate.Name = "txtRecDate"
        Me.txtRecDate.OutputFormat = resources.GetString("txtRecDate.OutputFormat")
        Me.txtRecDate.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.txtRecDate.Text = Nothing
        Me.txtRecDate.Top = 0!
        Me.txtRecDate.Width = 1.302!
        '
        'txtRUser
        '
        Me.txtRUser.DataField = "RecUser"
        Me.txtRUser.Height = 0.1875!
        Me.txtRUser.Left = 2.125!
        Me.txtRUser.Name = "txtRUser"
        Me.txtRUser.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.txtRUser.Text = Nothing
        Me.txtRUser.Top = 0!
        Me.txtRUser.Width = 0.75!
        '
        'txtCreateDate
        '
        Me.txtCreateDate.DataField = "CreateDateTime"
        Me.txtCreateDate.Height = 0.1875!
        Me.txtCreateDate.Left = 2.9375!
        Me.txtCreateDate.Name = "txtCreateDate"
        Me.txtCreateDate.OutputFormat = resources.GetString("txtCreateDate.OutputFormat")
        Me.txtCreateDate.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.txtCreateDate.Text = Nothing
        Me.txtCreateDate.Top = 0!
        Me.txtCreateDate.Width = 1.375!
        '
        'txtEventDate
        '
        Me.txtEventDate.DataField = "EventDateTime"
        Me.txtEventDate.Height = 0.1875!
        Me.txtEventDate.Left = 4.374!
        Me.txtEventDate.Name = "txtEventDate"
        Me.txtEventDate.OutputFormat = resources.GetString("txtEventDate.OutputFormat")
        Me.txtEventDate.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.txtEventDate.Text = Nothing
        Me.txtEventDate.Top = 0!
        Me.txtEventDate.Width = 1.438!
        '
        'txtLUser
        '
        Me.txtLUser.DataField = "LogUser"
        Me.txtLUser.Height = 0.1875!
        Me.txtLUser.Left = 5.8125!
        Me.txtLUser.Name = "txtLUser"
        Me.txtLUser.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.txtLUser.Text = Nothing
        Me.txtLUser.Top = 0!
        Me.txtLUser.Width = 0.75!
        '
        'txtTitle
        '
        Me.txtTitle.DataField = "Title"
        Me.txtTitle.Height = 0.1875!
        Me.txtTitle.Left = 6.625!
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.txtTitle.Text = Nothing
        Me.txtTitle.Top = 0!
        Me.txtTitle.Width = 1.125!
        '
        'txtDetails
        '
        Me.txtDetails.DataField = "Details"
        Me.txtDetails.Height = 0.1875!
        Me.txtDetails.Left = 7.8125!
        Me.txtDetails.Name = "txtDetails"
        Me.txtDetails.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.txtDetails.Text = Nothing
        Me.txtDetails.Top = 0!
        Me.txtDetails.Width = 2.125!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0!
        Me.Line1.Width = 9.875!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 9.9375!
        Me.Line1.Y1 = 0!
        Me.Line1.Y2 = 0!
        '
        'SubDetails
        '
        Me.SubDetails.CloseBorder = False
        Me.SubDetails.Height = 0.0625!
        Me.SubDetails.Left = 0.302!
        Me.SubDetails.Name = "SubDetails"
        Me.SubDetails.Report = Nothing
        Me.SubDetails.ReportName = "SubReport1"
        Me.SubDetails.Top = 0.345!
        Me.SubDetails.Width = 9.3025!
        '
        'lblMemo
        '
        Me.lblMemo.Height = 0.157!
        Me.lblMemo.HyperLink = Nothing
        Me.lblMemo.Left = 0.146!
        Me.lblMemo.Name = "lblMemo"
        Me.lblMemo.Style = "font-weight: bold; font-size: 8.25pt; font-family: Tahoma; ddo-char-set: 0"
        Me.lblMemo.Text = "Memo:"
        Me.lblMemo.Top = 0.188!
        Me.lblMemo.Width = 0.4890001!
        '
        'txtMemo
        '
        Me.txtMemo.CanShrink = True
        Me.txtMemo.DataField = "Memo"
        Me.txtMemo.Height = 0.06200002!
        Me.txtMemo.Left = 0.6350001!
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Style = "font-size: 8.25pt; font-family: Tahoma; ddo-char-set: 0"
        Me.txtMemo.Text = Nothing
        Me.txtMemo.Top = 0.198!
        Me.txtMemo.Width = 9.302!
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Picture, Me.txtPage, Me.txtPageCount, Me.txtPageOf})
        Me.PageFooter1.Height = 0.4375!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Picture
        '
        Me.Picture.Height = 0.4375!
        Me.Picture.ImageData = CType(resources.GetObject("Picture.ImageData"), System.IO.Stream)
        Me.Picture.Left = 0!
        Me.Picture.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Picture.LineWeight = 0!
        Me.Picture.Name = "Picture"
        Me.Picture.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
        Me.Picture.Top = 0!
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
        Me.txtPageCount.Left = 2.5625!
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
        'rptReceiptAuditLog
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
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: " & _
                    "normal; font-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: " & _
                    "italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRecNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRecDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreateDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEventDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
End Namespace
