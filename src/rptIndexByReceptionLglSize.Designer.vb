Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rptIndexByReceptionLglSize
    Inherits DataDynamics.ActiveReports.ActiveReport

    'ActiveReport overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If (Not components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptIndexByReceptionLglSize))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.lblCriteria = New DataDynamics.ActiveReports.Label
        Me.lblAmount = New DataDynamics.ActiveReports.Label
        Me.Line = New DataDynamics.ActiveReports.Line
        Me.lblDate = New DataDynamics.ActiveReports.Label
        Me.lblCountyName = New DataDynamics.ActiveReports.Label
        Me.lblGrantee = New DataDynamics.ActiveReports.Label
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.lblGrantor = New DataDynamics.ActiveReports.Label
        Me.lblPage = New DataDynamics.ActiveReports.Label
        Me.lblBook = New DataDynamics.ActiveReports.Label
        Me.lblType = New DataDynamics.ActiveReports.Label
        Me.lblRecDate = New DataDynamics.ActiveReports.Label
        Me.lblDocDate = New DataDynamics.ActiveReports.Label
        Me.lblDoc = New DataDynamics.ActiveReports.Label
        Me.Label = New DataDynamics.ActiveReports.Label
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.SubLegals = New DataDynamics.ActiveReports.SubReport
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.subGrantees = New DataDynamics.ActiveReports.SubReport
        Me.SubGrantors = New DataDynamics.ActiveReports.SubReport
        Me.TextBox6 = New DataDynamics.ActiveReports.TextBox
        Me.txtCollateral = New DataDynamics.ActiveReports.TextBox
        Me.TextBox5 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox4 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox3 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox = New DataDynamics.ActiveReports.TextBox
        Me.lblCollateral = New DataDynamics.ActiveReports.Label
        Me.txtDoc = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.txtPageOf = New DataDynamics.ActiveReports.TextBox
        Me.txtPage = New DataDynamics.ActiveReports.TextBox
        Me.txtPageCount = New DataDynamics.ActiveReports.TextBox
        Me.Picture = New DataDynamics.ActiveReports.Picture
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrantee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrantor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRecDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDocDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCollateral, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCollateral, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblCriteria, Me.lblAmount, Me.Line, Me.lblDate, Me.lblCountyName, Me.lblGrantee, Me.Line2, Me.lblGrantor, Me.lblPage, Me.lblBook, Me.lblType, Me.lblRecDate, Me.lblDocDate, Me.lblDoc, Me.Label})
        Me.PageHeader1.Height = 0.75!
        Me.PageHeader1.Name = "PageHeader1"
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
        'lblAmount
        '
        Me.lblAmount.Height = 0.1875!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 12.1875!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0.5625!
        Me.lblAmount.Width = 0.6875!
        '
        'Line
        '
        Me.Line.Height = 0!
        Me.Line.Left = 0!
        Me.Line.LineColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line.LineWeight = 4.0!
        Me.Line.Name = "Line"
        Me.Line.Top = 0.5!
        Me.Line.Width = 12.9375!
        Me.Line.X1 = 0!
        Me.Line.X2 = 12.9375!
        Me.Line.Y1 = 0.5!
        Me.Line.Y2 = 0.5!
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
        'lblCountyName
        '
        Me.lblCountyName.Height = 0.2!
        Me.lblCountyName.HyperLink = Nothing
        Me.lblCountyName.Left = 10.375!
        Me.lblCountyName.Name = "lblCountyName"
        Me.lblCountyName.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 9.75pt; font-f" & _
            "amily: Tahoma"
        Me.lblCountyName.Text = "County Name"
        Me.lblCountyName.Top = 0.0625!
        Me.lblCountyName.Width = 2.5625!
        '
        'lblGrantee
        '
        Me.lblGrantee.Height = 0.1875!
        Me.lblGrantee.HyperLink = Nothing
        Me.lblGrantee.Left = 9.75!
        Me.lblGrantee.Name = "lblGrantee"
        Me.lblGrantee.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.lblGrantee.Text = "Grantee"
        Me.lblGrantee.Top = 0.5625!
        Me.lblGrantee.Width = 0.9375!
        '
        'Line2
        '
        Me.Line2.Height = 5.960464E-08!
        Me.Line2.Left = 0!
        Me.Line2.LineColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.75!
        Me.Line2.Width = 12.9375!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 12.9375!
        Me.Line2.Y1 = 0.7500001!
        Me.Line2.Y2 = 0.75!
        '
        'lblGrantor
        '
        Me.lblGrantor.Height = 0.1875!
        Me.lblGrantor.HyperLink = Nothing
        Me.lblGrantor.Left = 7.25!
        Me.lblGrantor.Name = "lblGrantor"
        Me.lblGrantor.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.lblGrantor.Text = "Grantor"
        Me.lblGrantor.Top = 0.5625!
        Me.lblGrantor.Width = 1.25!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.1875!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 6.5625!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.lblPage.Text = "Page"
        Me.lblPage.Top = 0.5625!
        Me.lblPage.Width = 0.375!
        '
        'lblBook
        '
        Me.lblBook.Height = 0.1875!
        Me.lblBook.HyperLink = Nothing
        Me.lblBook.Left = 5.698!
        Me.lblBook.Name = "lblBook"
        Me.lblBook.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.lblBook.Text = "Book"
        Me.lblBook.Top = 0.562!
        Me.lblBook.Width = 0.5!
        '
        'lblType
        '
        Me.lblType.Height = 0.1875!
        Me.lblType.HyperLink = Nothing
        Me.lblType.Left = 3.698!
        Me.lblType.Name = "lblType"
        Me.lblType.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.lblType.Text = "Type"
        Me.lblType.Top = 0.562!
        Me.lblType.Width = 0.875!
        '
        'lblRecDate
        '
        Me.lblRecDate.Height = 0.1875!
        Me.lblRecDate.HyperLink = Nothing
        Me.lblRecDate.Left = 1.813!
        Me.lblRecDate.Name = "lblRecDate"
        Me.lblRecDate.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.lblRecDate.Text = "Rec Date"
        Me.lblRecDate.Top = 0.562!
        Me.lblRecDate.Width = 0.6875!
        '
        'lblDocDate
        '
        Me.lblDocDate.Height = 0.1875!
        Me.lblDocDate.HyperLink = Nothing
        Me.lblDocDate.Left = 1!
        Me.lblDocDate.Name = "lblDocDate"
        Me.lblDocDate.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.lblDocDate.Text = "Doc Date"
        Me.lblDocDate.Top = 0.562!
        Me.lblDocDate.Width = 0.6875!
        '
        'lblDoc
        '
        Me.lblDoc.Height = 0.1875!
        Me.lblDoc.HyperLink = Nothing
        Me.lblDoc.Left = 0!
        Me.lblDoc.Name = "lblDoc"
        Me.lblDoc.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.lblDoc.Text = "Doc #"
        Me.lblDoc.Top = 0.562!
        Me.lblDoc.Width = 0.625!
        '
        'Label
        '
        Me.Label.Height = 0.3125!
        Me.Label.HyperLink = Nothing
        Me.Label.Left = 0.0625!
        Me.Label.Name = "Label"
        Me.Label.Style = "ddo-char-set: 0; font-weight: bold; font-size: 12pt; font-family: Tahoma"
        Me.Label.Text = "Reception Number Index Report"
        Me.Label.Top = 0!
        Me.Label.Width = 3.25!
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.SubLegals, Me.Line1, Me.subGrantees, Me.SubGrantors, Me.TextBox6, Me.txtCollateral, Me.TextBox5, Me.TextBox4, Me.TextBox3, Me.TextBox2, Me.TextBox1, Me.TextBox, Me.lblCollateral, Me.txtDoc})
        Me.Detail1.Height = 0.5!
        Me.Detail1.KeepTogether = True
        Me.Detail1.Name = "Detail1"
        '
        'SubLegals
        '
        Me.SubLegals.CloseBorder = False
        Me.SubLegals.Height = 0.0625!
        Me.SubLegals.Left = 0.25!
        Me.SubLegals.Name = "SubLegals"
        Me.SubLegals.Report = Nothing
        Me.SubLegals.Top = 0.25!
        Me.SubLegals.Width = 12.6875!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0!
        Me.Line1.Visible = False
        Me.Line1.Width = 12.9375!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 12.9375!
        Me.Line1.Y1 = 0!
        Me.Line1.Y2 = 0!
        '
        'subGrantees
        '
        Me.subGrantees.CloseBorder = False
        Me.subGrantees.Height = 0.0625!
        Me.subGrantees.Left = 9.75!
        Me.subGrantees.Name = "subGrantees"
        Me.subGrantees.Report = Nothing
        Me.subGrantees.Top = 0!
        Me.subGrantees.Width = 2.3125!
        '
        'SubGrantors
        '
        Me.SubGrantors.CloseBorder = False
        Me.SubGrantors.Height = 0.0625!
        Me.SubGrantors.Left = 7.25!
        Me.SubGrantors.Name = "SubGrantors"
        Me.SubGrantors.Report = Nothing
        Me.SubGrantors.Top = 0!
        Me.SubGrantors.Width = 2.3125!
        '
        'TextBox6
        '
        Me.TextBox6.DataField = "Consideration"
        Me.TextBox6.Height = 0.1875!
        Me.TextBox6.Left = 12.1875!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.OutputFormat = resources.GetString("TextBox6.OutputFormat")
        Me.TextBox6.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox6.Text = "TextBox6"
        Me.TextBox6.Top = 0!
        Me.TextBox6.Width = 0.75!
        '
        'txtCollateral
        '
        Me.txtCollateral.DataField = "Collateral"
        Me.txtCollateral.Height = 0.125!
        Me.txtCollateral.Left = 1!
        Me.txtCollateral.Name = "txtCollateral"
        Me.txtCollateral.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.txtCollateral.Text = "TextBox7"
        Me.txtCollateral.Top = 0.375!
        Me.txtCollateral.Width = 11.9375!
        '
        'TextBox5
        '
        Me.TextBox5.DataField = "Page"
        Me.TextBox5.Height = 0.1875!
        Me.TextBox5.Left = 6.5625!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox5.Text = "TextBox5"
        Me.TextBox5.Top = 0!
        Me.TextBox5.Width = 0.4375!
        '
        'TextBox4
        '
        Me.TextBox4.DataField = "Book"
        Me.TextBox4.Height = 0.1875!
        Me.TextBox4.Left = 5.698!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox4.Text = "TextBox4"
        Me.TextBox4.Top = 0!
        Me.TextBox4.Width = 0.8125!
        '
        'TextBox3
        '
        Me.TextBox3.DataField = "Type"
        Me.TextBox3.Height = 0.1875!
        Me.TextBox3.Left = 3.698!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma; white-space: nowrap"
        Me.TextBox3.Text = "TextBox3"
        Me.TextBox3.Top = 0!
        Me.TextBox3.Width = 2.0!
        '
        'TextBox2
        '
        Me.TextBox2.DataField = "RecordDateTime"
        Me.TextBox2.Height = 0.1875!
        Me.TextBox2.Left = 1.813!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.OutputFormat = resources.GetString("TextBox2.OutputFormat")
        Me.TextBox2.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox2.Text = "TextBox2"
        Me.TextBox2.Top = 0!
        Me.TextBox2.Width = 1.833!
        '
        'TextBox1
        '
        Me.TextBox1.DataField = "DocumentDate"
        Me.TextBox1.Height = 0.1875!
        Me.TextBox1.Left = 1!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.OutputFormat = resources.GetString("TextBox1.OutputFormat")
        Me.TextBox1.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox1.Text = "TextBox1"
        Me.TextBox1.Top = 0!
        Me.TextBox1.Width = 0.75!
        '
        'TextBox
        '
        Me.TextBox.DataField = "DocNumber"
        Me.TextBox.Height = 0.1875!
        Me.TextBox.Left = 0!
        Me.TextBox.Name = "TextBox"
        Me.TextBox.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma"
        Me.TextBox.Text = "TextBox"
        Me.TextBox.Top = 0!
        Me.TextBox.Width = 0.9480001!
        '
        'lblCollateral
        '
        Me.lblCollateral.Height = 0.125!
        Me.lblCollateral.HyperLink = Nothing
        Me.lblCollateral.Left = 0.0625!
        Me.lblCollateral.Name = "lblCollateral"
        Me.lblCollateral.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; font-family: Tahoma"
        Me.lblCollateral.Text = "Collateral Info:"
        Me.lblCollateral.Top = 0.375!
        Me.lblCollateral.Width = 0.9375!
        '
        'txtDoc
        '
        Me.txtDoc.DataField = "DocID"
        Me.txtDoc.Height = 0.125!
        Me.txtDoc.Left = 11.8125!
        Me.txtDoc.Name = "txtDoc"
        Me.txtDoc.Text = "TextBox7"
        Me.txtDoc.Top = 0.0625!
        Me.txtDoc.Visible = False
        Me.txtDoc.Width = 0.3125!
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtPageOf, Me.txtPage, Me.txtPageCount, Me.Picture})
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
        Me.txtPage.Left = 2.3125!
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
        Me.txtPageCount.Left = 2.8125!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Tahoma"
        Me.txtPageCount.SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Top = 0.125!
        Me.txtPageCount.Visible = False
        Me.txtPageCount.Width = 0.375!
        '
        'Picture
        '
        Me.Picture.Height = 0.4375!
        Me.Picture.ImageData = CType(resources.GetObject("Picture.ImageData"), System.IO.Stream)
        Me.Picture.Left = 0.0625!
        Me.Picture.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Picture.LineWeight = 0.0!
        Me.Picture.Name = "Picture"
        Me.Picture.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
        Me.Picture.Top = 0!
        Me.Picture.Width = 2.0!
        '
        'rptIndexByReceptionLglSize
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
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: nor" & _
                    "mal; font-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                    "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrantee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrantor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRecDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDocDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCollateral, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCollateral, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents lblCriteria As DataDynamics.ActiveReports.Label
    Private WithEvents lblAmount As DataDynamics.ActiveReports.Label
    Private WithEvents Line As DataDynamics.ActiveReports.Line
    Private WithEvents lblDate As DataDynamics.ActiveReports.Label
    Private WithEvents lblCountyName As DataDynamics.ActiveReports.Label
    Private WithEvents lblGrantee As DataDynamics.ActiveReports.Label
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents lblGrantor As DataDynamics.ActiveReports.Label
    Private WithEvents lblPage As DataDynamics.ActiveReports.Label
    Private WithEvents lblBook As DataDynamics.ActiveReports.Label
    Private WithEvents lblType As DataDynamics.ActiveReports.Label
    Private WithEvents lblRecDate As DataDynamics.ActiveReports.Label
    Private WithEvents lblDocDate As DataDynamics.ActiveReports.Label
    Private WithEvents lblDoc As DataDynamics.ActiveReports.Label
    Private WithEvents Label As DataDynamics.ActiveReports.Label
    Private WithEvents SubLegals As DataDynamics.ActiveReports.SubReport
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    Private WithEvents subGrantees As DataDynamics.ActiveReports.SubReport
    Private WithEvents SubGrantors As DataDynamics.ActiveReports.SubReport
    Private WithEvents TextBox6 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCollateral As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblCollateral As DataDynamics.ActiveReports.Label
    Private WithEvents txtPageOf As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPage As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPageCount As DataDynamics.ActiveReports.TextBox
    Private WithEvents Picture As DataDynamics.ActiveReports.Picture
    Friend WithEvents txtDoc As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDocID As DataDynamics.ActiveReports.TextBox
End Class
End Namespace
