Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class rptReceiptCharges
    Inherits DataDynamics.ActiveReports.ActiveReport
	
	'ActiveReports Designer generated code (Do NOT modify!)
	'------------------------------------------------------
	
	'ActiveReports starts with a call to Dispose to dispose of
	'report resources (like fonts and images).
	
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub
	
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
	
	'ActiveReports starts with a call to InitializeComponent.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptReceiptCharges))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.lblCountyName = New DataDynamics.ActiveReports.Label
        Me.lblCriteria = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.lblDate = New DataDynamics.ActiveReports.Label
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.txtCustomerName = New DataDynamics.ActiveReports.TextBox
        Me.txtCharged = New DataDynamics.ActiveReports.TextBox
        Me.txtPaid = New DataDynamics.ActiveReports.TextBox
        Me.txtBalance = New DataDynamics.ActiveReports.TextBox
        Me.txtDebited = New DataDynamics.ActiveReports.TextBox
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.Picture = New DataDynamics.ActiveReports.Picture
        Me.txtPageCount = New DataDynamics.ActiveReports.TextBox
        Me.txtPage = New DataDynamics.ActiveReports.TextBox
        Me.txtPageOf = New DataDynamics.ActiveReports.TextBox
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Line4 = New DataDynamics.ActiveReports.Line
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.txtTotalCharges = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalPaid = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalBalance = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalDebits = New DataDynamics.ActiveReports.TextBox
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.Line5 = New DataDynamics.ActiveReports.Line
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCharged, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDebited, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalDebits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblCountyName, Me.lblCriteria, Me.Label1, Me.lblDate, Me.Line2})
        Me.PageHeader1.Height = 0.563!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'lblCountyName
        '
        Me.lblCountyName.Height = 0.1875!
        Me.lblCountyName.HyperLink = Nothing
        Me.lblCountyName.Left = 5.3125!
        Me.lblCountyName.Name = "lblCountyName"
        Me.lblCountyName.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 9.75pt; font-fa" & _
            "mily: Tahoma"
        Me.lblCountyName.Text = "County Name"
        Me.lblCountyName.Top = 0.125!
        Me.lblCountyName.Width = 2.125!
        '
        'lblCriteria
        '
        Me.lblCriteria.Height = 0.1875!
        Me.lblCriteria.HyperLink = Nothing
        Me.lblCriteria.Left = 0.0625!
        Me.lblCriteria.Name = "lblCriteria"
        Me.lblCriteria.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Tahoma"
        Me.lblCriteria.Text = ""
        Me.lblCriteria.Top = 0.3125!
        Me.lblCriteria.Width = 4.875!
        '
        'Label1
        '
        Me.Label1.Height = 0.25!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.0625!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "ddo-char-set: 0; font-weight: bold; font-size: 14.25pt; font-family: Tahoma"
        Me.Label1.Text = "Customer Charge Summary"
        Me.Label1.Top = 0.0625!
        Me.Label1.Width = 3.0625!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.1875!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 5.0625!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "ddo-char-set: 0; text-align: right; font-size: 9.75pt; font-family: Tahoma"
        Me.lblDate.Text = ""
        Me.lblDate.Top = 0.3125!
        Me.lblDate.Width = 2.375!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0!
        Me.Line2.LineColor = System.Drawing.Color.Gray
        Me.Line2.LineWeight = 4.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5625!
        Me.Line2.Width = 7.5!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 7.5!
        Me.Line2.Y1 = 0.5625!
        Me.Line2.Y2 = 0.5625!
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtCustomerName, Me.txtCharged, Me.txtPaid, Me.txtBalance, Me.txtDebited, Me.Line3})
        Me.Detail1.Height = 0.1875!
        Me.Detail1.Name = "Detail1"
        '
        'txtCustomerName
        '
        Me.txtCustomerName.DataField = "CustomerName"
        Me.txtCustomerName.Height = 0.1875!
        Me.txtCustomerName.Left = 0.0625!
        Me.txtCustomerName.Name = "txtCustomerName"
        Me.txtCustomerName.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.txtCustomerName.Text = Nothing
        Me.txtCustomerName.Top = 0!
        Me.txtCustomerName.Width = 2.3125!
        '
        'txtCharged
        '
        Me.txtCharged.DataField = "Charged"
        Me.txtCharged.Height = 0.1875!
        Me.txtCharged.Left = 2.9375!
        Me.txtCharged.Name = "txtCharged"
        Me.txtCharged.OutputFormat = resources.GetString("txtCharged.OutputFormat")
        Me.txtCharged.Style = "ddo-char-set: 0; text-align: right; font-size: 8.25pt; font-family: Tahoma"
        Me.txtCharged.Text = Nothing
        Me.txtCharged.Top = 0!
        Me.txtCharged.Width = 0.6875!
        '
        'txtPaid
        '
        Me.txtPaid.DataField = "TotalPosted"
        Me.txtPaid.Height = 0.1875!
        Me.txtPaid.Left = 5.3125!
        Me.txtPaid.Name = "txtPaid"
        Me.txtPaid.OutputFormat = resources.GetString("txtPaid.OutputFormat")
        Me.txtPaid.Style = "ddo-char-set: 0; text-align: right; font-size: 8.25pt; font-family: Tahoma"
        Me.txtPaid.Text = Nothing
        Me.txtPaid.Top = 0!
        Me.txtPaid.Width = 0.6875!
        '
        'txtBalance
        '
        Me.txtBalance.Height = 0.1875!
        Me.txtBalance.Left = 6.5!
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.OutputFormat = resources.GetString("txtBalance.OutputFormat")
        Me.txtBalance.Style = "ddo-char-set: 0; text-align: right; font-size: 8.25pt; font-family: Tahoma"
        Me.txtBalance.Text = Nothing
        Me.txtBalance.Top = 0!
        Me.txtBalance.Width = 0.9375!
        '
        'txtDebited
        '
        Me.txtDebited.DataField = "TotalDebited"
        Me.txtDebited.Height = 0.1875!
        Me.txtDebited.Left = 4.0625!
        Me.txtDebited.Name = "txtDebited"
        Me.txtDebited.OutputFormat = resources.GetString("txtDebited.OutputFormat")
        Me.txtDebited.Style = "ddo-char-set: 0; text-align: right; font-size: 8.25pt; font-family: Tahoma"
        Me.txtDebited.Text = Nothing
        Me.txtDebited.Top = 0!
        Me.txtDebited.Width = 0.6875!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0!
        Me.Line3.Visible = False
        Me.Line3.Width = 7.5!
        Me.Line3.X1 = 0!
        Me.Line3.X2 = 7.5!
        Me.Line3.Y1 = 0!
        Me.Line3.Y2 = 0!
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Picture, Me.txtPageCount, Me.txtPage, Me.txtPageOf})
        Me.PageFooter1.Height = 0.438!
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
        'txtPageOf
        '
        Me.txtPageOf.Height = 0.2!
        Me.txtPageOf.Left = 5.75!
        Me.txtPageOf.Name = "txtPageOf"
        Me.txtPageOf.Style = "ddo-char-set: 0; text-align: right; font-size: 9.75pt; font-family: Tahoma"
        Me.txtPageOf.Text = Nothing
        Me.txtPageOf.Top = 0.125!
        Me.txtPageOf.Width = 1.6875!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label7, Me.Line4})
        Me.GroupHeader1.Height = 0.25!
        Me.GroupHeader1.Name = "GroupHeader1"
        Me.GroupHeader1.RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.OnPage
        '
        'Label2
        '
        Me.Label2.Height = 0.1875!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.0625!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label2.Text = "Name of Customer"
        Me.Label2.Top = 0.0625!
        Me.Label2.Width = 1.5625!
        '
        'Label3
        '
        Me.Label3.Height = 0.1875!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 2.9375!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 8.25pt; font-fa" & _
            "mily: Tahoma"
        Me.Label3.Text = "Charged"
        Me.Label3.Top = 0.0625!
        Me.Label3.Width = 0.6875!
        '
        'Label4
        '
        Me.Label4.Height = 0.1875!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 4.875!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 8.25pt; font-fa" & _
            "mily: Tahoma"
        Me.Label4.Text = "Posted"
        Me.Label4.Top = 0.0625!
        Me.Label4.Width = 1.125!
        '
        'Label5
        '
        Me.Label5.Height = 0.1875!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 6.3125!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 8.25pt; font-fa" & _
            "mily: Tahoma"
        Me.Label5.Text = "Change"
        Me.Label5.Top = 0.0625!
        Me.Label5.Width = 1.125!
        '
        'Label7
        '
        Me.Label7.Height = 0.1875!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 4.1875!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 8.25pt; font-fa" & _
            "mily: Tahoma"
        Me.Label7.Text = "Debited"
        Me.Label7.Top = 0.0625!
        Me.Label7.Width = 0.5625!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 0!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.25!
        Me.Line4.Width = 7.5!
        Me.Line4.X1 = 0!
        Me.Line4.X2 = 7.5!
        Me.Line4.Y1 = 0.25!
        Me.Line4.Y2 = 0.25!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label6, Me.txtTotalCharges, Me.txtTotalPaid, Me.txtTotalBalance, Me.txtTotalDebits, Me.Line1, Me.Line5})
        Me.GroupFooter1.Height = 0.2291667!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'Label6
        '
        Me.Label6.Height = 0.1875!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label6.Text = "Totals:"
        Me.Label6.Top = 0!
        Me.Label6.Width = 0.8125!
        '
        'txtTotalCharges
        '
        Me.txtTotalCharges.DataField = "charged"
        Me.txtTotalCharges.Height = 0.1875!
        Me.txtTotalCharges.Left = 2.74!
        Me.txtTotalCharges.Name = "txtTotalCharges"
        Me.txtTotalCharges.OutputFormat = resources.GetString("txtTotalCharges.OutputFormat")
        Me.txtTotalCharges.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 8.25pt; font-fa" & _
            "mily: Tahoma"
        Me.txtTotalCharges.SummaryGroup = "GroupHeader1"
        Me.txtTotalCharges.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.Group
        Me.txtTotalCharges.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtTotalCharges.Text = Nothing
        Me.txtTotalCharges.Top = 0!
        Me.txtTotalCharges.Width = 0.8849998!
        '
        'txtTotalPaid
        '
        Me.txtTotalPaid.DataField = "TotalPosted"
        Me.txtTotalPaid.Height = 0.1875!
        Me.txtTotalPaid.Left = 5.062!
        Me.txtTotalPaid.Name = "txtTotalPaid"
        Me.txtTotalPaid.OutputFormat = resources.GetString("txtTotalPaid.OutputFormat")
        Me.txtTotalPaid.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 8.25pt; font-fa" & _
            "mily: Tahoma"
        Me.txtTotalPaid.SummaryGroup = "GroupHeader1"
        Me.txtTotalPaid.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.Group
        Me.txtTotalPaid.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtTotalPaid.Text = Nothing
        Me.txtTotalPaid.Top = 0!
        Me.txtTotalPaid.Width = 0.9379997!
        '
        'txtTotalBalance
        '
        Me.txtTotalBalance.Height = 0.1875!
        Me.txtTotalBalance.Left = 6.312!
        Me.txtTotalBalance.Name = "txtTotalBalance"
        Me.txtTotalBalance.OutputFormat = resources.GetString("txtTotalBalance.OutputFormat")
        Me.txtTotalBalance.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 8.25pt; font-fa" & _
            "mily: Tahoma"
        Me.txtTotalBalance.Text = Nothing
        Me.txtTotalBalance.Top = 0!
        Me.txtTotalBalance.Width = 1.1255!
        '
        'txtTotalDebits
        '
        Me.txtTotalDebits.DataField = "TotalDebited"
        Me.txtTotalDebits.Height = 0.1875!
        Me.txtTotalDebits.Left = 3.875!
        Me.txtTotalDebits.Name = "txtTotalDebits"
        Me.txtTotalDebits.OutputFormat = resources.GetString("txtTotalDebits.OutputFormat")
        Me.txtTotalDebits.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 8.25pt; font-fa" & _
            "mily: Tahoma"
        Me.txtTotalDebits.SummaryGroup = "GroupHeader1"
        Me.txtTotalDebits.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.Group
        Me.txtTotalDebits.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtTotalDebits.Text = Nothing
        Me.txtTotalDebits.Top = 0!
        Me.txtTotalDebits.Width = 0.8749998!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0!
        Me.Line1.Width = 7.5!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 7.5!
        Me.Line1.Y1 = 0!
        Me.Line1.Y2 = 0!
        '
        'Line5
        '
        Me.Line5.Height = 0!
        Me.Line5.Left = 0!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0!
        Me.Line5.Width = 7.5!
        Me.Line5.X1 = 0!
        Me.Line5.X2 = 7.5!
        Me.Line5.Y1 = 0!
        Me.Line5.Y2 = 0!
        '
        'rptReceiptCharges
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size:" & _
                    " 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                    "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCharged, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDebited, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalCharges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalDebits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Picture As DataDynamics.ActiveReports.Picture
    Private WithEvents txtPageCount As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPage As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPageOf As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblCountyName As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCriteria As DataDynamics.ActiveReports.Label
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents lblDate As DataDynamics.ActiveReports.Label
    Friend WithEvents Line2 As DataDynamics.ActiveReports.Line
    Friend WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label4 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label5 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustomerName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCharged As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPaid As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBalance As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtTotalCharges As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label6 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtTotalPaid As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTotalBalance As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDebited As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label7 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtTotalDebits As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line3 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line4 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line5 As DataDynamics.ActiveReports.Line
End Class
End Namespace
