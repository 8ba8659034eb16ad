Imports System.Data.OleDb
Namespace BrateNo
''' <summary>
''' Customer balance report: one detail row per customer, with column headings repeated on each page
''' and limit and balance totals in the group footer.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class rptCustomerBalances
    Inherits DataDynamics.ActiveReports.ActiveReport

    'ActiveReports overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call (disposing True); the
        ' base class is called on both paths.
        If disposing Then
            If Not components Is Nothing Then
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptCustomerBalances))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.lblDate = New DataDynamics.ActiveReports.Label
        Me.lblCounty = New DataDynamics.ActiveReports.Label
        Me.lblCustomer = New DataDynamics.ActiveReports.Label
        Me.lblCriteria = New DataDynamics.ActiveReports.Label
        Me.lblEffDate = New DataDynamics.ActiveReports.Label
        Me.Line = New DataDynamics.ActiveReports.Line
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.txtCustomerId = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomer = New DataDynamics.ActiveReports.TextBox
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox3 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox6 = New DataDynamics.ActiveReports.TextBox
        Me.txtBalance = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.Picture = New DataDynamics.ActiveReports.Picture
        Me.txtPage = New DataDynamics.ActiveReports.TextBox
        Me.txtPageCount = New DataDynamics.ActiveReports.TextBox
        Me.txtPageOf = New DataDynamics.ActiveReports.TextBox
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.TextBox4 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox5 = New DataDynamics.ActiveReports.TextBox
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.Line4 = New DataDynamics.ActiveReports.Line
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCounty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEffDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label2, Me.lblDate, Me.lblCounty, Me.lblCustomer, Me.lblCriteria, Me.lblEffDate, Me.Line})
        Me.PageHeader1.Height = 0.7291667!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Label2
        '
        Me.Label2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.HyperLink = Nothing
        Me.Label2.Location = CType(resources.GetObject("Label2.Location"), System.Drawing.PointF)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.SizeF(4.3125!, 0.25!)
        Me.Label2.Text = "Customer Account Balance Report"
        '
        'lblDate
        '
        Me.lblDate.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.lblDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Location = CType(resources.GetObject("lblDate.Location"), System.Drawing.PointF)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.SizeF(2.5625!, 0.1875!)
        Me.lblDate.Text = ""
        '
        'lblCounty
        '
        Me.lblCounty.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.lblCounty.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCounty.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCounty.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCounty.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCounty.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounty.HyperLink = Nothing
        Me.lblCounty.Location = CType(resources.GetObject("lblCounty.Location"), System.Drawing.PointF)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.SizeF(2.5625!, 0.1875!)
        Me.lblCounty.Text = ""
        '
        'lblCustomer
        '
        Me.lblCustomer.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCustomer.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCustomer.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCustomer.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCustomer.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomer.HyperLink = Nothing
        Me.lblCustomer.Location = CType(resources.GetObject("lblCustomer.Location"), System.Drawing.PointF)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.SizeF(2.75!, 0.1875!)
        Me.lblCustomer.Text = ""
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
        Me.lblCriteria.Size = New System.Drawing.SizeF(2.75!, 0.1875!)
        Me.lblCriteria.Text = ""
        '
        'lblEffDate
        '
        Me.lblEffDate.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.lblEffDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblEffDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblEffDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblEffDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblEffDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEffDate.HyperLink = Nothing
        Me.lblEffDate.Location = CType(resources.GetObject("lblEffDate.Location"), System.Drawing.PointF)
        Me.lblEffDate.Name = "lblEffDate"
        Me.lblEffDate.Size = New System.Drawing.SizeF(2.5625!, 0.1875!)
        Me.lblEffDate.Text = ""
        '
        'Line
        '
        Me.Line.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line.LineColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line.LineWeight = 4.0!
        Me.Line.Name = "Line"
        Me.Line.X1 = 0.0625!
        Me.Line.X2 = 7.4375!
        Me.Line.Y1 = 0.6875!
        Me.Line.Y2 = 0.6875!
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtCustomerId, Me.txtCustomer, Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.TextBox6, Me.txtBalance})
        Me.Detail1.Height = 0.2604167!
        Me.Detail1.KeepTogether = True
        Me.Detail1.Name = "Detail1"
        '
        'txtCustomerId
        '
        Me.txtCustomerId.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtCustomerId.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerId.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerId.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerId.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerId.DataField = "customerid"
        Me.txtCustomerId.DistinctField = Nothing
        Me.txtCustomerId.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomerId.Location = CType(resources.GetObject("txtCustomerId.Location"), System.Drawing.PointF)
        Me.txtCustomerId.Name = "txtCustomerId"
        Me.txtCustomerId.OutputFormat = Nothing
        Me.txtCustomerId.Size = New System.Drawing.SizeF(0.4375!, 0.1875!)
        Me.txtCustomerId.Text = Nothing
        Me.txtCustomerId.Visible = False
        '
        'txtCustomer
        '
        Me.txtCustomer.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomer.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomer.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomer.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomer.CanShrink = True
        Me.txtCustomer.DistinctField = Nothing
        Me.txtCustomer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomer.Location = CType(resources.GetObject("txtCustomer.Location"), System.Drawing.PointF)
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.OutputFormat = Nothing
        Me.txtCustomer.Size = New System.Drawing.SizeF(2.75!, 0.1875!)
        Me.txtCustomer.Text = Nothing
        '
        'TextBox1
        '
        Me.TextBox1.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.TextBox1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.DataField = "limit"
        Me.TextBox1.DistinctField = Nothing
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = CType(resources.GetObject("TextBox1.Location"), System.Drawing.PointF)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.OutputFormat = "$#,##0.00"
        Me.TextBox1.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        Me.TextBox1.Text = Nothing
        '
        'TextBox2
        '
        Me.TextBox2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.DistinctField = Nothing
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = CType(resources.GetObject("TextBox2.Location"), System.Drawing.PointF)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.OutputFormat = "MM/dd/yyyy"
        Me.TextBox2.Size = New System.Drawing.SizeF(1.1875!, 0.1875!)
        Me.TextBox2.Text = Nothing
        '
        'TextBox3
        '
        Me.TextBox3.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.TextBox3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.DistinctField = Nothing
        Me.TextBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = CType(resources.GetObject("TextBox3.Location"), System.Drawing.PointF)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.OutputFormat = "$#,##0.00;($#,##0.00)"
        Me.TextBox3.Size = New System.Drawing.SizeF(0.125!, 0.1875!)
        Me.TextBox3.Text = Nothing
        Me.TextBox3.Visible = False
        '
        'TextBox6
        '
        Me.TextBox6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.CanShrink = True
        Me.TextBox6.DataField = "phone"
        Me.TextBox6.DistinctField = Nothing
        Me.TextBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = CType(resources.GetObject("TextBox6.Location"), System.Drawing.PointF)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.OutputFormat = "(###) ###-####"
        Me.TextBox6.Size = New System.Drawing.SizeF(2.75!, 0.02!)
        Me.TextBox6.Text = Nothing
        '
        'txtBalance
        '
        Me.txtBalance.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtBalance.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBalance.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBalance.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBalance.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBalance.DataField = "Balance"
        Me.txtBalance.DistinctField = Nothing
        Me.txtBalance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBalance.Location = CType(resources.GetObject("txtBalance.Location"), System.Drawing.PointF)
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.OutputFormat = "$#,##0.00;($#,##0.00)"
        Me.txtBalance.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        Me.txtBalance.Text = Nothing
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Picture, Me.txtPage, Me.txtPageCount, Me.txtPageOf})
        Me.PageFooter1.Height = 0.3854167!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Picture
        '
        Me.Picture.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Picture.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Picture.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Picture.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Picture.Image = CType(resources.GetObject("Picture.Image"), System.Drawing.Image)
        Me.Picture.ImageData = CType(resources.GetObject("Picture.ImageData"), System.IO.Stream)
        Me.Picture.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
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
        Me.txtPageCount.Size = New System.Drawing.SizeF(0.4375!, 0.1875!)
        Me.txtPageCount.SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Visible = False
        '
        'txtPageOf
        '
        Me.txtPageOf.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtPageOf.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageOf.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageOf.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageOf.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageOf.DistinctField = Nothing
        Me.txtPageOf.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPageOf.Location = CType(resources.GetObject("txtPageOf.Location"), System.Drawing.PointF)
        Me.txtPageOf.Name = "txtPageOf"
        Me.txtPageOf.OutputFormat = Nothing
        Me.txtPageOf.Size = New System.Drawing.SizeF(2.375!, 0.1875!)
        Me.txtPageOf.Text = Nothing
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label1, Me.Label3, Me.Label4, Me.Label5})
        Me.GroupHeader1.Height = 0.1875!
        Me.GroupHeader1.Name = "GroupHeader1"
        Me.GroupHeader1.RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.OnPage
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
        Me.Label1.Size = New System.Drawing.SizeF(1.125!, 0.1875!)
        Me.Label1.Text = "Customer Name"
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
        Me.Label3.Size = New System.Drawing.SizeF(1.1875!, 0.1875!)
        Me.Label3.Text = "Last Transaction"
        '
        'Label4
        '
        Me.Label4.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.HyperLink = Nothing
        Me.Label4.Location = CType(resources.GetObject("Label4.Location"), System.Drawing.PointF)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.SizeF(0.8125!, 0.1875!)
        Me.Label4.Text = "Credit Limit"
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
        Me.Label5.Size = New System.Drawing.SizeF(1.0625!, 0.1875!)
        Me.Label5.Text = "Account Balance"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.TextBox4, Me.TextBox5, Me.Line3, Me.Line4})
        Me.GroupFooter1.Height = 0.21875!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'TextBox4
        '
        Me.TextBox4.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.TextBox4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.DataField = "limit"
        Me.TextBox4.DistinctField = Nothing
        Me.TextBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = CType(resources.GetObject("TextBox4.Location"), System.Drawing.PointF)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.OutputFormat = "$#,##0.00"
        Me.TextBox4.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        Me.TextBox4.SummaryGroup = "GroupHeader1"
        Me.TextBox4.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.Group
        Me.TextBox4.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.TextBox4.Text = Nothing
        '
        'TextBox5
        '
        Me.TextBox5.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.TextBox5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.DataField = "Balance"
        Me.TextBox5.DistinctField = Nothing
        Me.TextBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = CType(resources.GetObject("TextBox5.Location"), System.Drawing.PointF)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.OutputFormat = "$#,##0.00;($#,##0.00)"
        Me.TextBox5.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        Me.TextBox5.SummaryGroup = "GroupHeader1"
        Me.TextBox5.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.Group
        Me.TextBox5.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.TextBox5.Text = Nothing
        '
        'Line3
        '
        Me.Line3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line3.LineColor = System.Drawing.Color.Gray
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = 4.9375!
        Me.Line3.X2 = 5.6875!
        Me.Line3.Y1 = 0.0!
        Me.Line3.Y2 = 0.0!
        '
        'Line4
        '
        Me.Line4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line4.LineColor = System.Drawing.Color.Gray
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.X1 = 6.4375!
        Me.Line4.X2 = 7.4375!
        Me.Line4.Y1 = 0.0!
        Me.Line4.Y2 = 0.0!
        '
        'rptCustomerBalances
        '
        Me.PageSettings.Gutter = 0.25!
        Me.PageSettings.Margins.Bottom = 0.25!
        Me.PageSettings.Margins.Left = 0.25!
        Me.PageSettings.Margins.Right = 0.25!
        Me.PageSettings.Margins.Top = 0.25!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; " & _
                    "font-size: 10pt; color: Black; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: i" & _
                    "talic; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCounty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEffDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents lblDate As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Footer image, loaded from the resource file and zoomed to fit 2 by 0.4375 inches.
    ''' </summary>
    Private WithEvents Picture As DataDynamics.ActiveReports.Picture
    ''' <summary>
    ''' txtPage and txtPageCount are both hidden PageCount summaries; txtPage runs over all pages
    ''' and txtPageCount does not. Their values reach the page only through txtPageOf.
    ''' </summary>
    Private WithEvents txtPage As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPageCount As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPageOf As DataDynamics.ActiveReports.TextBox
    Friend WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label3 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' TextBox4 and TextBox5 here subtotal limit and Balance over the GroupHeader1 rows.
    ''' </summary>
    Friend WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents Label4 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label5 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCustomer As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Hidden but bound to customerid. Detail1_Format reads it to look up each row's customer, so
    ''' it must stay in Detail1.
    ''' </summary>
    Friend WithEvents txtCustomerId As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' No DataField, so Detail1_Format is its only source; when no Customers row matches, this
    ''' event leaves it unset.
    ''' </summary>
    Friend WithEvents txtCustomer As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Bound to limit and shown as $#,##0.00. There is no negative section, so a negative limit
    ''' keeps the minus sign rather than parentheses.
    ''' </summary>
    Friend WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' No DataField; Detail1_Format sets its text per row from GetLastTransaction or clears it.
    ''' </summary>
    Friend WithEvents TextBox2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox6 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblCounty As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCriteria As DataDynamics.ActiveReports.Label
    Friend WithEvents lblEffDate As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Line3 and Line4 sit at the top edge of the group footer, above the two subtotals, spanning
    ''' 4.9375 to 5.6875 and 6.4375 to 7.4375 inches.
    ''' </summary>
    Friend WithEvents Line3 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line4 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' Negative balances use the second format section, e.g. -12.5 prints as ($12.50) and 12.5 as
    ''' $12.50.
    ''' </summary>
    Friend WithEvents txtBalance As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Grey 4-point rule at the bottom of the page header, spanning 0.0625 to 7.4375 inches inside
    ''' the 7.5-inch PrintWidth.
    ''' </summary>
    Private WithEvents Line As DataDynamics.ActiveReports.Line

    ''' <summary>
    ''' Set these before running the report. sEffDate drives the header, the balance lookup,
    ''' HasReceipts and GetLastTransaction.
    ''' </summary>
    Public CriteriaString As String
    ''' <summary>
    ''' Read only by PageHeader1_BeforePrint to choose the header wording; it does not filter any
    ''' rows here.
    ''' </summary>
    Public bAllCustomers As Boolean
    Public sEffDate As Date
    ''' <summary>
    ''' Counts the detail rows formatted so far and is used only for alternate-row shading.
    ''' </summary>
    Private mRow As Integer = 0

    ''' <summary>
    ''' The controls and sections exist only after InitializeComponent, so the public fields and
    ''' events depend on it running first.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Public Sub LoadData(ByVal CustomerID As Integer, ByVal EffectiveDate As Date)
    End Sub

    ''' <summary>
    ''' Runs once per record and opens its own connection each time, so every row costs several
    ''' database round trips.
    ''' </summary>
    Private Sub Detail1_Format( _
    ByVal sender As Object, ByVal e As System.EventArgs _
    ) Handles Detail1.Format
        Dim cnCustomer As New OleDb.OleDbConnection
        Dim cmSQL As New OleDbCommand
        Dim cmHasReceipts As New OleDbCommand
        Dim daLines As New OleDbDataAdapter
        Dim drLines As OleDbDataReader
        Dim dtLines As New DataSet
        Dim dtCred As New DataTable

        Dim sSQL As String
        Dim target As System.Drawing.Color

        Dim thisCust As New CustomerInfo

        cnCustomer.ConnectionString = DBConStr
        cnCustomer.Open()
        cmSQL.Connection = cnCustomer
        cmHasReceipts.Connection = cnCustomer

        ' Appending "" turns a null id into an empty string, and Val of that gives 0.
        sSQL = "SELECT * FROM Customers WHERE CustomerID = " & Val(txtCustomerId.Value & "")
        cmSQL.CommandText = sSQL
        drLines = cmSQL.ExecuteReader

        If drLines.Read Then
            ' Each column is read by name, so Customers must supply these six columns; appending
            ' "" turns a null column into an empty string before FormatAddress.
            thisCust.Name = drLines("Name") & ""
            thisCust.Address1 = drLines("Address1") & ""
            thisCust.Address2 = drLines("Address2") & ""
            thisCust.City = drLines("City") & ""
            thisCust.State = drLines("State") & ""
            thisCust.Zip = drLines("Zip") & ""

            txtCustomer.Text = FormatAddress(thisCust)
        End If
        ' TextBox3 is hidden. The visible balance comes from the bound Balance field.
        TextBox3.Text = Format(GetCustomerBalance(txtCustomerId.Value, sEffDate), "Currency")
        ' HasReceipts filters on sEffDate, and GetLastTransaction calls it again, so a customer
        ' with receipts costs two existence checks plus the MAX query per row.
        If HasReceipts(txtCustomerId.Value) Then
            TextBox2.Text = GetLastTransaction(txtCustomerId.Value, sEffDate)
        Else
            TextBox2.Text = ""
            ' A customer with no qualifying receipt shows $0.00 whatever the Balance field holds.
            txtBalance.Text = "$0.00"
        End If

        mRow = mRow + 1
        ' True on even rows, so row 1 is white, row 2 grey, row 3 white. mRow is never reset
        ' during a run.
        If mRow / 2 = Int(mRow / 2) Then
            Me.Detail1.BackColor = Color.FromArgb(220, 220, 220)
        Else

            Me.Detail1.BackColor = Color.White
        End If


        ' drLines stays open across the helper calls above. HasReceipts and GetLastTransaction
        ' each open their own connection rather than reusing cnCustomer. The reader is closed
        ' before its connection.
        drLines.Close()
        daLines.Dispose()
        cmSQL.Dispose()
        cmHasReceipts.Dispose()

        cnCustomer.Close()
        cnCustomer.Dispose()

    End Sub


    Private Sub PageHeader1_BeforePrint( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs _
    ) Handles PageHeader1.BeforePrint
        ' Evaluated on every page header, so each page shows the time it was formatted.
        lblDate.Text = Now.ToLongDateString & " " & Now.ToShortTimeString
        lblCounty.Text = GetOption("county_name") & " " & GetOption("Office_name")
        If (bAllCustomers) Then
            lblCustomer.Text = "All Customers"
        Else
            lblCustomer.Text = "Selected Customers Only"
        End If
        ' ToShortDateString and the header timestamp both follow the current culture's date
        ' format.
        lblEffDate.Text = "Effective Date: " & sEffDate.ToShortDateString
        lblCriteria.Text = CriteriaString

    End Sub

    Private Sub PageFooter1_BeforePrint( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs _
    ) Handles PageFooter1.BeforePrint
        ' txtPage (running count) gives the current page and txtPageCount the total, e.g. "Page 2
        ' of 5".
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text
    End Sub

    ''' <summary>
    ''' Returns the latest non-void, non-"On Account" receipt date up to the end of AsOf. If there
    ''' is none, it returns the default Date.
    ''' </summary>
    Public Function GetLastTransaction(ByVal CustomerID As Integer, ByVal AsOf As Date) As Date
        Dim cnCus As New OleDb.OleDbConnection
        Dim cmFee As New OleDbCommand
        cnCus.ConnectionString = DBConStr
        cnCus.Open()
        cmFee.Connection = cnCus
        Dim ReceiptDate As Date
        Dim sSQL As String
        Dim LastTransaction As Date
        ' HasReceipts filters on sEffDate, not AsOf. The guard matches the query below only when
        ' AsOf equals sEffDate, as it does in Detail1_Format.
        If HasReceipts(CustomerID) Then
            ' Adding a day and subtracting a second gives the last second of AsOf's day, e.g. D at
            ' 10:00 becomes D 23:59:59. Receipts from any time on that day are included.
            sSQL = "SELECT MAX(Receipts.ReceiptDateTime) AS LastTransaction " & _
            "From Receipts " & _
            "INNER JOIN Transactions " & _
            "ON Receipts.ReceiptID = Transactions.ReceiptID " & _
            "WHERE Receipts.CustomerID = " & CustomerID & " " & _
            "AND Transactions.Void = <FALSE /> " & _
            "AND Transactions.PaymentType <> 'On Account' " & _
            "AND Receipts.ReceiptDateTime <= <DT>" & AsOf.Date.AddDays(1).AddSeconds(-1) & "</DT>"

            ' The text holds <FALSE /> and <DT> markers that are not plain SQL, so it must pass
            ' through SQLCompat before execution; HasReceipts uses the same markers.
            cmFee.CommandText = SQLCompat(sSQL)
            ' The scalar is joined to "" and converted to Date. ToShortDateString then drops the
            ' time, so a receipt at D 15:42 returns D at midnight.
            ReceiptDate = cmFee.ExecuteScalar & ""
            LastTransaction = ReceiptDate.ToShortDateString

        End If

        cmFee.Dispose()
        cnCus.Close()
        cnCus.Dispose()
        Return LastTransaction
    End Function

    ''' <summary>
    ''' True when at least one non-void, non-"On Account" receipt exists by the end of sEffDate. It
    ''' uses the field, not a parameter.
    ''' </summary>
    Public Function HasReceipts(ByVal CustomerID As Integer) As Boolean
        Dim cnCustomer As New OleDb.OleDbConnection
        Dim cmReceipts As New OleDbCommand
        Dim drReturn As OleDbDataReader
        cnCustomer.ConnectionString = DBConStr
        cnCustomer.Open()
        cmReceipts.Connection = cnCustomer

        ' Same join and filters as GetLastTransaction, with no aggregate; only the existence of a
        ' row matters.
        Dim sSQL As String = "Select Receipts.ReceiptID from receipts " & _
        "INNER JOIN Transactions " & _
        "ON Receipts.ReceiptID = Transactions.ReceiptID " & _
        "WHERE Receipts.CustomerID = " & CustomerID & " " & _
        "AND Transactions.Void = <FALSE /> " & _
        "AND Transactions.PaymentType <> 'On Account' " & _
        "AND Receipts.ReceiptDateTime <= <DT>" & sEffDate.Date.AddDays(1).AddSeconds(-1) & "</DT>"

        cmReceipts.CommandText = SQLCompat(sSQL)
        drReturn = cmReceipts.ExecuteReader
        ' One Read answers the question, so further matching rows are never fetched.
        Dim bFound As Boolean = drReturn.Read
        ' The reader is closed before its command and connection, since it holds the connection
        ' while open.
        drReturn.Close()
        cmReceipts.Dispose()
        cnCustomer.Close()
        cnCustomer.Dispose()
        If (bFound) Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub rptAccountsReceivable_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

    End Sub
End Class
End Namespace
