Namespace BrateNo
Partial Public Class rptSubFNRLegals
    Inherits DataDynamics.ActiveReports.ActiveReport

    'NOTE: The following procedure is required by the ActiveReports Windows Form Designer
    'It can be modified using the ActiveReports Windows Form Designer.  
    'Do not modify it using the code editor.
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Private Label As DataDynamics.ActiveReports.Label
    Private Label1 As DataDynamics.ActiveReports.Label
    Private Label2 As DataDynamics.ActiveReports.Label
    Private Label3 As DataDynamics.ActiveReports.Label
    Private Label4 As DataDynamics.ActiveReports.Label
    Private Label5 As DataDynamics.ActiveReports.Label
    Private Label6 As DataDynamics.ActiveReports.Label
    Private Label7 As DataDynamics.ActiveReports.Label
    Private Label8 As DataDynamics.ActiveReports.Label
    Private txtLot As DataDynamics.ActiveReports.TextBox
    Private txtBlock As DataDynamics.ActiveReports.TextBox
    Private TextBox As DataDynamics.ActiveReports.TextBox
    Private TextBox1 As DataDynamics.ActiveReports.TextBox
    Private TextBox2 As DataDynamics.ActiveReports.TextBox
    Private TextBox3 As DataDynamics.ActiveReports.TextBox
    Private TextBox4 As DataDynamics.ActiveReports.TextBox
    Private TextBox5 As DataDynamics.ActiveReports.TextBox
    Private TextBox6 As DataDynamics.ActiveReports.TextBox
    Private lblCust1 As DataDynamics.ActiveReports.Label
    Private txtCust1 As DataDynamics.ActiveReports.TextBox
    Private lblCust2 As DataDynamics.ActiveReports.Label
    Private txtCust2 As DataDynamics.ActiveReports.TextBox
    Private lblCust3 As DataDynamics.ActiveReports.Label
    Private txtCust3 As DataDynamics.ActiveReports.TextBox

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptSubFNRLegals))
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.txtLot = New DataDynamics.ActiveReports.TextBox
        Me.txtBlock = New DataDynamics.ActiveReports.TextBox
        Me.TextBox = New DataDynamics.ActiveReports.TextBox
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox3 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox4 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox5 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox6 = New DataDynamics.ActiveReports.TextBox
        Me.lblCust1 = New DataDynamics.ActiveReports.Label
        Me.txtCust1 = New DataDynamics.ActiveReports.TextBox
        Me.lblCust2 = New DataDynamics.ActiveReports.Label
        Me.txtCust2 = New DataDynamics.ActiveReports.TextBox
        Me.lblCust3 = New DataDynamics.ActiveReports.Label
        Me.txtCust3 = New DataDynamics.ActiveReports.TextBox
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.Label = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.txtLot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBlock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCust1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCust1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCust2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCust2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCust3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCust3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtLot, Me.txtBlock, Me.TextBox, Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.TextBox4, Me.TextBox5, Me.TextBox6, Me.lblCust1, Me.txtCust1, Me.lblCust2, Me.txtCust2, Me.lblCust3, Me.txtCust3})
        Me.Detail.Height = 0.28125!
        Me.Detail.Name = "Detail"
        '
        'txtLot
        '
        Me.txtLot.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtLot.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtLot.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtLot.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtLot.CanShrink = True
        Me.txtLot.DataField = "Lot"
        Me.txtLot.DistinctField = Nothing
        Me.txtLot.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLot.Location = CType(resources.GetObject("txtLot.Location"), System.Drawing.PointF)
        Me.txtLot.Name = "txtLot"
        Me.txtLot.OutputFormat = Nothing
        Me.txtLot.Size = New System.Drawing.SizeF(0.5!, 0.15625!)
        Me.txtLot.Text = Nothing
        '
        'txtBlock
        '
        Me.txtBlock.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBlock.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBlock.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBlock.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBlock.CanShrink = True
        Me.txtBlock.DataField = "Block"
        Me.txtBlock.DistinctField = Nothing
        Me.txtBlock.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBlock.Location = CType(resources.GetObject("txtBlock.Location"), System.Drawing.PointF)
        Me.txtBlock.Name = "txtBlock"
        Me.txtBlock.OutputFormat = Nothing
        Me.txtBlock.Size = New System.Drawing.SizeF(0.4375!, 0.15625!)
        Me.txtBlock.Text = Nothing
        '
        'TextBox
        '
        Me.TextBox.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox.CanShrink = True
        Me.TextBox.DataField = "CityName"
        Me.TextBox.DistinctField = Nothing
        Me.TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox.Location = CType(resources.GetObject("TextBox.Location"), System.Drawing.PointF)
        Me.TextBox.Name = "TextBox"
        Me.TextBox.OutputFormat = Nothing
        Me.TextBox.Size = New System.Drawing.SizeF(1.5625!, 0.15625!)
        Me.TextBox.Text = Nothing
        '
        'TextBox1
        '
        Me.TextBox1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.CanShrink = True
        Me.TextBox1.DataField = "SubdivisionName"
        Me.TextBox1.DistinctField = Nothing
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = CType(resources.GetObject("TextBox1.Location"), System.Drawing.PointF)
        Me.TextBox1.MultiLine = False
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.OutputFormat = Nothing
        Me.TextBox1.Size = New System.Drawing.SizeF(1.625!, 0.15625!)
        Me.TextBox1.Text = Nothing
        Me.TextBox1.WordWrap = False
        '
        'TextBox2
        '
        Me.TextBox2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.CanShrink = True
        Me.TextBox2.DataField = "Twp"
        Me.TextBox2.DistinctField = Nothing
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = CType(resources.GetObject("TextBox2.Location"), System.Drawing.PointF)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.OutputFormat = Nothing
        Me.TextBox2.Size = New System.Drawing.SizeF(0.5625!, 0.15625!)
        Me.TextBox2.Text = Nothing
        '
        'TextBox3
        '
        Me.TextBox3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.CanShrink = True
        Me.TextBox3.DataField = "Rge"
        Me.TextBox3.DistinctField = Nothing
        Me.TextBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = CType(resources.GetObject("TextBox3.Location"), System.Drawing.PointF)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.OutputFormat = Nothing
        Me.TextBox3.Size = New System.Drawing.SizeF(0.5625!, 0.15625!)
        Me.TextBox3.Text = Nothing
        '
        'TextBox4
        '
        Me.TextBox4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.CanShrink = True
        Me.TextBox4.DataField = "Sec"
        Me.TextBox4.DistinctField = Nothing
        Me.TextBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = CType(resources.GetObject("TextBox4.Location"), System.Drawing.PointF)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.OutputFormat = Nothing
        Me.TextBox4.Size = New System.Drawing.SizeF(0.375!, 0.15625!)
        Me.TextBox4.Text = Nothing
        '
        'TextBox5
        '
        Me.TextBox5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.CanShrink = True
        Me.TextBox5.DataField = "Legal"
        Me.TextBox5.DistinctField = Nothing
        Me.TextBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = CType(resources.GetObject("TextBox5.Location"), System.Drawing.PointF)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.OutputFormat = Nothing
        Me.TextBox5.Size = New System.Drawing.SizeF(1.375!, 0.15625!)
        Me.TextBox5.Text = Nothing
        '
        'TextBox6
        '
        Me.TextBox6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.CanShrink = True
        Me.TextBox6.DataField = "Notes"
        Me.TextBox6.DistinctField = Nothing
        Me.TextBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = CType(resources.GetObject("TextBox6.Location"), System.Drawing.PointF)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.OutputFormat = Nothing
        Me.TextBox6.Size = New System.Drawing.SizeF(2.5!, 0.15625!)
        Me.TextBox6.Text = Nothing
        '
        'lblCust1
        '
        Me.lblCust1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCust1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCust1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCust1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCust1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblCust1.HyperLink = Nothing
        Me.lblCust1.Location = CType(resources.GetObject("lblCust1.Location"), System.Drawing.PointF)
        Me.lblCust1.Name = "lblCust1"
        Me.lblCust1.Size = New System.Drawing.SizeF(0.875!, 0.15625!)
        Me.lblCust1.Text = "Custom1"
        '
        'txtCust1
        '
        Me.txtCust1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCust1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCust1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCust1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCust1.CanShrink = True
        Me.txtCust1.DataField = "Custom1"
        Me.txtCust1.DistinctField = Nothing
        Me.txtCust1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCust1.Location = CType(resources.GetObject("txtCust1.Location"), System.Drawing.PointF)
        Me.txtCust1.Name = "txtCust1"
        Me.txtCust1.OutputFormat = Nothing
        Me.txtCust1.Size = New System.Drawing.SizeF(1.3125!, 0.1875!)
        Me.txtCust1.Text = Nothing
        '
        'lblCust2
        '
        Me.lblCust2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCust2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCust2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCust2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCust2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblCust2.HyperLink = Nothing
        Me.lblCust2.Location = CType(resources.GetObject("lblCust2.Location"), System.Drawing.PointF)
        Me.lblCust2.Name = "lblCust2"
        Me.lblCust2.Size = New System.Drawing.SizeF(0.8125!, 0.1875!)
        Me.lblCust2.Text = "Custom2"
        '
        'txtCust2
        '
        Me.txtCust2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCust2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCust2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCust2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCust2.CanShrink = True
        Me.txtCust2.DataField = "Custom2"
        Me.txtCust2.DistinctField = Nothing
        Me.txtCust2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCust2.Location = CType(resources.GetObject("txtCust2.Location"), System.Drawing.PointF)
        Me.txtCust2.Name = "txtCust2"
        Me.txtCust2.OutputFormat = Nothing
        Me.txtCust2.Size = New System.Drawing.SizeF(1.375!, 0.1875!)
        Me.txtCust2.Text = Nothing
        '
        'lblCust3
        '
        Me.lblCust3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCust3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCust3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCust3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCust3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblCust3.HyperLink = Nothing
        Me.lblCust3.Location = CType(resources.GetObject("lblCust3.Location"), System.Drawing.PointF)
        Me.lblCust3.Name = "lblCust3"
        Me.lblCust3.Size = New System.Drawing.SizeF(0.8125!, 0.1875!)
        Me.lblCust3.Text = "Custom3"
        '
        'txtCust3
        '
        Me.txtCust3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCust3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCust3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCust3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCust3.CanShrink = True
        Me.txtCust3.DataField = "Custom3"
        Me.txtCust3.DistinctField = Nothing
        Me.txtCust3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCust3.Location = CType(resources.GetObject("txtCust3.Location"), System.Drawing.PointF)
        Me.txtCust3.Name = "txtCust3"
        Me.txtCust3.OutputFormat = Nothing
        Me.txtCust3.Size = New System.Drawing.SizeF(1.375!, 0.1875!)
        Me.txtCust3.Text = Nothing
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
        Me.GroupHeader1.CanShrink = True
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label, Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label8})
        Me.GroupHeader1.Height = 0.1666667!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Label
        '
        Me.Label.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label.HyperLink = Nothing
        Me.Label.Location = CType(resources.GetObject("Label.Location"), System.Drawing.PointF)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.SizeF(0.375!, 0.15625!)
        Me.Label.Text = "Lot"
        '
        'Label1
        '
        Me.Label1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.HyperLink = Nothing
        Me.Label1.Location = CType(resources.GetObject("Label1.Location"), System.Drawing.PointF)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.SizeF(0.375!, 0.15625!)
        Me.Label1.Text = "Block"
        '
        'Label2
        '
        Me.Label2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.HyperLink = Nothing
        Me.Label2.Location = CType(resources.GetObject("Label2.Location"), System.Drawing.PointF)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.SizeF(1.5!, 0.15625!)
        Me.Label2.Text = "City"
        '
        'Label3
        '
        Me.Label3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.HyperLink = Nothing
        Me.Label3.Location = CType(resources.GetObject("Label3.Location"), System.Drawing.PointF)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.SizeF(1.625!, 0.15625!)
        Me.Label3.Text = "Subdivision"
        '
        'Label4
        '
        Me.Label4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.HyperLink = Nothing
        Me.Label4.Location = CType(resources.GetObject("Label4.Location"), System.Drawing.PointF)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.SizeF(0.5625!, 0.15625!)
        Me.Label4.Text = "Twp"
        '
        'Label5
        '
        Me.Label5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.HyperLink = Nothing
        Me.Label5.Location = CType(resources.GetObject("Label5.Location"), System.Drawing.PointF)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.SizeF(0.5625!, 0.15625!)
        Me.Label5.Text = "Rge"
        '
        'Label6
        '
        Me.Label6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.HyperLink = Nothing
        Me.Label6.Location = CType(resources.GetObject("Label6.Location"), System.Drawing.PointF)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.SizeF(0.375!, 0.15625!)
        Me.Label6.Text = "Sec"
        '
        'Label7
        '
        Me.Label7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.HyperLink = Nothing
        Me.Label7.Location = CType(resources.GetObject("Label7.Location"), System.Drawing.PointF)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.SizeF(0.9375!, 0.15625!)
        Me.Label7.Text = "Legal"
        '
        'Label8
        '
        Me.Label8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.HyperLink = Nothing
        Me.Label8.Location = CType(resources.GetObject("Label8.Location"), System.Drawing.PointF)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.SizeF(0.9375!, 0.15625!)
        Me.Label8.Text = "Notes"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'rptSubFNRLegals
        '
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 9.5!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        CType(Me.txtLot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBlock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCust1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCust1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCust2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCust2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCust3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCust3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
End Namespace
