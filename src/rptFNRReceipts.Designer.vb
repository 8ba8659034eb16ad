Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class rptFNRReceipts
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing
    Private Label5 As DataDynamics.ActiveReports.Label
    Private lblCountyName As DataDynamics.ActiveReports.Label
    Private lblDate As DataDynamics.ActiveReports.Label
    Private lblCriteria As DataDynamics.ActiveReports.Label
    Private Line As DataDynamics.ActiveReports.Line
    Private subItems As DataDynamics.ActiveReports.SubReport
    Private subPOAs As DataDynamics.ActiveReports.SubReport
    Private lblReceipts As DataDynamics.ActiveReports.Label
    Private lblPOAs As DataDynamics.ActiveReports.Label
    Private Label2 As DataDynamics.ActiveReports.Label
    Private Label3 As DataDynamics.ActiveReports.Label
    Private txtDocPaid As DataDynamics.ActiveReports.TextBox
    Private Line1 As DataDynamics.ActiveReports.Line
    Private Label4 As DataDynamics.ActiveReports.Label
    Private txtNonDocPaid As DataDynamics.ActiveReports.TextBox
    Private Label6 As DataDynamics.ActiveReports.Label
    Private Label7 As DataDynamics.ActiveReports.Label
    Private Label8 As DataDynamics.ActiveReports.Label
    Private txtDocCharged As DataDynamics.ActiveReports.TextBox
    Private txtNonDocCharged As DataDynamics.ActiveReports.TextBox
    Private txtDocTotal As DataDynamics.ActiveReports.TextBox
    Private txtNonDocTotal As DataDynamics.ActiveReports.TextBox
    Private Label9 As DataDynamics.ActiveReports.Label
    Private txtSubPaid As DataDynamics.ActiveReports.TextBox
    Private txtSubCharged As DataDynamics.ActiveReports.TextBox
    Private txtSubTotal As DataDynamics.ActiveReports.TextBox
    Private Label10 As DataDynamics.ActiveReports.Label
    Private txtPosted As DataDynamics.ActiveReports.TextBox
    Private Label11 As DataDynamics.ActiveReports.Label
    Private txtPaidTotal As DataDynamics.ActiveReports.TextBox
    Private subPayTypeTotals As DataDynamics.ActiveReports.SubReport
    Private subAccountTotals As DataDynamics.ActiveReports.SubReport
    Private pbPOAs As DataDynamics.ActiveReports.PageBreak
    Private linePOAs As DataDynamics.ActiveReports.Line
    Private lineReceipts As DataDynamics.ActiveReports.Line
    Private pbReceipts As DataDynamics.ActiveReports.PageBreak
    Private Label12 As DataDynamics.ActiveReports.Label
    Private txtDocDebited As DataDynamics.ActiveReports.TextBox
    Private txtNonDocDebited As DataDynamics.ActiveReports.TextBox
    Private txtSubDebited As DataDynamics.ActiveReports.TextBox
    Private Label As DataDynamics.ActiveReports.Label
    Private Label1 As DataDynamics.ActiveReports.Label
    Private Label13 As DataDynamics.ActiveReports.Label
    Private Line4 As DataDynamics.ActiveReports.Line
    Private Line5 As DataDynamics.ActiveReports.Line
    Private Line6 As DataDynamics.ActiveReports.Line
    Private Label14 As DataDynamics.ActiveReports.Label
    Private Line2 As DataDynamics.ActiveReports.Line
    Private Label15 As DataDynamics.ActiveReports.Label
    Private txtRefund As DataDynamics.ActiveReports.TextBox
    Private txtDisclaimer As DataDynamics.ActiveReports.TextBox
    Private Picture As DataDynamics.ActiveReports.Picture
    Private txtPage As DataDynamics.ActiveReports.TextBox
    Private txtPageCount As DataDynamics.ActiveReports.TextBox
    Private txtPageOf As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label16 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtUnposted As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label17 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtApplied As DataDynamics.ActiveReports.TextBox

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptFNRReceipts))
        Me.Detail = New DataDynamics.ActiveReports.Detail()
        Me.subItems = New DataDynamics.ActiveReports.SubReport()
        Me.subPOAs = New DataDynamics.ActiveReports.SubReport()
        Me.lblReceipts = New DataDynamics.ActiveReports.Label()
        Me.lblPOAs = New DataDynamics.ActiveReports.Label()
        Me.Label2 = New DataDynamics.ActiveReports.Label()
        Me.Label3 = New DataDynamics.ActiveReports.Label()
        Me.txtDocPaid = New DataDynamics.ActiveReports.TextBox()
        Me.Line1 = New DataDynamics.ActiveReports.Line()
        Me.Label4 = New DataDynamics.ActiveReports.Label()
        Me.txtNonDocPaid = New DataDynamics.ActiveReports.TextBox()
        Me.Label6 = New DataDynamics.ActiveReports.Label()
        Me.Label7 = New DataDynamics.ActiveReports.Label()
        Me.Label8 = New DataDynamics.ActiveReports.Label()
        Me.txtDocCharged = New DataDynamics.ActiveReports.TextBox()
        Me.txtNonDocCharged = New DataDynamics.ActiveReports.TextBox()
        Me.txtDocTotal = New DataDynamics.ActiveReports.TextBox()
        Me.txtNonDocTotal = New DataDynamics.ActiveReports.TextBox()
        Me.Label9 = New DataDynamics.ActiveReports.Label()
        Me.txtSubPaid = New DataDynamics.ActiveReports.TextBox()
        Me.txtSubCharged = New DataDynamics.ActiveReports.TextBox()
        Me.txtSubTotal = New DataDynamics.ActiveReports.TextBox()
        Me.Label10 = New DataDynamics.ActiveReports.Label()
        Me.txtPosted = New DataDynamics.ActiveReports.TextBox()
        Me.Label11 = New DataDynamics.ActiveReports.Label()
        Me.txtPaidTotal = New DataDynamics.ActiveReports.TextBox()
        Me.subPayTypeTotals = New DataDynamics.ActiveReports.SubReport()
        Me.subAccountTotals = New DataDynamics.ActiveReports.SubReport()
        Me.pbPOAs = New DataDynamics.ActiveReports.PageBreak()
        Me.linePOAs = New DataDynamics.ActiveReports.Line()
        Me.lineReceipts = New DataDynamics.ActiveReports.Line()
        Me.pbReceipts = New DataDynamics.ActiveReports.PageBreak()
        Me.Label12 = New DataDynamics.ActiveReports.Label()
        Me.txtDocDebited = New DataDynamics.ActiveReports.TextBox()
        Me.txtNonDocDebited = New DataDynamics.ActiveReports.TextBox()
        Me.txtSubDebited = New DataDynamics.ActiveReports.TextBox()
        Me.Label = New DataDynamics.ActiveReports.Label()
        Me.Label1 = New DataDynamics.ActiveReports.Label()
        Me.Label13 = New DataDynamics.ActiveReports.Label()
        Me.Line4 = New DataDynamics.ActiveReports.Line()
        Me.Line5 = New DataDynamics.ActiveReports.Line()
        Me.Line6 = New DataDynamics.ActiveReports.Line()
        Me.Label14 = New DataDynamics.ActiveReports.Label()
        Me.Line2 = New DataDynamics.ActiveReports.Line()
        Me.Label15 = New DataDynamics.ActiveReports.Label()
        Me.txtRefund = New DataDynamics.ActiveReports.TextBox()
        Me.txtDisclaimer = New DataDynamics.ActiveReports.TextBox()
        Me.Label16 = New DataDynamics.ActiveReports.Label()
        Me.txtUnposted = New DataDynamics.ActiveReports.TextBox()
        Me.Label17 = New DataDynamics.ActiveReports.Label()
        Me.txtApplied = New DataDynamics.ActiveReports.TextBox()
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader()
        Me.Label5 = New DataDynamics.ActiveReports.Label()
        Me.lblCountyName = New DataDynamics.ActiveReports.Label()
        Me.lblDate = New DataDynamics.ActiveReports.Label()
        Me.lblCriteria = New DataDynamics.ActiveReports.Label()
        Me.Line = New DataDynamics.ActiveReports.Line()
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter()
        Me.Picture = New DataDynamics.ActiveReports.Picture()
        Me.txtPage = New DataDynamics.ActiveReports.TextBox()
        Me.txtPageCount = New DataDynamics.ActiveReports.TextBox()
        Me.txtPageOf = New DataDynamics.ActiveReports.TextBox()
        CType(Me.lblReceipts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPOAs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNonDocPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocCharged, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNonDocCharged, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNonDocTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubCharged, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPosted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPaidTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocDebited, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNonDocDebited, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubDebited, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefund, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnposted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtApplied, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.subItems, Me.subPOAs, Me.lblReceipts, Me.lblPOAs, Me.Label2, Me.Label3, Me.txtDocPaid, Me.Line1, Me.Label4, Me.txtNonDocPaid, Me.Label6, Me.Label7, Me.Label8, Me.txtDocCharged, Me.txtNonDocCharged, Me.txtDocTotal, Me.txtNonDocTotal, Me.Label9, Me.txtSubPaid, Me.txtSubCharged, Me.txtSubTotal, Me.Label10, Me.txtPosted, Me.Label11, Me.txtPaidTotal, Me.subPayTypeTotals, Me.subAccountTotals, Me.pbPOAs, Me.linePOAs, Me.lineReceipts, Me.pbReceipts, Me.Label12, Me.txtDocDebited, Me.txtNonDocDebited, Me.txtSubDebited, Me.Label, Me.Label1, Me.Label13, Me.Line4, Me.Line5, Me.Line6, Me.Label14, Me.Line2, Me.Label15, Me.txtRefund, Me.txtDisclaimer, Me.Label16, Me.txtUnposted, Me.Label17, Me.txtApplied})
        Me.Detail.Height = 4.083333!
        Me.Detail.Name = "Detail"
        '
        'subItems
        '
        Me.subItems.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subItems.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subItems.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subItems.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subItems.CloseBorder = False
        Me.subItems.Location = CType(resources.GetObject("subItems.Location"), System.Drawing.PointF)
        Me.subItems.Name = "subItems"
        Me.subItems.Report = Nothing
        Me.subItems.Size = New System.Drawing.SizeF(9.875!, 0.0625!)
        '
        'subPOAs
        '
        Me.subPOAs.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subPOAs.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subPOAs.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subPOAs.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subPOAs.CloseBorder = False
        Me.subPOAs.Location = CType(resources.GetObject("subPOAs.Location"), System.Drawing.PointF)
        Me.subPOAs.Name = "subPOAs"
        Me.subPOAs.Report = Nothing
        Me.subPOAs.Size = New System.Drawing.SizeF(9.875!, 0.0625!)
        '
        'lblReceipts
        '
        Me.lblReceipts.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblReceipts.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblReceipts.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblReceipts.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblReceipts.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReceipts.HyperLink = Nothing
        Me.lblReceipts.Location = CType(resources.GetObject("lblReceipts.Location"), System.Drawing.PointF)
        Me.lblReceipts.Name = "lblReceipts"
        Me.lblReceipts.Size = New System.Drawing.SizeF(2.0625!, 0.1875!)
        Me.lblReceipts.Text = "Receipts:"
        '
        'lblPOAs
        '
        Me.lblPOAs.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPOAs.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPOAs.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPOAs.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPOAs.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPOAs.HyperLink = Nothing
        Me.lblPOAs.Location = CType(resources.GetObject("lblPOAs.Location"), System.Drawing.PointF)
        Me.lblPOAs.Name = "lblPOAs"
        Me.lblPOAs.Size = New System.Drawing.SizeF(2.0625!, 0.1875!)
        Me.lblPOAs.Text = "Customer Account Activity:"
        '
        'Label2
        '
        Me.Label2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.HyperLink = Nothing
        Me.Label2.Location = CType(resources.GetObject("Label2.Location"), System.Drawing.PointF)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.SizeF(2.0625!, 0.1875!)
        Me.Label2.Text = "Summary:"
        '
        'Label3
        '
        Me.Label3.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.Label3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.HyperLink = Nothing
        Me.Label3.Location = CType(resources.GetObject("Label3.Location"), System.Drawing.PointF)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.SizeF(0.9375!, 0.15625!)
        Me.Label3.Text = "Document:"
        '
        'txtDocPaid
        '
        Me.txtDocPaid.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtDocPaid.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDocPaid.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDocPaid.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDocPaid.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDocPaid.CanShrink = True
        Me.txtDocPaid.DistinctField = Nothing
        Me.txtDocPaid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocPaid.Location = CType(resources.GetObject("txtDocPaid.Location"), System.Drawing.PointF)
        Me.txtDocPaid.Name = "txtDocPaid"
        Me.txtDocPaid.OutputFormat = "$#,##0.00"
        Me.txtDocPaid.Size = New System.Drawing.SizeF(1.0!, 0.15625!)
        Me.txtDocPaid.Text = Nothing
        '
        'Line1
        '
        Me.Line1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 9.9375!
        Me.Line1.Y1 = 1.0!
        Me.Line1.Y2 = 1.0!
        '
        'Label4
        '
        Me.Label4.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.Label4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.HyperLink = Nothing
        Me.Label4.Location = CType(resources.GetObject("Label4.Location"), System.Drawing.PointF)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.SizeF(0.9375!, 0.15625!)
        Me.Label4.Text = "Non Document:"
        '
        'txtNonDocPaid
        '
        Me.txtNonDocPaid.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtNonDocPaid.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNonDocPaid.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNonDocPaid.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNonDocPaid.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNonDocPaid.CanShrink = True
        Me.txtNonDocPaid.DistinctField = Nothing
        Me.txtNonDocPaid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNonDocPaid.Location = CType(resources.GetObject("txtNonDocPaid.Location"), System.Drawing.PointF)
        Me.txtNonDocPaid.Name = "txtNonDocPaid"
        Me.txtNonDocPaid.OutputFormat = "$#,##0.00"
        Me.txtNonDocPaid.Size = New System.Drawing.SizeF(1.0!, 0.15625!)
        Me.txtNonDocPaid.Text = Nothing
        '
        'Label6
        '
        Me.Label6.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.Label6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.HyperLink = Nothing
        Me.Label6.Location = CType(resources.GetObject("Label6.Location"), System.Drawing.PointF)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        Me.Label6.Text = "Paid"
        '
        'Label7
        '
        Me.Label7.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.Label7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.HyperLink = Nothing
        Me.Label7.Location = CType(resources.GetObject("Label7.Location"), System.Drawing.PointF)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        Me.Label7.Text = "Charged"
        '
        'Label8
        '
        Me.Label8.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.Label8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.HyperLink = Nothing
        Me.Label8.Location = CType(resources.GetObject("Label8.Location"), System.Drawing.PointF)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        Me.Label8.Text = "Total"
        '
        'txtDocCharged
        '
        Me.txtDocCharged.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtDocCharged.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDocCharged.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDocCharged.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDocCharged.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDocCharged.CanShrink = True
        Me.txtDocCharged.DistinctField = Nothing
        Me.txtDocCharged.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocCharged.Location = CType(resources.GetObject("txtDocCharged.Location"), System.Drawing.PointF)
        Me.txtDocCharged.Name = "txtDocCharged"
        Me.txtDocCharged.OutputFormat = "$#,##0.00"
        Me.txtDocCharged.Size = New System.Drawing.SizeF(0.9375!, 0.15625!)
        Me.txtDocCharged.Text = Nothing
        '
        'txtNonDocCharged
        '
        Me.txtNonDocCharged.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtNonDocCharged.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNonDocCharged.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNonDocCharged.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNonDocCharged.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNonDocCharged.CanShrink = True
        Me.txtNonDocCharged.DistinctField = Nothing
        Me.txtNonDocCharged.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNonDocCharged.Location = CType(resources.GetObject("txtNonDocCharged.Location"), System.Drawing.PointF)
        Me.txtNonDocCharged.Name = "txtNonDocCharged"
        Me.txtNonDocCharged.OutputFormat = "$#,##0.00"
        Me.txtNonDocCharged.Size = New System.Drawing.SizeF(0.9375!, 0.15625!)
        Me.txtNonDocCharged.Text = Nothing
        '
        'txtDocTotal
        '
        Me.txtDocTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtDocTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDocTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDocTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDocTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDocTotal.CanShrink = True
        Me.txtDocTotal.DistinctField = Nothing
        Me.txtDocTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocTotal.Location = CType(resources.GetObject("txtDocTotal.Location"), System.Drawing.PointF)
        Me.txtDocTotal.Name = "txtDocTotal"
        Me.txtDocTotal.OutputFormat = "$#,##0.00"
        Me.txtDocTotal.Size = New System.Drawing.SizeF(0.9375!, 0.15625!)
        Me.txtDocTotal.Text = Nothing
        '
        'txtNonDocTotal
        '
        Me.txtNonDocTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtNonDocTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNonDocTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNonDocTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNonDocTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNonDocTotal.CanShrink = True
        Me.txtNonDocTotal.DistinctField = Nothing
        Me.txtNonDocTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNonDocTotal.Location = CType(resources.GetObject("txtNonDocTotal.Location"), System.Drawing.PointF)
        Me.txtNonDocTotal.Name = "txtNonDocTotal"
        Me.txtNonDocTotal.OutputFormat = "$#,##0.00"
        Me.txtNonDocTotal.Size = New System.Drawing.SizeF(0.9375!, 0.15625!)
        Me.txtNonDocTotal.Text = Nothing
        '
        'Label9
        '
        Me.Label9.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.Label9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.HyperLink = Nothing
        Me.Label9.Location = CType(resources.GetObject("Label9.Location"), System.Drawing.PointF)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.SizeF(0.9375!, 0.15625!)
        Me.Label9.Text = "Subtotal:"
        '
        'txtSubPaid
        '
        Me.txtSubPaid.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtSubPaid.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSubPaid.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSubPaid.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSubPaid.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSubPaid.CanShrink = True
        Me.txtSubPaid.DistinctField = Nothing
        Me.txtSubPaid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubPaid.Location = CType(resources.GetObject("txtSubPaid.Location"), System.Drawing.PointF)
        Me.txtSubPaid.Name = "txtSubPaid"
        Me.txtSubPaid.OutputFormat = "$#,##0.00"
        Me.txtSubPaid.Size = New System.Drawing.SizeF(1.0!, 0.15625!)
        Me.txtSubPaid.Text = Nothing
        '
        'txtSubCharged
        '
        Me.txtSubCharged.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtSubCharged.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSubCharged.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSubCharged.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSubCharged.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSubCharged.CanShrink = True
        Me.txtSubCharged.DistinctField = Nothing
        Me.txtSubCharged.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubCharged.Location = CType(resources.GetObject("txtSubCharged.Location"), System.Drawing.PointF)
        Me.txtSubCharged.Name = "txtSubCharged"
        Me.txtSubCharged.OutputFormat = "$#,##0.00"
        Me.txtSubCharged.Size = New System.Drawing.SizeF(0.9375!, 0.15625!)
        Me.txtSubCharged.Text = Nothing
        '
        'txtSubTotal
        '
        Me.txtSubTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtSubTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSubTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSubTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSubTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSubTotal.CanShrink = True
        Me.txtSubTotal.DistinctField = Nothing
        Me.txtSubTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubTotal.Location = CType(resources.GetObject("txtSubTotal.Location"), System.Drawing.PointF)
        Me.txtSubTotal.Name = "txtSubTotal"
        Me.txtSubTotal.OutputFormat = "$#,##0.00"
        Me.txtSubTotal.Size = New System.Drawing.SizeF(0.9375!, 0.15625!)
        Me.txtSubTotal.Text = Nothing
        '
        'Label10
        '
        Me.Label10.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.Label10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.HyperLink = Nothing
        Me.Label10.Location = CType(resources.GetObject("Label10.Location"), System.Drawing.PointF)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.SizeF(1.0625!, 0.15625!)
        Me.Label10.Text = "Net Posted:"
        '
        'txtPosted
        '
        Me.txtPosted.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtPosted.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPosted.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPosted.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPosted.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPosted.CanShrink = True
        Me.txtPosted.DistinctField = Nothing
        Me.txtPosted.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPosted.Location = CType(resources.GetObject("txtPosted.Location"), System.Drawing.PointF)
        Me.txtPosted.Name = "txtPosted"
        Me.txtPosted.OutputFormat = "$#,##0.00"
        Me.txtPosted.Size = New System.Drawing.SizeF(0.9375!, 0.15625!)
        Me.txtPosted.Text = Nothing
        '
        'Label11
        '
        Me.Label11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.HyperLink = Nothing
        Me.Label11.Location = CType(resources.GetObject("Label11.Location"), System.Drawing.PointF)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.SizeF(1.0625!, 0.15625!)
        Me.Label11.Text = "Paid Total:"
        Me.Label11.Visible = False
        '
        'txtPaidTotal
        '
        Me.txtPaidTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtPaidTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPaidTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPaidTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPaidTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPaidTotal.CanShrink = True
        Me.txtPaidTotal.DistinctField = Nothing
        Me.txtPaidTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaidTotal.Location = CType(resources.GetObject("txtPaidTotal.Location"), System.Drawing.PointF)
        Me.txtPaidTotal.Name = "txtPaidTotal"
        Me.txtPaidTotal.OutputFormat = "$#,##0.00"
        Me.txtPaidTotal.Size = New System.Drawing.SizeF(0.9375!, 0.15625!)
        Me.txtPaidTotal.Text = Nothing
        Me.txtPaidTotal.Visible = False
        '
        'subPayTypeTotals
        '
        Me.subPayTypeTotals.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subPayTypeTotals.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subPayTypeTotals.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subPayTypeTotals.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subPayTypeTotals.CloseBorder = False
        Me.subPayTypeTotals.Location = CType(resources.GetObject("subPayTypeTotals.Location"), System.Drawing.PointF)
        Me.subPayTypeTotals.Name = "subPayTypeTotals"
        Me.subPayTypeTotals.Report = Nothing
        Me.subPayTypeTotals.Size = New System.Drawing.SizeF(5.125!, 0.1875!)
        '
        'subAccountTotals
        '
        Me.subAccountTotals.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subAccountTotals.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subAccountTotals.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subAccountTotals.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subAccountTotals.CloseBorder = False
        Me.subAccountTotals.Location = CType(resources.GetObject("subAccountTotals.Location"), System.Drawing.PointF)
        Me.subAccountTotals.Name = "subAccountTotals"
        Me.subAccountTotals.Report = Nothing
        Me.subAccountTotals.Size = New System.Drawing.SizeF(5.125!, 0.1875!)
        '
        'pbPOAs
        '
        Me.pbPOAs.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.pbPOAs.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.pbPOAs.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.pbPOAs.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.pbPOAs.Location = CType(resources.GetObject("pbPOAs.Location"), System.Drawing.PointF)
        Me.pbPOAs.Name = "pbPOAs"
        Me.pbPOAs.Size = New System.Drawing.SizeF(10.0!, 0.0625!)
        '
        'linePOAs
        '
        Me.linePOAs.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.linePOAs.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.linePOAs.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.linePOAs.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.linePOAs.LineWeight = 1.0!
        Me.linePOAs.Name = "linePOAs"
        Me.linePOAs.X1 = 0.0625!
        Me.linePOAs.X2 = 9.9375!
        Me.linePOAs.Y1 = 0.625!
        Me.linePOAs.Y2 = 0.625!
        '
        'lineReceipts
        '
        Me.lineReceipts.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lineReceipts.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lineReceipts.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lineReceipts.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lineReceipts.LineWeight = 1.0!
        Me.lineReceipts.Name = "lineReceipts"
        Me.lineReceipts.X1 = 0.0625!
        Me.lineReceipts.X2 = 9.9375!
        Me.lineReceipts.Y1 = 0.25!
        Me.lineReceipts.Y2 = 0.25!
        '
        'pbReceipts
        '
        Me.pbReceipts.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.pbReceipts.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.pbReceipts.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.pbReceipts.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.pbReceipts.Location = CType(resources.GetObject("pbReceipts.Location"), System.Drawing.PointF)
        Me.pbReceipts.Name = "pbReceipts"
        Me.pbReceipts.Size = New System.Drawing.SizeF(10.0!, 0.05555556!)
        '
        'Label12
        '
        Me.Label12.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.Label12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.HyperLink = Nothing
        Me.Label12.Location = CType(resources.GetObject("Label12.Location"), System.Drawing.PointF)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        Me.Label12.Text = "Debited"
        '
        'txtDocDebited
        '
        Me.txtDocDebited.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtDocDebited.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDocDebited.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDocDebited.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDocDebited.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDocDebited.CanShrink = True
        Me.txtDocDebited.DistinctField = Nothing
        Me.txtDocDebited.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocDebited.Location = CType(resources.GetObject("txtDocDebited.Location"), System.Drawing.PointF)
        Me.txtDocDebited.Name = "txtDocDebited"
        Me.txtDocDebited.OutputFormat = "$#,##0.00"
        Me.txtDocDebited.Size = New System.Drawing.SizeF(0.9375!, 0.15625!)
        Me.txtDocDebited.Text = Nothing
        '
        'txtNonDocDebited
        '
        Me.txtNonDocDebited.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtNonDocDebited.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNonDocDebited.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNonDocDebited.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNonDocDebited.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNonDocDebited.CanShrink = True
        Me.txtNonDocDebited.DistinctField = Nothing
        Me.txtNonDocDebited.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNonDocDebited.Location = CType(resources.GetObject("txtNonDocDebited.Location"), System.Drawing.PointF)
        Me.txtNonDocDebited.Name = "txtNonDocDebited"
        Me.txtNonDocDebited.OutputFormat = "$#,##0.00"
        Me.txtNonDocDebited.Size = New System.Drawing.SizeF(0.9375!, 0.15625!)
        Me.txtNonDocDebited.Text = Nothing
        '
        'txtSubDebited
        '
        Me.txtSubDebited.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtSubDebited.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSubDebited.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSubDebited.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSubDebited.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSubDebited.CanShrink = True
        Me.txtSubDebited.DistinctField = Nothing
        Me.txtSubDebited.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubDebited.Location = CType(resources.GetObject("txtSubDebited.Location"), System.Drawing.PointF)
        Me.txtSubDebited.Name = "txtSubDebited"
        Me.txtSubDebited.OutputFormat = "$#,##0.00"
        Me.txtSubDebited.Size = New System.Drawing.SizeF(0.9375!, 0.15625!)
        Me.txtSubDebited.Text = Nothing
        '
        'Label
        '
        Me.Label.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label.HyperLink = Nothing
        Me.Label.Location = CType(resources.GetObject("Label.Location"), System.Drawing.PointF)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.SizeF(1.5!, 0.1875!)
        Me.Label.Text = "Receipt Item Totals"
        '
        'Label1
        '
        Me.Label1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.HyperLink = Nothing
        Me.Label1.Location = CType(resources.GetObject("Label1.Location"), System.Drawing.PointF)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.SizeF(1.875!, 0.1875!)
        Me.Label1.Text = "Payments & Refunds"
        '
        'Label13
        '
        Me.Label13.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label13.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label13.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label13.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.HyperLink = Nothing
        Me.Label13.Location = CType(resources.GetObject("Label13.Location"), System.Drawing.PointF)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.SizeF(1.875!, 0.1875!)
        Me.Label13.Text = "Revenue Account Activity"
        '
        'Line4
        '
        Me.Line4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line4.LineColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me.Line4.LineWeight = 4.0!
        Me.Line4.Name = "Line4"
        Me.Line4.X1 = 1.375!
        Me.Line4.X2 = 8.5625!
        Me.Line4.Y1 = 1.3125!
        Me.Line4.Y2 = 1.3125!
        '
        'Line5
        '
        Me.Line5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line5.LineColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me.Line5.LineWeight = 4.0!
        Me.Line5.Name = "Line5"
        Me.Line5.X1 = 1.375!
        Me.Line5.X2 = 8.5625!
        Me.Line5.Y1 = 3.1875!
        Me.Line5.Y2 = 3.1875!
        '
        'Line6
        '
        Me.Line6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line6.LineColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me.Line6.LineWeight = 4.0!
        Me.Line6.Name = "Line6"
        Me.Line6.X1 = 1.375!
        Me.Line6.X2 = 8.5625!
        Me.Line6.Y1 = 3.625!
        Me.Line6.Y2 = 3.625!
        '
        'Label14
        '
        Me.Label14.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label14.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label14.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label14.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.HyperLink = Nothing
        Me.Label14.Location = CType(resources.GetObject("Label14.Location"), System.Drawing.PointF)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.SizeF(2.0625!, 0.1875!)
        Me.Label14.Text = "Payment on Account Totals"
        '
        'Line2
        '
        Me.Line2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line2.LineColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me.Line2.LineWeight = 4.0!
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 1.375!
        Me.Line2.X2 = 8.5625!
        Me.Line2.Y1 = 2.3125!
        Me.Line2.Y2 = 2.3125!
        '
        'Label15
        '
        Me.Label15.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.Label15.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label15.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label15.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label15.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.HyperLink = Nothing
        Me.Label15.Location = CType(resources.GetObject("Label15.Location"), System.Drawing.PointF)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.SizeF(1.0625!, 0.15625!)
        Me.Label15.Text = "Refunded:"
        '
        'txtRefund
        '
        Me.txtRefund.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtRefund.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtRefund.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtRefund.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtRefund.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtRefund.CanShrink = True
        Me.txtRefund.DistinctField = Nothing
        Me.txtRefund.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRefund.Location = CType(resources.GetObject("txtRefund.Location"), System.Drawing.PointF)
        Me.txtRefund.Name = "txtRefund"
        Me.txtRefund.OutputFormat = "$#,##0.00"
        Me.txtRefund.Size = New System.Drawing.SizeF(0.9375!, 0.15625!)
        Me.txtRefund.Text = Nothing
        '
        'txtDisclaimer
        '
        Me.txtDisclaimer.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDisclaimer.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDisclaimer.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDisclaimer.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDisclaimer.CanShrink = True
        Me.txtDisclaimer.DistinctField = Nothing
        Me.txtDisclaimer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisclaimer.Location = CType(resources.GetObject("txtDisclaimer.Location"), System.Drawing.PointF)
        Me.txtDisclaimer.Name = "txtDisclaimer"
        Me.txtDisclaimer.OutputFormat = Nothing
        Me.txtDisclaimer.Size = New System.Drawing.SizeF(7.1875!, 0.0625!)
        Me.txtDisclaimer.Text = Nothing
        '
        'Label16
        '
        Me.Label16.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.Label16.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label16.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label16.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label16.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.HyperLink = Nothing
        Me.Label16.Location = CType(resources.GetObject("Label16.Location"), System.Drawing.PointF)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.SizeF(1.063!, 0.156!)
        Me.Label16.Text = "Unposted:"
        '
        'txtUnposted
        '
        Me.txtUnposted.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtUnposted.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtUnposted.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtUnposted.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtUnposted.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtUnposted.DistinctField = Nothing
        Me.txtUnposted.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnposted.Location = CType(resources.GetObject("txtUnposted.Location"), System.Drawing.PointF)
        Me.txtUnposted.Name = "txtUnposted"
        Me.txtUnposted.OutputFormat = "$#,##0.00"
        Me.txtUnposted.Size = New System.Drawing.SizeF(0.938!, 0.156!)
        Me.txtUnposted.Text = Nothing
        '
        'Label17
        '
        Me.Label17.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.Label17.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label17.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label17.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label17.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.HyperLink = Nothing
        Me.Label17.Location = CType(resources.GetObject("Label17.Location"), System.Drawing.PointF)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.SizeF(1.063!, 0.156!)
        Me.Label17.Text = "Applied:"
        '
        'txtApplied
        '
        Me.txtApplied.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtApplied.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtApplied.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtApplied.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtApplied.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtApplied.DistinctField = Nothing
        Me.txtApplied.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApplied.Location = CType(resources.GetObject("txtApplied.Location"), System.Drawing.PointF)
        Me.txtApplied.Name = "txtApplied"
        Me.txtApplied.OutputFormat = "$#,##0.00"
        Me.txtApplied.Size = New System.Drawing.SizeF(0.938!, 0.156!)
        Me.txtApplied.Text = Nothing
        '
        'PageHeader
        '
        Me.PageHeader.CanShrink = True
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label5, Me.lblCountyName, Me.lblDate, Me.lblCriteria, Me.Line})
        Me.PageHeader.Height = 0.53125!
        Me.PageHeader.Name = "PageHeader"
        '
        'Label5
        '
        Me.Label5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.HyperLink = Nothing
        Me.Label5.Location = CType(resources.GetObject("Label5.Location"), System.Drawing.PointF)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.SizeF(3.125!, 0.25!)
        Me.Label5.Text = "Fee and Reception by Receipt"
        '
        'lblCountyName
        '
        Me.lblCountyName.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.lblCountyName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCountyName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCountyName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCountyName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCountyName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountyName.HyperLink = Nothing
        Me.lblCountyName.Location = CType(resources.GetObject("lblCountyName.Location"), System.Drawing.PointF)
        Me.lblCountyName.Name = "lblCountyName"
        Me.lblCountyName.Size = New System.Drawing.SizeF(2.5625!, 0.2!)
        Me.lblCountyName.Text = "County Name"
        '
        'lblDate
        '
        Me.lblDate.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.lblDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Location = CType(resources.GetObject("lblDate.Location"), System.Drawing.PointF)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.SizeF(2.5625!, 0.2!)
        Me.lblDate.Text = ""
        '
        'lblCriteria
        '
        Me.lblCriteria.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCriteria.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCriteria.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCriteria.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCriteria.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCriteria.HyperLink = Nothing
        Me.lblCriteria.Location = CType(resources.GetObject("lblCriteria.Location"), System.Drawing.PointF)
        Me.lblCriteria.Name = "lblCriteria"
        Me.lblCriteria.Size = New System.Drawing.SizeF(7.25!, 0.2!)
        Me.lblCriteria.Text = ""
        '
        'Line
        '
        Me.Line.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line.LineColor = System.Drawing.Color.FromArgb(128, 128, 128)
        Me.Line.LineWeight = 4.0!
        Me.Line.Name = "Line"
        Me.Line.X1 = 0.0625!
        Me.Line.X2 = 9.9375!
        Me.Line.Y1 = 0.5!
        Me.Line.Y2 = 0.5!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Picture, Me.txtPage, Me.txtPageCount, Me.txtPageOf})
        Me.PageFooter.Height = 0.4472222!
        Me.PageFooter.Name = "PageFooter"
        '
        'Picture
        '
        Me.Picture.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Picture.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Picture.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Picture.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Picture.Image = CType(resources.GetObject("Picture.Image"), System.Drawing.Image)
        Me.Picture.ImageData = CType(resources.GetObject("Picture.ImageData"), System.IO.Stream)
        Me.Picture.LineColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.Picture.LineWeight = 0.0!
        Me.Picture.Location = CType(resources.GetObject("Picture.Location"), System.Drawing.PointF)
        Me.Picture.Name = "Picture"
        Me.Picture.Size = New System.Drawing.SizeF(2.0!, 0.4375!)
        Me.Picture.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
        '
        'txtPage
        '
        Me.txtPage.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPage.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPage.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPage.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPage.DistinctField = Nothing
        Me.txtPage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = CType(resources.GetObject("txtPage.Location"), System.Drawing.PointF)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.OutputFormat = Nothing
        Me.txtPage.Size = New System.Drawing.SizeF(0.375!, 0.2!)
        Me.txtPage.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
        Me.txtPage.SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        Me.txtPage.Text = Nothing
        Me.txtPage.Visible = False
        '
        'txtPageCount
        '
        Me.txtPageCount.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageCount.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageCount.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageCount.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageCount.DistinctField = Nothing
        Me.txtPageCount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPageCount.Location = CType(resources.GetObject("txtPageCount.Location"), System.Drawing.PointF)
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.OutputFormat = Nothing
        Me.txtPageCount.Size = New System.Drawing.SizeF(0.375!, 0.2!)
        Me.txtPageCount.SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Visible = False
        '
        'txtPageOf
        '
        Me.txtPageOf.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtPageOf.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageOf.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageOf.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageOf.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageOf.DistinctField = Nothing
        Me.txtPageOf.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPageOf.Location = CType(resources.GetObject("txtPageOf.Location"), System.Drawing.PointF)
        Me.txtPageOf.Name = "txtPageOf"
        Me.txtPageOf.OutputFormat = Nothing
        Me.txtPageOf.Size = New System.Drawing.SizeF(1.6875!, 0.2!)
        Me.txtPageOf.Text = Nothing
        '
        'rptFNRReceipts
        '
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperName = ""
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.0!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        CType(Me.lblReceipts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPOAs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNonDocPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocCharged, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNonDocCharged, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNonDocTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubCharged, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPosted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPaidTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocDebited, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNonDocDebited, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubDebited, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnposted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtApplied, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
End Namespace
