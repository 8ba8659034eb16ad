Namespace BrateNo
Partial Class rptReceiptLetter
    Inherits DataDynamics.ActiveReports.ActiveReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing

    Private lblReceiptTitle As DataDynamics.ActiveReports.Label
    Private lblCounty As DataDynamics.ActiveReports.Label
    Private lblDateTime As DataDynamics.ActiveReports.Label
    Private Line As DataDynamics.ActiveReports.Line
    Private lblUser As DataDynamics.ActiveReports.Label
    Private Label As DataDynamics.ActiveReports.Label
    Private Label1 As DataDynamics.ActiveReports.Label
    Private lblDrawer As DataDynamics.ActiveReports.Label
    Private Label4 As DataDynamics.ActiveReports.Label
    Private lblReprint As DataDynamics.ActiveReports.Label
    Private lblAdd1 As DataDynamics.ActiveReports.Label
    Private lblAdd2 As DataDynamics.ActiveReports.Label
    Private lblCityStateZip As DataDynamics.ActiveReports.Label
    Private txtCustomer As DataDynamics.ActiveReports.TextBox
    Private Label2 As DataDynamics.ActiveReports.Label
    Private subFees As DataDynamics.ActiveReports.SubReport
    Private lblTotalFees As DataDynamics.ActiveReports.Label
    Private Label5 As DataDynamics.ActiveReports.Label
    Private Label6 As DataDynamics.ActiveReports.Label
    Private Label7 As DataDynamics.ActiveReports.Label
    Private lblAmountReceived As DataDynamics.ActiveReports.Label
    Private lblChange As DataDynamics.ActiveReports.Label
    Private Label3 As DataDynamics.ActiveReports.Label
    Private subPayments As DataDynamics.ActiveReports.SubReport
    Private lblBalance As DataDynamics.ActiveReports.Label
    Private lblBalanceHeader As DataDynamics.ActiveReports.Label

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptReceiptLetter))
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.lblReceiptTitle = New DataDynamics.ActiveReports.Label
        Me.lblCounty = New DataDynamics.ActiveReports.Label
        Me.lblDateTime = New DataDynamics.ActiveReports.Label
        Me.Line = New DataDynamics.ActiveReports.Line
        Me.lblUser = New DataDynamics.ActiveReports.Label
        Me.Label = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.lblDrawer = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.lblReprint = New DataDynamics.ActiveReports.Label
        Me.lblAdd1 = New DataDynamics.ActiveReports.Label
        Me.lblAdd2 = New DataDynamics.ActiveReports.Label
        Me.lblCityStateZip = New DataDynamics.ActiveReports.Label
        Me.txtCustomer = New DataDynamics.ActiveReports.TextBox
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.subFees = New DataDynamics.ActiveReports.SubReport
        Me.lblTotalFees = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.lblAmountReceived = New DataDynamics.ActiveReports.Label
        Me.lblChange = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.subPayments = New DataDynamics.ActiveReports.SubReport
        Me.lblBalance = New DataDynamics.ActiveReports.Label
        Me.lblBalanceHeader = New DataDynamics.ActiveReports.Label
        CType(Me.lblReceiptTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCounty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDrawer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReprint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdd1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdd2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCityStateZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalFees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountReceived, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblChange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalanceHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label2, Me.subFees, Me.lblTotalFees, Me.Label5, Me.Label6, Me.Label7, Me.lblAmountReceived, Me.lblChange, Me.Label3, Me.subPayments, Me.lblBalance, Me.lblBalanceHeader})
        Me.Detail.Height = 2.082639!
        Me.Detail.Name = "Detail"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblReceiptTitle, Me.lblCounty, Me.lblDateTime, Me.Line, Me.lblUser, Me.Label, Me.Label1, Me.lblDrawer, Me.Label4, Me.lblReprint, Me.lblAdd1, Me.lblAdd2, Me.lblCityStateZip, Me.txtCustomer})
        Me.PageHeader.Height = 1.59375!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.1354167!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblReceiptTitle
        '
        Me.lblReceiptTitle.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblReceiptTitle.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblReceiptTitle.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblReceiptTitle.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblReceiptTitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReceiptTitle.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.lblReceiptTitle.HyperLink = Nothing
        Me.lblReceiptTitle.Location = CType(resources.GetObject("lblReceiptTitle.Location"), System.Drawing.PointF)
        Me.lblReceiptTitle.Name = "lblReceiptTitle"
        Me.lblReceiptTitle.Size = New System.Drawing.SizeF(2.75!, 0.25!)
        Me.lblReceiptTitle.Text = "Receipt"
        '
        'lblCounty
        '
        Me.lblCounty.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.lblCounty.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCounty.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCounty.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCounty.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCounty.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounty.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.lblCounty.HyperLink = Nothing
        Me.lblCounty.Location = CType(resources.GetObject("lblCounty.Location"), System.Drawing.PointF)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.SizeF(2.4375!, 0.2!)
        Me.lblCounty.Text = ""
        '
        'lblDateTime
        '
        Me.lblDateTime.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateTime.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateTime.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateTime.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateTime.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.lblDateTime.HyperLink = Nothing
        Me.lblDateTime.Location = CType(resources.GetObject("lblDateTime.Location"), System.Drawing.PointF)
        Me.lblDateTime.Name = "lblDateTime"
        Me.lblDateTime.Size = New System.Drawing.SizeF(2.5625!, 0.2!)
        Me.lblDateTime.Text = ""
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
        Me.Line.X2 = 7.4375!
        Me.Line.Y1 = 0.6875!
        Me.Line.Y2 = 0.6875!
        '
        'lblUser
        '
        Me.lblUser.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUser.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUser.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUser.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUser.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.lblUser.HyperLink = Nothing
        Me.lblUser.Location = CType(resources.GetObject("lblUser.Location"), System.Drawing.PointF)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.SizeF(3.125!, 0.2!)
        Me.lblUser.Text = ""
        '
        'Label
        '
        Me.Label.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label.HyperLink = Nothing
        Me.Label.Location = CType(resources.GetObject("Label.Location"), System.Drawing.PointF)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.SizeF(1.0!, 0.2!)
        Me.Label.Text = "Customer:"
        '
        'Label1
        '
        Me.Label1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label1.HyperLink = Nothing
        Me.Label1.Location = CType(resources.GetObject("Label1.Location"), System.Drawing.PointF)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.SizeF(1.0!, 0.2!)
        Me.Label1.Text = "User:"
        '
        'lblDrawer
        '
        Me.lblDrawer.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDrawer.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDrawer.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDrawer.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDrawer.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDrawer.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.lblDrawer.HyperLink = Nothing
        Me.lblDrawer.Location = CType(resources.GetObject("lblDrawer.Location"), System.Drawing.PointF)
        Me.lblDrawer.Name = "lblDrawer"
        Me.lblDrawer.Size = New System.Drawing.SizeF(3.125!, 0.2!)
        Me.lblDrawer.Text = ""
        '
        'Label4
        '
        Me.Label4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label4.HyperLink = Nothing
        Me.Label4.Location = CType(resources.GetObject("Label4.Location"), System.Drawing.PointF)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.SizeF(1.0!, 0.2!)
        Me.Label4.Text = "Drawer:"
        '
        'lblReprint
        '
        Me.lblReprint.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblReprint.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblReprint.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblReprint.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblReprint.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReprint.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.lblReprint.HyperLink = Nothing
        Me.lblReprint.Location = CType(resources.GetObject("lblReprint.Location"), System.Drawing.PointF)
        Me.lblReprint.Name = "lblReprint"
        Me.lblReprint.Size = New System.Drawing.SizeF(2.5625!, 0.2!)
        Me.lblReprint.Text = ""
        '
        'lblAdd1
        '
        Me.lblAdd1.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.lblAdd1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAdd1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAdd1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAdd1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAdd1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdd1.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.lblAdd1.HyperLink = Nothing
        Me.lblAdd1.Location = CType(resources.GetObject("lblAdd1.Location"), System.Drawing.PointF)
        Me.lblAdd1.Name = "lblAdd1"
        Me.lblAdd1.Size = New System.Drawing.SizeF(2.4375!, 0.1875!)
        Me.lblAdd1.Text = ""
        '
        'lblAdd2
        '
        Me.lblAdd2.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.lblAdd2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAdd2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAdd2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAdd2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAdd2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdd2.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.lblAdd2.HyperLink = Nothing
        Me.lblAdd2.Location = CType(resources.GetObject("lblAdd2.Location"), System.Drawing.PointF)
        Me.lblAdd2.Name = "lblAdd2"
        Me.lblAdd2.Size = New System.Drawing.SizeF(2.4375!, 0.1875!)
        Me.lblAdd2.Text = ""
        '
        'lblCityStateZip
        '
        Me.lblCityStateZip.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.lblCityStateZip.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCityStateZip.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCityStateZip.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCityStateZip.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCityStateZip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCityStateZip.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.lblCityStateZip.HyperLink = Nothing
        Me.lblCityStateZip.Location = CType(resources.GetObject("lblCityStateZip.Location"), System.Drawing.PointF)
        Me.lblCityStateZip.Name = "lblCityStateZip"
        Me.lblCityStateZip.Size = New System.Drawing.SizeF(2.4375!, 0.1875!)
        Me.lblCityStateZip.Text = ""
        '
        'txtCustomer
        '
        Me.txtCustomer.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomer.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomer.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomer.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomer.DistinctField = Nothing
        Me.txtCustomer.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomer.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.txtCustomer.Location = CType(resources.GetObject("txtCustomer.Location"), System.Drawing.PointF)
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.OutputFormat = Nothing
        Me.txtCustomer.Size = New System.Drawing.SizeF(3.125!, 0.2!)
        '
        'Label2
        '
        Me.Label2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label2.HyperLink = Nothing
        Me.Label2.Location = CType(resources.GetObject("Label2.Location"), System.Drawing.PointF)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.SizeF(1.0!, 0.2!)
        Me.Label2.Text = "Fees:"
        '
        'subFees
        '
        Me.subFees.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subFees.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subFees.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subFees.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subFees.CloseBorder = False
        Me.subFees.Location = CType(resources.GetObject("subFees.Location"), System.Drawing.PointF)
        Me.subFees.Name = "subFees"
        Me.subFees.Report = Nothing
        Me.subFees.Size = New System.Drawing.SizeF(7.4375!, 0.0625!)
        '
        'lblTotalFees
        '
        Me.lblTotalFees.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.lblTotalFees.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTotalFees.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTotalFees.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTotalFees.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTotalFees.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalFees.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.lblTotalFees.HyperLink = Nothing
        Me.lblTotalFees.Location = CType(resources.GetObject("lblTotalFees.Location"), System.Drawing.PointF)
        Me.lblTotalFees.Name = "lblTotalFees"
        Me.lblTotalFees.Size = New System.Drawing.SizeF(1.25!, 0.2!)
        Me.lblTotalFees.Text = ""
        '
        'Label5
        '
        Me.Label5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label5.HyperLink = Nothing
        Me.Label5.Location = CType(resources.GetObject("Label5.Location"), System.Drawing.PointF)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.SizeF(1.4375!, 0.2!)
        Me.Label5.Text = "Total Fees:"
        '
        'Label6
        '
        Me.Label6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label6.HyperLink = Nothing
        Me.Label6.Location = CType(resources.GetObject("Label6.Location"), System.Drawing.PointF)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.SizeF(1.4375!, 0.2!)
        Me.Label6.Text = "Amount Received:"
        '
        'Label7
        '
        Me.Label7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label7.HyperLink = Nothing
        Me.Label7.Location = CType(resources.GetObject("Label7.Location"), System.Drawing.PointF)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.SizeF(1.4375!, 0.2!)
        Me.Label7.Text = "Change:"
        '
        'lblAmountReceived
        '
        Me.lblAmountReceived.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.lblAmountReceived.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAmountReceived.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAmountReceived.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAmountReceived.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAmountReceived.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmountReceived.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.lblAmountReceived.HyperLink = Nothing
        Me.lblAmountReceived.Location = CType(resources.GetObject("lblAmountReceived.Location"), System.Drawing.PointF)
        Me.lblAmountReceived.Name = "lblAmountReceived"
        Me.lblAmountReceived.Size = New System.Drawing.SizeF(1.25!, 0.2!)
        Me.lblAmountReceived.Text = ""
        '
        'lblChange
        '
        Me.lblChange.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.lblChange.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblChange.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblChange.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblChange.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblChange.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChange.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.lblChange.HyperLink = Nothing
        Me.lblChange.Location = CType(resources.GetObject("lblChange.Location"), System.Drawing.PointF)
        Me.lblChange.Name = "lblChange"
        Me.lblChange.Size = New System.Drawing.SizeF(1.25!, 0.2!)
        Me.lblChange.Text = ""
        '
        'Label3
        '
        Me.Label3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label3.HyperLink = Nothing
        Me.Label3.Location = CType(resources.GetObject("Label3.Location"), System.Drawing.PointF)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.SizeF(2.1875!, 0.2!)
        Me.Label3.Text = "Payments & Refunds:"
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
        Me.subPayments.Size = New System.Drawing.SizeF(7.4375!, 0.0625!)
        '
        'lblBalance
        '
        Me.lblBalance.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.lblBalance.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBalance.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBalance.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBalance.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBalance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.lblBalance.HyperLink = Nothing
        Me.lblBalance.Location = CType(resources.GetObject("lblBalance.Location"), System.Drawing.PointF)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.SizeF(1.25!, 0.2!)
        Me.lblBalance.Text = ""
        '
        'lblBalanceHeader
        '
        Me.lblBalanceHeader.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.lblBalanceHeader.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBalanceHeader.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBalanceHeader.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBalanceHeader.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBalanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalanceHeader.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.lblBalanceHeader.HyperLink = Nothing
        Me.lblBalanceHeader.Location = CType(resources.GetObject("lblBalanceHeader.Location"), System.Drawing.PointF)
        Me.lblBalanceHeader.Name = "lblBalanceHeader"
        Me.lblBalanceHeader.Size = New System.Drawing.SizeF(2.5!, 0.2!)
        Me.lblBalanceHeader.Text = "Balance:"
        '
        'rptReceiptLetter
        '
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        CType(Me.lblReceiptTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCounty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDrawer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReprint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAdd1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAdd2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCityStateZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalFees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountReceived, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblChange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalanceHeader, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
End Class
End Namespace
