Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Namespace BrateNo
''' <summary>
''' A fixed one-page certificate layout. The page header holds the title and the county, month and
''' year blanks. The detail section holds the certification text, the count blanks and the signature
''' lines. At run time ReportStart fills all eight txt-prefixed boxes and rewrites the Label3 and
''' Label5 wording. Every other control keeps the text and position set in InitializeComponent,
''' measured in inches.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class rptCountyRecorderCertificate
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Container released by Dispose. It is checked for Nothing there, so Dispose also works when
    ''' nothing was added to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The components are released only when disposing is True. The base call runs in both cases,
    ''' so the report's own resources are freed either way.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    ''' <summary>
    ''' The detail section is 7.75 in tall. With the 1.822917 in header and the 0.6 in and 0.8 in
    ''' margins, the total is about 10.97 in, just inside the 11 in paper height. Growing any
    ''' section can push the form onto a second page.
    ''' </summary>
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    ''' <summary>
    ''' The footer has zero height, so it takes no space on the page.
    ''' </summary>
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptCountyRecorderCertificate))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.Line4 = New DataDynamics.ActiveReports.Line
        Me.txtCounty = New DataDynamics.ActiveReports.TextBox
        Me.txtMonth = New DataDynamics.ActiveReports.TextBox
        Me.txtYear = New DataDynamics.ActiveReports.TextBox
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.Label12 = New DataDynamics.ActiveReports.Label
        Me.Label13 = New DataDynamics.ActiveReports.Label
        Me.Label14 = New DataDynamics.ActiveReports.Label
        Me.Label15 = New DataDynamics.ActiveReports.Label
        Me.Label16 = New DataDynamics.ActiveReports.Label
        Me.Label17 = New DataDynamics.ActiveReports.Label
        Me.Label18 = New DataDynamics.ActiveReports.Label
        Me.Label19 = New DataDynamics.ActiveReports.Label
        Me.Label20 = New DataDynamics.ActiveReports.Label
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.Label21 = New DataDynamics.ActiveReports.Label
        Me.Label22 = New DataDynamics.ActiveReports.Label
        Me.Label23 = New DataDynamics.ActiveReports.Label
        Me.Label24 = New DataDynamics.ActiveReports.Label
        Me.Label25 = New DataDynamics.ActiveReports.Label
        Me.Shape1 = New DataDynamics.ActiveReports.Shape
        Me.Label26 = New DataDynamics.ActiveReports.Label
        Me.Label27 = New DataDynamics.ActiveReports.Label
        Me.Label28 = New DataDynamics.ActiveReports.Label
        Me.Label29 = New DataDynamics.ActiveReports.Label
        Me.Label30 = New DataDynamics.ActiveReports.Label
        Me.Label31 = New DataDynamics.ActiveReports.Label
        Me.Line5 = New DataDynamics.ActiveReports.Line
        Me.Line6 = New DataDynamics.ActiveReports.Line
        Me.Line7 = New DataDynamics.ActiveReports.Line
        Me.Line8 = New DataDynamics.ActiveReports.Line
        Me.Line9 = New DataDynamics.ActiveReports.Line
        Me.Line10 = New DataDynamics.ActiveReports.Line
        Me.Line11 = New DataDynamics.ActiveReports.Line
        Me.Line12 = New DataDynamics.ActiveReports.Line
        Me.Line13 = New DataDynamics.ActiveReports.Line
        Me.Line14 = New DataDynamics.ActiveReports.Line
        Me.Line15 = New DataDynamics.ActiveReports.Line
        Me.Line16 = New DataDynamics.ActiveReports.Line
        Me.Line17 = New DataDynamics.ActiveReports.Line
        Me.Line18 = New DataDynamics.ActiveReports.Line
        Me.txtClerk = New DataDynamics.ActiveReports.TextBox
        Me.txtExempt = New DataDynamics.ActiveReports.TextBox
        Me.txtFull = New DataDynamics.ActiveReports.TextBox
        Me.txtScheduleA = New DataDynamics.ActiveReports.TextBox
        Me.txtScheduleBx = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCounty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClerk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExempt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFull, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtScheduleA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtScheduleBx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.Line2, Me.Line3, Me.Line4, Me.txtCounty, Me.txtMonth, Me.txtYear})
        Me.PageHeader1.Height = 1.822917!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Label1
        '
        Me.Label1.Height = 0.1875!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 1.5!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 11.25pt"
        Me.Label1.Text = "State of North Dakota"
        Me.Label1.Top = 0.0!
        Me.Label1.Width = 3.5!
        '
        'Label2
        '
        Me.Label2.Height = 0.1875!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 1.5!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 11.25pt"
        Me.Label2.Text = "State Board Of Equalization"
        Me.Label2.Top = 0.3125!
        Me.Label2.Width = 3.5!
        '
        'Label3
        '
        Me.Label3.Height = 0.1875!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 1.5!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 11.25pt"
        Me.Label3.Text = "Monthly Report Of The County Recorder"
        Me.Label3.Top = 0.625!
        Me.Label3.Width = 3.5!
        '
        'Label4
        '
        Me.Label4.Height = 0.1875!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.5625!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Times New Roman"
        Me.Label4.Text = "Of the County of"
        Me.Label4.Top = 1.1875!
        Me.Label4.Width = 1.0!
        '
        'Label5
        '
        Me.Label5.Height = 0.1875!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 2.9375!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Times New Roman"
        Me.Label5.Text = "for the Month of"
        Me.Label5.Top = 1.1875!
        Me.Label5.Width = 0.9375!
        '
        'Label6
        '
        Me.Label6.Height = 0.1875!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 5.125!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Times New Roman"
        Me.Label6.Text = ", 20"
        Me.Label6.Top = 1.1875!
        Me.Label6.Width = 0.25!
        '
        'Label7
        '
        Me.Label7.Height = 0.1875!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 0.0625!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Times New Roman"
        Me.Label7.Text = "containing a report of statements of full consideration for deeds as required by " & _
            "North Dakota Century Code "
        Me.Label7.Top = 1.375!
        Me.Label7.Width = 6.375!
        '
        'Label8
        '
        Me.Label8.Height = 0.1875!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.0625!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Times New Roman"
        Me.Label8.Text = " § 11-18-02.2(3)."
        Me.Label8.Top = 1.5625!
        Me.Label8.Width = 1.75!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 1.5625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.375!
        Me.Line2.Width = 1.25!
        Me.Line2.X1 = 1.5625!
        Me.Line2.X2 = 2.8125!
        Me.Line2.Y1 = 1.375!
        Me.Line2.Y2 = 1.375!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 3.9375!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.375!
        Me.Line3.Width = 1.125!
        Me.Line3.X1 = 3.9375!
        Me.Line3.X2 = 5.0625!
        Me.Line3.Y1 = 1.375!
        Me.Line3.Y2 = 1.375!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 5.375!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 1.375!
        Me.Line4.Width = 0.4375!
        Me.Line4.X1 = 5.375!
        Me.Line4.X2 = 5.8125!
        Me.Line4.Y1 = 1.375!
        Me.Line4.Y2 = 1.375!
        '
        'txtCounty
        '
        Me.txtCounty.Height = 0.1875!
        Me.txtCounty.Left = 1.5625!
        Me.txtCounty.Name = "txtCounty"
        Me.txtCounty.Style = "ddo-char-set: 0; text-align: center; font-size: 9.75pt; font-family: Times New Ro" & _
            "man"
        Me.txtCounty.Text = Nothing
        Me.txtCounty.Top = 1.1875!
        Me.txtCounty.Width = 1.25!
        '
        'txtMonth
        '
        Me.txtMonth.Height = 0.1875!
        Me.txtMonth.Left = 4.135!
        Me.txtMonth.Name = "txtMonth"
        Me.txtMonth.OutputFormat = resources.GetString("txtMonth.OutputFormat")
        Me.txtMonth.Style = "ddo-char-set: 0; text-align: center; font-size: 9.75pt; font-family: Times New Ro" & _
            "man"
        Me.txtMonth.Text = Nothing
        Me.txtMonth.Top = 1.187!
        Me.txtMonth.Width = 0.9274998!
        '
        'txtYear
        '
        Me.txtYear.Height = 0.1875!
        Me.txtYear.Left = 5.375!
        Me.txtYear.Name = "txtYear"
        Me.txtYear.OutputFormat = resources.GetString("txtYear.OutputFormat")
        Me.txtYear.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Times New Roman"
        Me.txtYear.Text = Nothing
        Me.txtYear.Top = 1.1875!
        Me.txtYear.Width = 0.3125!
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label9, Me.Label10, Me.Line1, Me.Label11, Me.Label12, Me.Label13, Me.Label14, Me.Label15, Me.Label16, Me.Label17, Me.Label18, Me.Label19, Me.Label20, Me.TextBox1, Me.Label21, Me.Label22, Me.Label23, Me.Label24, Me.Label25, Me.Shape1, Me.Label26, Me.Label27, Me.Label28, Me.Label29, Me.Label30, Me.Label31, Me.Line5, Me.Line6, Me.Line7, Me.Line8, Me.Line9, Me.Line10, Me.Line11, Me.Line12, Me.Line13, Me.Line14, Me.Line15, Me.Line16, Me.Line17, Me.Line18, Me.txtClerk, Me.txtExempt, Me.txtFull, Me.txtScheduleA, Me.txtScheduleBx})
        Me.Detail1.Height = 7.75!
        Me.Detail1.Name = "Detail1"
        '
        'Label9
        '
        Me.Label9.Height = 0.1875!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 2.0!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 11.25pt; font" & _
            "-family: Times New Roman"
        Me.Label9.Text = "County Recorders’ Certificate "
        Me.Label9.Top = 0.0!
        Me.Label9.Width = 2.375!
        '
        'Label10
        '
        Me.Label10.Height = 0.1875!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 0.375!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Times New Roman"
        Me.Label10.Text = "I,"
        Me.Label10.Top = 0.4!
        Me.Label10.Width = 0.125!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.5625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.5625!
        Me.Line1.Width = 1.875!
        Me.Line1.X1 = 0.5625!
        Me.Line1.X2 = 2.4375!
        Me.Line1.Y1 = 0.5625!
        Me.Line1.Y2 = 0.5625!
        '
        'Label11
        '
        Me.Label11.Height = 0.1875!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 2.4375!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Times New Roman"
        Me.Label11.Text = ", Recorder of said county, certify that this report of the number of"
        Me.Label11.Top = 0.375!
        Me.Label11.Width = 3.875!
        '
        'Label12
        '
        Me.Label12.Height = 0.375!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 0.125!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Times New Roman"
        Me.Label12.Text = "schedules Bx, number of exempt deeds, and attachments is complete and accurate to " & _
            "the best of my knowledge and belief as required by North Dakota Century Code § 1" & _
            "1-18-02.2(3). "
        Me.Label12.Top = 0.5625!
        Me.Label12.Width = 6.1875!
        '
        'Label13
        '
        Me.Label13.Height = 0.1875!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 1.0625!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Times New Roman"
        Me.Label13.Text = "Number of deeds claimed by the grantee to be exempted from reporting full consider" & _
            "ation. "
        Me.Label13.Top = 1.125!
        Me.Label13.Width = 5.125!
        '
        'Label14
        '
        Me.Label14.Height = 0.3125!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 1.0625!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Times New Roman"
        Me.Label14.Text = "Number of attached Statements of Real Estate Full Consideration filed with the co" & _
            "unty recorder. "
        Me.Label14.Top = 1.4375!
        Me.Label14.Width = 5.125!
        '
        'Label15
        '
        Me.Label15.Height = 0.3125!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 1.0625!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Times New Roman"
        Me.Label15.Text = "Number of transactions listed on the Schedule A report (list of deeds where the g" & _
            "rantee stated the report of full consideration has been filed with the State Boa" & _
            "rd of Equalization). "
        Me.Label15.Top = 2.0!
        Me.Label15.Width = 5.125!
        '
        'Label16
        '
        Me.Label16.Height = 0.5!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 1.0625!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Times New Roman"
        Me.Label16.Text = resources.GetString("Label16.Text")
        Me.Label16.Top = 2.5!
        Me.Label16.Width = 5.125!
        '
        'Label17
        '
        Me.Label17.Height = 0.1875!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 1.0625!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "ddo-char-set: 0; text-align: center; font-size: 8.25pt; font-family: Times New Ro" & _
            "man"
        Me.Label17.Text = "County Recorder "
        Me.Label17.Top = 3.3125!
        Me.Label17.Width = 2.9375!
        '
        'Label18
        '
        Me.Label18.Height = 0.1875!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 4.5!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "ddo-char-set: 0; text-align: center; font-size: 8.25pt; font-family: Times New Ro" & _
            "man"
        Me.Label18.Text = "Date "
        Me.Label18.Top = 3.3125!
        Me.Label18.Width = 1.0625!
        '
        'Label19
        '
        Me.Label19.Height = 0.1875!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 1.3125!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Times New Roman"
        Me.Label19.Text = "Accepted by:"
        Me.Label19.Top = 3.625!
        Me.Label19.Width = 0.8125!
        '
        'Label20
        '
        Me.Label20.Height = 0.1875!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 2.75!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "ddo-char-set: 0; text-align: center; font-size: 8.25pt; font-family: Times New Ro" & _
            "man"
        Me.Label20.Text = "Director of Tax Equalization "
        Me.Label20.Top = 3.8125!
        Me.Label20.Width = 1.5!
        '
        'TextBox1
        '
        Me.TextBox1.Height = 0.1875!
        Me.TextBox1.Left = 4.9375!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "ddo-char-set: 0; text-align: center; font-size: 8.25pt; font-family: Times New Ro" & _
            "man"
        Me.TextBox1.Text = "Date "
        Me.TextBox1.Top = 3.8125!
        Me.TextBox1.Width = 0.75!
        '
        'Label21
        '
        Me.Label21.Height = 0.1875!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 1.0625!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Times New Roman"
        Me.Label21.Text = "Number of Schedule Bx retained by the Director of Tax Equalization. "
        Me.Label21.Top = 4.1875!
        Me.Label21.Width = 4.0!
        '
        'Label22
        '
        Me.Label22.Height = 0.1875!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 1.0625!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Times New Roman"
        Me.Label22.Text = "Number of Schedule Bx transmitted to the Class I City Assessor. "
        Me.Label22.Top = 4.5!
        Me.Label22.Width = 4.0!
        '
        'Label23
        '
        Me.Label23.Height = 0.1875!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 1.3125!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Times New Roman"
        Me.Label23.Text = "Accepted by:"
        Me.Label23.Top = 4.8125!
        Me.Label23.Width = 0.8125!
        '
        'Label24
        '
        Me.Label24.Height = 0.1875!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 2.25!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "ddo-char-set: 0; text-align: center; font-size: 8.25pt; font-family: Times New Ro" & _
            "man"
        Me.Label24.Text = "Class I City Assessor "
        Me.Label24.Top = 5.0!
        Me.Label24.Width = 2.1875!
        '
        'Label25
        '
        Me.Label25.Height = 0.1875!
        Me.Label25.HyperLink = Nothing
        Me.Label25.Left = 4.9375!
        Me.Label25.Name = "Label25"
        Me.Label25.Style = "ddo-char-set: 0; text-align: center; font-size: 8.25pt; font-family: Times New Ro" & _
            "man"
        Me.Label25.Text = "Date "
        Me.Label25.Top = 5.0!
        Me.Label25.Width = 0.75!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.875!
        Me.Shape1.Left = 0.125!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = 9.999999!
        Me.Shape1.Top = 5.625!
        Me.Shape1.Width = 6.1875!
        '
        'Label26
        '
        Me.Label26.Height = 0.1875!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 0.1875!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Times New Roman"
        Me.Label26.Text = "Schedules Bx completed and forwarded to the Tax Commissioner on"
        Me.Label26.Top = 5.625!
        Me.Label26.Width = 5.5!
        '
        'Label27
        '
        Me.Label27.Height = 0.1875!
        Me.Label27.HyperLink = Nothing
        Me.Label27.Left = 0.625!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "ddo-char-set: 0; text-align: center; font-size: 8.25pt; font-family: Times New Ro" & _
            "man"
        Me.Label27.Text = "Date "
        Me.Label27.Top = 6.3125!
        Me.Label27.Width = 1.125!
        '
        'Label28
        '
        Me.Label28.Height = 0.1875!
        Me.Label28.HyperLink = Nothing
        Me.Label28.Left = 3.125!
        Me.Label28.Name = "Label28"
        Me.Label28.Style = "ddo-char-set: 0; text-align: center; font-size: 8.25pt; font-family: Times New Ro" & _
            "man"
        Me.Label28.Text = "Director of Tax Equalization/Class I City Assessor "
        Me.Label28.Top = 6.3125!
        Me.Label28.Width = 2.25!
        '
        'Label29
        '
        Me.Label29.Height = 0.3125!
        Me.Label29.HyperLink = Nothing
        Me.Label29.Left = 0.125!
        Me.Label29.Name = "Label29"
        Me.Label29.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9.75pt; font-family: Times New Rom" & _
            "an"
        Me.Label29.Text = "File this report with the Tax Commissioner as Secretary of the State Board of Equa" & _
            "lization, 600 E. Boulevard Ave., Bismarck, ND 58505-0599."
        Me.Label29.Top = 6.6875!
        Me.Label29.Width = 5.4375!
        '
        'Label30
        '
        Me.Label30.Height = 0.125!
        Me.Label30.HyperLink = Nothing
        Me.Label30.Left = 0.125!
        Me.Label30.Name = "Label30"
        Me.Label30.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Times New Rom" & _
            "an"
        Me.Label30.Text = "Distribution: Original-Tax Commissioner (2) Remains with Sch. Bx (3) Director of " & _
            "Tax Equaliz. (4) County Recorder"
        Me.Label30.Top = 7.1875!
        Me.Label30.Width = 6.375!
        '
        'Label31
        '
        Me.Label31.Height = 0.125!
        Me.Label31.HyperLink = Nothing
        Me.Label31.Left = 0.125!
        Me.Label31.Name = "Label31"
        Me.Label31.Style = "ddo-char-set: 0; font-weight: bold; font-size: 6pt; font-family: Times New Roman"
        Me.Label31.Text = "24895 (Rev. 11/00) "
        Me.Label31.Top = 7.625!
        Me.Label31.Width = 0.75!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 0.5625!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 1.25!
        Me.Line5.Width = 0.25!
        Me.Line5.X1 = 0.5625!
        Me.Line5.X2 = 0.8125!
        Me.Line5.Y1 = 1.25!
        Me.Line5.Y2 = 1.25!
        '
        'Line6
        '
        Me.Line6.Height = 0.0!
        Me.Line6.Left = 0.5625!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 1.5625!
        Me.Line6.Width = 0.25!
        Me.Line6.X1 = 0.5625!
        Me.Line6.X2 = 0.8125!
        Me.Line6.Y1 = 1.5625!
        Me.Line6.Y2 = 1.5625!
        '
        'Line7
        '
        Me.Line7.Height = 0.0!
        Me.Line7.Left = 0.5625!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 2.125!
        Me.Line7.Width = 0.25!
        Me.Line7.X1 = 0.5625!
        Me.Line7.X2 = 0.8125!
        Me.Line7.Y1 = 2.125!
        Me.Line7.Y2 = 2.125!
        '
        'Line8
        '
        Me.Line8.Height = 0.0!
        Me.Line8.Left = 0.5625!
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 2.625!
        Me.Line8.Width = 0.25!
        Me.Line8.X1 = 0.5625!
        Me.Line8.X2 = 0.8125!
        Me.Line8.Y1 = 2.625!
        Me.Line8.Y2 = 2.625!
        '
        'Line9
        '
        Me.Line9.Height = 0.0!
        Me.Line9.Left = 1.0625!
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 3.3125!
        Me.Line9.Width = 2.9375!
        Me.Line9.X1 = 1.0625!
        Me.Line9.X2 = 4.0!
        Me.Line9.Y1 = 3.3125!
        Me.Line9.Y2 = 3.3125!
        '
        'Line10
        '
        Me.Line10.Height = 0.0!
        Me.Line10.Left = 4.5!
        Me.Line10.LineWeight = 1.0!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 3.3125!
        Me.Line10.Width = 1.0625!
        Me.Line10.X1 = 4.5!
        Me.Line10.X2 = 5.5625!
        Me.Line10.Y1 = 3.3125!
        Me.Line10.Y2 = 3.3125!
        '
        'Line11
        '
        Me.Line11.Height = 0.0!
        Me.Line11.Left = 2.0625!
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 3.8125!
        Me.Line11.Width = 2.5!
        Me.Line11.X1 = 2.0625!
        Me.Line11.X2 = 4.5625!
        Me.Line11.Y1 = 3.8125!
        Me.Line11.Y2 = 3.8125!
        '
        'Line12
        '
        Me.Line12.Height = 0.0!
        Me.Line12.Left = 4.9375!
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 3.8125!
        Me.Line12.Width = 0.75!
        Me.Line12.X1 = 4.9375!
        Me.Line12.X2 = 5.6875!
        Me.Line12.Y1 = 3.8125!
        Me.Line12.Y2 = 3.8125!
        '
        'Line13
        '
        Me.Line13.Height = 0.0!
        Me.Line13.Left = 0.5625!
        Me.Line13.LineWeight = 1.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 4.3125!
        Me.Line13.Width = 0.25!
        Me.Line13.X1 = 0.5625!
        Me.Line13.X2 = 0.8125!
        Me.Line13.Y1 = 4.3125!
        Me.Line13.Y2 = 4.3125!
        '
        'Line14
        '
        Me.Line14.Height = 0.0!
        Me.Line14.Left = 0.5625!
        Me.Line14.LineWeight = 1.0!
        Me.Line14.Name = "Line14"
        Me.Line14.Top = 4.625!
        Me.Line14.Width = 0.25!
        Me.Line14.X1 = 0.5625!
        Me.Line14.X2 = 0.8125!
        Me.Line14.Y1 = 4.625!
        Me.Line14.Y2 = 4.625!
        '
        'Line15
        '
        Me.Line15.Height = 0.0!
        Me.Line15.Left = 2.0625!
        Me.Line15.LineWeight = 1.0!
        Me.Line15.Name = "Line15"
        Me.Line15.Top = 5.0!
        Me.Line15.Width = 2.375!
        Me.Line15.X1 = 2.0625!
        Me.Line15.X2 = 4.4375!
        Me.Line15.Y1 = 5.0!
        Me.Line15.Y2 = 5.0!
        '
        'Line16
        '
        Me.Line16.Height = 0.0!
        Me.Line16.Left = 4.9375!
        Me.Line16.LineWeight = 1.0!
        Me.Line16.Name = "Line16"
        Me.Line16.Top = 5.0!
        Me.Line16.Width = 0.75!
        Me.Line16.X1 = 4.9375!
        Me.Line16.X2 = 5.6875!
        Me.Line16.Y1 = 5.0!
        Me.Line16.Y2 = 5.0!
        '
        'Line17
        '
        Me.Line17.Height = 0.0!
        Me.Line17.Left = 0.5625!
        Me.Line17.LineWeight = 1.0!
        Me.Line17.Name = "Line17"
        Me.Line17.Top = 6.3125!
        Me.Line17.Width = 1.25!
        Me.Line17.X1 = 0.5625!
        Me.Line17.X2 = 1.8125!
        Me.Line17.Y1 = 6.3125!
        Me.Line17.Y2 = 6.3125!
        '
        'Line18
        '
        Me.Line18.Height = 0.0!
        Me.Line18.Left = 3.0!
        Me.Line18.LineWeight = 1.0!
        Me.Line18.Name = "Line18"
        Me.Line18.Top = 6.3125!
        Me.Line18.Width = 2.5625!
        Me.Line18.X1 = 3.0!
        Me.Line18.X2 = 5.5625!
        Me.Line18.Y1 = 6.3125!
        Me.Line18.Y2 = 6.3125!
        '
        'txtClerk
        '
        Me.txtClerk.Height = 0.1875!
        Me.txtClerk.Left = 0.5625!
        Me.txtClerk.Name = "txtClerk"
        Me.txtClerk.Style = "ddo-char-set: 0; text-align: center; font-size: 9.75pt; font-family: Times New Ro" & _
            "man"
        Me.txtClerk.Text = Nothing
        Me.txtClerk.Top = 0.375!
        Me.txtClerk.Width = 1.8125!
        '
        'txtExempt
        '
        Me.txtExempt.Height = 0.1875!
        Me.txtExempt.Left = 0.5625!
        Me.txtExempt.Name = "txtExempt"
        Me.txtExempt.Style = "ddo-char-set: 0; text-align: center; font-size: 9.75pt; font-family: Times New Ro" & _
            "man"
        Me.txtExempt.Text = Nothing
        Me.txtExempt.Top = 1.0625!
        Me.txtExempt.Width = 0.25!
        '
        'txtFull
        '
        Me.txtFull.Height = 0.1875!
        Me.txtFull.Left = 0.5625!
        Me.txtFull.Name = "txtFull"
        Me.txtFull.Style = "ddo-char-set: 0; text-align: center; font-size: 9.75pt; font-family: Times New Ro" & _
            "man"
        Me.txtFull.Text = Nothing
        Me.txtFull.Top = 1.375!
        Me.txtFull.Width = 0.25!
        '
        'txtScheduleA
        '
        Me.txtScheduleA.Height = 0.1875!
        Me.txtScheduleA.Left = 0.5625!
        Me.txtScheduleA.Name = "txtScheduleA"
        Me.txtScheduleA.Style = "ddo-char-set: 0; text-align: center; font-size: 9.75pt; font-family: Times New Ro" & _
            "man"
        Me.txtScheduleA.Text = Nothing
        Me.txtScheduleA.Top = 1.9375!
        Me.txtScheduleA.Width = 0.25!
        '
        'txtScheduleBx
        '
        Me.txtScheduleBx.Height = 0.1875!
        Me.txtScheduleBx.Left = 0.5625!
        Me.txtScheduleBx.Name = "txtScheduleBx"
        Me.txtScheduleBx.Style = "ddo-char-set: 0; text-align: center; font-size: 9.75pt; font-family: Times New Ro" & _
            "man"
        Me.txtScheduleBx.Text = Nothing
        Me.txtScheduleBx.Top = 2.4375!
        Me.txtScheduleBx.Width = 0.25!
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.0!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'rptCountyRecorderCertificate
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.8!
        Me.PageSettings.Margins.Top = 0.6!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" & _
                    "l; font-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCounty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClerk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExempt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFull, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtScheduleA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtScheduleBx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' Label3 and Label5 are overwritten in ReportStart. The other labels keep their designer text.
    ''' </summary>
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label4 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label5 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label6 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label7 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label8 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label9 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label10 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents Label11 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label12 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label13 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label14 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label15 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label16 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label17 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label18 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label19 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label20 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' TextBox1 holds the fixed text "Date " under the director's date line. Nothing sets it at run
    ''' time, so it serves only as a caption.
    ''' </summary>
    Friend WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label21 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label22 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label23 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label24 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label25 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' The frame spans 5.625 to 6.5 in, enclosing Label26 and the two signature lines at 6.3125 in.
    ''' Moving those controls means resizing the frame too.
    ''' </summary>
    Friend WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    Friend WithEvents Label26 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label27 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label28 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label29 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label30 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label31 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line2 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line3 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line4 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line5 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line6 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line7 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line8 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line9 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line10 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line11 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line12 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line13 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line14 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line15 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line16 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line17 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line18 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' Each run-time box sits on a line drawn at its lower edge. For example, txtCounty runs from
    ''' 1.5625 to 2.8125 in, exactly the span of Line2, so a box and its line must be moved
    ''' together.
    ''' </summary>
    Friend WithEvents txtCounty As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMonth As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYear As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' The box spans 0.5625 to 2.375 in, which lies inside Line1 (0.5625 to 2.4375 in).
    ''' </summary>
    Friend WithEvents txtClerk As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' The four count boxes are stacked so each lower edge meets one short line. For example,
    ''' txtExempt has top 1.0625 plus height 0.1875, giving 1.25, which is Line5's Y. txtFull,
    ''' txtScheduleA and txtScheduleBx meet Line6, Line7 and Line8 the same way.
    ''' </summary>
    Friend WithEvents txtExempt As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFull As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtScheduleA As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtScheduleBx As DataDynamics.ActiveReports.TextBox

    ''' <summary>
    ''' Set these fields before the report runs, because ReportStart reads them only once. Left
    ''' unset, bMonthly is False, which gives the single-date wording, and every count prints as 0.
    ''' </summary>
    Public dtRecordDate As Date
    Public iExemptCount As Integer
    Public iFullCount As Integer
    Public iScheduleACount As Integer
    Public iScheduleBxCount As Integer
    ''' <summary>
    ''' Besides the title wording, this flag selects the date format for txtMonth, either month only
    ''' or month and day.
    ''' </summary>
    Public bMonthly As Boolean

    ''' <summary>
    ''' Runs once, before any section is formatted, so every box is filled in before the header and
    ''' detail are laid out.
    ''' </summary>
    Private Sub rptCountyRecorderCertificate_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        ' If GetOption returns Nothing, the Replace call on the next line throws a
        ' NullReferenceException.
        Dim sCounty As String = GetOption("county_name")
        ' The header already says "Of the County of", so the word is removed from the option
        ' value. "Cass County" becomes "Cass " and the trailing space is hidden by centering. The
        ' match is case-sensitive, so "county" in lower case stays.
        txtCounty.Text = sCounty.Replace("County", "")
        ' The name is placed as given, into a 1.8125 in box.
        txtClerk.Text = GetOption("clerk_name")

        ' Both branches overwrite the designer text of Label3 and Label5, so the wording always
        ' follows bMonthly and never the designer defaults. Month names come from the current
        ' culture, and "MMMM d" gives, for example, "March 5".
        If bMonthly = True Then
            Label3.Text = "Monthly Report Of The County Recorder"
            Label5.Text = "for the Month of"
            ' "MMMM" yields only the full month name, for example "March", for the 0.93 in box.
            txtMonth.Text = Format(dtRecordDate, "MMMM")
        Else
            Label3.Text = "Report Of The County Recorder"
            Label5.Text = "for the Date of"
            txtMonth.Text = Format(dtRecordDate, "MMMM d")
        End If


        ' Only the two-digit year is printed, because Label6 already shows ", 20" just before this
        ' box. For example, 2014 prints as "14", so the line reads ", 2014"; a four-digit format
        ' would print ", 202014".
        txtYear.Text = Format(dtRecordDate, "yy")
        ' Each Integer is converted implicitly to text. The boxes are 0.25 in wide, so counts of
        ' several digits may not fit.
        txtExempt.Text = iExemptCount
        txtFull.Text = iFullCount
        txtScheduleA.Text = iScheduleACount
        txtScheduleBx.Text = iScheduleBxCount

    End Sub

    ''' <summary>
    ''' This handler is empty. Every value is already set in ReportStart, so nothing here changes
    ''' per page.
    ''' </summary>
    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

    End Sub

    ''' <summary>
    ''' This handler is also empty. The detail content is fixed apart from the values set in
    ''' ReportStart.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub
End Class
End Namespace
