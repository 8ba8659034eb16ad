Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptReturnDocs
    Inherits DataDynamics.ActiveReports.ActiveReport

    'ActiveReport overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDate As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCounty As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCriteria As DataDynamics.ActiveReports.Label
    Friend WithEvents txtReturnTo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents gh1 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents gf1 As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents txtDocNumber As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtRecDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtInstrument As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBook As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPg As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtReturnDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtValidatedDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents gh2 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents gf2 As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label4 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label5 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label6 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label7 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label8 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label9 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtGroupReturnTo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Picture As DataDynamics.ActiveReports.Picture
    Private WithEvents txtPageCount As DataDynamics.ActiveReports.TextBox
    Private WithEvents TxtPage As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPageOf As DataDynamics.ActiveReports.TextBox
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptReturnDocs))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.lblDate = New DataDynamics.ActiveReports.Label
        Me.lblCounty = New DataDynamics.ActiveReports.Label
        Me.lblCriteria = New DataDynamics.ActiveReports.Label
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.txtReturnTo = New DataDynamics.ActiveReports.TextBox
        Me.txtDocNumber = New DataDynamics.ActiveReports.TextBox
        Me.txtRecDate = New DataDynamics.ActiveReports.TextBox
        Me.txtInstrument = New DataDynamics.ActiveReports.TextBox
        Me.txtBook = New DataDynamics.ActiveReports.TextBox
        Me.txtPg = New DataDynamics.ActiveReports.TextBox
        Me.txtReturnDate = New DataDynamics.ActiveReports.TextBox
        Me.txtValidatedDate = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.Picture = New DataDynamics.ActiveReports.Picture
        Me.txtPageCount = New DataDynamics.ActiveReports.TextBox
        Me.TxtPage = New DataDynamics.ActiveReports.TextBox
        Me.txtPageOf = New DataDynamics.ActiveReports.TextBox
        Me.gh1 = New DataDynamics.ActiveReports.GroupHeader
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.gf1 = New DataDynamics.ActiveReports.GroupFooter
        Me.gh2 = New DataDynamics.ActiveReports.GroupHeader
        Me.txtGroupReturnTo = New DataDynamics.ActiveReports.TextBox
        Me.gf2 = New DataDynamics.ActiveReports.GroupFooter
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCounty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReturnTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRecDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInstrument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReturnDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtValidatedDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGroupReturnTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label1, Me.lblDate, Me.lblCounty, Me.lblCriteria, Me.Line1})
        Me.PageHeader1.Height = 0.5208333!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Label1
        '
        Me.Label1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.HyperLink = Nothing
        Me.Label1.Location = CType(resources.GetObject("Label1.Location"), System.Drawing.PointF)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.SizeF(2.5!, 0.25!)
        Me.Label1.Text = "Returned Docs Report"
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
        Me.lblDate.Size = New System.Drawing.SizeF(2.438!, 0.2!)
        Me.lblDate.Text = ""
        '
        'lblCounty
        '
        Me.lblCounty.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.lblCounty.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCounty.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCounty.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCounty.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCounty.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounty.HyperLink = Nothing
        Me.lblCounty.Location = CType(resources.GetObject("lblCounty.Location"), System.Drawing.PointF)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.SizeF(3.313!, 0.2!)
        Me.lblCounty.Text = ""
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
        Me.lblCriteria.Size = New System.Drawing.SizeF(3.9375!, 0.25!)
        Me.lblCriteria.Text = ""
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
        Me.Line1.X2 = 7.4375!
        Me.Line1.Y1 = 0.5!
        Me.Line1.Y2 = 0.5!
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtReturnTo, Me.txtDocNumber, Me.txtRecDate, Me.txtInstrument, Me.txtBook, Me.txtPg, Me.txtReturnDate, Me.txtValidatedDate})
        Me.Detail1.Height = 0.1979167!
        Me.Detail1.Name = "Detail1"
        '
        'txtReturnTo
        '
        Me.txtReturnTo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtReturnTo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtReturnTo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtReturnTo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtReturnTo.DataField = "ReturnTo"
        Me.txtReturnTo.DistinctField = Nothing
        Me.txtReturnTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReturnTo.Location = CType(resources.GetObject("txtReturnTo.Location"), System.Drawing.PointF)
        Me.txtReturnTo.Name = "txtReturnTo"
        Me.txtReturnTo.OutputFormat = Nothing
        Me.txtReturnTo.Size = New System.Drawing.SizeF(1.75!, 0.1875!)
        Me.txtReturnTo.Text = "TextBox1"
        '
        'txtDocNumber
        '
        Me.txtDocNumber.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDocNumber.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDocNumber.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDocNumber.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDocNumber.DataField = "DocNumber"
        Me.txtDocNumber.DistinctField = Nothing
        Me.txtDocNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocNumber.Location = CType(resources.GetObject("txtDocNumber.Location"), System.Drawing.PointF)
        Me.txtDocNumber.Name = "txtDocNumber"
        Me.txtDocNumber.OutputFormat = Nothing
        Me.txtDocNumber.Size = New System.Drawing.SizeF(0.6875!, 0.1875!)
        Me.txtDocNumber.Text = "TextBox1"
        '
        'txtRecDate
        '
        Me.txtRecDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtRecDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtRecDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtRecDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtRecDate.DataField = "RecordDateTime"
        Me.txtRecDate.DistinctField = Nothing
        Me.txtRecDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRecDate.Location = CType(resources.GetObject("txtRecDate.Location"), System.Drawing.PointF)
        Me.txtRecDate.Name = "txtRecDate"
        Me.txtRecDate.OutputFormat = "MM/dd/yyyy"
        Me.txtRecDate.Size = New System.Drawing.SizeF(0.625!, 0.1875!)
        Me.txtRecDate.Text = "TextBox1"
        '
        'txtInstrument
        '
        Me.txtInstrument.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtInstrument.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtInstrument.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtInstrument.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtInstrument.DataField = "Instrument"
        Me.txtInstrument.DistinctField = Nothing
        Me.txtInstrument.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInstrument.Location = CType(resources.GetObject("txtInstrument.Location"), System.Drawing.PointF)
        Me.txtInstrument.Name = "txtInstrument"
        Me.txtInstrument.OutputFormat = Nothing
        Me.txtInstrument.Size = New System.Drawing.SizeF(1.3125!, 0.1875!)
        Me.txtInstrument.Text = "TextBox1"
        '
        'txtBook
        '
        Me.txtBook.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBook.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBook.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBook.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBook.DataField = "Book"
        Me.txtBook.DistinctField = Nothing
        Me.txtBook.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBook.Location = CType(resources.GetObject("txtBook.Location"), System.Drawing.PointF)
        Me.txtBook.Name = "txtBook"
        Me.txtBook.OutputFormat = Nothing
        Me.txtBook.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        Me.txtBook.Text = "BBBBBBBBBB"
        '
        'txtPg
        '
        Me.txtPg.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPg.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPg.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPg.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPg.DataField = "Page"
        Me.txtPg.DistinctField = Nothing
        Me.txtPg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPg.Location = CType(resources.GetObject("txtPg.Location"), System.Drawing.PointF)
        Me.txtPg.Name = "txtPg"
        Me.txtPg.OutputFormat = Nothing
        Me.txtPg.Size = New System.Drawing.SizeF(0.375!, 0.1875!)
        Me.txtPg.Text = "TextBox1"
        '
        'txtReturnDate
        '
        Me.txtReturnDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtReturnDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtReturnDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtReturnDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtReturnDate.DataField = "DateReturned"
        Me.txtReturnDate.DistinctField = Nothing
        Me.txtReturnDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReturnDate.Location = CType(resources.GetObject("txtReturnDate.Location"), System.Drawing.PointF)
        Me.txtReturnDate.Name = "txtReturnDate"
        Me.txtReturnDate.OutputFormat = "MM/dd/yyyy"
        Me.txtReturnDate.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        Me.txtReturnDate.Text = "TextBox1"
        '
        'txtValidatedDate
        '
        Me.txtValidatedDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtValidatedDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtValidatedDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtValidatedDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtValidatedDate.DataField = "ValidatedDate"
        Me.txtValidatedDate.DistinctField = Nothing
        Me.txtValidatedDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValidatedDate.Location = CType(resources.GetObject("txtValidatedDate.Location"), System.Drawing.PointF)
        Me.txtValidatedDate.Name = "txtValidatedDate"
        Me.txtValidatedDate.OutputFormat = "MM/dd/yyyy"
        Me.txtValidatedDate.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        Me.txtValidatedDate.Text = "TextBox1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Picture, Me.txtPageCount, Me.TxtPage, Me.txtPageOf})
        Me.PageFooter1.Height = 0.4375!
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
        'TxtPage
        '
        Me.TxtPage.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TxtPage.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TxtPage.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TxtPage.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TxtPage.DistinctField = Nothing
        Me.TxtPage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPage.Location = CType(resources.GetObject("TxtPage.Location"), System.Drawing.PointF)
        Me.TxtPage.Name = "TxtPage"
        Me.TxtPage.OutputFormat = Nothing
        Me.TxtPage.Size = New System.Drawing.SizeF(0.375!, 0.2!)
        Me.TxtPage.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
        Me.TxtPage.SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        Me.TxtPage.Text = Nothing
        Me.TxtPage.Visible = False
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
        'gh1
        '
        Me.gh1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.Label9})
        Me.gh1.Height = 0.1875!
        Me.gh1.Name = "gh1"
        Me.gh1.RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.OnPage
        '
        'Label2
        '
        Me.Label2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.HyperLink = Nothing
        Me.Label2.Location = CType(resources.GetObject("Label2.Location"), System.Drawing.PointF)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        Me.Label2.Text = "Return To"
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
        Me.Label3.Size = New System.Drawing.SizeF(0.5625!, 0.1875!)
        Me.Label3.Text = "Number"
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
        Me.Label4.Size = New System.Drawing.SizeF(0.6875!, 0.1875!)
        Me.Label4.Text = "Rec Date"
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
        Me.Label5.Size = New System.Drawing.SizeF(1.125!, 0.1875!)
        Me.Label5.Text = "Instrument"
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
        Me.Label6.Size = New System.Drawing.SizeF(0.375!, 0.1875!)
        Me.Label6.Text = "Book"
        '
        'Label7
        '
        Me.Label7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.HyperLink = Nothing
        Me.Label7.Location = CType(resources.GetObject("Label7.Location"), System.Drawing.PointF)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.SizeF(0.375!, 0.1875!)
        Me.Label7.Text = "Page"
        '
        'Label8
        '
        Me.Label8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.HyperLink = Nothing
        Me.Label8.Location = CType(resources.GetObject("Label8.Location"), System.Drawing.PointF)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.SizeF(0.6875!, 0.1875!)
        Me.Label8.Text = "Returned"
        '
        'Label9
        '
        Me.Label9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.HyperLink = Nothing
        Me.Label9.Location = CType(resources.GetObject("Label9.Location"), System.Drawing.PointF)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.SizeF(0.625!, 0.1875!)
        Me.Label9.Text = "Validated"
        '
        'gf1
        '
        Me.gf1.Height = 0.0!
        Me.gf1.Name = "gf1"
        '
        'gh2
        '
        Me.gh2.CanShrink = True
        Me.gh2.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtGroupReturnTo})
        Me.gh2.DataField = "ReturnTo"
        Me.gh2.Height = 0.1875!
        Me.gh2.Name = "gh2"
        '
        'txtGroupReturnTo
        '
        Me.txtGroupReturnTo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGroupReturnTo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGroupReturnTo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGroupReturnTo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGroupReturnTo.DataField = "ReturnTo"
        Me.txtGroupReturnTo.DistinctField = Nothing
        Me.txtGroupReturnTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGroupReturnTo.Location = CType(resources.GetObject("txtGroupReturnTo.Location"), System.Drawing.PointF)
        Me.txtGroupReturnTo.Name = "txtGroupReturnTo"
        Me.txtGroupReturnTo.OutputFormat = Nothing
        Me.txtGroupReturnTo.Size = New System.Drawing.SizeF(2.4375!, 0.1875!)
        Me.txtGroupReturnTo.Text = "TextBox1"
        '
        'gf2
        '
        Me.gf2.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.TextBox1, Me.TextBox2})
        Me.gf2.Height = 0.1875!
        Me.gf2.Name = "gf2"
        '
        'TextBox1
        '
        Me.TextBox1.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.TextBox1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.DataField = "Docnumber"
        Me.TextBox1.DistinctField = Nothing
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = CType(resources.GetObject("TextBox1.Location"), System.Drawing.PointF)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.OutputFormat = Nothing
        Me.TextBox1.Size = New System.Drawing.SizeF(0.4375!, 0.1875!)
        Me.TextBox1.SummaryFunc = DataDynamics.ActiveReports.SummaryFunc.Count
        Me.TextBox1.SummaryGroup = "gh2"
        Me.TextBox1.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.Group
        Me.TextBox1.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.TextBox1.Text = "TextBox1"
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
        Me.TextBox2.OutputFormat = Nothing
        Me.TextBox2.Size = New System.Drawing.SizeF(1.3125!, 0.1875!)
        Me.TextBox2.Text = "TextBox2"
        '
        'rptReturnDocs
        '
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.489583!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.gh1)
        Me.Sections.Add(Me.gh2)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.gf2)
        Me.Sections.Add(Me.gf1)
        Me.Sections.Add(Me.PageFooter1)
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCounty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReturnTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRecDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInstrument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReturnDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtValidatedDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGroupReturnTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
End Namespace
