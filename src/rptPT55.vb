Imports System.Resources

Namespace BrateNo
Partial Public Class rptPT55
    Inherits DataDynamics.ActiveReports.ActiveReport

    'Required by the Designer
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptPT55))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.Shape1 = New DataDynamics.ActiveReports.Shape
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Shape2 = New DataDynamics.ActiveReports.Shape
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.Line4 = New DataDynamics.ActiveReports.Line
        Me.Line5 = New DataDynamics.ActiveReports.Line
        Me.Line6 = New DataDynamics.ActiveReports.Line
        Me.Line7 = New DataDynamics.ActiveReports.Line
        Me.Line8 = New DataDynamics.ActiveReports.Line
        Me.Line9 = New DataDynamics.ActiveReports.Line
        Me.Line10 = New DataDynamics.ActiveReports.Line
        Me.Line11 = New DataDynamics.ActiveReports.Line
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.Label12 = New DataDynamics.ActiveReports.Label
        Me.Shape3 = New DataDynamics.ActiveReports.Shape
        Me.Label13 = New DataDynamics.ActiveReports.Label
        Me.CheckBox1 = New DataDynamics.ActiveReports.CheckBox
        Me.CheckBox2 = New DataDynamics.ActiveReports.CheckBox
        Me.CheckBox3 = New DataDynamics.ActiveReports.CheckBox
        Me.CheckBox4 = New DataDynamics.ActiveReports.CheckBox
        Me.CheckBox5 = New DataDynamics.ActiveReports.CheckBox
        Me.CheckBox6 = New DataDynamics.ActiveReports.CheckBox
        Me.CheckBox7 = New DataDynamics.ActiveReports.CheckBox
        Me.CheckBox8 = New DataDynamics.ActiveReports.CheckBox
        Me.Label14 = New DataDynamics.ActiveReports.Label
        Me.Label15 = New DataDynamics.ActiveReports.Label
        Me.Label16 = New DataDynamics.ActiveReports.Label
        Me.Label17 = New DataDynamics.ActiveReports.Label
        Me.Label18 = New DataDynamics.ActiveReports.Label
        Me.Label19 = New DataDynamics.ActiveReports.Label
        Me.Label20 = New DataDynamics.ActiveReports.Label
        Me.Label21 = New DataDynamics.ActiveReports.Label
        Me.Label22 = New DataDynamics.ActiveReports.Label
        Me.Label23 = New DataDynamics.ActiveReports.Label
        Me.Label24 = New DataDynamics.ActiveReports.Label
        Me.Label25 = New DataDynamics.ActiveReports.Label
        Me.Label26 = New DataDynamics.ActiveReports.Label
        Me.Label27 = New DataDynamics.ActiveReports.Label
        Me.Label28 = New DataDynamics.ActiveReports.Label
        Me.Label29 = New DataDynamics.ActiveReports.Label
        Me.Label30 = New DataDynamics.ActiveReports.Label
        Me.Label31 = New DataDynamics.ActiveReports.Label
        Me.Label32 = New DataDynamics.ActiveReports.Label
        Me.Label33 = New DataDynamics.ActiveReports.Label
        Me.Label34 = New DataDynamics.ActiveReports.Label
        Me.Label35 = New DataDynamics.ActiveReports.Label
        Me.Label36 = New DataDynamics.ActiveReports.Label
        Me.Label37 = New DataDynamics.ActiveReports.Label
        Me.Label38 = New DataDynamics.ActiveReports.Label
        Me.Label39 = New DataDynamics.ActiveReports.Label
        Me.Label40 = New DataDynamics.ActiveReports.Label
        Me.txtSeq = New DataDynamics.ActiveReports.TextBox
        Me.txtParcel = New DataDynamics.ActiveReports.TextBox
        Me.txtRN = New DataDynamics.ActiveReports.TextBox
        Me.txtBook = New DataDynamics.ActiveReports.TextBox
        Me.txtPage = New DataDynamics.ActiveReports.TextBox
        Me.txtInst = New DataDynamics.ActiveReports.TextBox
        Me.txtConsideration = New DataDynamics.ActiveReports.TextBox
        Me.txtExemption = New DataDynamics.ActiveReports.TextBox
        Me.txtMemp = New DataDynamics.ActiveReports.TextBox
        Me.lblCountyName = New DataDynamics.ActiveReports.TextBox
        Me.txtSeller = New DataDynamics.ActiveReports.TextBox
        Me.txtPurchaser = New DataDynamics.ActiveReports.TextBox
        Me.txtRecDate = New DataDynamics.ActiveReports.TextBox
        Me.txtDocDate = New DataDynamics.ActiveReports.TextBox
        Me.Line12 = New DataDynamics.ActiveReports.Line
        Me.Line13 = New DataDynamics.ActiveReports.Line
        Me.Line14 = New DataDynamics.ActiveReports.Line
        Me.Line15 = New DataDynamics.ActiveReports.Line
        Me.Line16 = New DataDynamics.ActiveReports.Line
        Me.Line17 = New DataDynamics.ActiveReports.Line
        Me.Line18 = New DataDynamics.ActiveReports.Line
        Me.Line19 = New DataDynamics.ActiveReports.Line
        Me.Line20 = New DataDynamics.ActiveReports.Line
        Me.Line21 = New DataDynamics.ActiveReports.Line
        Me.txtPurchaserAddress = New DataDynamics.ActiveReports.TextBox
        Me.txtSellerAddress = New DataDynamics.ActiveReports.TextBox
        Me.txtLegal = New DataDynamics.ActiveReports.TextBox
        Me.txtSeller2 = New DataDynamics.ActiveReports.TextBox
        Me.Line22 = New DataDynamics.ActiveReports.Line
        Me.Line23 = New DataDynamics.ActiveReports.Line
        Me.Line24 = New DataDynamics.ActiveReports.Line
        Me.Line25 = New DataDynamics.ActiveReports.Line
        Me.txtPurchaser2 = New DataDynamics.ActiveReports.TextBox
        Me.Label44 = New DataDynamics.ActiveReports.Label
        Me.Label45 = New DataDynamics.ActiveReports.Label
        Me.Label46 = New DataDynamics.ActiveReports.Label
        Me.Label47 = New DataDynamics.ActiveReports.Label
        Me.Label48 = New DataDynamics.ActiveReports.Label
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.Label49 = New DataDynamics.ActiveReports.Label
        Me.Label50 = New DataDynamics.ActiveReports.Label
        Me.Label51 = New DataDynamics.ActiveReports.Label
        Me.Label52 = New DataDynamics.ActiveReports.Label
        Me.Label53 = New DataDynamics.ActiveReports.Label
        Me.Label54 = New DataDynamics.ActiveReports.Label
        Me.Label55 = New DataDynamics.ActiveReports.Label
        Me.Label56 = New DataDynamics.ActiveReports.Label
        Me.Label57 = New DataDynamics.ActiveReports.Label
        Me.Label58 = New DataDynamics.ActiveReports.Label
        Me.Label59 = New DataDynamics.ActiveReports.Label
        Me.Label60 = New DataDynamics.ActiveReports.Label
        Me.Label61 = New DataDynamics.ActiveReports.Label
        Me.Label62 = New DataDynamics.ActiveReports.Label
        Me.Label63 = New DataDynamics.ActiveReports.Label
        Me.Label64 = New DataDynamics.ActiveReports.Label
        Me.Label65 = New DataDynamics.ActiveReports.Label
        Me.Label66 = New DataDynamics.ActiveReports.Label
        Me.Label67 = New DataDynamics.ActiveReports.Label
        Me.Label68 = New DataDynamics.ActiveReports.Label
        Me.Label69 = New DataDynamics.ActiveReports.Label
        Me.Label70 = New DataDynamics.ActiveReports.Label
        Me.Label71 = New DataDynamics.ActiveReports.Label
        Me.Label72 = New DataDynamics.ActiveReports.Label
        Me.Label73 = New DataDynamics.ActiveReports.Label
        Me.Label74 = New DataDynamics.ActiveReports.Label
        Me.Label75 = New DataDynamics.ActiveReports.Label
        Me.Label76 = New DataDynamics.ActiveReports.Label
        Me.Label77 = New DataDynamics.ActiveReports.Label
        Me.Label82 = New DataDynamics.ActiveReports.Label
        Me.Line27 = New DataDynamics.ActiveReports.Line
        Me.Line28 = New DataDynamics.ActiveReports.Line
        Me.Line29 = New DataDynamics.ActiveReports.Line
        Me.Line30 = New DataDynamics.ActiveReports.Line
        Me.Line31 = New DataDynamics.ActiveReports.Line
        Me.TextBox6 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox7 = New DataDynamics.ActiveReports.TextBox
        Me.txtTransferFee = New DataDynamics.ActiveReports.TextBox
        Me.lblMoreLegals = New DataDynamics.ActiveReports.Label
        Me.txtOtherSellerAddress = New DataDynamics.ActiveReports.TextBox
        Me.txtOtherPurchaserAddress = New DataDynamics.ActiveReports.TextBox
        Me.lblExtraLegals = New DataDynamics.ActiveReports.Label
        Me.txtMoreLegals = New DataDynamics.ActiveReports.TextBox
        Me.txtPageCount = New DataDynamics.ActiveReports.TextBox
        Me.txtPages = New DataDynamics.ActiveReports.TextBox
        Me.txtAttachments = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSeq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtParcel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConsideration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExemption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMemp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSeller, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPurchaser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRecDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPurchaserAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSellerAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLegal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSeller2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPurchaser2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label68, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label69, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label70, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label72, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label73, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label74, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label75, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label76, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label77, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label82, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransferFee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMoreLegals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOtherSellerAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOtherPurchaserAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExtraLegals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMoreLegals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttachments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Height = 0.0!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Label1
        '
        Me.Label1.Height = 0.1875!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 9.75pt; font-" & _
            "family: Times New Roman"
        Me.Label1.Text = "REAL ESTATE SALES OR TRANSFER"
        Me.Label1.Top = 0.0!
        Me.Label1.Width = 9.9375!
        '
        'Label2
        '
        Me.Label2.Height = 0.1875!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 3.75!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 9.75pt; font-" & _
            "family: Times New Roman"
        Me.Label2.Text = "SDCL 7-9-10"
        Me.Label2.Top = 0.1875!
        Me.Label2.Width = 2.25!
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape1, Me.Label3, Me.Line1, Me.Line2, Me.Label4, Me.Label5, Me.Shape2, Me.Label6, Me.Line3, Me.Line4, Me.Line5, Me.Line6, Me.Line7, Me.Line8, Me.Line9, Me.Line10, Me.Line11, Me.Label7, Me.Label8, Me.Label9, Me.Label10, Me.Label11, Me.Label12, Me.Shape3, Me.Label13, Me.CheckBox1, Me.CheckBox2, Me.CheckBox3, Me.CheckBox4, Me.CheckBox5, Me.CheckBox6, Me.CheckBox7, Me.CheckBox8, Me.Label14, Me.Label15, Me.Label16, Me.Label17, Me.Label18, Me.Label19, Me.Label20, Me.Label21, Me.Label22, Me.Label23, Me.Label24, Me.Label25, Me.Label26, Me.Label27, Me.Label28, Me.Label29, Me.Label30, Me.Label31, Me.Label32, Me.Label33, Me.Label34, Me.Label35, Me.Label36, Me.Label37, Me.Label38, Me.Label39, Me.Label40, Me.txtSeq, Me.txtParcel, Me.txtRN, Me.txtBook, Me.txtPage, Me.txtInst, Me.txtConsideration, Me.txtExemption, Me.txtMemp, Me.lblCountyName, Me.txtSeller, Me.txtPurchaser, Me.txtRecDate, Me.txtDocDate, Me.Line12, Me.Line13, Me.Line14, Me.Line15, Me.Line16, Me.Line17, Me.Line18, Me.Line19, Me.Line20, Me.Line21, Me.txtPurchaserAddress, Me.txtSellerAddress, Me.txtLegal, Me.txtSeller2, Me.Line22, Me.Line23, Me.Line24, Me.Line25, Me.Label1, Me.Label2, Me.txtPurchaser2, Me.Label44, Me.Label45, Me.Label46, Me.Label47, Me.Label48, Me.TextBox1, Me.Label49, Me.Label50, Me.Label51, Me.Label52, Me.Label53, Me.Label54, Me.Label55, Me.Label56, Me.Label57, Me.Label58, Me.Label59, Me.Label60, Me.Label61, Me.Label62, Me.Label63, Me.Label64, Me.Label65, Me.Label66, Me.Label67, Me.Label68, Me.Label69, Me.Label70, Me.Label71, Me.Label72, Me.Label73, Me.Label74, Me.Label75, Me.Label76, Me.Label77, Me.Label82, Me.Line27, Me.Line28, Me.Line29, Me.Line30, Me.Line31, Me.TextBox6, Me.TextBox7, Me.txtTransferFee, Me.lblMoreLegals, Me.txtOtherSellerAddress, Me.txtOtherPurchaserAddress, Me.lblExtraLegals, Me.txtMoreLegals})
        Me.Detail1.Height = 7.333335!
        Me.Detail1.Name = "Detail1"
        '
        'Shape1
        '
        Me.Shape1.Height = 1.0!
        Me.Shape1.Left = 4.6875!
        Me.Shape1.LineWeight = 3.0!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = 9.999999!
        Me.Shape1.Top = 1.9375!
        Me.Shape1.Width = 4.125!
        '
        'Label3
        '
        Me.Label3.Height = 0.1875!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 4.6875!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "color: White; ddo-char-set: 0; text-align: center; font-weight: bold; backgroun" & _
            "d-color: Black; font-size: 9.75pt"
        Me.Label3.Text = "FOR ASSESSORS USE ONLY"
        Me.Label3.Top = 1.9375!
        Me.Label3.Width = 4.125!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 4.6875!
        Me.Line1.LineWeight = 3.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 2.5!
        Me.Line1.Width = 4.125!
        Me.Line1.X1 = 4.6875!
        Me.Line1.X2 = 8.8125!
        Me.Line1.Y1 = 2.5!
        Me.Line1.Y2 = 2.5!
        '
        'Line2
        '
        Me.Line2.Height = 0.8125!
        Me.Line2.Left = 5.0!
        Me.Line2.LineWeight = 3.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 2.125!
        Me.Line2.Width = 0.0!
        Me.Line2.X1 = 5.0!
        Me.Line2.X2 = 5.0!
        Me.Line2.Y1 = 2.125!
        Me.Line2.Y2 = 2.9375!
        '
        'Label4
        '
        Me.Label4.Height = 0.375!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 4.6875!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "ddo-char-set: 0; font-weight: bold; font-size: 27.75pt; font-family: Franklin Go" & _
            "thic Demi Cond; vertical-align: bottom"
        Me.Label4.Text = "U"
        Me.Label4.Top = 2.125!
        Me.Label4.Width = 0.25!
        '
        'Label5
        '
        Me.Label5.Height = 0.375!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 4.6875!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 27.75pt; font" & _
            "-family: Franklin Gothic Demi Cond; vertical-align: bottom"
        Me.Label5.Text = "R"
        Me.Label5.Top = 2.5625!
        Me.Label5.Width = 0.25!
        '
        'Shape2
        '
        Me.Shape2.Height = 1.4375!
        Me.Shape2.Left = 3.5625!
        Me.Shape2.LineWeight = 3.0!
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = 9.999999!
        Me.Shape2.Top = 3.125!
        Me.Shape2.Width = 6.375!
        '
        'Label6
        '
        Me.Label6.Height = 0.1875!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 3.5625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "color: White; ddo-char-set: 0; text-align: center; font-weight: bold; backgroun" & _
            "d-color: Black; font-size: 8.25pt"
        Me.Label6.Text = "Assessed Value"
        Me.Label6.Top = 3.125!
        Me.Label6.Width = 6.375!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 3.5625!
        Me.Line3.LineWeight = 3.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 3.5625!
        Me.Line3.Width = 6.375!
        Me.Line3.X1 = 3.5625!
        Me.Line3.X2 = 9.9375!
        Me.Line3.Y1 = 3.5625!
        Me.Line3.Y2 = 3.5625!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 3.5625!
        Me.Line4.LineWeight = 3.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 3.8125!
        Me.Line4.Width = 6.375!
        Me.Line4.X1 = 3.5625!
        Me.Line4.X2 = 9.9375!
        Me.Line4.Y1 = 3.8125!
        Me.Line4.Y2 = 3.8125!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 3.5625!
        Me.Line5.LineWeight = 3.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 4.0625!
        Me.Line5.Width = 6.375!
        Me.Line5.X1 = 3.5625!
        Me.Line5.X2 = 9.9375!
        Me.Line5.Y1 = 4.0625!
        Me.Line5.Y2 = 4.0625!
        '
        'Line6
        '
        Me.Line6.Height = 0.0!
        Me.Line6.Left = 3.5625!
        Me.Line6.LineWeight = 3.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 4.3125!
        Me.Line6.Width = 6.375!
        Me.Line6.X1 = 3.5625!
        Me.Line6.X2 = 9.9375!
        Me.Line6.Y1 = 4.3125!
        Me.Line6.Y2 = 4.3125!
        '
        'Line7
        '
        Me.Line7.Height = 1.25!
        Me.Line7.Left = 4.25!
        Me.Line7.LineWeight = 3.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 3.3125!
        Me.Line7.Width = 0.0!
        Me.Line7.X1 = 4.25!
        Me.Line7.X2 = 4.25!
        Me.Line7.Y1 = 3.3125!
        Me.Line7.Y2 = 4.5625!
        '
        'Line8
        '
        Me.Line8.Height = 1.25!
        Me.Line8.Left = 4.6875!
        Me.Line8.LineWeight = 3.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 3.3125!
        Me.Line8.Width = 0.0!
        Me.Line8.X1 = 4.6875!
        Me.Line8.X2 = 4.6875!
        Me.Line8.Y1 = 3.3125!
        Me.Line8.Y2 = 4.5625!
        '
        'Line9
        '
        Me.Line9.Height = 1.25!
        Me.Line9.Left = 6.0!
        Me.Line9.LineWeight = 3.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 3.3125!
        Me.Line9.Width = 0.0!
        Me.Line9.X1 = 6.0!
        Me.Line9.X2 = 6.0!
        Me.Line9.Y1 = 3.3125!
        Me.Line9.Y2 = 4.5625!
        '
        'Line10
        '
        Me.Line10.Height = 1.25!
        Me.Line10.Left = 7.625!
        Me.Line10.LineWeight = 3.0!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 3.3125!
        Me.Line10.Width = 0.0!
        Me.Line10.X1 = 7.625!
        Me.Line10.X2 = 7.625!
        Me.Line10.Y1 = 3.3125!
        Me.Line10.Y2 = 4.5625!
        '
        'Line11
        '
        Me.Line11.Height = 1.25!
        Me.Line11.Left = 9.0!
        Me.Line11.LineWeight = 3.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 3.3125!
        Me.Line11.Width = 0.0!
        Me.Line11.X1 = 9.0!
        Me.Line11.X2 = 9.0!
        Me.Line11.Y1 = 3.3125!
        Me.Line11.Y2 = 4.5625!
        '
        'Label7
        '
        Me.Label7.Height = 0.125!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 3.625!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "ddo-char-set: 0; text-align: center; font-size: 6.75pt"
        Me.Label7.Text = "School Dist."
        Me.Label7.Top = 3.375!
        Me.Label7.Width = 0.625!
        '
        'Label8
        '
        Me.Label8.Height = 0.125!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 4.3125!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "ddo-char-set: 0; text-align: center; font-size: 6.75pt"
        Me.Label8.Text = "Year"
        Me.Label8.Top = 3.375!
        Me.Label8.Width = 0.3125!
        '
        'Label9
        '
        Me.Label9.Height = 0.125!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 4.75!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "ddo-char-set: 0; text-align: center; font-size: 6.75pt"
        Me.Label9.Text = "Buildings"
        Me.Label9.Top = 3.375!
        Me.Label9.Width = 1.1875!
        '
        'Label10
        '
        Me.Label10.Height = 0.125!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 6.5!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "ddo-char-set: 0; text-align: center; font-size: 6.75pt"
        Me.Label10.Text = "Land"
        Me.Label10.Top = 3.375!
        Me.Label10.Width = 0.5625!
        '
        'Label11
        '
        Me.Label11.Height = 0.125!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 8.125!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "ddo-char-set: 0; text-align: center; font-size: 6.75pt"
        Me.Label11.Text = "Total"
        Me.Label11.Top = 3.375!
        Me.Label11.Width = 0.375!
        '
        'Label12
        '
        Me.Label12.Height = 0.125!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 9.0625!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "ddo-char-set: 0; text-align: center; font-size: 6.75pt"
        Me.Label12.Text = "Ratio"
        Me.Label12.Top = 3.375!
        Me.Label12.Width = 0.8125!
        '
        'Shape3
        '
        Me.Shape3.Height = 0.625!
        Me.Shape3.Left = 4.25!
        Me.Shape3.LineWeight = 3.0!
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = 9.999999!
        Me.Shape3.Top = 4.6875!
        Me.Shape3.Width = 4.5!
        '
        'Label13
        '
        Me.Label13.Height = 0.1875!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 4.3125!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = ""
        Me.Label13.Text = "This sale confirmed by:"
        Me.Label13.Top = 4.75!
        Me.Label13.Width = 1.5!
        '
        'CheckBox1
        '
        Me.CheckBox1.Height = 0.1875!
        Me.CheckBox1.Left = 6.0!
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Style = "ddo-char-set: 0; font-size: 9.75pt"
        Me.CheckBox1.Text = "Grantor"
        Me.CheckBox1.Top = 4.75!
        Me.CheckBox1.Width = 0.6875!
        '
        'CheckBox2
        '
        Me.CheckBox2.Height = 0.1875!
        Me.CheckBox2.Left = 6.75!
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Style = ""
        Me.CheckBox2.Text = "Grantee"
        Me.CheckBox2.Top = 4.75!
        Me.CheckBox2.Width = 0.75!
        '
        'CheckBox3
        '
        Me.CheckBox3.Height = 0.1875!
        Me.CheckBox3.Left = 7.5625!
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Style = ""
        Me.CheckBox3.Text = "Field"
        Me.CheckBox3.Top = 4.75!
        Me.CheckBox3.Width = 0.9375!
        '
        'CheckBox4
        '
        Me.CheckBox4.Height = 0.1875!
        Me.CheckBox4.Left = 4.3125!
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Style = ""
        Me.CheckBox4.Text = "Phone"
        Me.CheckBox4.Top = 5.0!
        Me.CheckBox4.Width = 0.625!
        '
        'CheckBox5
        '
        Me.CheckBox5.Height = 0.1875!
        Me.CheckBox5.Left = 5.0!
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Style = ""
        Me.CheckBox5.Text = "Personal"
        Me.CheckBox5.Top = 5.0!
        Me.CheckBox5.Width = 0.8125!
        '
        'CheckBox6
        '
        Me.CheckBox6.Height = 0.1875!
        Me.CheckBox6.Left = 5.875!
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Style = ""
        Me.CheckBox6.Text = "Letter"
        Me.CheckBox6.Top = 5.0!
        Me.CheckBox6.Width = 0.625!
        '
        'CheckBox7
        '
        Me.CheckBox7.Height = 0.1875!
        Me.CheckBox7.Left = 6.5625!
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Style = ""
        Me.CheckBox7.Text = "Other"
        Me.CheckBox7.Top = 5.0!
        Me.CheckBox7.Width = 0.625!
        '
        'CheckBox8
        '
        Me.CheckBox8.Height = 0.1875!
        Me.CheckBox8.Left = 7.3125!
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Style = ""
        Me.CheckBox8.Text = "Cert. Of Value"
        Me.CheckBox8.Top = 5.0!
        Me.CheckBox8.Width = 1.1875!
        '
        'Label14
        '
        Me.Label14.Height = 0.1875!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 0.0625!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label14.Text = "Date of Filing"
        Me.Label14.Top = 0.5625!
        Me.Label14.Width = 0.9375!
        '
        'Label15
        '
        Me.Label15.Height = 0.1875!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 0.0625!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label15.Text = "Book"
        Me.Label15.Top = 0.8125!
        Me.Label15.Width = 0.4375!
        '
        'Label16
        '
        Me.Label16.Height = 0.1875!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 0.0625!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label16.Text = "Page"
        Me.Label16.Top = 1.0625!
        Me.Label16.Width = 0.4375!
        '
        'Label17
        '
        Me.Label17.Height = 0.1875!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 0.0625!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label17.Text = "Seller"
        Me.Label17.Top = 1.375!
        Me.Label17.Width = 0.6875!
        '
        'Label18
        '
        Me.Label18.Height = 0.1875!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 0.0625!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label18.Text = "Seller - Other:"
        Me.Label18.Top = 2.0625!
        Me.Label18.Width = 0.9375!
        '
        'Label19
        '
        Me.Label19.Height = 0.375!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 0.0625!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label19.Text = "Seller Address"
        Me.Label19.Top = 1.625!
        Me.Label19.Visible = False
        Me.Label19.Width = 0.625!
        '
        'Label20
        '
        Me.Label20.Height = 0.1875!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 0.0625!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label20.Text = "Purchaser"
        Me.Label20.Top = 2.75!
        Me.Label20.Width = 0.6875!
        '
        'Label21
        '
        Me.Label21.Height = 0.1875!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 0.0!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label21.Text = "Purchaser - Other:"
        Me.Label21.Top = 3.4375!
        Me.Label21.Width = 1.1875!
        '
        'Label22
        '
        Me.Label22.Height = 0.3125!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 0.0625!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label22.Text = "Purchaser Address"
        Me.Label22.Top = 2.9375!
        Me.Label22.Visible = False
        Me.Label22.Width = 0.6875!
        '
        'Label23
        '
        Me.Label23.Height = 0.1875!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 0.0625!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label23.Text = "Type of Deed"
        Me.Label23.Top = 4.125!
        Me.Label23.Width = 1.1875!
        '
        'Label24
        '
        Me.Label24.Height = 0.1875!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 0.0625!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label24.Text = "Other"
        Me.Label24.Top = 4.375!
        Me.Label24.Width = 0.75!
        '
        'Label25
        '
        Me.Label25.Height = 0.1875!
        Me.Label25.HyperLink = Nothing
        Me.Label25.Left = 0.0625!
        Me.Label25.Name = "Label25"
        Me.Label25.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label25.Text = "Transfer Fee"
        Me.Label25.Top = 4.625!
        Me.Label25.Width = 1.0!
        '
        'Label26
        '
        Me.Label26.Height = 0.1875!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 0.0625!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label26.Text = "Stated  Consideration"
        Me.Label26.Top = 4.875!
        Me.Label26.Width = 1.5!
        '
        'Label27
        '
        Me.Label27.Height = 0.1875!
        Me.Label27.HyperLink = Nothing
        Me.Label27.Left = 0.0625!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label27.Text = "Exemption Number"
        Me.Label27.Top = 5.125!
        Me.Label27.Width = 1.375!
        '
        'Label28
        '
        Me.Label28.Height = 0.1875!
        Me.Label28.HyperLink = Nothing
        Me.Label28.Left = 0.0625!
        Me.Label28.Name = "Label28"
        Me.Label28.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label28.Text = "Legal Description"
        Me.Label28.Top = 5.375!
        Me.Label28.Width = 1.25!
        '
        'Label29
        '
        Me.Label29.Height = 0.1875!
        Me.Label29.HyperLink = Nothing
        Me.Label29.Left = 3.4375!
        Me.Label29.Name = "Label29"
        Me.Label29.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label29.Text = "County"
        Me.Label29.Top = 0.5625!
        Me.Label29.Width = 0.625!
        '
        'Label30
        '
        Me.Label30.Height = 0.1875!
        Me.Label30.HyperLink = Nothing
        Me.Label30.Left = 3.4375!
        Me.Label30.Name = "Label30"
        Me.Label30.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label30.Text = "Sequence"
        Me.Label30.Top = 0.8125!
        Me.Label30.Width = 0.6875!
        '
        'Label31
        '
        Me.Label31.Height = 0.1875!
        Me.Label31.HyperLink = Nothing
        Me.Label31.Left = 3.4375!
        Me.Label31.Name = "Label31"
        Me.Label31.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label31.Text = "Month"
        Me.Label31.Top = 1.0625!
        Me.Label31.Width = 0.5625!
        '
        'Label32
        '
        Me.Label32.Height = 0.1875!
        Me.Label32.HyperLink = Nothing
        Me.Label32.Left = 5.5625!
        Me.Label32.Name = "Label32"
        Me.Label32.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label32.Text = "Year"
        Me.Label32.Top = 0.5625!
        Me.Label32.Width = 0.4375!
        '
        'Label33
        '
        Me.Label33.Height = 0.1875!
        Me.Label33.HyperLink = Nothing
        Me.Label33.Left = 5.5625!
        Me.Label33.Name = "Label33"
        Me.Label33.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label33.Text = "Parcel Number"
        Me.Label33.Top = 0.8125!
        Me.Label33.Width = 1.0!
        '
        'Label34
        '
        Me.Label34.Height = 0.1875!
        Me.Label34.HyperLink = Nothing
        Me.Label34.Left = 5.5625!
        Me.Label34.Name = "Label34"
        Me.Label34.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label34.Text = "Full Verified Selling Price"
        Me.Label34.Top = 1.0625!
        Me.Label34.Width = 2.0!
        '
        'Label35
        '
        Me.Label35.Height = 0.1875!
        Me.Label35.HyperLink = Nothing
        Me.Label35.Left = 7.375!
        Me.Label35.Name = "Label35"
        Me.Label35.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label35.Text = "RN"
        Me.Label35.Top = 0.5625!
        Me.Label35.Width = 0.375!
        '
        'Label36
        '
        Me.Label36.Height = 0.1875!
        Me.Label36.HyperLink = Nothing
        Me.Label36.Left = 5.5625!
        Me.Label36.Name = "Label36"
        Me.Label36.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label36.Text = "Township/Town"
        Me.Label36.Top = 1.3125!
        Me.Label36.Width = 1.1875!
        '
        'Label37
        '
        Me.Label37.Height = 0.1875!
        Me.Label37.HyperLink = Nothing
        Me.Label37.Left = 7.625!
        Me.Label37.Name = "Label37"
        Me.Label37.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label37.Text = "Range"
        Me.Label37.Top = 1.3125!
        Me.Label37.Width = 0.625!
        '
        'Label38
        '
        Me.Label38.Height = 0.1875!
        Me.Label38.HyperLink = Nothing
        Me.Label38.Left = 9.0!
        Me.Label38.Name = "Label38"
        Me.Label38.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label38.Text = "Acres"
        Me.Label38.Top = 1.3125!
        Me.Label38.Width = 0.5!
        '
        'Label39
        '
        Me.Label39.Height = 0.1875!
        Me.Label39.HyperLink = Nothing
        Me.Label39.Left = 6.5!
        Me.Label39.Name = "Label39"
        Me.Label39.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label39.Text = "Instrument Date"
        Me.Label39.Top = 1.625!
        Me.Label39.Width = 1.125!
        '
        'Label40
        '
        Me.Label40.Height = 0.1875!
        Me.Label40.HyperLink = Nothing
        Me.Label40.Left = 0.062!
        Me.Label40.Name = "Label40"
        Me.Label40.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label40.Text = "Notes:"
        Me.Label40.Top = 7.0!
        Me.Label40.Width = 0.4375!
        '
        'txtSeq
        '
        Me.txtSeq.DataField = "SeqNumber"
        Me.txtSeq.Height = 0.1875!
        Me.txtSeq.Left = 4.25!
        Me.txtSeq.Name = "txtSeq"
        Me.txtSeq.Style = "ddo-char-set: 0; font-size: 9pt"
        Me.txtSeq.Text = Nothing
        Me.txtSeq.Top = 0.8125!
        Me.txtSeq.Width = 0.875!
        '
        'txtParcel
        '
        Me.txtParcel.DataField = "ParcelNo"
        Me.txtParcel.Height = 0.1875!
        Me.txtParcel.Left = 6.6875!
        Me.txtParcel.Name = "txtParcel"
        Me.txtParcel.Style = "ddo-char-set: 0; font-size: 9pt"
        Me.txtParcel.Text = Nothing
        Me.txtParcel.Top = 0.8125!
        Me.txtParcel.Width = 1.75!
        '
        'txtRN
        '
        Me.txtRN.DataField = "RN"
        Me.txtRN.Height = 0.1875!
        Me.txtRN.Left = 7.9375!
        Me.txtRN.Name = "txtRN"
        Me.txtRN.Style = "ddo-char-set: 0; font-size: 9pt"
        Me.txtRN.Text = Nothing
        Me.txtRN.Top = 0.5625!
        Me.txtRN.Width = 0.625!
        '
        'txtBook
        '
        Me.txtBook.DataField = "Book"
        Me.txtBook.Height = 0.1875!
        Me.txtBook.Left = 0.625!
        Me.txtBook.Name = "txtBook"
        Me.txtBook.Style = "ddo-char-set: 0; font-size: 9pt"
        Me.txtBook.Text = Nothing
        Me.txtBook.Top = 0.8125!
        Me.txtBook.Width = 2.375!
        '
        'txtPage
        '
        Me.txtPage.DataField = "Page"
        Me.txtPage.Height = 0.1875!
        Me.txtPage.Left = 0.625!
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Style = "ddo-char-set: 0; font-size: 9pt"
        Me.txtPage.Text = Nothing
        Me.txtPage.Top = 1.0625!
        Me.txtPage.Width = 2.375!
        '
        'txtInst
        '
        Me.txtInst.DataField = "Instrument"
        Me.txtInst.Height = 0.1875!
        Me.txtInst.Left = 1.375!
        Me.txtInst.Name = "txtInst"
        Me.txtInst.Style = "ddo-char-set: 0; font-size: 9pt"
        Me.txtInst.Text = Nothing
        Me.txtInst.Top = 4.125!
        Me.txtInst.Width = 1.4375!
        '
        'txtConsideration
        '
        Me.txtConsideration.DataField = "Consideration"
        Me.txtConsideration.Height = 0.1875!
        Me.txtConsideration.Left = 1.6875!
        Me.txtConsideration.Name = "txtConsideration"
        Me.txtConsideration.OutputFormat = resources.GetString("txtConsideration.OutputFormat")
        Me.txtConsideration.Style = "ddo-char-set: 0; font-size: 9pt"
        Me.txtConsideration.Text = Nothing
        Me.txtConsideration.Top = 4.875!
        Me.txtConsideration.Width = 1.6875!
        '
        'txtExemption
        '
        Me.txtExemption.DataField = "ExemptionNo"
        Me.txtExemption.Height = 0.1875!
        Me.txtExemption.Left = 1.6875!
        Me.txtExemption.Name = "txtExemption"
        Me.txtExemption.Style = "ddo-char-set: 0; font-size: 9pt"
        Me.txtExemption.Text = Nothing
        Me.txtExemption.Top = 5.125!
        Me.txtExemption.Width = 1.6875!
        '
        'txtMemp
        '
        Me.txtMemp.CanGrow = False
        Me.txtMemp.DataField = "Memo"
        Me.txtMemp.Height = 0.1870002!
        Me.txtMemp.Left = 0.5!
        Me.txtMemp.MultiLine = False
        Me.txtMemp.Name = "txtMemp"
        Me.txtMemp.Style = "ddo-char-set: 0; font-size: 9pt; white-space: nowrap; text-justify: auto"
        Me.txtMemp.Top = 7.0!
        Me.txtMemp.Width = 4.062!
        '
        'lblCountyName
        '
        Me.lblCountyName.CanGrow = False
        Me.lblCountyName.Height = 0.1875!
        Me.lblCountyName.Left = 4.25!
        Me.lblCountyName.MultiLine = False
        Me.lblCountyName.Name = "lblCountyName"
        Me.lblCountyName.Style = "ddo-char-set: 0; font-size: 9pt; white-space: nowrap"
        Me.lblCountyName.Text = Nothing
        Me.lblCountyName.Top = 0.5625!
        Me.lblCountyName.Width = 1.25!
        '
        'txtSeller
        '
        Me.txtSeller.DataField = "Grantor"
        Me.txtSeller.Height = 0.1875!
        Me.txtSeller.Left = 0.8125!
        Me.txtSeller.Name = "txtSeller"
        Me.txtSeller.Style = "ddo-char-set: 0; font-size: 9pt; white-space: nowrap"
        Me.txtSeller.Text = Nothing
        Me.txtSeller.Top = 1.375!
        Me.txtSeller.Width = 3.75!
        '
        'txtPurchaser
        '
        Me.txtPurchaser.DataField = "Grantee"
        Me.txtPurchaser.Height = 0.1875!
        Me.txtPurchaser.Left = 0.8125!
        Me.txtPurchaser.Name = "txtPurchaser"
        Me.txtPurchaser.Style = "ddo-char-set: 0; font-size: 9pt; white-space: nowrap"
        Me.txtPurchaser.Text = Nothing
        Me.txtPurchaser.Top = 2.75!
        Me.txtPurchaser.Width = 3.6875!
        '
        'txtRecDate
        '
        Me.txtRecDate.DataField = "RecordDateTime"
        Me.txtRecDate.Height = 0.1875!
        Me.txtRecDate.Left = 1.0625!
        Me.txtRecDate.Name = "txtRecDate"
        Me.txtRecDate.OutputFormat = resources.GetString("txtRecDate.OutputFormat")
        Me.txtRecDate.Style = "ddo-char-set: 0; font-size: 9pt"
        Me.txtRecDate.Text = Nothing
        Me.txtRecDate.Top = 0.5625!
        Me.txtRecDate.Width = 1.9375!
        '
        'txtDocDate
        '
        Me.txtDocDate.DataField = "DocumentDate"
        Me.txtDocDate.Height = 0.1875!
        Me.txtDocDate.Left = 7.6875!
        Me.txtDocDate.Name = "txtDocDate"
        Me.txtDocDate.OutputFormat = resources.GetString("txtDocDate.OutputFormat")
        Me.txtDocDate.Style = "ddo-char-set: 0; font-size: 9pt"
        Me.txtDocDate.Text = Nothing
        Me.txtDocDate.Top = 1.625!
        Me.txtDocDate.Width = 1.3125!
        '
        'Line12
        '
        Me.Line12.Height = 0.4375!
        Me.Line12.Left = 5.375!
        Me.Line12.LineWeight = 3.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 2.5!
        Me.Line12.Width = 0.0!
        Me.Line12.X1 = 5.375!
        Me.Line12.X2 = 5.375!
        Me.Line12.Y1 = 2.5!
        Me.Line12.Y2 = 2.9375!
        '
        'Line13
        '
        Me.Line13.Height = 0.4375!
        Me.Line13.Left = 5.75!
        Me.Line13.LineWeight = 3.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 2.5!
        Me.Line13.Width = 0.0!
        Me.Line13.X1 = 5.75!
        Me.Line13.X2 = 5.75!
        Me.Line13.Y1 = 2.5!
        Me.Line13.Y2 = 2.9375!
        '
        'Line14
        '
        Me.Line14.Height = 0.8125!
        Me.Line14.Left = 6.0!
        Me.Line14.LineWeight = 3.0!
        Me.Line14.Name = "Line14"
        Me.Line14.Top = 2.125!
        Me.Line14.Width = 0.0!
        Me.Line14.X1 = 6.0!
        Me.Line14.X2 = 6.0!
        Me.Line14.Y1 = 2.125!
        Me.Line14.Y2 = 2.9375!
        '
        'Line15
        '
        Me.Line15.Height = 0.8125!
        Me.Line15.Left = 6.4375!
        Me.Line15.LineWeight = 3.0!
        Me.Line15.Name = "Line15"
        Me.Line15.Top = 2.125!
        Me.Line15.Width = 0.0!
        Me.Line15.X1 = 6.4375!
        Me.Line15.X2 = 6.4375!
        Me.Line15.Y1 = 2.125!
        Me.Line15.Y2 = 2.9375!
        '
        'Line16
        '
        Me.Line16.Height = 0.8125!
        Me.Line16.Left = 6.9375!
        Me.Line16.LineWeight = 3.0!
        Me.Line16.Name = "Line16"
        Me.Line16.Top = 2.125!
        Me.Line16.Width = 0.0!
        Me.Line16.X1 = 6.9375!
        Me.Line16.X2 = 6.9375!
        Me.Line16.Y1 = 2.125!
        Me.Line16.Y2 = 2.9375!
        '
        'Line17
        '
        Me.Line17.Height = 0.4375!
        Me.Line17.Left = 6.625!
        Me.Line17.LineWeight = 3.0!
        Me.Line17.Name = "Line17"
        Me.Line17.Top = 2.5!
        Me.Line17.Width = 0.0!
        Me.Line17.X1 = 6.625!
        Me.Line17.X2 = 6.625!
        Me.Line17.Y1 = 2.5!
        Me.Line17.Y2 = 2.9375!
        '
        'Line18
        '
        Me.Line18.Height = 0.8125!
        Me.Line18.Left = 7.1875!
        Me.Line18.LineWeight = 3.0!
        Me.Line18.Name = "Line18"
        Me.Line18.Top = 2.125!
        Me.Line18.Width = 0.0!
        Me.Line18.X1 = 7.1875!
        Me.Line18.X2 = 7.1875!
        Me.Line18.Y1 = 2.125!
        Me.Line18.Y2 = 2.9375!
        '
        'Line19
        '
        Me.Line19.Height = 0.8125!
        Me.Line19.Left = 7.6875!
        Me.Line19.LineWeight = 3.0!
        Me.Line19.Name = "Line19"
        Me.Line19.Top = 2.125!
        Me.Line19.Width = 0.0!
        Me.Line19.X1 = 7.6875!
        Me.Line19.X2 = 7.6875!
        Me.Line19.Y1 = 2.125!
        Me.Line19.Y2 = 2.9375!
        '
        'Line20
        '
        Me.Line20.Height = 0.8125!
        Me.Line20.Left = 8.0!
        Me.Line20.LineWeight = 3.0!
        Me.Line20.Name = "Line20"
        Me.Line20.Top = 2.125!
        Me.Line20.Width = 0.0!
        Me.Line20.X1 = 8.0!
        Me.Line20.X2 = 8.0!
        Me.Line20.Y1 = 2.125!
        Me.Line20.Y2 = 2.9375!
        '
        'Line21
        '
        Me.Line21.Height = 0.8125!
        Me.Line21.Left = 8.4375!
        Me.Line21.LineWeight = 3.0!
        Me.Line21.Name = "Line21"
        Me.Line21.Top = 2.125!
        Me.Line21.Width = 0.0!
        Me.Line21.X1 = 8.4375!
        Me.Line21.X2 = 8.4375!
        Me.Line21.Y1 = 2.125!
        Me.Line21.Y2 = 2.9375!
        '
        'txtPurchaserAddress
        '
        Me.txtPurchaserAddress.DataField = "GranteeInfo"
        Me.txtPurchaserAddress.Height = 0.4375!
        Me.txtPurchaserAddress.Left = 0.8125!
        Me.txtPurchaserAddress.Name = "txtPurchaserAddress"
        Me.txtPurchaserAddress.Style = "ddo-char-set: 0; font-size: 9pt"
        Me.txtPurchaserAddress.Text = Nothing
        Me.txtPurchaserAddress.Top = 2.9375!
        Me.txtPurchaserAddress.Width = 2.125!
        '
        'txtSellerAddress
        '
        Me.txtSellerAddress.DataField = "GrantorInfo"
        Me.txtSellerAddress.Height = 0.4375!
        Me.txtSellerAddress.Left = 0.8125!
        Me.txtSellerAddress.Name = "txtSellerAddress"
        Me.txtSellerAddress.Style = "ddo-char-set: 0; font-size: 9pt"
        Me.txtSellerAddress.Text = Nothing
        Me.txtSellerAddress.Top = 1.5625!
        Me.txtSellerAddress.Width = 2.25!
        '
        'txtLegal
        '
        Me.txtLegal.CanGrow = False
        Me.txtLegal.DataField = "LegalInfo"
        Me.txtLegal.Height = 1.4375!
        Me.txtLegal.Left = 0.0625!
        Me.txtLegal.Name = "txtLegal"
        Me.txtLegal.Style = "ddo-char-set: 0; font-size: 9pt"
        Me.txtLegal.Text = Nothing
        Me.txtLegal.Top = 5.5625!
        Me.txtLegal.Width = 4.1875!
        '
        'txtSeller2
        '
        Me.txtSeller2.DataField = "OtherGrantor"
        Me.txtSeller2.Height = 0.1875!
        Me.txtSeller2.Left = 1.1875!
        Me.txtSeller2.Name = "txtSeller2"
        Me.txtSeller2.Style = "ddo-char-set: 0; font-size: 9pt; white-space: nowrap"
        Me.txtSeller2.Text = Nothing
        Me.txtSeller2.Top = 2.0625!
        Me.txtSeller2.Width = 3.375!
        '
        'Line22
        '
        Me.Line22.Height = 0.0!
        Me.Line22.Left = 5.0!
        Me.Line22.LineColor = System.Drawing.Color.DarkGray
        Me.Line22.LineWeight = 1.0!
        Me.Line22.Name = "Line22"
        Me.Line22.Top = 2.3125!
        Me.Line22.Width = 3.8125!
        Me.Line22.X1 = 5.0!
        Me.Line22.X2 = 8.8125!
        Me.Line22.Y1 = 2.3125!
        Me.Line22.Y2 = 2.3125!
        '
        'Line23
        '
        Me.Line23.Height = 0.0!
        Me.Line23.Left = 5.0!
        Me.Line23.LineColor = System.Drawing.Color.DarkGray
        Me.Line23.LineWeight = 1.0!
        Me.Line23.Name = "Line23"
        Me.Line23.Top = 2.6875!
        Me.Line23.Width = 3.8125!
        Me.Line23.X1 = 5.0!
        Me.Line23.X2 = 8.8125!
        Me.Line23.Y1 = 2.6875!
        Me.Line23.Y2 = 2.6875!
        '
        'Line24
        '
        Me.Line24.Height = 0.375!
        Me.Line24.Left = 5.75!
        Me.Line24.LineColor = System.Drawing.Color.DarkGray
        Me.Line24.LineWeight = 1.0!
        Me.Line24.Name = "Line24"
        Me.Line24.Top = 2.125!
        Me.Line24.Width = 0.0!
        Me.Line24.X1 = 5.75!
        Me.Line24.X2 = 5.75!
        Me.Line24.Y1 = 2.125!
        Me.Line24.Y2 = 2.5!
        '
        'Line25
        '
        Me.Line25.Height = 0.1875!
        Me.Line25.Left = 6.625!
        Me.Line25.LineColor = System.Drawing.Color.DarkGray
        Me.Line25.LineWeight = 1.0!
        Me.Line25.Name = "Line25"
        Me.Line25.Top = 2.125!
        Me.Line25.Width = 0.0!
        Me.Line25.X1 = 6.625!
        Me.Line25.X2 = 6.625!
        Me.Line25.Y1 = 2.125!
        Me.Line25.Y2 = 2.3125!
        '
        'txtPurchaser2
        '
        Me.txtPurchaser2.CanGrow = False
        Me.txtPurchaser2.DataField = "OtherGrantee"
        Me.txtPurchaser2.Height = 0.1875!
        Me.txtPurchaser2.Left = 1.1875!
        Me.txtPurchaser2.Name = "txtPurchaser2"
        Me.txtPurchaser2.Style = "ddo-char-set: 0; font-size: 9pt; white-space: nowrap"
        Me.txtPurchaser2.Text = Nothing
        Me.txtPurchaser2.Top = 3.4375!
        Me.txtPurchaser2.Width = 2.3125!
        '
        'Label44
        '
        Me.Label44.Height = 0.125!
        Me.Label44.HyperLink = Nothing
        Me.Label44.Left = 5.0!
        Me.Label44.Name = "Label44"
        Me.Label44.Style = "ddo-char-set: 0; text-align: right; font-size: 6pt"
        Me.Label44.Text = ")SLASH PROPER"
        Me.Label44.Top = 2.1875!
        Me.Label44.Width = 0.75!
        '
        'Label45
        '
        Me.Label45.Height = 0.125!
        Me.Label45.HyperLink = Nothing
        Me.Label45.Left = 5.063!
        Me.Label45.Name = "Label45"
        Me.Label45.Style = "ddo-char-set: 0; font-size: 6pt"
        Me.Label45.Text = "BOX OR BOXES"
        Me.Label45.Top = 2.35!
        Me.Label45.Width = 0.6875!
        '
        'Label46
        '
        Me.Label46.Height = 0.125!
        Me.Label46.HyperLink = Nothing
        Me.Label46.Left = 5.125!
        Me.Label46.Name = "Label46"
        Me.Label46.Style = "font-size: 6.75pt"
        Me.Label46.Text = "20"
        Me.Label46.Top = 2.5625!
        Me.Label46.Width = 0.1875!
        '
        'Label47
        '
        Me.Label47.Height = 0.125!
        Me.Label47.HyperLink = Nothing
        Me.Label47.Left = 5.125!
        Me.Label47.Name = "Label47"
        Me.Label47.Style = "font-size: 6.75pt"
        Me.Label47.Text = "A"
        Me.Label47.Top = 2.75!
        Me.Label47.Width = 0.1875!
        '
        'Label48
        '
        Me.Label48.Height = 0.125!
        Me.Label48.HyperLink = Nothing
        Me.Label48.Left = 5.5!
        Me.Label48.Name = "Label48"
        Me.Label48.Style = "font-size: 6.75pt"
        Me.Label48.Text = "21"
        Me.Label48.Top = 2.5625!
        Me.Label48.Width = 0.1875!
        '
        'TextBox1
        '
        Me.TextBox1.Height = 0.125!
        Me.TextBox1.Left = 5.4375!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "font-size: 6.75pt"
        Me.TextBox1.Text = "A+A1"
        Me.TextBox1.Top = 2.75!
        Me.TextBox1.Width = 0.3125!
        '
        'Label49
        '
        Me.Label49.Height = 0.125!
        Me.Label49.HyperLink = Nothing
        Me.Label49.Left = 5.8125!
        Me.Label49.Name = "Label49"
        Me.Label49.Style = "font-size: 6.75pt"
        Me.Label49.Text = "22"
        Me.Label49.Top = 2.5625!
        Me.Label49.Width = 0.1875!
        '
        'Label50
        '
        Me.Label50.Height = 0.125!
        Me.Label50.HyperLink = Nothing
        Me.Label50.Left = 5.8125!
        Me.Label50.Name = "Label50"
        Me.Label50.Style = "font-size: 6.75pt"
        Me.Label50.Text = "AC"
        Me.Label50.Top = 2.75!
        Me.Label50.Width = 0.1875!
        '
        'Label51
        '
        Me.Label51.Height = 0.125!
        Me.Label51.HyperLink = Nothing
        Me.Label51.Left = 6.0!
        Me.Label51.Name = "Label51"
        Me.Label51.Style = "text-align: center; font-size: 6.75pt"
        Me.Label51.Text = "AC+AC2"
        Me.Label51.Top = 2.75!
        Me.Label51.Width = 0.4375!
        '
        'Label52
        '
        Me.Label52.Height = 0.125!
        Me.Label52.HyperLink = Nothing
        Me.Label52.Left = 6.125!
        Me.Label52.Name = "Label52"
        Me.Label52.Style = "font-size: 6.75pt"
        Me.Label52.Text = "23"
        Me.Label52.Top = 2.5625!
        Me.Label52.Width = 0.1875!
        '
        'Label53
        '
        Me.Label53.Height = 0.125!
        Me.Label53.HyperLink = Nothing
        Me.Label53.Left = 6.4375!
        Me.Label53.Name = "Label53"
        Me.Label53.Style = "text-align: center; font-size: 6.75pt"
        Me.Label53.Text = "24"
        Me.Label53.Top = 2.5625!
        Me.Label53.Width = 0.1875!
        '
        'Label54
        '
        Me.Label54.Height = 0.125!
        Me.Label54.HyperLink = Nothing
        Me.Label54.Left = 6.5!
        Me.Label54.Name = "Label54"
        Me.Label54.Style = "font-size: 6.75pt"
        Me.Label54.Text = "C"
        Me.Label54.Top = 2.75!
        Me.Label54.Width = 0.125!
        '
        'Label55
        '
        Me.Label55.Height = 0.125!
        Me.Label55.HyperLink = Nothing
        Me.Label55.Left = 6.6875!
        Me.Label55.Name = "Label55"
        Me.Label55.Style = "text-align: center; font-size: 6.75pt"
        Me.Label55.Text = "25"
        Me.Label55.Top = 2.5625!
        Me.Label55.Width = 0.1875!
        '
        'Label56
        '
        Me.Label56.Height = 0.125!
        Me.Label56.HyperLink = Nothing
        Me.Label56.Left = 6.625!
        Me.Label56.Name = "Label56"
        Me.Label56.Style = "text-align: center; font-size: 6.75pt"
        Me.Label56.Text = "C+C1"
        Me.Label56.Top = 2.75!
        Me.Label56.Width = 0.3125!
        '
        'Label57
        '
        Me.Label57.Height = 0.125!
        Me.Label57.HyperLink = Nothing
        Me.Label57.Left = 7.0!
        Me.Label57.Name = "Label57"
        Me.Label57.Style = "text-align: center; font-size: 6.75pt"
        Me.Label57.Text = "26"
        Me.Label57.Top = 2.5625!
        Me.Label57.Width = 0.1875!
        '
        'Label58
        '
        Me.Label58.Height = 0.125!
        Me.Label58.HyperLink = Nothing
        Me.Label58.Left = 7.0!
        Me.Label58.Name = "Label58"
        Me.Label58.Style = "font-size: 6.75pt"
        Me.Label58.Text = "CC"
        Me.Label58.Top = 2.75!
        Me.Label58.Width = 0.1875!
        '
        'Label59
        '
        Me.Label59.Height = 0.125!
        Me.Label59.HyperLink = Nothing
        Me.Label59.Left = 7.1875!
        Me.Label59.Name = "Label59"
        Me.Label59.Style = "text-align: center; font-size: 6.75pt"
        Me.Label59.Text = "CC+C2"
        Me.Label59.Top = 2.75!
        Me.Label59.Width = 0.4375!
        '
        'Label60
        '
        Me.Label60.Height = 0.125!
        Me.Label60.HyperLink = Nothing
        Me.Label60.Left = 7.3125!
        Me.Label60.Name = "Label60"
        Me.Label60.Style = "font-size: 6.75pt"
        Me.Label60.Text = "27"
        Me.Label60.Top = 2.5625!
        Me.Label60.Width = 0.1875!
        '
        'Label61
        '
        Me.Label61.Height = 0.125!
        Me.Label61.HyperLink = Nothing
        Me.Label61.Left = 5.0!
        Me.Label61.Name = "Label61"
        Me.Label61.Style = "ddo-char-set: 0; font-size: 6pt"
        Me.Label61.Text = "( /"
        Me.Label61.Top = 2.1875!
        Me.Label61.Width = 0.125!
        '
        'Label62
        '
        Me.Label62.Height = 0.125!
        Me.Label62.HyperLink = Nothing
        Me.Label62.Left = 7.6875!
        Me.Label62.Name = "Label62"
        Me.Label62.Style = "text-align: center; font-size: 6.75pt"
        Me.Label62.Text = "NA-Z"
        Me.Label62.Top = 2.5625!
        Me.Label62.Width = 0.3125!
        '
        'Label63
        '
        Me.Label63.Height = 0.125!
        Me.Label63.HyperLink = Nothing
        Me.Label63.Left = 8.0625!
        Me.Label63.Name = "Label63"
        Me.Label63.Style = "font-size: 6.75pt"
        Me.Label63.Text = "NON"
        Me.Label63.Top = 2.5625!
        Me.Label63.Width = 0.3125!
        '
        'Label64
        '
        Me.Label64.Height = 0.125!
        Me.Label64.HyperLink = Nothing
        Me.Label64.Left = 8.5!
        Me.Label64.Name = "Label64"
        Me.Label64.Style = "text-align: center; font-size: 6.75pt"
        Me.Label64.Text = "REJ"
        Me.Label64.Top = 2.5625!
        Me.Label64.Width = 0.25!
        '
        'Label65
        '
        Me.Label65.Height = 0.125!
        Me.Label65.HyperLink = Nothing
        Me.Label65.Left = 8.0!
        Me.Label65.Name = "Label65"
        Me.Label65.Style = "text-align: center; font-size: 6.75pt"
        Me.Label65.Text = "AG Land"
        Me.Label65.Top = 2.75!
        Me.Label65.Width = 0.4375!
        '
        'Label66
        '
        Me.Label66.Height = 0.125!
        Me.Label66.HyperLink = Nothing
        Me.Label66.Left = 6.125!
        Me.Label66.Name = "Label66"
        Me.Label66.Style = "text-align: center; font-size: 6.75pt"
        Me.Label66.Text = "5"
        Me.Label66.Top = 2.1875!
        Me.Label66.Width = 0.125!
        '
        'Label67
        '
        Me.Label67.Height = 0.125!
        Me.Label67.HyperLink = Nothing
        Me.Label67.Left = 6.125!
        Me.Label67.Name = "Label67"
        Me.Label67.Style = "text-align: center; font-size: 6.75pt"
        Me.Label67.Text = "D"
        Me.Label67.Top = 2.35!
        Me.Label67.Width = 0.125!
        '
        'Label68
        '
        Me.Label68.Height = 0.125!
        Me.Label68.HyperLink = Nothing
        Me.Label68.Left = 6.6875!
        Me.Label68.Name = "Label68"
        Me.Label68.Style = "font-size: 6.75pt"
        Me.Label68.Text = "6"
        Me.Label68.Top = 2.1875!
        Me.Label68.Width = 0.125!
        '
        'Label69
        '
        Me.Label69.Height = 0.125!
        Me.Label69.HyperLink = Nothing
        Me.Label69.Left = 6.563!
        Me.Label69.Name = "Label69"
        Me.Label69.Style = "font-size: 6.75pt"
        Me.Label69.Text = "D+D1"
        Me.Label69.Top = 2.35!
        Me.Label69.Width = 0.3125!
        '
        'Label70
        '
        Me.Label70.Height = 0.125!
        Me.Label70.HyperLink = Nothing
        Me.Label70.Left = 7.0!
        Me.Label70.Name = "Label70"
        Me.Label70.Style = "text-align: center; font-size: 6.75pt"
        Me.Label70.Text = "7"
        Me.Label70.Top = 2.1875!
        Me.Label70.Width = 0.125!
        '
        'Label71
        '
        Me.Label71.Height = 0.125!
        Me.Label71.HyperLink = Nothing
        Me.Label71.Left = 7.0!
        Me.Label71.Name = "Label71"
        Me.Label71.Style = "font-size: 6.75pt"
        Me.Label71.Text = "DC"
        Me.Label71.Top = 2.35!
        Me.Label71.Width = 0.1875!
        '
        'Label72
        '
        Me.Label72.Height = 0.125!
        Me.Label72.HyperLink = Nothing
        Me.Label72.Left = 7.375!
        Me.Label72.Name = "Label72"
        Me.Label72.Style = "font-size: 6.75pt"
        Me.Label72.Text = "8"
        Me.Label72.Top = 2.1875!
        Me.Label72.Width = 0.125!
        '
        'Label73
        '
        Me.Label73.Height = 0.125!
        Me.Label73.HyperLink = Nothing
        Me.Label73.Left = 7.188!
        Me.Label73.Name = "Label73"
        Me.Label73.Style = "text-align: center; font-size: 6.75pt"
        Me.Label73.Text = "DC+DC2"
        Me.Label73.Top = 2.35!
        Me.Label73.Width = 0.5!
        '
        'Label74
        '
        Me.Label74.Height = 0.125!
        Me.Label74.HyperLink = Nothing
        Me.Label74.Left = 7.6875!
        Me.Label74.Name = "Label74"
        Me.Label74.Style = "text-align: center; font-size: 6.75pt"
        Me.Label74.Text = "NA-Z"
        Me.Label74.Top = 2.1875!
        Me.Label74.Width = 0.3125!
        '
        'Label75
        '
        Me.Label75.Height = 0.125!
        Me.Label75.HyperLink = Nothing
        Me.Label75.Left = 8.5!
        Me.Label75.Name = "Label75"
        Me.Label75.Style = "text-align: center; font-size: 6.75pt"
        Me.Label75.Text = "REJ"
        Me.Label75.Top = 2.1875!
        Me.Label75.Width = 0.25!
        '
        'Label76
        '
        Me.Label76.Height = 0.125!
        Me.Label76.HyperLink = Nothing
        Me.Label76.Left = 8.0625!
        Me.Label76.Name = "Label76"
        Me.Label76.Style = "text-align: center; font-size: 6.75pt"
        Me.Label76.Text = "AG"
        Me.Label76.Top = 2.1875!
        Me.Label76.Width = 0.25!
        '
        'Label77
        '
        Me.Label77.Height = 0.125!
        Me.Label77.HyperLink = Nothing
        Me.Label77.Left = 8.063!
        Me.Label77.Name = "Label77"
        Me.Label77.Style = "font-size: 6.75pt"
        Me.Label77.Text = "LAND"
        Me.Label77.Top = 2.35!
        Me.Label77.Width = 0.3125!
        '
        'Label82
        '
        Me.Label82.Height = 0.1875!
        Me.Label82.HyperLink = Nothing
        Me.Label82.Left = 4.5!
        Me.Label82.Name = "Label82"
        Me.Label82.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt"
        Me.Label82.Text = "Remarks"
        Me.Label82.Top = 5.565001!
        Me.Label82.Width = 0.625!
        '
        'Line27
        '
        Me.Line27.Height = 0.0!
        Me.Line27.Left = 4.6875!
        Me.Line27.LineWeight = 1.0!
        Me.Line27.Name = "Line27"
        Me.Line27.Top = 5.96!
        Me.Line27.Width = 5.25!
        Me.Line27.X1 = 4.6875!
        Me.Line27.X2 = 9.9375!
        Me.Line27.Y1 = 5.96!
        Me.Line27.Y2 = 5.96!
        '
        'Line28
        '
        Me.Line28.Height = 0.0!
        Me.Line28.Left = 4.6875!
        Me.Line28.LineWeight = 1.0!
        Me.Line28.Name = "Line28"
        Me.Line28.Top = 6.27!
        Me.Line28.Width = 5.25!
        Me.Line28.X1 = 4.6875!
        Me.Line28.X2 = 9.9375!
        Me.Line28.Y1 = 6.27!
        Me.Line28.Y2 = 6.27!
        '
        'Line29
        '
        Me.Line29.Height = 0.0!
        Me.Line29.Left = 4.6875!
        Me.Line29.LineWeight = 1.0!
        Me.Line29.Name = "Line29"
        Me.Line29.Top = 6.58!
        Me.Line29.Width = 5.25!
        Me.Line29.X1 = 4.6875!
        Me.Line29.X2 = 9.9375!
        Me.Line29.Y1 = 6.58!
        Me.Line29.Y2 = 6.58!
        '
        'Line30
        '
        Me.Line30.Height = 0.0!
        Me.Line30.Left = 4.6875!
        Me.Line30.LineWeight = 1.0!
        Me.Line30.Name = "Line30"
        Me.Line30.Top = 6.89!
        Me.Line30.Width = 5.25!
        Me.Line30.X1 = 4.6875!
        Me.Line30.X2 = 9.9375!
        Me.Line30.Y1 = 6.89!
        Me.Line30.Y2 = 6.89!
        '
        'Line31
        '
        Me.Line31.Height = 0.0!
        Me.Line31.Left = 4.687!
        Me.Line31.LineWeight = 1.0!
        Me.Line31.Name = "Line31"
        Me.Line31.Top = 7.197001!
        Me.Line31.Width = 5.25!
        Me.Line31.X1 = 4.687!
        Me.Line31.X2 = 9.937!
        Me.Line31.Y1 = 7.197001!
        Me.Line31.Y2 = 7.197001!
        '
        'TextBox6
        '
        Me.TextBox6.CanGrow = False
        Me.TextBox6.DataField = "RecordDateTime"
        Me.TextBox6.Height = 0.1875!
        Me.TextBox6.Left = 4.25!
        Me.TextBox6.MultiLine = False
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.OutputFormat = resources.GetString("TextBox6.OutputFormat")
        Me.TextBox6.Style = "white-space: nowrap"
        Me.TextBox6.Text = Nothing
        Me.TextBox6.Top = 1.0625!
        Me.TextBox6.Width = 1.1875!
        '
        'TextBox7
        '
        Me.TextBox7.DataField = "RecordDateTime"
        Me.TextBox7.Height = 0.1875!
        Me.TextBox7.Left = 6.125!
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.OutputFormat = resources.GetString("TextBox7.OutputFormat")
        Me.TextBox7.Text = Nothing
        Me.TextBox7.Top = 0.5625!
        Me.TextBox7.Width = 0.625!
        '
        'txtTransferFee
        '
        Me.txtTransferFee.DataField = "TransferFee"
        Me.txtTransferFee.Height = 0.1875!
        Me.txtTransferFee.Left = 1.6875!
        Me.txtTransferFee.Name = "txtTransferFee"
        Me.txtTransferFee.Style = "ddo-char-set: 0; font-size: 9pt"
        Me.txtTransferFee.Text = Nothing
        Me.txtTransferFee.Top = 4.625!
        Me.txtTransferFee.Width = 1.125!
        '
        'lblMoreLegals
        '
        Me.lblMoreLegals.Height = 0.1875!
        Me.lblMoreLegals.HyperLink = Nothing
        Me.lblMoreLegals.Left = 1.375!
        Me.lblMoreLegals.Name = "lblMoreLegals"
        Me.lblMoreLegals.Style = "ddo-char-set: 0; font-size: 9pt"
        Me.lblMoreLegals.Text = "[More...see attachment]"
        Me.lblMoreLegals.Top = 5.375!
        Me.lblMoreLegals.Visible = False
        Me.lblMoreLegals.Width = 1.6875!
        '
        'txtOtherSellerAddress
        '
        Me.txtOtherSellerAddress.DataField = "OtherGrantorInfo"
        Me.txtOtherSellerAddress.Height = 0.4375!
        Me.txtOtherSellerAddress.Left = 1.1875!
        Me.txtOtherSellerAddress.Name = "txtOtherSellerAddress"
        Me.txtOtherSellerAddress.Style = "ddo-char-set: 0; font-size: 9pt"
        Me.txtOtherSellerAddress.Text = Nothing
        Me.txtOtherSellerAddress.Top = 2.25!
        Me.txtOtherSellerAddress.Width = 1.9375!
        '
        'txtOtherPurchaserAddress
        '
        Me.txtOtherPurchaserAddress.DataField = "OtherGranteeInfo"
        Me.txtOtherPurchaserAddress.Height = 0.4375!
        Me.txtOtherPurchaserAddress.Left = 1.1875!
        Me.txtOtherPurchaserAddress.Name = "txtOtherPurchaserAddress"
        Me.txtOtherPurchaserAddress.Style = "ddo-char-set: 0; font-size: 9pt"
        Me.txtOtherPurchaserAddress.Text = Nothing
        Me.txtOtherPurchaserAddress.Top = 3.625!
        Me.txtOtherPurchaserAddress.Width = 2.3125!
        '
        'lblExtraLegals
        '
        Me.lblExtraLegals.Height = 0.1875!
        Me.lblExtraLegals.HyperLink = Nothing
        Me.lblExtraLegals.Left = 5.625!
        Me.lblExtraLegals.Name = "lblExtraLegals"
        Me.lblExtraLegals.Style = "ddo-char-set: 0; font-size: 9pt"
        Me.lblExtraLegals.Text = "[More...see attachment]"
        Me.lblExtraLegals.Top = 5.4375!
        Me.lblExtraLegals.Visible = False
        Me.lblExtraLegals.Width = 1.75!
        '
        'txtMoreLegals
        '
        Me.txtMoreLegals.DataField = "Attachment"
        Me.txtMoreLegals.Height = 0.1875!
        Me.txtMoreLegals.Left = 1.375!
        Me.txtMoreLegals.Name = "txtMoreLegals"
        Me.txtMoreLegals.Style = "ddo-char-set: 0; font-size: 9pt"
        Me.txtMoreLegals.Text = Nothing
        Me.txtMoreLegals.Top = 5.375!
        Me.txtMoreLegals.Width = 1.9375!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.0625!
        Me.txtPageCount.Left = 1.75!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Tahoma"
        Me.txtPageCount.SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Top = 0.0!
        Me.txtPageCount.Visible = False
        Me.txtPageCount.Width = 0.375!
        '
        'txtPages
        '
        Me.txtPages.Height = 0.0625!
        Me.txtPages.Left = 1.3125!
        Me.txtPages.Name = "txtPages"
        Me.txtPages.Style = "ddo-char-set: 0; font-size: 9.75pt; font-family: Tahoma"
        Me.txtPages.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
        Me.txtPages.SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        Me.txtPages.Text = Nothing
        Me.txtPages.Top = 0.0!
        Me.txtPages.Visible = False
        Me.txtPages.Width = 0.375!
        '
        'txtAttachments
        '
        Me.txtAttachments.Height = 0.0625!
        Me.txtAttachments.Left = 8.5625!
        Me.txtAttachments.Name = "txtAttachments"
        Me.txtAttachments.Text = Nothing
        Me.txtAttachments.Top = 0.0!
        Me.txtAttachments.Visible = False
        Me.txtAttachments.Width = 0.9375!
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtAttachments, Me.txtPages, Me.txtPageCount})
        Me.PageFooter1.Height = 0.02083333!
        Me.PageFooter1.Name = "PageFooter1"
        Me.PageFooter1.Visible = False
        '
        'rptPT55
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: nor" & _
                    "mal; font-size: 10pt; color: Black", "Normal"))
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
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSeq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtParcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConsideration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExemption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMemp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSeller, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPurchaser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRecDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPurchaserAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSellerAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLegal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSeller2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPurchaser2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label66, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label67, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label68, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label69, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label70, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label71, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label72, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label73, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label74, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label75, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label76, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label77, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label82, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransferFee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMoreLegals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOtherSellerAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOtherPurchaserAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExtraLegals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMoreLegals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttachments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' PageHeader1 has zero height, so it takes no page space. Label1 and Label2 are added to
    ''' Detail1, not here, so the title prints once per record.
    ''' </summary>
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    ''' <summary>
    ''' Detail1 holds almost every control. Its height is about 7.33 and CanShrink is True. On a
    ''' landscape 8.5 by 11 page with 0.5 margins, the usable height is 8.5 - 0.5 - 0.5 = 7.5, so
    ''' one record fills most of a page.
    ''' </summary>
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    ''' <summary>
    ''' PageFooter1 is invisible and only 0.0208 tall. It holds txtAttachments, txtPages and
    ''' txtPageCount, which are also hidden, so nothing in it ever prints.
    ''' </summary>
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    ''' <summary>
    ''' Label1 starts at 0 and is 9.9375 wide, which almost matches the 10.0 PrintWidth. That lets
    ''' its centered title span the whole form.
    ''' </summary>
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Shape1 is a 4.125-wide box at left 4.6875. Label3 shares its top and width as a black
    ''' heading band. Line1, Line2 and Line12 through Line25 split it into a grid. Every position is
    ''' absolute, so moving Shape1 means moving all of those controls with it.
    ''' </summary>
    Friend WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    Friend WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line2 As DataDynamics.ActiveReports.Line
    Friend WithEvents Label4 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label5 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Shape2 spans 3.5625 to 3.5625 + 6.375 = 9.9375, the same right edge as Label1. Line3 to
    ''' Line6 make rows 0.25 apart from 3.5625 to 4.3125. Line7 to Line11 make columns at 4.25,
    ''' 4.6875, 6.0, 7.625 and 9.0, headed by Label7 through Label12.
    ''' </summary>
    Friend WithEvents Shape2 As DataDynamics.ActiveReports.Shape
    Friend WithEvents Label6 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line3 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line4 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line5 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line6 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line7 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line8 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line9 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line10 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line11 As DataDynamics.ActiveReports.Line
    Friend WithEvents Label7 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label8 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label9 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label10 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label11 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label12 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Shape3 frames CheckBox1 to CheckBox8 in two rows, at tops 4.75 and 5.0. None of the check
    ''' boxes gets a DataField, so nothing here ties their state to a record.
    ''' </summary>
    Friend WithEvents Shape3 As DataDynamics.ActiveReports.Shape
    Friend WithEvents Label13 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' CheckBox1 is the only check box with its own font style. The others have an empty Style,
    ''' which falls back to the report's Normal rule of Arial 10pt.
    ''' </summary>
    Friend WithEvents CheckBox1 As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents CheckBox2 As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents CheckBox3 As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents CheckBox4 As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents CheckBox5 As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents CheckBox6 As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents CheckBox7 As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents CheckBox8 As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents Label14 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label15 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label16 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label17 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label18 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Label19 is set not visible, so txtSellerAddress at top 1.5625 prints with no caption.
    ''' Label22 does the same for txtPurchaserAddress.
    ''' </summary>
    Friend WithEvents Label19 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label20 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label21 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label22 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label23 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label24 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label25 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label26 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label27 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label28 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label29 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label30 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label31 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label32 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label33 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label34 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label35 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label36 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label37 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label38 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label39 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label40 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Each txt field with a DataField fills from the column of that name in each record. txtSeq
    ''' uses SeqNumber.
    ''' </summary>
    Friend WithEvents txtSeq As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtParcel As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtRN As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBook As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPage As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtInst As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' txtConsideration gets its OutputFormat from the class's resource file under the key
    ''' "txtConsideration.OutputFormat". To change the format, edit that resource, not this code.
    ''' txtRecDate, txtDocDate, TextBox6 and TextBox7 load their formats the same way.
    ''' </summary>
    Friend WithEvents txtConsideration As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtExemption As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' txtMemp is bound to Memo and has CanGrow and MultiLine both False plus nowrap. A long note
    ''' is cut to one 4.062-wide line instead of growing into the page.
    ''' </summary>
    Friend WithEvents txtMemp As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' lblCountyName is a TextBox, not a Label. It has no DataField and its Text is Nothing, so it
    ''' prints empty unless something assigns it.
    ''' </summary>
    Friend WithEvents lblCountyName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSeller As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPurchaser As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' RecordDateTime is bound three times: here, in TextBox6 on the Month row at 1.0625, and in
    ''' TextBox7 on the Year row at 0.5625. Each shows the same value through its own resource
    ''' format.
    ''' </summary>
    Friend WithEvents txtRecDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDocDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line12 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line13 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line14 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line15 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line16 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line17 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line18 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line19 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line20 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line21 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtPurchaserAddress As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSellerAddress As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' txtLegal has CanGrow False and spans from 5.5625 to 5.5625 + 1.4375 = 7.0. That is exactly
    ''' where Label40 and txtMemp begin, so longer legal text is clipped rather than overlapping the
    ''' notes.
    ''' </summary>
    Friend WithEvents txtLegal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSeller2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line22 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line23 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line24 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line25 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' txtPurchaser2 has CanGrow False, unlike txtSeller2, so a long other-grantee name stays on
    ''' its single row.
    ''' </summary>
    Friend WithEvents txtPurchaser2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label44 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label45 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label46 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label47 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label48 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' TextBox1 is a TextBox with fixed text and no DataField, placed among the grid's Label
    ''' captions. It prints the same on every record.
    ''' </summary>
    Friend WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label49 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label50 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label51 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label52 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label53 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label54 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label55 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label56 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label57 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label58 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label59 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label60 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label61 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label62 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label63 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label64 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label65 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label66 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label67 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label68 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label69 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label70 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label71 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label72 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label73 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label74 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label75 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label76 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label77 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Label82 captions a remarks area. Line27 to Line31 rule it at roughly 0.31 steps from 5.96 to
    ''' 7.197, each 5.25 wide and ending at 9.9375.
    ''' </summary>
    Friend WithEvents Label82 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line27 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line28 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line29 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line30 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line31 As DataDynamics.ActiveReports.Line
    Friend WithEvents TextBox6 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox7 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTransferFee As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' lblMoreLegals sits at the same spot, 1.375 by 5.375, as txtMoreLegals, which is bound to
    ''' Attachment. lblExtraLegals sits at 5.625. Both labels start hidden, and nothing here makes
    ''' them visible.
    ''' </summary>
    Friend WithEvents lblMoreLegals As DataDynamics.ActiveReports.Label
    Friend WithEvents txtOtherSellerAddress As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtOtherPurchaserAddress As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblExtraLegals As DataDynamics.ActiveReports.Label
    Friend WithEvents txtMoreLegals As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' txtPageCount and txtPages both use SummaryType PageCount. They differ only in that txtPages
    ''' sets SummaryRunning All, which makes it a running count.
    ''' </summary>
    Friend WithEvents txtPageCount As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPages As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' txtAttachments has no DataField or text and is hidden in the hidden footer, so any value
    ''' given to it never shows.
    ''' </summary>
    Friend WithEvents txtAttachments As DataDynamics.ActiveReports.TextBox

End Class
End Namespace
