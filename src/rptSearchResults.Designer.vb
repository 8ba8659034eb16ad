Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptSearchResults
    Inherits DataDynamics.ActiveReports.ActiveReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptSearchResults))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.lblCountyName = New DataDynamics.ActiveReports.Label
        Me.lblDate = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.lblCriteria = New DataDynamics.ActiveReports.Label
        Me.Line = New DataDynamics.ActiveReports.Line
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label = New DataDynamics.ActiveReports.Label
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Label12 = New DataDynamics.ActiveReports.Label
        Me.Label14 = New DataDynamics.ActiveReports.Label
        Me.Label15 = New DataDynamics.ActiveReports.Label
        Me.lblNotes = New DataDynamics.ActiveReports.Label
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.TextBox14 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox13 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox11 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox7 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox6 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox5 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox = New DataDynamics.ActiveReports.TextBox
        Me.TextBox4 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox3 = New DataDynamics.ActiveReports.TextBox
        Me.txtNotes = New DataDynamics.ActiveReports.TextBox
        Me.subGrantorInfo = New DataDynamics.ActiveReports.SubReport
        Me.subGranteeInfo = New DataDynamics.ActiveReports.SubReport
        Me.subGrantors = New DataDynamics.ActiveReports.SubReport
        Me.subGrantees = New DataDynamics.ActiveReports.SubReport
        Me.subLegals = New DataDynamics.ActiveReports.SubReport
        Me.subRelateTo = New DataDynamics.ActiveReports.SubReport
        Me.subRelateFrom = New DataDynamics.ActiveReports.SubReport
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.txtAssessor = New DataDynamics.ActiveReports.TextBox
        Me.lblAssessor = New DataDynamics.ActiveReports.Label
        Me.txtCollateral = New DataDynamics.ActiveReports.TextBox
        Me.lblCollateral = New DataDynamics.ActiveReports.Label
        Me.rtfExtended = New DataDynamics.ActiveReports.RichTextBox
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.txtPageOf = New DataDynamics.ActiveReports.TextBox
        Me.txtPage = New DataDynamics.ActiveReports.TextBox
        Me.txtPageCount = New DataDynamics.ActiveReports.TextBox
        Me.Picture = New DataDynamics.ActiveReports.Picture
        Me.txtDisclaimer = New DataDynamics.ActiveReports.TextBox
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.Shape1 = New DataDynamics.ActiveReports.Shape
        Me.Label13 = New DataDynamics.ActiveReports.Label
        Me.txtTotalDocs = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalPages = New DataDynamics.ActiveReports.TextBox
        Me.Label16 = New DataDynamics.ActiveReports.Label
        Me.Label17 = New DataDynamics.ActiveReports.Label
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAssessor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAssessor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCollateral, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCollateral, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblCountyName, Me.lblDate, Me.Label5, Me.lblCriteria, Me.Line, Me.Label3, Me.Label4, Me.Line2, Me.Label6, Me.Label1, Me.Label2, Me.Label, Me.Label8, Me.Label7, Me.Label12, Me.Label14, Me.Label15, Me.lblNotes})
        Me.PageHeader1.Height = 1.125!
        Me.PageHeader1.Name = "PageHeader1"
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
        Me.Label5.Size = New System.Drawing.SizeF(3.0625!, 0.25!)
        Me.Label5.Text = "Search Results Report"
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
        Me.lblCriteria.Size = New System.Drawing.SizeF(6.9375!, 0.375!)
        Me.lblCriteria.Text = ""
        '
        'Line
        '
        Me.Line.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line.LineColor = System.Drawing.Color.Gray
        Me.Line.LineWeight = 4.0!
        Me.Line.Name = "Line"
        Me.Line.X1 = 0.0625!
        Me.Line.X2 = 9.9375!
        Me.Line.Y1 = 0.6875!
        Me.Line.Y2 = 0.6875!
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
        Me.Label3.Size = New System.Drawing.SizeF(1.0!, 0.15625!)
        Me.Label3.Text = "Grantor"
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
        Me.Label4.Size = New System.Drawing.SizeF(1.0!, 0.15625!)
        Me.Label4.Text = "Grantee"
        '
        'Line2
        '
        Me.Line2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line2.LineColor = System.Drawing.Color.FromArgb(128, 128, 128)
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 9.9375!
        Me.Line2.Y1 = 1.125!
        Me.Line2.Y2 = 1.125!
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
        Me.Label6.Size = New System.Drawing.SizeF(1.0!, 0.15625!)
        Me.Label6.Text = "Type"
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
        Me.Label1.Size = New System.Drawing.SizeF(1.0!, 0.15625!)
        Me.Label1.Text = "Recorded"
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
        Me.Label2.Size = New System.Drawing.SizeF(0.5625!, 0.15625!)
        Me.Label2.Text = "Doc Date"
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
        Me.Label.Size = New System.Drawing.SizeF(1.0!, 0.15625!)
        Me.Label.Text = "Doc #"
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
        Me.Label8.Size = New System.Drawing.SizeF(0.375!, 0.15625!)
        Me.Label8.Text = "Page"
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
        Me.Label7.Size = New System.Drawing.SizeF(0.4375!, 0.15625!)
        Me.Label7.Text = "Book"
        '
        'Label12
        '
        Me.Label12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.HyperLink = Nothing
        Me.Label12.Location = CType(resources.GetObject("Label12.Location"), System.Drawing.PointF)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.SizeF(0.4375!, 0.15625!)
        Me.Label12.Text = "File #"
        '
        'Label14
        '
        Me.Label14.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label14.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label14.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label14.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.HyperLink = Nothing
        Me.Label14.Location = CType(resources.GetObject("Label14.Location"), System.Drawing.PointF)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.SizeF(0.875!, 0.15625!)
        Me.Label14.Text = "Consideration"
        '
        'Label15
        '
        Me.Label15.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label15.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label15.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label15.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.HyperLink = Nothing
        Me.Label15.Location = CType(resources.GetObject("Label15.Location"), System.Drawing.PointF)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.SizeF(1.0!, 0.15625!)
        Me.Label15.Text = "UCC Description"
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
        Me.lblNotes.Size = New System.Drawing.SizeF(0.625!, 0.1875!)
        Me.lblNotes.Text = "DocNotes"
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.TextBox14, Me.TextBox13, Me.TextBox11, Me.TextBox7, Me.TextBox6, Me.TextBox5, Me.TextBox2, Me.TextBox1, Me.TextBox, Me.TextBox4, Me.TextBox3, Me.txtNotes, Me.subGrantorInfo, Me.subGranteeInfo, Me.subGrantors, Me.subGrantees, Me.subLegals, Me.subRelateTo, Me.subRelateFrom, Me.Line1, Me.txtAssessor, Me.lblAssessor, Me.txtCollateral, Me.lblCollateral, Me.rtfExtended})
        Me.Detail1.Height = 1.21875!
        Me.Detail1.KeepTogether = True
        Me.Detail1.Name = "Detail1"
        '
        'TextBox14
        '
        Me.TextBox14.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox14.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox14.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox14.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox14.CanGrow = False
        Me.TextBox14.CanShrink = True
        Me.TextBox14.DataField = "UCCDesc"
        Me.TextBox14.DistinctField = Nothing
        Me.TextBox14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox14.Location = CType(resources.GetObject("TextBox14.Location"), System.Drawing.PointF)
        Me.TextBox14.MultiLine = False
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.OutputFormat = Nothing
        Me.TextBox14.Size = New System.Drawing.SizeF(1.375!, 0.1875!)
        Me.TextBox14.Text = Nothing
        Me.TextBox14.WordWrap = False
        '
        'TextBox13
        '
        Me.TextBox13.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox13.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox13.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox13.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox13.CanGrow = False
        Me.TextBox13.CanShrink = True
        Me.TextBox13.DataField = "Consideration"
        Me.TextBox13.DistinctField = Nothing
        Me.TextBox13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.Location = CType(resources.GetObject("TextBox13.Location"), System.Drawing.PointF)
        Me.TextBox13.MultiLine = False
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.OutputFormat = "$#,##0.00"
        Me.TextBox13.Size = New System.Drawing.SizeF(0.875!, 0.1875!)
        Me.TextBox13.Text = Nothing
        Me.TextBox13.WordWrap = False
        '
        'TextBox11
        '
        Me.TextBox11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox11.CanGrow = False
        Me.TextBox11.DataField = "FileNumber"
        Me.TextBox11.DistinctField = Nothing
        Me.TextBox11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.Location = CType(resources.GetObject("TextBox11.Location"), System.Drawing.PointF)
        Me.TextBox11.MultiLine = False
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.OutputFormat = Nothing
        Me.TextBox11.Size = New System.Drawing.SizeF(0.5625!, 0.1875!)
        Me.TextBox11.Text = Nothing
        Me.TextBox11.WordWrap = False
        '
        'TextBox7
        '
        Me.TextBox7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox7.CanGrow = False
        Me.TextBox7.DataField = "Page"
        Me.TextBox7.DistinctField = Nothing
        Me.TextBox7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = CType(resources.GetObject("TextBox7.Location"), System.Drawing.PointF)
        Me.TextBox7.MultiLine = False
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.OutputFormat = Nothing
        Me.TextBox7.Size = New System.Drawing.SizeF(0.4375!, 0.1875!)
        Me.TextBox7.Text = Nothing
        Me.TextBox7.WordWrap = False
        '
        'TextBox6
        '
        Me.TextBox6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.CanGrow = False
        Me.TextBox6.DataField = "Book"
        Me.TextBox6.DistinctField = Nothing
        Me.TextBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = CType(resources.GetObject("TextBox6.Location"), System.Drawing.PointF)
        Me.TextBox6.MultiLine = False
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.OutputFormat = Nothing
        Me.TextBox6.Size = New System.Drawing.SizeF(0.625!, 0.1875!)
        Me.TextBox6.Text = Nothing
        Me.TextBox6.WordWrap = False
        '
        'TextBox5
        '
        Me.TextBox5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.CanGrow = False
        Me.TextBox5.DataField = "Instrument"
        Me.TextBox5.DistinctField = Nothing
        Me.TextBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = CType(resources.GetObject("TextBox5.Location"), System.Drawing.PointF)
        Me.TextBox5.MultiLine = False
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.OutputFormat = Nothing
        Me.TextBox5.Size = New System.Drawing.SizeF(1.5625!, 0.1875!)
        Me.TextBox5.Text = Nothing
        Me.TextBox5.WordWrap = False
        '
        'TextBox2
        '
        Me.TextBox2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.CanGrow = False
        Me.TextBox2.DataField = "DocumentDate"
        Me.TextBox2.DistinctField = Nothing
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = CType(resources.GetObject("TextBox2.Location"), System.Drawing.PointF)
        Me.TextBox2.MultiLine = False
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.OutputFormat = "M/d/yyyy"
        Me.TextBox2.Size = New System.Drawing.SizeF(0.625!, 0.1875!)
        Me.TextBox2.Text = Nothing
        Me.TextBox2.WordWrap = False
        '
        'TextBox1
        '
        Me.TextBox1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.CanGrow = False
        Me.TextBox1.DataField = "RecordDateTime"
        Me.TextBox1.DistinctField = Nothing
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = CType(resources.GetObject("TextBox1.Location"), System.Drawing.PointF)
        Me.TextBox1.MultiLine = False
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.OutputFormat = "M/d/yyyy h:mm tt"
        Me.TextBox1.Size = New System.Drawing.SizeF(1.125!, 0.1875!)
        Me.TextBox1.Text = Nothing
        Me.TextBox1.WordWrap = False
        '
        'TextBox
        '
        Me.TextBox.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox.CanGrow = False
        Me.TextBox.DataField = "DocNumber"
        Me.TextBox.DistinctField = Nothing
        Me.TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox.Location = CType(resources.GetObject("TextBox.Location"), System.Drawing.PointF)
        Me.TextBox.MultiLine = False
        Me.TextBox.Name = "TextBox"
        Me.TextBox.OutputFormat = Nothing
        Me.TextBox.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        Me.TextBox.Text = Nothing
        Me.TextBox.WordWrap = False
        '
        'TextBox4
        '
        Me.TextBox4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.CanGrow = False
        Me.TextBox4.DataField = "Grantee"
        Me.TextBox4.DistinctField = Nothing
        Me.TextBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = CType(resources.GetObject("TextBox4.Location"), System.Drawing.PointF)
        Me.TextBox4.MultiLine = False
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.OutputFormat = Nothing
        Me.TextBox4.Size = New System.Drawing.SizeF(2.4375!, 0.1875!)
        Me.TextBox4.Text = Nothing
        Me.TextBox4.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        Me.TextBox4.WordWrap = False
        '
        'TextBox3
        '
        Me.TextBox3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.CanGrow = False
        Me.TextBox3.DataField = "Grantor"
        Me.TextBox3.DistinctField = Nothing
        Me.TextBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = CType(resources.GetObject("TextBox3.Location"), System.Drawing.PointF)
        Me.TextBox3.MultiLine = False
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.OutputFormat = Nothing
        Me.TextBox3.Size = New System.Drawing.SizeF(2.4375!, 0.1875!)
        Me.TextBox3.Text = Nothing
        Me.TextBox3.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        Me.TextBox3.WordWrap = False
        '
        'txtNotes
        '
        Me.txtNotes.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNotes.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNotes.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNotes.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNotes.CanShrink = True
        Me.txtNotes.DataField = "Notes"
        Me.txtNotes.DistinctField = Nothing
        Me.txtNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = CType(resources.GetObject("txtNotes.Location"), System.Drawing.PointF)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.OutputFormat = Nothing
        Me.txtNotes.Size = New System.Drawing.SizeF(4.75!, 0.1875!)
        Me.txtNotes.Text = Nothing
        '
        'subGrantorInfo
        '
        Me.subGrantorInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subGrantorInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subGrantorInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subGrantorInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subGrantorInfo.CloseBorder = False
        Me.subGrantorInfo.Location = CType(resources.GetObject("subGrantorInfo.Location"), System.Drawing.PointF)
        Me.subGrantorInfo.Name = "subGrantorInfo"
        Me.subGrantorInfo.Report = Nothing
        Me.subGrantorInfo.ReportName = "rptSubParty"
        Me.subGrantorInfo.Size = New System.Drawing.SizeF(2.4375!, 0.0625!)
        '
        'subGranteeInfo
        '
        Me.subGranteeInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subGranteeInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subGranteeInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subGranteeInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subGranteeInfo.CloseBorder = False
        Me.subGranteeInfo.Location = CType(resources.GetObject("subGranteeInfo.Location"), System.Drawing.PointF)
        Me.subGranteeInfo.Name = "subGranteeInfo"
        Me.subGranteeInfo.Report = Nothing
        Me.subGranteeInfo.ReportName = "rptSubParty"
        Me.subGranteeInfo.Size = New System.Drawing.SizeF(2.4375!, 0.0625!)
        '
        'subGrantors
        '
        Me.subGrantors.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subGrantors.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subGrantors.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subGrantors.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subGrantors.CloseBorder = False
        Me.subGrantors.Location = CType(resources.GetObject("subGrantors.Location"), System.Drawing.PointF)
        Me.subGrantors.Name = "subGrantors"
        Me.subGrantors.Report = Nothing
        Me.subGrantors.ReportName = "rptSubParty"
        Me.subGrantors.Size = New System.Drawing.SizeF(2.4375!, 0.03125!)
        '
        'subGrantees
        '
        Me.subGrantees.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subGrantees.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subGrantees.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subGrantees.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subGrantees.CloseBorder = False
        Me.subGrantees.Location = CType(resources.GetObject("subGrantees.Location"), System.Drawing.PointF)
        Me.subGrantees.Name = "subGrantees"
        Me.subGrantees.Report = Nothing
        Me.subGrantees.ReportName = "rptSubParty"
        Me.subGrantees.Size = New System.Drawing.SizeF(2.4375!, 0.03125!)
        '
        'subLegals
        '
        Me.subLegals.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subLegals.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subLegals.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subLegals.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subLegals.CloseBorder = False
        Me.subLegals.Location = CType(resources.GetObject("subLegals.Location"), System.Drawing.PointF)
        Me.subLegals.Name = "subLegals"
        Me.subLegals.Report = Nothing
        Me.subLegals.Size = New System.Drawing.SizeF(9.5!, 0.047375!)
        '
        'subRelateTo
        '
        Me.subRelateTo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subRelateTo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subRelateTo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subRelateTo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subRelateTo.CloseBorder = False
        Me.subRelateTo.Location = CType(resources.GetObject("subRelateTo.Location"), System.Drawing.PointF)
        Me.subRelateTo.Name = "subRelateTo"
        Me.subRelateTo.Report = Nothing
        Me.subRelateTo.Size = New System.Drawing.SizeF(4.75!, 0.063!)
        '
        'subRelateFrom
        '
        Me.subRelateFrom.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subRelateFrom.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subRelateFrom.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subRelateFrom.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.subRelateFrom.CloseBorder = False
        Me.subRelateFrom.Location = CType(resources.GetObject("subRelateFrom.Location"), System.Drawing.PointF)
        Me.subRelateFrom.Name = "subRelateFrom"
        Me.subRelateFrom.Report = Nothing
        Me.subRelateFrom.Size = New System.Drawing.SizeF(4.75!, 0.063!)
        '
        'Line1
        '
        Me.Line1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line1.LineColor = System.Drawing.Color.Gray
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Visible = False
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 9.9375!
        Me.Line1.Y1 = 0.0!
        Me.Line1.Y2 = 0.0!
        '
        'txtAssessor
        '
        Me.txtAssessor.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAssessor.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAssessor.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAssessor.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAssessor.CanShrink = True
        Me.txtAssessor.DataField = "AssessorNumbers"
        Me.txtAssessor.DistinctField = Nothing
        Me.txtAssessor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssessor.Location = CType(resources.GetObject("txtAssessor.Location"), System.Drawing.PointF)
        Me.txtAssessor.Name = "txtAssessor"
        Me.txtAssessor.OutputFormat = Nothing
        Me.txtAssessor.Size = New System.Drawing.SizeF(8.9375!, 0.125!)
        Me.txtAssessor.Text = Nothing
        '
        'lblAssessor
        '
        Me.lblAssessor.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAssessor.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAssessor.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAssessor.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAssessor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssessor.HyperLink = Nothing
        Me.lblAssessor.Location = CType(resources.GetObject("lblAssessor.Location"), System.Drawing.PointF)
        Me.lblAssessor.Name = "lblAssessor"
        Me.lblAssessor.Size = New System.Drawing.SizeF(0.75!, 0.125!)
        Me.lblAssessor.Text = "Assessor #:"
        '
        'txtCollateral
        '
        Me.txtCollateral.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCollateral.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCollateral.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCollateral.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCollateral.CanShrink = True
        Me.txtCollateral.DataField = "Collateral"
        Me.txtCollateral.DistinctField = Nothing
        Me.txtCollateral.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCollateral.Location = CType(resources.GetObject("txtCollateral.Location"), System.Drawing.PointF)
        Me.txtCollateral.Name = "txtCollateral"
        Me.txtCollateral.OutputFormat = Nothing
        Me.txtCollateral.Size = New System.Drawing.SizeF(8.75!, 0.125!)
        Me.txtCollateral.Text = Nothing
        '
        'lblCollateral
        '
        Me.lblCollateral.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCollateral.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCollateral.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCollateral.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCollateral.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCollateral.HyperLink = Nothing
        Me.lblCollateral.Location = CType(resources.GetObject("lblCollateral.Location"), System.Drawing.PointF)
        Me.lblCollateral.Name = "lblCollateral"
        Me.lblCollateral.Size = New System.Drawing.SizeF(0.9375!, 0.125!)
        Me.lblCollateral.Text = "Collateral Info:"
        '
        'rtfExtended
        '
        Me.rtfExtended.AutoReplaceFields = True
        Me.rtfExtended.BackColor = System.Drawing.Color.Transparent
        Me.rtfExtended.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtfExtended.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtfExtended.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtfExtended.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtfExtended.CanShrink = True
        Me.rtfExtended.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rtfExtended.ForeColor = System.Drawing.Color.Black
        Me.rtfExtended.Location = CType(resources.GetObject("rtfExtended.Location"), System.Drawing.PointF)
        Me.rtfExtended.Name = "rtfExtended"
        Me.rtfExtended.RTF = resources.GetString("rtfExtended.RTF")
        Me.rtfExtended.SelectedText = ""
        Me.rtfExtended.SelectionBackColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.rtfExtended.SelectionBullet = False
        Me.rtfExtended.SelectionCharOffset = 0.0!
        Me.rtfExtended.SelectionColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.rtfExtended.SelectionFont = New System.Drawing.Font("Arial", 10.0!)
        Me.rtfExtended.SelectionHangingIndent = 0.0!
        Me.rtfExtended.SelectionIndent = 0.0!
        Me.rtfExtended.SelectionLength = 0
        Me.rtfExtended.SelectionRightIndent = 0.0!
        Me.rtfExtended.SelectionStart = 0
        Me.rtfExtended.Size = New System.Drawing.SizeF(9.6875!, 0.0625!)
        '
        'PageFooter1
        '
        Me.PageFooter1.CanShrink = True
        Me.PageFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtPageOf, Me.txtPage, Me.txtPageCount, Me.Picture, Me.txtDisclaimer})
        Me.PageFooter1.Height = 0.6354167!
        Me.PageFooter1.Name = "PageFooter1"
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
        Me.txtDisclaimer.Size = New System.Drawing.SizeF(9.9375!, 0.0625!)
        Me.txtDisclaimer.Text = Nothing
        Me.txtDisclaimer.Visible = False
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape1, Me.Label13, Me.txtTotalDocs, Me.txtTotalPages, Me.Label16, Me.Label17})
        Me.GroupFooter1.Height = 1.458333!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'Shape1
        '
        Me.Shape1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Shape1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Shape1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Shape1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Shape1.Location = CType(resources.GetObject("Shape1.Location"), System.Drawing.PointF)
        Me.Shape1.Name = "Shape1"
        Me.Shape1.Size = New System.Drawing.SizeF(2.375!, 0.9375!)
        '
        'Label13
        '
        Me.Label13.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label13.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label13.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label13.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.HyperLink = Nothing
        Me.Label13.Location = CType(resources.GetObject("Label13.Location"), System.Drawing.PointF)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.SizeF(1.0!, 0.2!)
        Me.Label13.Text = "Summary"
        '
        'txtTotalDocs
        '
        Me.txtTotalDocs.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtTotalDocs.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalDocs.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalDocs.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalDocs.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalDocs.CanGrow = False
        Me.txtTotalDocs.DistinctField = Nothing
        Me.txtTotalDocs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalDocs.Location = CType(resources.GetObject("txtTotalDocs.Location"), System.Drawing.PointF)
        Me.txtTotalDocs.MultiLine = False
        Me.txtTotalDocs.Name = "txtTotalDocs"
        Me.txtTotalDocs.OutputFormat = Nothing
        Me.txtTotalDocs.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        Me.txtTotalDocs.Text = Nothing
        Me.txtTotalDocs.WordWrap = False
        '
        'txtTotalPages
        '
        Me.txtTotalPages.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtTotalPages.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalPages.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalPages.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalPages.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalPages.CanGrow = False
        Me.txtTotalPages.DistinctField = Nothing
        Me.txtTotalPages.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalPages.Location = CType(resources.GetObject("txtTotalPages.Location"), System.Drawing.PointF)
        Me.txtTotalPages.MultiLine = False
        Me.txtTotalPages.Name = "txtTotalPages"
        Me.txtTotalPages.OutputFormat = Nothing
        Me.txtTotalPages.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        Me.txtTotalPages.Text = Nothing
        Me.txtTotalPages.WordWrap = False
        '
        'Label16
        '
        Me.Label16.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label16.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label16.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label16.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.HyperLink = Nothing
        Me.Label16.Location = CType(resources.GetObject("Label16.Location"), System.Drawing.PointF)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.SizeF(1.0625!, 0.1875!)
        Me.Label16.Text = "Total Documents:"
        '
        'Label17
        '
        Me.Label17.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label17.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label17.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label17.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.HyperLink = Nothing
        Me.Label17.Location = CType(resources.GetObject("Label17.Location"), System.Drawing.PointF)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.SizeF(0.875!, 0.15625!)
        Me.Label17.Text = "Total Pages:"
        '
        'rptSearchResults
        '
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.0!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAssessor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAssessor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCollateral, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCollateral, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalDocs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    Private WithEvents lblCountyName As DataDynamics.ActiveReports.Label
    Private WithEvents lblDate As DataDynamics.ActiveReports.Label
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents lblCriteria As DataDynamics.ActiveReports.Label
    Friend WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents Line As DataDynamics.ActiveReports.Line
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label As DataDynamics.ActiveReports.Label
    Private WithEvents Label8 As DataDynamics.ActiveReports.Label
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Private WithEvents Label12 As DataDynamics.ActiveReports.Label
    Private WithEvents Label14 As DataDynamics.ActiveReports.Label
    Private WithEvents Label15 As DataDynamics.ActiveReports.Label
    Private WithEvents lblNotes As DataDynamics.ActiveReports.Label
    Private WithEvents TextBox14 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox13 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox11 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox7 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox6 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPageOf As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPage As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPageCount As DataDynamics.ActiveReports.TextBox
    Private WithEvents Picture As DataDynamics.ActiveReports.Picture
    Private WithEvents txtNotes As DataDynamics.ActiveReports.TextBox
    Private WithEvents subGrantorInfo As DataDynamics.ActiveReports.SubReport
    Private WithEvents subGranteeInfo As DataDynamics.ActiveReports.SubReport
    Private WithEvents subGrantors As DataDynamics.ActiveReports.SubReport
    Private WithEvents subGrantees As DataDynamics.ActiveReports.SubReport
    Private WithEvents subLegals As DataDynamics.ActiveReports.SubReport
    Private WithEvents subRelateTo As DataDynamics.ActiveReports.SubReport
    Private WithEvents subRelateFrom As DataDynamics.ActiveReports.SubReport
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtAssessor As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblAssessor As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCollateral As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblCollateral As DataDynamics.ActiveReports.Label
    Friend WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    Private WithEvents Label13 As DataDynamics.ActiveReports.Label
    Private WithEvents txtTotalDocs As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtTotalPages As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label16 As DataDynamics.ActiveReports.Label
    Private WithEvents Label17 As DataDynamics.ActiveReports.Label
    Private WithEvents rtfExtended As DataDynamics.ActiveReports.RichTextBox
    Friend WithEvents txtDisclaimer As DataDynamics.ActiveReports.TextBox
End Class
End Namespace
