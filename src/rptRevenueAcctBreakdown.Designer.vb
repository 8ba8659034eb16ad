Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rptRevenueAcctBreakdown
    Inherits DataDynamics.ActiveReports.ActiveReport
    
    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptRevenueAcctBreakdown))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.lblCountyName = New DataDynamics.ActiveReports.Label
        Me.lblCriteria = New DataDynamics.ActiveReports.Label
        Me.lblDate = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.lblFeeName = New DataDynamics.ActiveReports.Label
        Me.txtSubTotal = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.Picture = New DataDynamics.ActiveReports.Picture
        Me.txtPage = New DataDynamics.ActiveReports.TextBox
        Me.txtPageCount = New DataDynamics.ActiveReports.TextBox
        Me.txtPageOf = New DataDynamics.ActiveReports.TextBox
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.Shape1 = New DataDynamics.ActiveReports.Shape
        Me.txtAcctNumber = New DataDynamics.ActiveReports.TextBox
        Me.txtAcctName = New DataDynamics.ActiveReports.TextBox
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.subGrandTotals = New DataDynamics.ActiveReports.SubReport
        Me.Shape2 = New DataDynamics.ActiveReports.Shape
        Me.lblAcctTotal = New DataDynamics.ActiveReports.Label
        Me.txtGroupTotal = New DataDynamics.ActiveReports.TextBox
        Me.GroupHeader2 = New DataDynamics.ActiveReports.GroupHeader
        Me.GroupFooter2 = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFeeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAcctNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAcctName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAcctTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGroupTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblCountyName, Me.lblCriteria, Me.lblDate, Me.Label5})
        Me.PageHeader1.Height = 0.3958333!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'lblCountyName
        '
        Me.lblCountyName.Height = 0.1875!
        Me.lblCountyName.HyperLink = Nothing
        Me.lblCountyName.Left = 4.875!
        Me.lblCountyName.Name = "lblCountyName"
        Me.lblCountyName.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 9.75pt; font-f" & _
            "amily: Tahoma"
        Me.lblCountyName.Text = ""
        Me.lblCountyName.Top = 0!
        Me.lblCountyName.Width = 2.5625!
        '
        'lblCriteria
        '
        Me.lblCriteria.Height = 0.1875!
        Me.lblCriteria.HyperLink = Nothing
        Me.lblCriteria.Left = 0!
        Me.lblCriteria.Name = "lblCriteria"
        Me.lblCriteria.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Tahoma"
        Me.lblCriteria.Text = ""
        Me.lblCriteria.Top = 0.1875!
        Me.lblCriteria.Width = 4.75!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.1875!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 4.875!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "ddo-char-set: 0; text-align: right; font-size: 9.75pt; font-family: Tahoma"
        Me.lblDate.Text = ""
        Me.lblDate.Top = 0.1875!
        Me.lblDate.Width = 2.5625!
        '
        'Label5
        '
        Me.Label5.Height = 0.25!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "ddo-char-set: 0; font-weight: bold; font-size: 12pt; font-family: Tahoma"
        Me.Label5.Text = "Fee and Reception Item Summary"
        Me.Label5.Top = 0!
        Me.Label5.Width = 3.0625!
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Height = 0!
        Me.Detail1.Name = "Detail1"
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0!
        Me.Line1.Width = 7.375!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 7.375!
        Me.Line1.Y1 = 0!
        Me.Line1.Y2 = 0!
        '
        'lblFeeName
        '
        Me.lblFeeName.DataField = "FeeName"
        Me.lblFeeName.Height = 0.1875!
        Me.lblFeeName.HyperLink = Nothing
        Me.lblFeeName.Left = 0!
        Me.lblFeeName.MultiLine = False
        Me.lblFeeName.Name = "lblFeeName"
        Me.lblFeeName.Style = "font-size: 8.25pt; font-family: Tahoma; white-space: nowrap"
        Me.lblFeeName.Text = "FeeName"
        Me.lblFeeName.Top = 0!
        Me.lblFeeName.Width = 3.125!
        '
        'txtSubTotal
        '
        Me.txtSubTotal.DataField = "SubTotal"
        Me.txtSubTotal.DistinctField = "SubTotal"
        Me.txtSubTotal.Height = 0.1979167!
        Me.txtSubTotal.Left = 6.1875!
        Me.txtSubTotal.Name = "txtSubTotal"
        Me.txtSubTotal.OutputFormat = resources.GetString("txtSubTotal.OutputFormat")
        Me.txtSubTotal.Style = "ddo-char-set: 0; text-align: right; font-size: 8.25pt; font-family: Tahoma"
        Me.txtSubTotal.SummaryGroup = "GroupHeader2"
        Me.txtSubTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtSubTotal.Text = "SubTotal"
        Me.txtSubTotal.Top = 0!
        Me.txtSubTotal.Width = 1.0!
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Picture, Me.txtPage, Me.txtPageCount, Me.txtPageOf})
        Me.PageFooter1.Height = 0.5416667!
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
        Me.txtPageOf.Left = 5.75!
        Me.txtPageOf.Name = "txtPageOf"
        Me.txtPageOf.Style = "ddo-char-set: 0; text-align: right; font-size: 9.75pt; font-family: Tahoma"
        Me.txtPageOf.Text = Nothing
        Me.txtPageOf.Top = 0.125!
        Me.txtPageOf.Width = 1.6875!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape1, Me.txtAcctNumber, Me.txtAcctName})
        Me.GroupHeader1.DataField = "Name"
        Me.GroupHeader1.Height = 0.1979167!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.Color.LightGray
        Me.Shape1.Height = 0.1875!
        Me.Shape1.Left = 0!
        Me.Shape1.LineColor = System.Drawing.Color.DimGray
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = 9.999999!
        Me.Shape1.Top = 0!
        Me.Shape1.Width = 7.5!
        '
        'txtAcctNumber
        '
        Me.txtAcctNumber.DataField = "Number"
        Me.txtAcctNumber.Height = 0.1875!
        Me.txtAcctNumber.Left = 2.5!
        Me.txtAcctNumber.Name = "txtAcctNumber"
        Me.txtAcctNumber.Style = "font-weight: bold; font-size: 8.25pt; font-family: Tahoma; vertical-align: middle"
        Me.txtAcctNumber.Text = "Account Number"
        Me.txtAcctNumber.Top = 0!
        Me.txtAcctNumber.Width = 2.042!
        '
        'txtAcctName
        '
        Me.txtAcctName.DataField = "Name"
        Me.txtAcctName.Height = 0.19!
        Me.txtAcctName.Left = 0.0625!
        Me.txtAcctName.Name = "txtAcctName"
        Me.txtAcctName.Style = "font-weight: bold; font-size: 8.25pt; font-family: Tahoma; vertical-align: middle"
        Me.txtAcctName.Text = "Account Name"
        Me.txtAcctName.Top = 0!
        Me.txtAcctName.Width = 2.4375!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.subGrandTotals, Me.Shape2, Me.lblAcctTotal, Me.txtGroupTotal})
        Me.GroupFooter1.Height = 0.2916667!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'subGrandTotals
        '
        Me.subGrandTotals.CloseBorder = False
        Me.subGrandTotals.Height = 0.125!
        Me.subGrandTotals.Left = 0.0625!
        Me.subGrandTotals.Name = "subGrandTotals"
        Me.subGrandTotals.Report = Nothing
        Me.subGrandTotals.ReportName = ""
        Me.subGrandTotals.Top = 0.125!
        Me.subGrandTotals.Width = 2.9375!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.Gainsboro
        Me.Shape2.Height = 0.1875!
        Me.Shape2.Left = 5.1875!
        Me.Shape2.LineColor = System.Drawing.Color.Transparent
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = 9.999999!
        Me.Shape2.Top = 0!
        Me.Shape2.Width = 2.3125!
        '
        'lblAcctTotal
        '
        Me.lblAcctTotal.Height = 0.2!
        Me.lblAcctTotal.HyperLink = Nothing
        Me.lblAcctTotal.Left = 5.1875!
        Me.lblAcctTotal.MultiLine = False
        Me.lblAcctTotal.Name = "lblAcctTotal"
        Me.lblAcctTotal.Style = "text-align: right; font-size: 8.25pt; font-family: Tahoma; white-space: nowrap"
        Me.lblAcctTotal.Text = "Account Total:"
        Me.lblAcctTotal.Top = 0!
        Me.lblAcctTotal.Width = 1.0!
        '
        'txtGroupTotal
        '
        Me.txtGroupTotal.DataField = "SubTotal"
        Me.txtGroupTotal.DistinctField = "SubTotal"
        Me.txtGroupTotal.Height = 0.1875!
        Me.txtGroupTotal.Left = 6.3125!
        Me.txtGroupTotal.Name = "txtGroupTotal"
        Me.txtGroupTotal.OutputFormat = resources.GetString("txtGroupTotal.OutputFormat")
        Me.txtGroupTotal.Style = "ddo-char-set: 0; text-align: right; font-size: 8.25pt; font-family: Tahoma"
        Me.txtGroupTotal.SummaryGroup = "GroupHeader1"
        Me.txtGroupTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtGroupTotal.Text = "Group Total"
        Me.txtGroupTotal.Top = 0!
        Me.txtGroupTotal.Width = 0.8125!
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblFeeName, Me.txtSubTotal})
        Me.GroupHeader2.DataField = "FeeName"
        Me.GroupHeader2.Height = 0.1979167!
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line1})
        Me.GroupFooter2.Height = 0.01041667!
        Me.GroupFooter2.Name = "GroupFooter2"
        '
        'rptRevenueAcctBreakdown
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: n" & _
                    "ormal; font-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                    "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFeeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAcctNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAcctName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAcctTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGroupTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents lblCountyName As DataDynamics.ActiveReports.Label
    Private WithEvents lblCriteria As DataDynamics.ActiveReports.Label
    Private WithEvents lblDate As DataDynamics.ActiveReports.Label
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents Picture As DataDynamics.ActiveReports.Picture
    Private WithEvents txtPage As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPageCount As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPageOf As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblFeeName As DataDynamics.ActiveReports.Label
    Friend WithEvents txtSubTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    Friend WithEvents txtAcctName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAcctNumber As DataDynamics.ActiveReports.TextBox
    Friend WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents Shape2 As DataDynamics.ActiveReports.Shape
    Friend WithEvents txtGroupTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblAcctTotal As DataDynamics.ActiveReports.Label
    Friend WithEvents GroupHeader2 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents GroupFooter2 As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents subGrandTotals As DataDynamics.ActiveReports.SubReport
End Class
End Namespace
