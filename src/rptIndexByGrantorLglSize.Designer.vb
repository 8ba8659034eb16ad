Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptIndexByGrantorLglSize
    Inherits DataDynamics.ActiveReports.ActiveReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the ActiveReports Designer
    Private components As System.ComponentModel.IContainer

    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Private WithEvents Label8 As DataDynamics.ActiveReports.Label
    Private WithEvents Label9 As DataDynamics.ActiveReports.Label
    Private WithEvents Label10 As DataDynamics.ActiveReports.Label
    Private WithEvents Label11 As DataDynamics.ActiveReports.Label
    Private WithEvents Label15 As DataDynamics.ActiveReports.Label
    Private WithEvents Label12 As DataDynamics.ActiveReports.Label
    Private WithEvents Label13 As DataDynamics.ActiveReports.Label
    Private WithEvents Label14 As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents lblCountyName As DataDynamics.ActiveReports.Label
    Private WithEvents lblCriteria As DataDynamics.ActiveReports.Label
    Private WithEvents Line As DataDynamics.ActiveReports.Line
    Private WithEvents Label As DataDynamics.ActiveReports.Label
    Private WithEvents lblDate As DataDynamics.ActiveReports.Label
    Private WithEvents txtPageOf As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPage As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPageCount As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtLetter As DataDynamics.ActiveReports.TextBox
    Private WithEvents subGrantors As DataDynamics.ActiveReports.SubReport
    Private WithEvents subRelateFrom As DataDynamics.ActiveReports.SubReport
    Friend WithEvents txtCollateral As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox10 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox9 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox8 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox7 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox6 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents SubGrantees As DataDynamics.ActiveReports.SubReport
    Private WithEvents txtDocID As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPartyID As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox11 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtGrantor As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblCollateral As DataDynamics.ActiveReports.Label
    Private WithEvents subRelateTo As DataDynamics.ActiveReports.SubReport
    Friend WithEvents Line3 As DataDynamics.ActiveReports.Line
    Friend WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents pbDuplex As DataDynamics.ActiveReports.PageBreak
    Friend WithEvents lblBlank As DataDynamics.ActiveReports.Label
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents Label16 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label17 As DataDynamics.ActiveReports.Label

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.Label15 = New DataDynamics.ActiveReports.Label
        Me.Label12 = New DataDynamics.ActiveReports.Label
        Me.Label13 = New DataDynamics.ActiveReports.Label
        Me.Label14 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.lblCountyName = New DataDynamics.ActiveReports.Label
        Me.lblCriteria = New DataDynamics.ActiveReports.Label
        Me.Line = New DataDynamics.ActiveReports.Line
        Me.Label = New DataDynamics.ActiveReports.Label
        Me.lblDate = New DataDynamics.ActiveReports.Label
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.lblBlank = New DataDynamics.ActiveReports.Label
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.subGrantors = New DataDynamics.ActiveReports.SubReport
        Me.subRelateFrom = New DataDynamics.ActiveReports.SubReport
        Me.txtCollateral = New DataDynamics.ActiveReports.TextBox
        Me.TextBox10 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox9 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox8 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox7 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox6 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox4 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox5 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox3 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
        Me.SubGrantees = New DataDynamics.ActiveReports.SubReport
        Me.txtDocID = New DataDynamics.ActiveReports.TextBox
        Me.txtPartyID = New DataDynamics.ActiveReports.TextBox
        Me.TextBox11 = New DataDynamics.ActiveReports.TextBox
        Me.txtGrantor = New DataDynamics.ActiveReports.TextBox
        Me.lblCollateral = New DataDynamics.ActiveReports.Label
        Me.subRelateTo = New DataDynamics.ActiveReports.SubReport
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.pbDuplex = New DataDynamics.ActiveReports.PageBreak
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.txtPageOf = New DataDynamics.ActiveReports.TextBox
        Me.txtPage = New DataDynamics.ActiveReports.TextBox
        Me.txtPageCount = New DataDynamics.ActiveReports.TextBox
        Me.txtLetter = New DataDynamics.ActiveReports.TextBox
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBlank, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCollateral, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPartyID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrantor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCollateral, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLetter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label1, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Label10, Me.Label11, Me.Label15, Me.Label12, Me.Label13, Me.Label14, Me.Label2, Me.lblCountyName, Me.lblCriteria, Me.Line, Me.Label, Me.lblDate, Me.Line2, Me.lblBlank})
        Me.PageHeader1.Height = 0.958!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Label1
        '
        Me.Label1.Height = 0.1875!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.0625!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label1.Text = "Grantor"
        Me.Label1.Top = 0.75!
        Me.Label1.Width = 1.25!
        '
        'Label3
        '
        Me.Label3.Height = 0.1875!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 4.3125!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label3.Text = "Type"
        Me.Label3.Top = 0.5625!
        Me.Label3.Width = 0.75!
        '
        'Label4
        '
        Me.Label4.Height = 0.1875!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 4.375!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label4.Text = "Description"
        Me.Label4.Top = 0.75!
        Me.Label4.Width = 0.9375!
        '
        'Label5
        '
        Me.Label5.Height = 0.1875!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 6.536!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label5.Text = "Doc #"
        Me.Label5.Top = 0.563!
        Me.Label5.Width = 0.6875!
        '
        'Label6
        '
        Me.Label6.Height = 0.1875!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 6.688!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label6.Text = "FileNo"
        Me.Label6.Top = 0.75!
        Me.Label6.Width = 0.625!
        '
        'Label7
        '
        Me.Label7.Height = 0.1875!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 7.625!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label7.Text = "Book"
        Me.Label7.Top = 0.5625!
        Me.Label7.Width = 0.625!
        '
        'Label8
        '
        Me.Label8.Height = 0.1875!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 7.6875!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label8.Text = "Consideration"
        Me.Label8.Top = 0.75!
        Me.Label8.Width = 0.875!
        '
        'Label9
        '
        Me.Label9.Height = 0.1875!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 8.625!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label9.Text = "Page"
        Me.Label9.Top = 0.5625!
        Me.Label9.Width = 0.5625!
        '
        'Label10
        '
        Me.Label10.Height = 0.1875!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 10.25!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label10.Text = "DocDate"
        Me.Label10.Top = 0.5625!
        Me.Label10.Width = 0.75!
        '
        'Label11
        '
        Me.Label11.Height = 0.1875!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 8.6875!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label11.Text = "RecDateTime"
        Me.Label11.Top = 0.75!
        Me.Label11.Width = 1.0!
        '
        'Label15
        '
        Me.Label15.Height = 0.1875!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 11.25!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label15.Text = "Related"
        Me.Label15.Top = 0.7500001!
        Me.Label15.Width = 0.5!
        '
        'Label12
        '
        Me.Label12.Height = 0.1875!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 11.8125!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label12.Text = "Released By"
        Me.Label12.Top = 0.5625!
        Me.Label12.Width = 0.9375!
        '
        'Label13
        '
        Me.Label13.Height = 0.1875!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 12.0!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label13.Text = "Book"
        Me.Label13.Top = 0.75!
        Me.Label13.Width = 0.5!
        '
        'Label14
        '
        Me.Label14.Height = 0.1875!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 12.625!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label14.Text = "Page"
        Me.Label14.Top = 0.75!
        Me.Label14.Width = 0.3125!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 2.375!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.Label2.Text = "Grantee"
        Me.Label2.Top = 0.75!
        Me.Label2.Width = 1.375!
        '
        'lblCountyName
        '
        Me.lblCountyName.Height = 0.2!
        Me.lblCountyName.HyperLink = Nothing
        Me.lblCountyName.Left = 10.375!
        Me.lblCountyName.Name = "lblCountyName"
        Me.lblCountyName.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 9.75pt; font-family: Tahoma"
        Me.lblCountyName.Text = "County Name"
        Me.lblCountyName.Top = 0.0625!
        Me.lblCountyName.Width = 2.5625!
        '
        'lblCriteria
        '
        Me.lblCriteria.Height = 0.2!
        Me.lblCriteria.HyperLink = Nothing
        Me.lblCriteria.Left = 0.0625!
        Me.lblCriteria.Name = "lblCriteria"
        Me.lblCriteria.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Tahoma"
        Me.lblCriteria.Text = ""
        Me.lblCriteria.Top = 0.25!
        Me.lblCriteria.Width = 7.1875!
        '
        'Line
        '
        Me.Line.Height = 0.0!
        Me.Line.Left = 0.0!
        Me.Line.LineColor = System.Drawing.Color.FromArgb(128, 128, 128)
        Me.Line.LineWeight = 4.0!
        Me.Line.Name = "Line"
        Me.Line.Top = 0.5!
        Me.Line.Width = 12.9375!
        Me.Line.X1 = 0.0!
        Me.Line.X2 = 12.9375!
        Me.Line.Y1 = 0.5!
        Me.Line.Y2 = 0.5!
        '
        'Label
        '
        Me.Label.Height = 0.3125!
        Me.Label.HyperLink = Nothing
        Me.Label.Left = 0.0625!
        Me.Label.Name = "Label"
        Me.Label.Style = "ddo-char-set: 0; font-weight: bold; font-size: 12pt; font-family: Tahoma"
        Me.Label.Text = "Index Report By Grantor"
        Me.Label.Top = 0.0!
        Me.Label.Width = 2.5625!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.1875!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 10.375!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "ddo-char-set: 0; text-align: right; font-size: 9.75pt; font-family: Tahoma"
        Me.lblDate.Text = ""
        Me.lblDate.Top = 0.25!
        Me.lblDate.Width = 2.5625!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineColor = System.Drawing.Color.FromArgb(128, 128, 128)
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.95!
        Me.Line2.Width = 12.875!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 12.9375!
        Me.Line2.Y1 = 0.95!
        Me.Line2.Y2 = 0.95!
        '
        'lblBlank
        '
        Me.lblBlank.Height = 0.375!
        Me.lblBlank.HyperLink = Nothing
        Me.lblBlank.Left = 4.0!
        Me.lblBlank.Name = "lblBlank"
        Me.lblBlank.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 12pt; font-family: Tahoma; vertical-align: middle"
        Me.lblBlank.Text = "The next group of records begins on the following page."
        Me.lblBlank.Top = 0.0625!
        Me.lblBlank.Visible = False
        Me.lblBlank.Width = 5.0!
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.subGrantors, Me.subRelateFrom, Me.txtCollateral, Me.TextBox10, Me.TextBox9, Me.TextBox8, Me.TextBox7, Me.TextBox6, Me.TextBox4, Me.TextBox5, Me.TextBox3, Me.TextBox2, Me.SubGrantees, Me.txtDocID, Me.txtPartyID, Me.TextBox11, Me.txtGrantor, Me.lblCollateral, Me.subRelateTo, Me.Line3, Me.pbDuplex})
        Me.Detail1.Height = 0.5729167!
        Me.Detail1.KeepTogether = True
        Me.Detail1.Name = "Detail1"
        '
        'subGrantors
        '
        Me.subGrantors.CloseBorder = False
        Me.subGrantors.Height = 0.1875!
        Me.subGrantors.Left = 0.0625!
        Me.subGrantors.Name = "subGrantors"
        Me.subGrantors.Report = Nothing
        Me.subGrantors.ReportName = "rptSubParty"
        Me.subGrantors.Top = 0.1875!
        Me.subGrantors.Width = 2.125!
        '
        'subRelateFrom
        '
        Me.subRelateFrom.CloseBorder = False
        Me.subRelateFrom.Height = 0.0625!
        Me.subRelateFrom.Left = 11.25!
        Me.subRelateFrom.Name = "subRelateFrom"
        Me.subRelateFrom.Report = Nothing
        Me.subRelateFrom.Top = 0.1875!
        Me.subRelateFrom.Width = 1.6875!
        '
        'txtCollateral
        '
        Me.txtCollateral.DataField = "Collateral"
        Me.txtCollateral.Height = 0.1875!
        Me.txtCollateral.Left = 1.0625!
        Me.txtCollateral.Name = "txtCollateral"
        Me.txtCollateral.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.txtCollateral.Text = Nothing
        Me.txtCollateral.Top = 0.375!
        Me.txtCollateral.Width = 11.875!
        '
        'TextBox10
        '
        Me.TextBox10.DataField = "RecordDateTime"
        Me.TextBox10.Height = 0.1875!
        Me.TextBox10.Left = 8.6875!
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.OutputFormat = "M/d/yyyy h:mm tt"
        Me.TextBox10.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox10.Text = "RecDateTime"
        Me.TextBox10.Top = 0.1875!
        Me.TextBox10.Width = 1.5!
        '
        'TextBox9
        '
        Me.TextBox9.DataField = "DocumentDate"
        Me.TextBox9.Height = 0.1875!
        Me.TextBox9.Left = 10.25!
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.OutputFormat = "M/d/yyyy"
        Me.TextBox9.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox9.Text = "DocDate"
        Me.TextBox9.Top = 0.0!
        Me.TextBox9.Width = 0.75!
        '
        'TextBox8
        '
        Me.TextBox8.DataField = "Page"
        Me.TextBox8.Height = 0.1875!
        Me.TextBox8.Left = 8.625!
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox8.Text = "Page"
        Me.TextBox8.Top = 0.0!
        Me.TextBox8.Width = 0.625!
        '
        'TextBox7
        '
        Me.TextBox7.DataField = "Consideration"
        Me.TextBox7.Height = 0.1875!
        Me.TextBox7.Left = 7.687!
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.OutputFormat = "$#,##0.00"
        Me.TextBox7.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox7.Text = "Consideration"
        Me.TextBox7.Top = 0.187!
        Me.TextBox7.Width = 0.875!
        '
        'TextBox6
        '
        Me.TextBox6.DataField = "Book"
        Me.TextBox6.Height = 0.1875!
        Me.TextBox6.Left = 7.625!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox6.Text = "Book"
        Me.TextBox6.Top = 0.0!
        Me.TextBox6.Width = 0.75!
        '
        'TextBox4
        '
        Me.TextBox4.DataField = "DocNumber"
        Me.TextBox4.Height = 0.1875!
        Me.TextBox4.Left = 6.5625!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox4.Text = "DocNumber"
        Me.TextBox4.Top = 0.0!
        Me.TextBox4.Width = 0.9375!
        '
        'TextBox5
        '
        Me.TextBox5.DataField = "FileNumber"
        Me.TextBox5.Height = 0.1875!
        Me.TextBox5.Left = 6.6875!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox5.Text = "FileNumber"
        Me.TextBox5.Top = 0.1875!
        Me.TextBox5.Width = 0.875!
        '
        'TextBox3
        '
        Me.TextBox3.DataField = "UCCDesc"
        Me.TextBox3.Height = 0.1875!
        Me.TextBox3.Left = 4.375!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma; white-space: nowrap"
        Me.TextBox3.Text = "Description"
        Me.TextBox3.Top = 0.1875!
        Me.TextBox3.Width = 2.0625!
        '
        'TextBox2
        '
        Me.TextBox2.DataField = "Type"
        Me.TextBox2.Height = 0.188!
        Me.TextBox2.Left = 4.3125!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma; white-space: nowrap"
        Me.TextBox2.Text = "Type"
        Me.TextBox2.Top = 0.0!
        Me.TextBox2.Width = 2.125!
        '
        'SubGrantees
        '
        Me.SubGrantees.CloseBorder = False
        Me.SubGrantees.Height = 0.1875!
        Me.SubGrantees.Left = 2.375!
        Me.SubGrantees.Name = "SubGrantees"
        Me.SubGrantees.Report = Nothing
        Me.SubGrantees.ReportName = "rptSubParty"
        Me.SubGrantees.Top = 0.0!
        Me.SubGrantees.Width = 1.8125!
        '
        'txtDocID
        '
        Me.txtDocID.DataField = "DocID"
        Me.txtDocID.Height = 0.1875!
        Me.txtDocID.Left = 2.1875!
        Me.txtDocID.Name = "txtDocID"
        Me.txtDocID.Style = "ddo-char-set: 0"
        Me.txtDocID.Text = "TextBox"
        Me.txtDocID.Top = 0.0!
        Me.txtDocID.Visible = False
        Me.txtDocID.Width = 0.125!
        '
        'txtPartyID
        '
        Me.txtPartyID.DataField = "PartyID"
        Me.txtPartyID.Height = 0.1875!
        Me.txtPartyID.Left = 2.1875!
        Me.txtPartyID.Name = "txtPartyID"
        Me.txtPartyID.Style = "ddo-char-set: 0"
        Me.txtPartyID.Text = "TextBox"
        Me.txtPartyID.Top = 0.1875!
        Me.txtPartyID.Visible = False
        Me.txtPartyID.Width = 0.125!
        '
        'TextBox11
        '
        Me.TextBox11.DataField = "ReleasedBy"
        Me.TextBox11.Height = 0.1875!
        Me.TextBox11.Left = 11.8125!
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox11.Text = "RelsdBy"
        Me.TextBox11.Top = 0.0!
        Me.TextBox11.Width = 0.9375!
        '
        'txtGrantor
        '
        Me.txtGrantor.DataField = "Grantor"
        Me.txtGrantor.Height = 0.1875!
        Me.txtGrantor.Left = 0.0625!
        Me.txtGrantor.Name = "txtGrantor"
        Me.txtGrantor.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma; white-space: nowrap"
        Me.txtGrantor.Text = Nothing
        Me.txtGrantor.Top = 0.0!
        Me.txtGrantor.Width = 2.125!
        '
        'lblCollateral
        '
        Me.lblCollateral.Height = 0.1875!
        Me.lblCollateral.HyperLink = Nothing
        Me.lblCollateral.Left = 0.125!
        Me.lblCollateral.Name = "lblCollateral"
        Me.lblCollateral.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.lblCollateral.Text = "Collateral Info:"
        Me.lblCollateral.Top = 0.375!
        Me.lblCollateral.Width = 0.9375!
        '
        'subRelateTo
        '
        Me.subRelateTo.CloseBorder = False
        Me.subRelateTo.Height = 0.0625!
        Me.subRelateTo.Left = 11.25!
        Me.subRelateTo.Name = "subRelateTo"
        Me.subRelateTo.Report = Nothing
        Me.subRelateTo.Top = 0.1875!
        Me.subRelateTo.Width = 1.6875!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.0!
        Me.Line3.Visible = False
        Me.Line3.Width = 12.875!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 12.9375!
        Me.Line3.Y1 = 0.0!
        Me.Line3.Y2 = 0.0!
        '
        'pbDuplex
        '
        Me.pbDuplex.Height = 0.0625!
        Me.pbDuplex.Left = 0.0!
        Me.pbDuplex.Name = "pbDuplex"
        Me.pbDuplex.Size = New System.Drawing.SizeF(6.5!, 0.0625!)
        Me.pbDuplex.Top = 0.0!
        Me.pbDuplex.Width = 6.5!
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtPageOf, Me.txtPage, Me.txtPageCount, Me.txtLetter})
        Me.PageFooter1.Height = 0.458!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'txtPageOf
        '
        Me.txtPageOf.Height = 0.2!
        Me.txtPageOf.Left = 11.25!
        Me.txtPageOf.Name = "txtPageOf"
        Me.txtPageOf.Style = "ddo-char-set: 0; text-align: right; font-size: 9.75pt; font-family: Tahoma"
        Me.txtPageOf.Text = Nothing
        Me.txtPageOf.Top = 0.125!
        Me.txtPageOf.Width = 1.6875!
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
        Me.txtPageCount.Left = 2.625!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Tahoma"
        Me.txtPageCount.SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Top = 0.125!
        Me.txtPageCount.Visible = False
        Me.txtPageCount.Width = 0.375!
        '
        'txtLetter
        '
        Me.txtLetter.Height = 0.3125!
        Me.txtLetter.Left = 6.25!
        Me.txtLetter.Name = "txtLetter"
        Me.txtLetter.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 14.25pt; font-family: Tahoma"
        Me.txtLetter.Text = Nothing
        Me.txtLetter.Top = 0.0625!
        Me.txtLetter.Width = 0.5!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.DataField = "GranteeInitial"
        Me.GroupHeader1.Height = 0.01041667!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.02083333!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'rptIndexByGrantorLglSize
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 14.0!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Legal
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 13.0!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBlank, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCollateral, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPartyID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrantor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCollateral, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLetter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
End Namespace
