Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Namespace BrateNo
''' <summary>
''' Builds a two-column customer listing from the Customers table. PrepareReport must be called
''' before the report runs, because only it sets the DataSource and the header text. It reads the
''' rows, applies StatusFilter and GroupFilter, and copies each customer into an in-memory table of
''' text columns with a formatted address, account type, limit and status. During rendering,
''' Detail_Format turns each email into a mailto link. PageFooter_BeforePrint joins two hidden page
''' counters into a "Page X of Y" line.
''' </summary>
Public Class rptTableCustomers
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Read only inside PrepareReport, so it must be set before that call to have any effect.
    ''' </summary>
    Public StatusFilter As String       'Filter for only active or inactive customers
    ''' <summary>
    ''' Holds raw SQL text that is appended to the query, not a plain group name.
    ''' </summary>
    Public GroupFilter As String        'Filter for a selected customer group

#Region " Active Reports Designer generated code "
    ''' <summary>
    ''' The sections are declared WithEvents so that the Handles clauses on PageFooter.BeforePrint
    ''' and Detail.Format can bind to them.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing
    Private Label2 As DataDynamics.ActiveReports.Label
    Private lblCountyName As DataDynamics.ActiveReports.Label
    Private lblDate As DataDynamics.ActiveReports.Label
    Private lblTime As DataDynamics.ActiveReports.Label
    Private Line As DataDynamics.ActiveReports.Line
    Private txtName As DataDynamics.ActiveReports.TextBox
    Private Shape As DataDynamics.ActiveReports.Shape
    Private txtAddress As DataDynamics.ActiveReports.TextBox
    Private txtPhone As DataDynamics.ActiveReports.TextBox
    Private Label As DataDynamics.ActiveReports.Label
    Private Label1 As DataDynamics.ActiveReports.Label
    Private Label3 As DataDynamics.ActiveReports.Label
    Private txtFax As DataDynamics.ActiveReports.TextBox
    Private txtEmail As DataDynamics.ActiveReports.TextBox
    Private Label4 As DataDynamics.ActiveReports.Label
    Private txtAccountType As DataDynamics.ActiveReports.TextBox
    Private Label5 As DataDynamics.ActiveReports.Label
    Private TextBox As DataDynamics.ActiveReports.TextBox
    Private TextBox1 As DataDynamics.ActiveReports.TextBox
    Private Label6 As DataDynamics.ActiveReports.Label
    Private Picture As DataDynamics.ActiveReports.Picture
    ''' <summary>
    ''' txtPage counts pages with SummaryRunning.All, giving the current page number, while
    ''' txtPageCount gives the total. Both stay hidden and feed txtPageOf.
    ''' </summary>
    Private txtPage As DataDynamics.ActiveReports.TextBox
    Private txtPageCount As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' The only visible page-number box, and its text is written only in PageFooter_BeforePrint.
    ''' </summary>
    Private txtPageOf As DataDynamics.ActiveReports.TextBox

    ''' <summary>
    ''' The constructor builds only the designer layout. No data or header text exists until
    ''' PrepareReport runs.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ' NOTE: The following procedure is required by the ActiveReports Designer
    ' It can be modified using the ActiveReports Designer.
    ' Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptTableCustomers))
        Me.Detail = New DataDynamics.ActiveReports.Detail()
        Me.txtName = New DataDynamics.ActiveReports.TextBox()
        Me.Shape = New DataDynamics.ActiveReports.Shape()
        Me.txtAddress = New DataDynamics.ActiveReports.TextBox()
        Me.txtPhone = New DataDynamics.ActiveReports.TextBox()
        Me.Label = New DataDynamics.ActiveReports.Label()
        Me.Label1 = New DataDynamics.ActiveReports.Label()
        Me.Label3 = New DataDynamics.ActiveReports.Label()
        Me.txtFax = New DataDynamics.ActiveReports.TextBox()
        Me.txtEmail = New DataDynamics.ActiveReports.TextBox()
        Me.Label4 = New DataDynamics.ActiveReports.Label()
        Me.txtAccountType = New DataDynamics.ActiveReports.TextBox()
        Me.Label5 = New DataDynamics.ActiveReports.Label()
        Me.TextBox = New DataDynamics.ActiveReports.TextBox()
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox()
        Me.Label6 = New DataDynamics.ActiveReports.Label()
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader()
        Me.Label2 = New DataDynamics.ActiveReports.Label()
        Me.lblCountyName = New DataDynamics.ActiveReports.Label()
        Me.lblDate = New DataDynamics.ActiveReports.Label()
        Me.lblTime = New DataDynamics.ActiveReports.Label()
        Me.Line = New DataDynamics.ActiveReports.Line()
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter()
        Me.Picture = New DataDynamics.ActiveReports.Picture()
        Me.txtPage = New DataDynamics.ActiveReports.TextBox()
        Me.txtPageCount = New DataDynamics.ActiveReports.TextBox()
        Me.txtPageOf = New DataDynamics.ActiveReports.TextBox()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnCount = 2
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtName, Me.Shape, Me.txtAddress, Me.txtPhone, Me.Label, Me.Label1, Me.Label3, Me.txtFax, Me.txtEmail, Me.Label4, Me.txtAccountType, Me.Label5, Me.TextBox, Me.TextBox1, Me.Label6})
        Me.Detail.Height = 1.259722!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtName
        '
        Me.txtName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtName.DataField = "CustomerName"
        Me.txtName.DistinctField = Nothing
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = CType(resources.GetObject("txtName.Location"), System.Drawing.PointF)
        Me.txtName.Name = "txtName"
        Me.txtName.OutputFormat = Nothing
        Me.txtName.Size = New System.Drawing.SizeF(3.5!, 0.1875!)
        Me.txtName.Text = Nothing
        Me.txtName.WordWrap = False
        '
        'Shape
        '
        Me.Shape.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Shape.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Shape.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Shape.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Shape.LineStyle = DataDynamics.ActiveReports.LineStyle.Transparent
        Me.Shape.Location = CType(resources.GetObject("Shape.Location"), System.Drawing.PointF)
        Me.Shape.Name = "Shape"
        Me.Shape.Size = New System.Drawing.SizeF(0.0625!, 1.125!)
        '
        'txtAddress
        '
        Me.txtAddress.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAddress.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAddress.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAddress.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAddress.DataField = "Address"
        Me.txtAddress.DistinctField = Nothing
        Me.txtAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Location = CType(resources.GetObject("txtAddress.Location"), System.Drawing.PointF)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.OutputFormat = Nothing
        Me.txtAddress.Size = New System.Drawing.SizeF(3.5!, 0.5!)
        Me.txtAddress.Text = Nothing
        '
        'txtPhone
        '
        Me.txtPhone.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPhone.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPhone.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPhone.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPhone.DataField = "Phone"
        Me.txtPhone.DistinctField = Nothing
        Me.txtPhone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.Location = CType(resources.GetObject("txtPhone.Location"), System.Drawing.PointF)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.OutputFormat = "(###) ###-####"
        Me.txtPhone.Size = New System.Drawing.SizeF(1.375!, 0.15625!)
        Me.txtPhone.Text = Nothing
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
        Me.Label.Size = New System.Drawing.SizeF(0.5!, 0.15625!)
        Me.Label.Text = "Phone:"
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
        Me.Label1.Size = New System.Drawing.SizeF(0.3125!, 0.15625!)
        Me.Label1.Text = "Fax:"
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
        Me.Label3.Size = New System.Drawing.SizeF(0.5!, 0.15625!)
        Me.Label3.Text = "Email:"
        '
        'txtFax
        '
        Me.txtFax.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFax.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFax.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFax.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFax.DataField = "Fax"
        Me.txtFax.DistinctField = Nothing
        Me.txtFax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFax.Location = CType(resources.GetObject("txtFax.Location"), System.Drawing.PointF)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.OutputFormat = "(###) ###-####"
        Me.txtFax.Size = New System.Drawing.SizeF(1.375!, 0.15625!)
        Me.txtFax.Text = Nothing
        '
        'txtEmail
        '
        Me.txtEmail.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtEmail.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtEmail.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtEmail.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtEmail.DataField = "Email"
        Me.txtEmail.DistinctField = Nothing
        Me.txtEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = CType(resources.GetObject("txtEmail.Location"), System.Drawing.PointF)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.OutputFormat = Nothing
        Me.txtEmail.Size = New System.Drawing.SizeF(1.375!, 0.15625!)
        Me.txtEmail.Text = Nothing
        '
        'Label4
        '
        Me.Label4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.HyperLink = Nothing
        Me.Label4.Location = CType(resources.GetObject("Label4.Location"), System.Drawing.PointF)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.SizeF(0.875!, 0.15625!)
        Me.Label4.Text = "Account Type:"
        '
        'txtAccountType
        '
        Me.txtAccountType.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountType.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountType.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountType.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountType.DataField = "AccountType"
        Me.txtAccountType.DistinctField = Nothing
        Me.txtAccountType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountType.Location = CType(resources.GetObject("txtAccountType.Location"), System.Drawing.PointF)
        Me.txtAccountType.Name = "txtAccountType"
        Me.txtAccountType.OutputFormat = Nothing
        Me.txtAccountType.Size = New System.Drawing.SizeF(0.625!, 0.15625!)
        Me.txtAccountType.Text = Nothing
        '
        'Label5
        '
        Me.Label5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.HyperLink = Nothing
        Me.Label5.Location = CType(resources.GetObject("Label5.Location"), System.Drawing.PointF)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.SizeF(0.375!, 0.15625!)
        Me.Label5.Text = "Limit:"
        '
        'TextBox
        '
        Me.TextBox.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox.DataField = "Limit"
        Me.TextBox.DistinctField = Nothing
        Me.TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox.Location = CType(resources.GetObject("TextBox.Location"), System.Drawing.PointF)
        Me.TextBox.Name = "TextBox"
        Me.TextBox.OutputFormat = Nothing
        Me.TextBox.Size = New System.Drawing.SizeF(0.625!, 0.15625!)
        Me.TextBox.Text = Nothing
        '
        'TextBox1
        '
        Me.TextBox1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.DataField = "Active"
        Me.TextBox1.DistinctField = Nothing
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = CType(resources.GetObject("TextBox1.Location"), System.Drawing.PointF)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.OutputFormat = Nothing
        Me.TextBox1.Size = New System.Drawing.SizeF(0.625!, 0.125!)
        Me.TextBox1.Text = Nothing
        '
        'Label6
        '
        Me.Label6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.HyperLink = Nothing
        Me.Label6.Location = CType(resources.GetObject("Label6.Location"), System.Drawing.PointF)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.SizeF(0.6875!, 0.125!)
        Me.Label6.Text = "Status:"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label2, Me.lblCountyName, Me.lblDate, Me.lblTime, Me.Line})
        Me.PageHeader.Height = 0.5416667!
        Me.PageHeader.Name = "PageHeader"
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
        Me.Label2.Size = New System.Drawing.SizeF(2.75!, 0.25!)
        Me.Label2.Text = "Customer Listing"
        '
        'lblCountyName
        '
        Me.lblCountyName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCountyName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCountyName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCountyName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCountyName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountyName.HyperLink = Nothing
        Me.lblCountyName.Location = CType(resources.GetObject("lblCountyName.Location"), System.Drawing.PointF)
        Me.lblCountyName.Name = "lblCountyName"
        Me.lblCountyName.Size = New System.Drawing.SizeF(1.0!, 0.2!)
        Me.lblCountyName.Text = "County Name"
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
        Me.lblDate.Size = New System.Drawing.SizeF(2.5625!, 0.2!)
        Me.lblDate.Text = ""
        '
        'lblTime
        '
        Me.lblTime.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.lblTime.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTime.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTime.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTime.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.HyperLink = Nothing
        Me.lblTime.Location = CType(resources.GetObject("lblTime.Location"), System.Drawing.PointF)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.SizeF(2.5625!, 0.2!)
        Me.lblTime.Text = ""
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
        Me.Line.Y1 = 0.5!
        Me.Line.Y2 = 0.5!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Picture, Me.txtPage, Me.txtPageCount, Me.txtPageOf})
        Me.PageFooter.Height = 0.375!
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
        Me.txtPageCount.Size = New System.Drawing.SizeF(0.375!, 0.2!)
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
        Me.txtPageOf.Size = New System.Drawing.SizeF(1.6875!, 0.2!)
        Me.txtPageOf.Text = Nothing
        '
        'rptTableCustomers
        '
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

#End Region

    ''' <summary>
    ''' Runs the query, copies every reader row into tblCustomers, and then binds that table as the
    ''' DataSource. The header labels and margins are set after the database work, so they are still
    ''' set even when every row is filtered out.
    ''' </summary>
    Public Sub PrepareReport()
        Dim dbConn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        ' Rdr starts as Nothing so the Finally block can tell whether ExecuteReader was ever
        ' reached.
        Dim Rdr As OleDb.OleDbDataReader = Nothing

        ' Columns added by name only are String columns, so every value below is stored as text.
        Dim tblCustomers As New DataTable
        Dim row As DataRow
        Dim strSQL As String
        Dim Customer As modMain.CustomerInfo

        'Gotta setup the DataSource here to make running custom fields and scriptlets possible
        With tblCustomers.Columns
            ' These column names must match the DataField values of the detail text boxes, or
            ' those boxes print empty.
            .Add("CustomerName")
            .Add("Address")
            .Add("Phone")
            .Add("Fax")
            .Add("Email")
            .Add("AccountType")
            .Add("Limit")
            .Add("Active")
        End With

        ' One CustomerInfo is reused for every row. All five address fields are reassigned per row
        ' so no value carries over into FormatAddress.
        Customer = New modMain.CustomerInfo()

        ' Customers.* supplies Name, Address1, Address2, City, State, Zip, Phone, Fax, Email,
        ' Credit, Debit, Limit and Active, all of which are read by name in the loop.
        strSQL = "SELECT Customers.*  " & _
                 "FROM Customers "

        ' Only the exact, case-sensitive values "Active" and "Inactive" filter the list. Nothing
        ' or any other value lists every customer.
        If StatusFilter = "Active" Then
            ' The query keeps these tokens in this form and goes through SQLCompat before it runs,
            ' so new conditions should use the same tokens.
            strSQL &= "WHERE Customers.Active = <TRUE /> "
        ElseIf StatusFilter = "Inactive" Then
            strSQL &= "WHERE Customers.Active = <FALSE /> "
        End If

        If Not String.IsNullOrEmpty(GroupFilter) Then
            ' GroupFilter is appended to the query text exactly as given, after any status WHERE
            ' clause. It must carry its own leading space and keyword (WHERE or AND) to match
            ' whether a status condition came first.
            strSQL &= GroupFilter
        End If

        ' The leading space keeps ORDER BY apart from a GroupFilter that does not end in a space.
        strSQL &= " ORDER BY Name"

        ' The connection and command are created outside the Try, so the Finally block can close
        ' and dispose them whether the query succeeds or throws.
        dbConn.ConnectionString = DBConStr
        Try
        dbConn.Open()
        cmd.Connection = dbConn
        cmd.CommandText = modMain.SQLCompat(strSQL)

        Rdr = cmd.ExecuteReader

        Do While Rdr.Read
            ' Appending "" turns a DBNull column into an empty string.
            Customer.Address1 = Rdr("Address1") & ""
            Customer.Address2 = Rdr("Address2") & ""
            Customer.City = Rdr("City") & ""
            Customer.State = Rdr("State") & ""
            Customer.Zip = Rdr("Zip") & ""

            row = tblCustomers.NewRow
            row("CustomerName") = Rdr("Name") & ""
            ' FormatAddress reads the five address fields assigned just above, so those
            ' assignments must stay ahead of this line.
            row("Address") = modMain.FormatAddress(Customer)
            row("Phone") = Rdr("Phone") & ""
            row("Fax") = Rdr("Fax") & ""
            row("Email") = Rdr("Email") & ""

            ' Credit is tested before Debit, so a customer with both flags shows as Credit. With
            ' neither flag the account shows as Cash.
            If Rdr("Credit") = modMain.SQL_TRUE Then
                row("AccountType") = "Credit"
            ElseIf Rdr("Debit") = modMain.SQL_TRUE Then
                row("AccountType") = "Debit"
            Else
                row("AccountType") = "Cash"
            End If

            ' Limit is stored as currency-formatted text, not a number.
            row("Limit") = If(IsDBNull(Rdr("Limit")), "", Format(CDbl(Rdr("Limit")), "Currency"))

            ' Any value other than SQL_TRUE prints as Inactive.
            If Rdr("Active") = modMain.SQL_TRUE Then
                row("Active") = "Active"
            Else
                row("Active") = "Inactive"
            End If

            tblCustomers.Rows.Add(row)
        Loop

        Finally
        ' If Open or ExecuteReader threw, Rdr is still Nothing, and this check skips Close.
        If Rdr IsNot Nothing Then Rdr.Close()
        cmd.Dispose()
        dbConn.Close()
        dbConn.Dispose()
        End Try

        'Now that we created the DataSource, we can set it.  This step is required for ActiveReports to find the fields in the database.  Without this step, all the fields would show as "Tag 1", "Tag 2", etc.
        Me.DataSource = tblCustomers

        ' Replaces the designer placeholder "County Name" with the stored option value.
        lblCountyName.Text = GetOption("county_name")

        ' Named formats follow the current culture. For example, a long date prints with the
        ' weekday and the month spelled out, and the short time prints without seconds.
        lblDate.Text = Format(Now, "Long Date")
        lblTime.Text = Format(Now, "Short Time")

        'Setup the default margins for the report and the printer
        With PageSettings.Margins
            ' With 8.5 inch paper, 8.5 - 0.5 - 0.5 = 7.5, which matches PrintWidth.
            .Top = 0.5
            .Bottom = 0.5
            .Left = 0.5
            .Right = 0.5
        End With
    End Sub

    'This report was initially designed with too large margins.  We need to manually change the settings now that a DataSource is set, because changing the settings in the designer won't carry over into the code.

    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint
        'Running fields can't directly be used to build strings, nor can they have properties explicitly set in script.  To simulate this, we need to use references to the original TextBoxes
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text
    End Sub

    ''' <summary>
    ''' Runs once per record after its fields are bound, so txtEmail.Text already holds that
    ''' customer's email. An empty email still gets the bare link "mailto:".
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        txtEmail.HyperLink = "mailto:" & txtEmail.Text
    End Sub

    Private Sub rptTableCustomers_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
    End Sub

End Class
End Namespace
