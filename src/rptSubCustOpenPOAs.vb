Namespace BrateNo
''' <summary>
''' Prints a customer's unapplied payments as a subreport: each detail row shows receipt number,
''' date, posted, applied, unposted and refunded amounts and payment type, and the footer shows
''' grand totals. The public flags must be set before the report runs, because ReportStart reads
''' them. ReportStart sets the title, creates the nested payments subreport when ShowPayments is
''' set, and copies ShowMemo from the parent, whose type depends on IsStatement. Detail_Format moves
''' the shared mRow cursor through the DataSet's "POAs" or "Unapplied" table to show or hide the
''' memo, and in statement mode it also feeds the nested payments. ReportEnd can copy the applied
''' and unposted totals back to the parent.
''' </summary>
Public Class rptSubCustOpenPOAs
    Inherits DataDynamics.ActiveReports.ActiveReport

    Public HeaderText As String
    Public ReturnTotals As Boolean
    ''' <summary>
    ''' In statement mode this also gates all of Detail_Format's row work, so with IsStatement set
    ''' and this False the memo controls keep their designed hidden state on every row.
    ''' </summary>
    Public ShowPayments As Boolean
    Public IsStatement As Boolean
    Public IsInvoice As Boolean

    ''' <summary>
    ''' Row cursor into the data table, kept in step with Detail_Format. It assumes Format fires
    ''' once per row, in data order.
    ''' </summary>
    Dim mRow As Integer = 0
    ''' <summary>
    ''' Filled once at ReportStart from the parent; a row's memo is shown only when this is True and
    ''' that row's Memo is neither DBNull nor empty.
    ''' </summary>
    Dim ShowMemo As Boolean

    Dim ShowPOAMemo As Boolean

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptSubCustOpenPOAs))
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.Text1 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox = New DataDynamics.ActiveReports.TextBox
        Me.TextBox3 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox4 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox5 = New DataDynamics.ActiveReports.TextBox
        Me.subPayments = New DataDynamics.ActiveReports.SubReport
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.txtRefund = New DataDynamics.ActiveReports.TextBox
        Me.txtMemo = New DataDynamics.ActiveReports.TextBox
        Me.lblMemo = New DataDynamics.ActiveReports.Label
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.lblHeader = New DataDynamics.ActiveReports.Label
        Me.Line = New DataDynamics.ActiveReports.Line
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.txtTotalUnposted = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalApplied = New DataDynamics.ActiveReports.TextBox
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.txtTotalRefund = New DataDynamics.ActiveReports.TextBox
        CType(Me.Text1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefund, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalUnposted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalApplied, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalRefund, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Text1, Me.TextBox, Me.TextBox3, Me.TextBox4, Me.TextBox5, Me.subPayments, Me.TextBox1, Me.txtRefund, Me.txtMemo, Me.lblMemo})
        Me.Detail.Height = 0.4479167!
        Me.Detail.Name = "Detail"
        '
        'Text1
        '
        Me.Text1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Text1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Text1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Text1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Text1.CanShrink = True
        Me.Text1.DataField = "ReceiptNumber"
        Me.Text1.DistinctField = Nothing
        Me.Text1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text1.Location = CType(resources.GetObject("Text1.Location"), System.Drawing.PointF)
        Me.Text1.Name = "Text1"
        Me.Text1.OutputFormat = Nothing
        Me.Text1.Size = New System.Drawing.SizeF(0.75!, 0.15625!)
        Me.Text1.Text = Nothing
        '
        'TextBox
        '
        Me.TextBox.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox.CanShrink = True
        Me.TextBox.DataField = "Date"
        Me.TextBox.DistinctField = Nothing
        Me.TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox.Location = CType(resources.GetObject("TextBox.Location"), System.Drawing.PointF)
        Me.TextBox.Name = "TextBox"
        Me.TextBox.OutputFormat = Nothing
        Me.TextBox.Size = New System.Drawing.SizeF(0.8125!, 0.1875!)
        Me.TextBox.Text = Nothing
        '
        'TextBox3
        '
        Me.TextBox3.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.TextBox3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.CanShrink = True
        Me.TextBox3.DataField = "Posted"
        Me.TextBox3.DistinctField = Nothing
        Me.TextBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = CType(resources.GetObject("TextBox3.Location"), System.Drawing.PointF)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.OutputFormat = "$#,##0.00"
        Me.TextBox3.Size = New System.Drawing.SizeF(0.688!, 0.156!)
        Me.TextBox3.Text = Nothing
        '
        'TextBox4
        '
        Me.TextBox4.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.TextBox4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.CanShrink = True
        Me.TextBox4.DataField = "Applied"
        Me.TextBox4.DistinctField = Nothing
        Me.TextBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = CType(resources.GetObject("TextBox4.Location"), System.Drawing.PointF)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.OutputFormat = "$#,##0.00"
        Me.TextBox4.Size = New System.Drawing.SizeF(0.668!, 0.156!)
        Me.TextBox4.Text = Nothing
        '
        'TextBox5
        '
        Me.TextBox5.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.TextBox5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.CanShrink = True
        Me.TextBox5.DataField = "Unposted"
        Me.TextBox5.DistinctField = Nothing
        Me.TextBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = CType(resources.GetObject("TextBox5.Location"), System.Drawing.PointF)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.OutputFormat = "$#,##0.00"
        Me.TextBox5.Size = New System.Drawing.SizeF(0.6875!, 0.1875!)
        Me.TextBox5.Text = Nothing
        '
        'subPayments
        '
        Me.subPayments.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subPayments.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subPayments.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subPayments.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subPayments.CloseBorder = False
        Me.subPayments.Location = CType(resources.GetObject("subPayments.Location"), System.Drawing.PointF)
        Me.subPayments.Name = "subPayments"
        Me.subPayments.Report = Nothing
        Me.subPayments.Size = New System.Drawing.SizeF(2.6875!, 0.0625!)
        '
        'TextBox1
        '
        Me.TextBox1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.DataField = "PaymentType"
        Me.TextBox1.DistinctField = Nothing
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = CType(resources.GetObject("TextBox1.Location"), System.Drawing.PointF)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.OutputFormat = Nothing
        Me.TextBox1.Size = New System.Drawing.SizeF(2.125!, 0.156!)
        Me.TextBox1.Text = Nothing
        '
        'txtRefund
        '
        Me.txtRefund.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtRefund.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtRefund.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtRefund.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtRefund.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtRefund.CanShrink = True
        Me.txtRefund.DataField = "Refunded"
        Me.txtRefund.DistinctField = Nothing
        Me.txtRefund.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRefund.Location = CType(resources.GetObject("txtRefund.Location"), System.Drawing.PointF)
        Me.txtRefund.Name = "txtRefund"
        Me.txtRefund.OutputFormat = "$#,##0.00"
        Me.txtRefund.Size = New System.Drawing.SizeF(0.668!, 0.156!)
        Me.txtRefund.Text = Nothing
        '
        'txtMemo
        '
        Me.txtMemo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMemo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMemo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMemo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMemo.CanShrink = True
        Me.txtMemo.DataField = "Memo"
        Me.txtMemo.DistinctField = Nothing
        Me.txtMemo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMemo.Location = CType(resources.GetObject("txtMemo.Location"), System.Drawing.PointF)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.OutputFormat = Nothing
        Me.txtMemo.Size = New System.Drawing.SizeF(6.5!, 0.1875!)
        Me.txtMemo.Text = Nothing
        Me.txtMemo.Visible = False
        '
        'lblMemo
        '
        Me.lblMemo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblMemo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblMemo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblMemo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblMemo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMemo.HyperLink = Nothing
        Me.lblMemo.Location = CType(resources.GetObject("lblMemo.Location"), System.Drawing.PointF)
        Me.lblMemo.Name = "lblMemo"
        Me.lblMemo.Size = New System.Drawing.SizeF(0.4375!, 0.1875!)
        Me.lblMemo.Text = "Memo:"
        Me.lblMemo.Visible = False
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label3, Me.Label, Me.Label5, Me.Label6, Me.Label7, Me.lblHeader, Me.Line, Me.Label1, Me.Label2})
        Me.GroupHeader1.Height = 0.5104167!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Label3
        '
        Me.Label3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.HyperLink = Nothing
        Me.Label3.Location = CType(resources.GetObject("Label3.Location"), System.Drawing.PointF)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.SizeF(0.6875!, 0.1875!)
        Me.Label3.Text = "Date:"
        '
        'Label
        '
        Me.Label.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label.HyperLink = Nothing
        Me.Label.Location = CType(resources.GetObject("Label.Location"), System.Drawing.PointF)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        Me.Label.Text = "Receipt #:"
        '
        'Label5
        '
        Me.Label5.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.HyperLink = Nothing
        Me.Label5.Location = CType(resources.GetObject("Label5.Location"), System.Drawing.PointF)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.SizeF(0.625!, 0.1875!)
        Me.Label5.Text = "Posted:"
        '
        'Label6
        '
        Me.Label6.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.HyperLink = Nothing
        Me.Label6.Location = CType(resources.GetObject("Label6.Location"), System.Drawing.PointF)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.SizeF(0.5625!, 0.1875!)
        Me.Label6.Text = "Applied:"
        '
        'Label7
        '
        Me.Label7.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.HyperLink = Nothing
        Me.Label7.Location = CType(resources.GetObject("Label7.Location"), System.Drawing.PointF)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.SizeF(0.6875!, 0.1875!)
        Me.Label7.Text = "Unposted:"
        '
        'lblHeader
        '
        Me.lblHeader.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHeader.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHeader.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHeader.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.HyperLink = Nothing
        Me.lblHeader.Location = CType(resources.GetObject("lblHeader.Location"), System.Drawing.PointF)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.SizeF(1.875!, 0.25!)
        Me.lblHeader.Text = "Unapplied Payments"
        '
        'Line
        '
        Me.Line.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line.LineWeight = 1.0!
        Me.Line.Name = "Line"
        Me.Line.X1 = 0.0!
        Me.Line.X2 = 7.375!
        Me.Line.Y1 = 0.25!
        Me.Line.Y2 = 0.25!
        '
        'Label1
        '
        Me.Label1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.HyperLink = Nothing
        Me.Label1.Location = CType(resources.GetObject("Label1.Location"), System.Drawing.PointF)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.SizeF(1.3125!, 0.1875!)
        Me.Label1.Text = "Payment Type:"
        '
        'Label2
        '
        Me.Label2.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.HyperLink = Nothing
        Me.Label2.Location = CType(resources.GetObject("Label2.Location"), System.Drawing.PointF)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.SizeF(0.6875!, 0.1875!)
        Me.Label2.Text = "Refunded:"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtTotalUnposted, Me.txtTotalApplied, Me.TextBox2, Me.Line1, Me.txtTotalRefund})
        Me.GroupFooter1.Height = 0.21875!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'txtTotalUnposted
        '
        Me.txtTotalUnposted.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotalUnposted.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalUnposted.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalUnposted.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalUnposted.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalUnposted.CanShrink = True
        Me.txtTotalUnposted.DataField = "Unposted"
        Me.txtTotalUnposted.DistinctField = Nothing
        Me.txtTotalUnposted.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalUnposted.Location = CType(resources.GetObject("txtTotalUnposted.Location"), System.Drawing.PointF)
        Me.txtTotalUnposted.Name = "txtTotalUnposted"
        Me.txtTotalUnposted.OutputFormat = "$#,##0.00"
        Me.txtTotalUnposted.Size = New System.Drawing.SizeF(0.6875!, 0.1875!)
        Me.txtTotalUnposted.SummaryGroup = "GroupHeader1"
        Me.txtTotalUnposted.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        Me.txtTotalUnposted.Text = Nothing
        '
        'txtTotalApplied
        '
        Me.txtTotalApplied.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotalApplied.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalApplied.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalApplied.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalApplied.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalApplied.CanShrink = True
        Me.txtTotalApplied.DataField = "Applied"
        Me.txtTotalApplied.DistinctField = Nothing
        Me.txtTotalApplied.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalApplied.Location = CType(resources.GetObject("txtTotalApplied.Location"), System.Drawing.PointF)
        Me.txtTotalApplied.Name = "txtTotalApplied"
        Me.txtTotalApplied.OutputFormat = "$#,##0.00"
        Me.txtTotalApplied.Size = New System.Drawing.SizeF(0.668!, 0.188!)
        Me.txtTotalApplied.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        Me.txtTotalApplied.Text = Nothing
        '
        'TextBox2
        '
        Me.TextBox2.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.TextBox2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.CanShrink = True
        Me.TextBox2.DataField = "Posted"
        Me.TextBox2.DistinctField = Nothing
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextBox2.Location = CType(resources.GetObject("TextBox2.Location"), System.Drawing.PointF)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.OutputFormat = "$#,##0.00"
        Me.TextBox2.Size = New System.Drawing.SizeF(0.6875!, 0.1875!)
        Me.TextBox2.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        Me.TextBox2.Text = Nothing
        '
        'Line1
        '
        Me.Line1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 4.35!
        Me.Line1.X2 = 7.3125!
        Me.Line1.Y1 = 0.025!
        Me.Line1.Y2 = 0.025!
        '
        'txtTotalRefund
        '
        Me.txtTotalRefund.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotalRefund.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalRefund.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalRefund.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalRefund.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalRefund.CanShrink = True
        Me.txtTotalRefund.DataField = "Refunded"
        Me.txtTotalRefund.DistinctField = Nothing
        Me.txtTotalRefund.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalRefund.Location = CType(resources.GetObject("txtTotalRefund.Location"), System.Drawing.PointF)
        Me.txtTotalRefund.Name = "txtTotalRefund"
        Me.txtTotalRefund.OutputFormat = "$#,##0.00"
        Me.txtTotalRefund.Size = New System.Drawing.SizeF(0.688!, 0.156!)
        Me.txtTotalRefund.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        Me.txtTotalRefund.Text = Nothing
        '
        'rptSubCustOpenPOAs
        '
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.375!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        CType(Me.Text1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalUnposted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalApplied, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalRefund, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents txtRefund As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTotalRefund As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtMemo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblMemo As DataDynamics.ActiveReports.Label
    Public Sub New()
        MyBase.New()
        'Required by the Windows Form Designer
        Me.InitializeComponent()
    End Sub

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Private Label3 As DataDynamics.ActiveReports.Label
    Private Label As DataDynamics.ActiveReports.Label
    Private Label5 As DataDynamics.ActiveReports.Label
    Private Label6 As DataDynamics.ActiveReports.Label
    Private Label7 As DataDynamics.ActiveReports.Label
    Private lblHeader As DataDynamics.ActiveReports.Label
    Private Line As DataDynamics.ActiveReports.Line
    Private Label1 As DataDynamics.ActiveReports.Label
    Private Text1 As DataDynamics.ActiveReports.TextBox
    Private TextBox As DataDynamics.ActiveReports.TextBox
    Private TextBox3 As DataDynamics.ActiveReports.TextBox
    Private TextBox4 As DataDynamics.ActiveReports.TextBox
    Private TextBox5 As DataDynamics.ActiveReports.TextBox
    Private subPayments As DataDynamics.ActiveReports.SubReport
    Private TextBox1 As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' These footer boxes are GrandTotal summaries over the same fields bound in Detail, so they
    ''' accumulate across every detail row rather than resetting per group.
    ''' </summary>
    Private txtTotalUnposted As DataDynamics.ActiveReports.TextBox
    Private txtTotalApplied As DataDynamics.ActiveReports.TextBox
    Private TextBox2 As DataDynamics.ActiveReports.TextBox
    Private Line1 As DataDynamics.ActiveReports.Line

    Private Sub rptSubCustOpenPOAs_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' An empty HeaderText keeps the designed "Unapplied Payments" title.
        If HeaderText <> "" Then lblHeader.Text = HeaderText
        If ShowPayments Then
            ' The subreport is only created here, so subPayments.Report stays Nothing unless
            ' ShowPayments is set.
            Me.subPayments.Report = New rptSubCustPOAPayments
        Else
            Me.subPayments.Visible = False
        End If
        If IsStatement Then
            ' When IsStatement is set, the parent must be rptCustomerStatement, otherwise
            ' rptCustOpenItems. Any other parent makes the cast throw.
            ShowMemo = CType(Me.ParentReport, rptCustomerStatement).ShowMemo
        Else
            ShowMemo = CType(Me.ParentReport, rptCustOpenItems).ShowMemo
        End If
    End Sub
    ''' <summary>
    ''' DataSource must be a DataSet holding the table for the current mode, or the CType casts
    ''' throw; statement mode reads "POAs", any other mode reads "Unapplied".
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        If IsStatement Then
            'Subreport Being Passed
            If ShowPayments Then
                ' When the cursor runs past the table, the memo visibility from the previous row
                ' is left as it was.
                If CType(DataSource, DataSet).Tables("POAs").Rows.Count > mRow Then
                    Dim POARow As DataRow
                    POARow = CType(DataSource, DataSet).Tables("POAs").Rows(mRow)
                    ' The payments subreport is fed the current row's children through the
                    ' "POAPayments" relation.
                    subPayments.Report.DataSource = POARow.GetChildRows("POAPayments")
                    ' AndAlso short-circuits, so ToString runs only on non-null values. For
                    ' example, with ShowMemo True a DBNull Memo or a Memo of "" hides both
                    ' controls, and a Memo of "Check" shows them.
                    If (ShowMemo = True) AndAlso Not IsDBNull(POARow("Memo")) AndAlso (POARow("Memo").ToString() <> "") Then
                        lblMemo.Visible = True
                        txtMemo.Visible = True
                    Else
                        lblMemo.Visible = False
                        txtMemo.Visible = False
                    End If
                End If
            End If
        Else
            ' This bounds check keeps Rows(mRow) from throwing if Format fires more often than the
            ' table has rows; such extra calls only advance mRow.
            If CType(DataSource, DataSet).Tables("Unapplied").Rows.Count > mRow Then
                Dim POARow As DataRow
                POARow = CType(DataSource, DataSet).Tables("Unapplied").Rows(mRow)
                If (ShowMemo = True) AndAlso Not IsDBNull(POARow("Memo")) AndAlso (POARow("Memo").ToString() <> "") Then
                    lblMemo.Visible = True
                    txtMemo.Visible = True
                Else
                    lblMemo.Visible = False
                    txtMemo.Visible = False
                End If
            End If
        End If
        ' Advances on every Format call, whichever branch ran, so the index stays aligned with the
        ' next row.
        mRow = mRow + 1

    End Sub

    Private Sub rptSubCustOpenPOAs_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        If ReturnTotals Then
            ' Read at ReportEnd because the grand totals are final only after the last row.
            ' ReturnTotals requires an rptCustomerStatement parent.
            With CType(Me.ParentReport, rptCustomerStatement)
                ' Value holds the summed grand total, so Applied amounts of 10.00 and 5.50 give
                ' 15.50 here.
                .dTotalApplied = txtTotalApplied.Value
                .dTotalUnposted = txtTotalUnposted.Value
            End With
        End If
    End Sub
End Class
End Namespace
