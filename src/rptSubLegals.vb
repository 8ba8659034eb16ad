Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Namespace BrateNo
''' <summary>
''' Sub-report listing one line per row of the "Legals" table of the DataSet bound as DataSource,
''' with custom fields and notes shown only when filled in.
''' </summary>
Public Class rptSubLegals
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Index of the next "Legals" row to read. It must advance exactly once per formatted Detail,
    ''' or the visibility rules apply to a different row than the one printed.
    ''' </summary>
    Private mRow As Integer

    ''' <summary>
    ''' Builds the designer layout only; ReportStart then overrides headings, bound fields and
    ''' positions from options, so any designer change to those controls is replaced at run time.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptSubLegals))
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.txtLot = New DataDynamics.ActiveReports.TextBox
        Me.txtBlock = New DataDynamics.ActiveReports.TextBox
        Me.TextBox = New DataDynamics.ActiveReports.TextBox
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox3 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox4 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox5 = New DataDynamics.ActiveReports.TextBox
        Me.lblCustom1 = New DataDynamics.ActiveReports.Label
        Me.txtCustom1 = New DataDynamics.ActiveReports.TextBox
        Me.lblCustom2 = New DataDynamics.ActiveReports.Label
        Me.txtCustom2 = New DataDynamics.ActiveReports.TextBox
        Me.lblCustom3 = New DataDynamics.ActiveReports.Label
        Me.txtCustom3 = New DataDynamics.ActiveReports.TextBox
        Me.lblNotes = New DataDynamics.ActiveReports.Label
        Me.txtNotes = New DataDynamics.ActiveReports.TextBox
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.txtLot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBlock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustom1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustom1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustom2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustom2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustom3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustom3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtLot, Me.txtBlock, Me.TextBox, Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.TextBox4, Me.TextBox5, Me.lblCustom1, Me.txtCustom1, Me.lblCustom2, Me.txtCustom2, Me.lblCustom3, Me.txtCustom3, Me.lblNotes, Me.txtNotes})
        Me.Detail.Height = 0.5625!
        Me.Detail.Name = "Detail"
        '
        'txtLot
        '
        Me.txtLot.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtLot.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtLot.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtLot.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.TextBox1.DataField = "SubdivisionName"
        Me.TextBox1.DistinctField = Nothing
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = CType(resources.GetObject("TextBox1.Location"), System.Drawing.PointF)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.OutputFormat = Nothing
        Me.TextBox1.Size = New System.Drawing.SizeF(1.625!, 0.15625!)
        Me.TextBox1.Text = Nothing
        '
        'TextBox2
        '
        Me.TextBox2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.TextBox5.DataField = "Legal"
        Me.TextBox5.DistinctField = Nothing
        Me.TextBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = CType(resources.GetObject("TextBox5.Location"), System.Drawing.PointF)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.OutputFormat = Nothing
        Me.TextBox5.Size = New System.Drawing.SizeF(1.375!, 0.15625!)
        Me.TextBox5.Text = Nothing
        '
        'lblCustom1
        '
        Me.lblCustom1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCustom1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCustom1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCustom1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCustom1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustom1.HyperLink = Nothing
        Me.lblCustom1.Location = CType(resources.GetObject("lblCustom1.Location"), System.Drawing.PointF)
        Me.lblCustom1.Name = "lblCustom1"
        Me.lblCustom1.Size = New System.Drawing.SizeF(0.8125!, 0.1875!)
        Me.lblCustom1.Text = "Custom1:"
        '
        'txtCustom1
        '
        Me.txtCustom1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustom1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustom1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustom1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustom1.CanShrink = True
        Me.txtCustom1.DataField = "Custom1"
        Me.txtCustom1.DistinctField = Nothing
        Me.txtCustom1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustom1.Location = CType(resources.GetObject("txtCustom1.Location"), System.Drawing.PointF)
        Me.txtCustom1.Name = "txtCustom1"
        Me.txtCustom1.OutputFormat = Nothing
        Me.txtCustom1.Size = New System.Drawing.SizeF(1.375!, 0.188!)
        Me.txtCustom1.Text = Nothing
        '
        'lblCustom2
        '
        Me.lblCustom2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCustom2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCustom2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCustom2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCustom2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustom2.HyperLink = Nothing
        Me.lblCustom2.Location = CType(resources.GetObject("lblCustom2.Location"), System.Drawing.PointF)
        Me.lblCustom2.Name = "lblCustom2"
        Me.lblCustom2.Size = New System.Drawing.SizeF(0.8125!, 0.1875!)
        Me.lblCustom2.Text = "Custom2:"
        '
        'txtCustom2
        '
        Me.txtCustom2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustom2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustom2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustom2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustom2.CanShrink = True
        Me.txtCustom2.DataField = "Custom2"
        Me.txtCustom2.DistinctField = Nothing
        Me.txtCustom2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustom2.Location = CType(resources.GetObject("txtCustom2.Location"), System.Drawing.PointF)
        Me.txtCustom2.Name = "txtCustom2"
        Me.txtCustom2.OutputFormat = Nothing
        Me.txtCustom2.Size = New System.Drawing.SizeF(1.375!, 0.156!)
        Me.txtCustom2.Text = Nothing
        '
        'lblCustom3
        '
        Me.lblCustom3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCustom3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCustom3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCustom3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCustom3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustom3.HyperLink = Nothing
        Me.lblCustom3.Location = CType(resources.GetObject("lblCustom3.Location"), System.Drawing.PointF)
        Me.lblCustom3.Name = "lblCustom3"
        Me.lblCustom3.Size = New System.Drawing.SizeF(0.6875!, 0.1875!)
        Me.lblCustom3.Text = "Custom3:"
        '
        'txtCustom3
        '
        Me.txtCustom3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustom3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustom3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustom3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustom3.CanShrink = True
        Me.txtCustom3.DataField = "Custom3"
        Me.txtCustom3.DistinctField = Nothing
        Me.txtCustom3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustom3.Location = CType(resources.GetObject("txtCustom3.Location"), System.Drawing.PointF)
        Me.txtCustom3.Name = "txtCustom3"
        Me.txtCustom3.OutputFormat = Nothing
        Me.txtCustom3.Size = New System.Drawing.SizeF(1.375!, 0.1875!)
        Me.txtCustom3.Text = Nothing
        '
        'lblNotes
        '
        Me.lblNotes.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNotes.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNotes.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNotes.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.HyperLink = Nothing
        Me.lblNotes.Location = CType(resources.GetObject("lblNotes.Location"), System.Drawing.PointF)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.SizeF(0.625!, 0.156!)
        Me.lblNotes.Text = "Notes:"
        '
        'txtNotes
        '
        Me.txtNotes.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNotes.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNotes.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNotes.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNotes.DataField = "Notes"
        Me.txtNotes.DistinctField = Nothing
        Me.txtNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = CType(resources.GetObject("txtNotes.Location"), System.Drawing.PointF)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.OutputFormat = Nothing
        Me.txtNotes.Size = New System.Drawing.SizeF(6.188!, 0.156!)
        Me.txtNotes.Text = Nothing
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
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label1, Me.Label, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7})
        Me.GroupHeader1.Height = 0.1666667!
        Me.GroupHeader1.Name = "GroupHeader1"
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
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'rptSubLegals
        '
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.0!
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
        CType(Me.lblCustom1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustom1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustom2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustom2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustom3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustom3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    ''' <summary>
    ''' GroupHeader1 holds the column headings that ReportStart renames; the page header and both
    ''' footers have zero height, so only the headings and Detail take space.
    ''' </summary>
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Private Label1 As DataDynamics.ActiveReports.Label
    Private Label As DataDynamics.ActiveReports.Label
    Private Label2 As DataDynamics.ActiveReports.Label
    Private Label3 As DataDynamics.ActiveReports.Label
    Private Label4 As DataDynamics.ActiveReports.Label
    Private Label5 As DataDynamics.ActiveReports.Label
    Private Label6 As DataDynamics.ActiveReports.Label
    Private Label7 As DataDynamics.ActiveReports.Label
    Private txtLot As DataDynamics.ActiveReports.TextBox
    Private txtBlock As DataDynamics.ActiveReports.TextBox
    Private TextBox As DataDynamics.ActiveReports.TextBox
    Private TextBox1 As DataDynamics.ActiveReports.TextBox
    Private TextBox2 As DataDynamics.ActiveReports.TextBox
    Private TextBox3 As DataDynamics.ActiveReports.TextBox
    Private TextBox4 As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' These are the controls that Detail_Format shows and hides row by row, so they must stay
    ''' inside Detail for the per-row visibility to take effect.
    ''' </summary>
    Friend WithEvents lblCustom1 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustom1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblCustom2 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustom2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblCustom3 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustom3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblNotes As DataDynamics.ActiveReports.Label
    Friend WithEvents txtNotes As DataDynamics.ActiveReports.TextBox
    Private TextBox5 As DataDynamics.ActiveReports.TextBox


    ''' <summary>
    ''' Does nothing; the row position is reset in ReportStart instead.
    ''' </summary>
    Private Sub rptSubLegals_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize

    End Sub

    Private Sub rptSubLegals_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Resetting here makes every run of the report start reading at the first Legals row, even
        ' if the same instance is run again.
        mRow = 0
        ' The three boxes keep their designer positions and widths (0.5625, 0.5625, 0.375). Only
        ' the headings and bound fields swap, so "yes" puts Rge in the narrower third slot.
        If GetOption("use_str") = "yes" Then
            Label4.Text = "Sec"
            Label5.Text = "Twp"
            Label6.Text = "Rge"
            TextBox2.DataField = "Sec"
            TextBox3.DataField = "Twp"
            TextBox4.DataField = "Rge"
        Else
            ' This branch repeats the designer order Twp, Rge, Sec, so any option value other than
            ' "yes" gives the designer layout.
            Label4.Text = "Twp"
            Label5.Text = "Rge"
            Label6.Text = "Sec"
            TextBox2.DataField = "Twp"
            TextBox3.DataField = "Rge"
            TextBox4.DataField = "Sec"
        End If

        ' With the city hidden, subdivision moves to 1 and widens to 3, filling the freed space.
        If GetOption("lgl_subdiv_only") = "yes" Then
            Label2.Visible = False
            TextBox.Visible = False
            ' Only the bound box widens to 3; the heading keeps its designer width of 1.625.
            Label3.Left = 1
            TextBox1.Left = 1
            TextBox1.Width = 3
        Else
            Label2.Visible = True
            TextBox.Visible = True
            Label3.Left = 2.49
            TextBox1.Left = 2.49
            ' Matches the designer width, so the layout is restored when the option is off.
            TextBox1.Width = 1.625
        End If
    End Sub

    ''' <summary>
    ''' Reads row mRow by index rather than through the bound fields, so it assumes Detail is
    ''' formatted once per Legals row, in table order, starting at row 0. DataSource must be a
    ''' DataSet holding a "Legals" table, or the cast or the row lookup fails.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Past the last row, nothing is changed and the controls keep the previous row's
        ' visibility.
        If CType(DataSource, DataSet).Tables("Legals").Rows.Count > mRow Then
            ' With evaluates the row once, so every Item below reads the same row that this Detail
            ' prints.
            With CType(DataSource, DataSet).Tables("Legals").Rows(mRow)

                ' Concatenating with "" turns DBNull into an empty string, so null and empty both
                ' count as empty.
                If .Item("Custom1") & .Item("Custom2") & .Item("Custom3") & .Item("Notes") & "" = "" Then
                    ' Every branch sets visibility both ways, because the same controls are reused
                    ' for each row.
                    lblCustom1.Visible = False
                    txtCustom1.Visible = False
                    lblCustom2.Visible = False
                    txtCustom2.Visible = False
                    lblCustom3.Visible = False
                    txtCustom3.Visible = False
                    lblNotes.Visible = False
                    txtNotes.Visible = False
                Else
                    ' GetOption is called again for every row, so the show options and labels are
                    ' read per Detail, not once at start. For example, with show_custom1 "yes",
                    ' Custom1 DBNull and Notes "x", the outer test sees "x" and lands here, but
                    ' this test fails, so Custom1 stays hidden while the notes show.
                    If GetOption("show_custom1") = "yes" And (.Item("Custom1") & "" <> "") Then
                        lblCustom1.Visible = True
                        txtCustom1.Visible = True
                        ' The option text replaces the designer caption "Custom1:" each time the
                        ' field is shown.
                        lblCustom1.Text = GetOption("legal_custom1_label")
                    Else
                        lblCustom1.Visible = False
                        txtCustom1.Visible = False
                    End If
                    If GetOption("show_custom2") = "yes" And (.Item("Custom2") & "" <> "") Then
                        lblCustom2.Visible = True
                        txtCustom2.Visible = True
                        lblCustom2.Text = GetOption("legal_custom2_label")
                    Else
                        lblCustom2.Visible = False
                        txtCustom2.Visible = False
                    End If
                    If GetOption("show_custom3") = "yes" And (.Item("Custom3") & "" <> "") Then
                        lblCustom3.Visible = True
                        txtCustom3.Visible = True
                        lblCustom3.Text = GetOption("legal_custom3_label")
                    Else
                        lblCustom3.Visible = False
                        txtCustom3.Visible = False
                    End If
                    ' Notes have no show option and appear whenever they are filled in.
                    If .Item("Notes") & "" <> "" Then
                        lblNotes.Visible = True
                        txtNotes.Visible = True
                    Else
                        lblNotes.Visible = False
                        txtNotes.Visible = False
                    End If
                End If

            End With
            ' The increment sits inside the If, so once the rows run out mRow stops growing. With
            ' 3 rows, the formats read rows 0, 1 and 2, and a fourth call finds a Count of 3,
            ' which is not greater than 3.
            mRow = mRow + 1
        End If
    End Sub

End Class
End Namespace
