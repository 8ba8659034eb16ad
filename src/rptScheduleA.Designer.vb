Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rptScheduleA
    Inherits DataDynamics.ActiveReports.ActiveReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptScheduleA))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.txtCounty = New DataDynamics.ActiveReports.TextBox
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.txtMonth = New DataDynamics.ActiveReports.TextBox
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.txtYear = New DataDynamics.ActiveReports.TextBox
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Line4 = New DataDynamics.ActiveReports.Line
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Line6 = New DataDynamics.ActiveReports.Line
        Me.Line5 = New DataDynamics.ActiveReports.Line
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.Label12 = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Line7 = New DataDynamics.ActiveReports.Line
        Me.txtPageCount = New DataDynamics.ActiveReports.TextBox
        Me.txtPage = New DataDynamics.ActiveReports.TextBox
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.txtRecDate = New DataDynamics.ActiveReports.TextBox
        Me.txtDocNumber = New DataDynamics.ActiveReports.TextBox
        Me.txtGrantee = New DataDynamics.ActiveReports.TextBox
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.txtLegal4 = New DataDynamics.ActiveReports.TextBox
        Me.txtLegal3 = New DataDynamics.ActiveReports.TextBox
        Me.txtLegal2 = New DataDynamics.ActiveReports.TextBox
        Me.txtLegal1 = New DataDynamics.ActiveReports.TextBox
        Me.txtDocID = New DataDynamics.ActiveReports.TextBox
        Me.Line8 = New DataDynamics.ActiveReports.Line
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCounty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRecDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrantee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLegal4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLegal3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLegal2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLegal1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label5, Me.Line1, Me.txtCounty, Me.Label6, Me.Line2, Me.txtMonth, Me.Label7, Me.Line3, Me.txtYear, Me.Label8, Me.Line4, Me.Label4, Me.Label3, Me.Label2, Me.Line6, Me.Line5, Me.Label9, Me.Label12, Me.Label1, Me.Line7, Me.txtPageCount, Me.txtPage, Me.Label10, Me.Label11})
        Me.PageHeader1.Height = 1.770833!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Label5
        '
        Me.Label5.Height = 0.1875!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.0625!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt; font-family: Times New Roman;" & _
            " vertical-align: bottom"
        Me.Label5.Text = "County of"
        Me.Label5.Top = 1.1875!
        Me.Label5.Width = 0.5625!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.75!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 1.375!
        Me.Line1.Width = 2.125!
        Me.Line1.X1 = 0.75!
        Me.Line1.X2 = 2.875!
        Me.Line1.Y1 = 1.375!
        Me.Line1.Y2 = 1.375!
        '
        'txtCounty
        '
        Me.txtCounty.CanGrow = False
        Me.txtCounty.Height = 0.1875!
        Me.txtCounty.Left = 0.75!
        Me.txtCounty.Name = "txtCounty"
        Me.txtCounty.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt; font-family: Times New Roman;" & _
            " white-space: nowrap; vertical-align: bottom"
        Me.txtCounty.Text = Nothing
        Me.txtCounty.Top = 1.1875!
        Me.txtCounty.Width = 2.125!
        '
        'Label6
        '
        Me.Label6.Height = 0.1875!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 2.9375!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt; font-family: Times New Roman;" & _
            " vertical-align: bottom"
        Me.Label6.Text = "For the month of"
        Me.Label6.Top = 1.1875!
        Me.Label6.Width = 1.0!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 3.9375!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.375!
        Me.Line2.Width = 1.1875!
        Me.Line2.X1 = 3.9375!
        Me.Line2.X2 = 5.125!
        Me.Line2.Y1 = 1.375!
        Me.Line2.Y2 = 1.375!
        '
        'txtMonth
        '
        Me.txtMonth.DataField = "recorddatetime"
        Me.txtMonth.Height = 0.1875!
        Me.txtMonth.Left = 4.0!
        Me.txtMonth.Name = "txtMonth"
        Me.txtMonth.OutputFormat = resources.GetString("txtMonth.OutputFormat")
        Me.txtMonth.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 9pt; font-famil" & _
            "y: Times New Roman; vertical-align: bottom"
        Me.txtMonth.Text = Nothing
        Me.txtMonth.Top = 1.1875!
        Me.txtMonth.Width = 1.125!
        '
        'Label7
        '
        Me.Label7.Height = 0.1875!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 5.1875!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt; font-family: Times New Roman;" & _
            " vertical-align: bottom"
        Me.Label7.Text = ",  20"
        Me.Label7.Top = 1.1875!
        Me.Label7.Width = 0.3125!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 5.4375!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.375!
        Me.Line3.Width = 0.3125!
        Me.Line3.X1 = 5.4375!
        Me.Line3.X2 = 5.75!
        Me.Line3.Y1 = 1.375!
        Me.Line3.Y2 = 1.375!
        '
        'txtYear
        '
        Me.txtYear.DataField = "recorddatetime"
        Me.txtYear.Height = 0.1875!
        Me.txtYear.Left = 5.4375!
        Me.txtYear.Name = "txtYear"
        Me.txtYear.OutputFormat = resources.GetString("txtYear.OutputFormat")
        Me.txtYear.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt; font-family: Times New Roman;" & _
            " vertical-align: bottom"
        Me.txtYear.Text = Nothing
        Me.txtYear.Top = 1.1875!
        Me.txtYear.Width = 0.25!
        '
        'Label8
        '
        Me.Label8.Height = 0.1875!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 6.0!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt; font-family: Times New Roman;" & _
            " vertical-align: bottom"
        Me.Label8.Text = "Page"
        Me.Label8.Top = 1.1875!
        Me.Label8.Width = 0.3125!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 6.3125!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 1.375!
        Me.Line4.Width = 0.25!
        Me.Line4.X1 = 6.3125!
        Me.Line4.X2 = 6.5625!
        Me.Line4.Y1 = 1.375!
        Me.Line4.Y2 = 1.375!
        '
        'Label4
        '
        Me.Label4.Height = 0.1875!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 1.0!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 9.75pt"
        Me.Label4.Text = "Reports of Full Consideration Filed with the State Board of Equalization"
        Me.Label4.Top = 0.75!
        Me.Label4.Width = 5.5!
        '
        'Label3
        '
        Me.Label3.Height = 0.1875!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 1.0!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 11.25pt"
        Me.Label3.Text = "Report Of The County Recorder - Schedule A"
        Me.Label3.Top = 0.5!
        Me.Label3.Width = 5.5!
        '
        'Label2
        '
        Me.Label2.Height = 0.1875!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 1.0!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 11.25pt"
        Me.Label2.Text = "State Board of Equalization"
        Me.Label2.Top = 0.25!
        Me.Label2.Width = 5.5!
        '
        'Line6
        '
        Me.Line6.Height = 0.0!
        Me.Line6.Left = 0.0625!
        Me.Line6.LineWeight = 4.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 1.75!
        Me.Line6.Width = 7.375!
        Me.Line6.X1 = 0.0625!
        Me.Line6.X2 = 7.4375!
        Me.Line6.Y1 = 1.75!
        Me.Line6.Y2 = 1.75!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 0.0625!
        Me.Line5.LineWeight = 4.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 1.4375!
        Me.Line5.Width = 7.375!
        Me.Line5.X1 = 0.0625!
        Me.Line5.X2 = 7.4375!
        Me.Line5.Y1 = 1.4375!
        Me.Line5.Y2 = 1.4375!
        '
        'Label9
        '
        Me.Label9.Height = 0.1875!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 0.0625!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "ddo-char-set: 0; text-align: left; font-weight: bold; font-size: 8.25pt; font-fam" & _
            "ily: Times New Roman"
        Me.Label9.Text = "Date of Transaction"
        Me.Label9.Top = 1.5!
        Me.Label9.Width = 1.1245!
        '
        'Label12
        '
        Me.Label12.Height = 0.1875!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 3.187!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "ddo-char-set: 0; text-align: left; font-weight: bold; font-size: 8.25pt; font-fam" & _
            "ily: Times New Roman"
        Me.Label12.Text = "Doc #"
        Me.Label12.Top = 1.5!
        Me.Label12.Width = 0.375!
        '
        'Label1
        '
        Me.Label1.Height = 0.1875!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 6.6875!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt; font-family: Times New Roman;" & _
            " vertical-align: bottom"
        Me.Label1.Text = "of"
        Me.Label1.Top = 1.1875!
        Me.Label1.Width = 0.1875!
        '
        'Line7
        '
        Me.Line7.Height = 0.0!
        Me.Line7.Left = 6.875!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 1.375!
        Me.Line7.Width = 0.3125!
        Me.Line7.X1 = 6.875!
        Me.Line7.X2 = 7.1875!
        Me.Line7.Y1 = 1.375!
        Me.Line7.Y2 = 1.375!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.1875!
        Me.txtPageCount.Left = 6.875!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt; font-family: Times New Roman"
        Me.txtPageCount.SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Top = 1.1875!
        Me.txtPageCount.Width = 0.3125!
        '
        'txtPage
        '
        Me.txtPage.Height = 0.1875!
        Me.txtPage.Left = 6.3125!
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Style = "ddo-char-set: 0; text-align: left; font-weight: bold; font-size: 9pt; font-family" & _
            ": Times New Roman; vertical-align: bottom"
        Me.txtPage.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
        Me.txtPage.SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        Me.txtPage.Text = Nothing
        Me.txtPage.Top = 1.1875!
        Me.txtPage.Width = 0.25!
        '
        'Label10
        '
        Me.Label10.Height = 0.1875!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 1.187!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "ddo-char-set: 0; text-align: left; font-weight: bold; font-size: 8.25pt; font-fam" & _
            "ily: Times New Roman"
        Me.Label10.Text = "Grantee's Name and Address"
        Me.Label10.Top = 1.5!
        Me.Label10.Width = 1.6875!
        '
        'Label11
        '
        Me.Label11.Height = 0.1875!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 3.75!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Times New Roman"
        Me.Label11.Text = "Legal Description"
        Me.Label11.Top = 1.5!
        Me.Label11.Width = 1.0!
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtRecDate, Me.txtDocNumber, Me.txtGrantee, Me.TextBox1, Me.txtLegal4, Me.txtLegal3, Me.txtLegal2, Me.txtLegal1, Me.txtDocID, Me.Line8, Me.TextBox2})
        Me.Detail1.Height = 0.6041667!
        Me.Detail1.KeepTogether = True
        Me.Detail1.Name = "Detail1"
        '
        'txtRecDate
        '
        Me.txtRecDate.DataField = "DocumentDate"
        Me.txtRecDate.Height = 0.1875!
        Me.txtRecDate.Left = 0.0625!
        Me.txtRecDate.Name = "txtRecDate"
        Me.txtRecDate.OutputFormat = resources.GetString("txtRecDate.OutputFormat")
        Me.txtRecDate.Style = "ddo-char-set: 0; font-weight: normal; font-size: 8.25pt; font-family: Times New Ro" & _
            "man"
        Me.txtRecDate.Text = Nothing
        Me.txtRecDate.Top = 0.0!
        Me.txtRecDate.Width = 0.9375!
        '
        'txtDocNumber
        '
        Me.txtDocNumber.DataField = "DocNumber"
        Me.txtDocNumber.Height = 0.1875!
        Me.txtDocNumber.Left = 3.187!
        Me.txtDocNumber.Name = "txtDocNumber"
        Me.txtDocNumber.Style = "ddo-char-set: 0; text-align: justify; font-weight: normal; font-size: 8.25pt; fon" & _
            "t-family: Times New Roman"
        Me.txtDocNumber.Text = Nothing
        Me.txtDocNumber.Top = 0.0!
        Me.txtDocNumber.Width = 0.5625!
        '
        'txtGrantee
        '
        Me.txtGrantee.DataField = "Grantee"
        Me.txtGrantee.Height = 0.1875!
        Me.txtGrantee.Left = 1.187!
        Me.txtGrantee.Name = "txtGrantee"
        Me.txtGrantee.Style = "ddo-char-set: 0; font-weight: normal; font-size: 8.25pt; font-family: Times New Ro" & _
            "man; white-space: nowrap"
        Me.txtGrantee.Text = Nothing
        Me.txtGrantee.Top = 0.0!
        Me.txtGrantee.Width = 2.0!
        '
        'TextBox1
        '
        Me.TextBox1.CanShrink = True
        Me.TextBox1.DataField = "GranteeInfo"
        Me.TextBox1.Height = 0.375!
        Me.TextBox1.Left = 1.187!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "ddo-char-set: 0; font-weight: normal; font-size: 8.25pt; font-family: Times New Ro" & _
            "man"
        Me.TextBox1.Text = Nothing
        Me.TextBox1.Top = 0.125!
        Me.TextBox1.Width = 2.0!
        '
        'txtLegal4
        '
        Me.txtLegal4.CanGrow = False
        Me.txtLegal4.DataField = "AttachLegal"
        Me.txtLegal4.Height = 0.125!
        Me.txtLegal4.Left = 3.75!
        Me.txtLegal4.Name = "txtLegal4"
        Me.txtLegal4.Style = "ddo-char-set: 0; font-weight: normal; font-size: 8.25pt; font-family: Times New Ro" & _
            "man; white-space: nowrap"
        Me.txtLegal4.Text = Nothing
        Me.txtLegal4.Top = 0.375!
        Me.txtLegal4.Width = 3.6875!
        '
        'txtLegal3
        '
        Me.txtLegal3.CanGrow = False
        Me.txtLegal3.DataField = "LegalDesc3"
        Me.txtLegal3.Height = 0.125!
        Me.txtLegal3.Left = 3.75!
        Me.txtLegal3.Name = "txtLegal3"
        Me.txtLegal3.Style = "ddo-char-set: 0; font-weight: normal; font-size: 8.25pt; font-family: Times New Ro" & _
            "man; white-space: nowrap"
        Me.txtLegal3.Text = Nothing
        Me.txtLegal3.Top = 0.25!
        Me.txtLegal3.Width = 3.6875!
        '
        'txtLegal2
        '
        Me.txtLegal2.CanGrow = False
        Me.txtLegal2.DataField = "LegalDesc2"
        Me.txtLegal2.Height = 0.125!
        Me.txtLegal2.Left = 3.75!
        Me.txtLegal2.Name = "txtLegal2"
        Me.txtLegal2.Style = "ddo-char-set: 0; font-weight: normal; font-size: 8.25pt; font-family: Times New Ro" & _
            "man; white-space: nowrap"
        Me.txtLegal2.Text = Nothing
        Me.txtLegal2.Top = 0.125!
        Me.txtLegal2.Width = 3.6875!
        '
        'txtLegal1
        '
        Me.txtLegal1.CanGrow = False
        Me.txtLegal1.DataField = "LegalDesc1"
        Me.txtLegal1.Height = 0.125!
        Me.txtLegal1.Left = 3.75!
        Me.txtLegal1.Name = "txtLegal1"
        Me.txtLegal1.Style = "ddo-char-set: 0; font-weight: normal; font-size: 8.25pt; font-family: Times New Ro" & _
            "man; white-space: nowrap"
        Me.txtLegal1.Text = Nothing
        Me.txtLegal1.Top = 0.0!
        Me.txtLegal1.Width = 3.6875!
        '
        'txtDocID
        '
        Me.txtDocID.DataField = "DocID"
        Me.txtDocID.Height = 0.1875!
        Me.txtDocID.Left = 0.3125!
        Me.txtDocID.Name = "txtDocID"
        Me.txtDocID.Text = Nothing
        Me.txtDocID.Top = 0.25!
        Me.txtDocID.Visible = False
        Me.txtDocID.Width = 0.5625!
        '
        'Line8
        '
        Me.Line8.Height = 0.0!
        Me.Line8.Left = 0.0625!
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 0.5625!
        Me.Line8.Width = 7.375!
        Me.Line8.X1 = 0.0625!
        Me.Line8.X2 = 7.4375!
        Me.Line8.Y1 = 0.5625!
        Me.Line8.Y2 = 0.5625!
        '
        'TextBox2
        '
        Me.TextBox2.DataField = "Continued"
        Me.TextBox2.Height = 0.1875!
        Me.TextBox2.Left = 3.187!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "ddo-char-set: 0; text-align: center; font-size: 6.75pt; font-family: Times New Rom" & _
            "an"
        Me.TextBox2.Text = Nothing
        Me.TextBox2.Top = 0.187!
        Me.TextBox2.Width = 0.5!
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.0!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'ActiveReport1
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
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font" & _
                    "-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                    "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCounty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRecDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrantee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLegal4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLegal3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLegal2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLegal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents txtRecDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label5 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtCounty As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label6 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line2 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtMonth As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label7 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line3 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtYear As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label8 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line4 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtPage As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label4 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line6 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line5 As DataDynamics.ActiveReports.Line
    Friend WithEvents Label9 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label12 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtDocNumber As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPageCount As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line7 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtGrantee As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label10 As DataDynamics.ActiveReports.Label
    Friend WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label11 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtLegal4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtLegal3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtLegal2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtLegal1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDocID As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line8 As DataDynamics.ActiveReports.Line
    Friend WithEvents TextBox2 As DataDynamics.ActiveReports.TextBox

End Class
End Namespace
