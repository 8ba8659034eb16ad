Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Public Class rptSearchResultsLglSize
    Inherits DataDynamics.ActiveReports.ActiveReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Required by the Active Reports Designer
    Private components As System.ComponentModel.IContainer
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If (Not components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    Private WithEvents txtPageOf As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPage As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPageCount As DataDynamics.ActiveReports.TextBox
    Private WithEvents Picture As DataDynamics.ActiveReports.Picture
    Private WithEvents txtTotalDocs As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    Private WithEvents Label16 As DataDynamics.ActiveReports.Label
    Private WithEvents Label17 As DataDynamics.ActiveReports.Label
    Private WithEvents txtTotalPages As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label13 As DataDynamics.ActiveReports.Label
    Private WithEvents lblCountyName As DataDynamics.ActiveReports.Label
    Private WithEvents lblCriteria As DataDynamics.ActiveReports.Label
    Friend WithEvents Line As DataDynamics.ActiveReports.Line
    Private WithEvents Label As DataDynamics.ActiveReports.Label
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Private WithEvents Label8 As DataDynamics.ActiveReports.Label
    Private WithEvents lblNotes As DataDynamics.ActiveReports.Label
    Private WithEvents Label12 As DataDynamics.ActiveReports.Label
    Private WithEvents Label14 As DataDynamics.ActiveReports.Label
    Private WithEvents Label15 As DataDynamics.ActiveReports.Label
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents lblDate As DataDynamics.ActiveReports.Label
    Private WithEvents TextBox14 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox7 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox6 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtNotes As DataDynamics.ActiveReports.TextBox
    Private WithEvents subGrantorInfo As DataDynamics.ActiveReports.SubReport
    Private WithEvents subGranteeInfo As DataDynamics.ActiveReports.SubReport
    Private WithEvents subGrantors As DataDynamics.ActiveReports.SubReport
    Private WithEvents subGrantees As DataDynamics.ActiveReports.SubReport
    Private WithEvents subLegals As DataDynamics.ActiveReports.SubReport
    Private WithEvents subRelateTo As DataDynamics.ActiveReports.SubReport
    Private WithEvents subRelateFrom As DataDynamics.ActiveReports.SubReport
    Friend WithEvents txtAssessor As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblAssessor As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCollateral As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblCollateral As DataDynamics.ActiveReports.Label
    Private WithEvents TextBox13 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox11 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line3 As DataDynamics.ActiveReports.Line
    Private WithEvents Line4 As DataDynamics.ActiveReports.Line
    Private WithEvents Label10 As DataDynamics.ActiveReports.Label
    Private WithEvents Label11 As DataDynamics.ActiveReports.Label
    Private WithEvents Label18 As DataDynamics.ActiveReports.Label
    Private WithEvents Label19 As DataDynamics.ActiveReports.Label
    Private WithEvents Label20 As DataDynamics.ActiveReports.Label
    Private WithEvents Label21 As DataDynamics.ActiveReports.Label
    Private WithEvents Label24 As DataDynamics.ActiveReports.Label
    Private WithEvents Label25 As DataDynamics.ActiveReports.Label
    Private WithEvents Label26 As DataDynamics.ActiveReports.Label
    Private WithEvents Label27 As DataDynamics.ActiveReports.Label
    Private WithEvents Label28 As DataDynamics.ActiveReports.Label
    Private WithEvents Label29 As DataDynamics.ActiveReports.Label
    Private WithEvents lblCountyNameLgl As DataDynamics.ActiveReports.Label
    Private WithEvents lblDateLgl As DataDynamics.ActiveReports.Label
    Private WithEvents lblCriteriaLgl As DataDynamics.ActiveReports.Label
    Private WithEvents Label5Lgl As DataDynamics.ActiveReports.Label
    Private WithEvents rtfExtended As DataDynamics.ActiveReports.RichTextBox
    Friend WithEvents txtDisclaimer As DataDynamics.ActiveReports.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptSearchResultsLglSize))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.Line4 = New DataDynamics.ActiveReports.Line
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.Label18 = New DataDynamics.ActiveReports.Label
        Me.Label19 = New DataDynamics.ActiveReports.Label
        Me.Label20 = New DataDynamics.ActiveReports.Label
        Me.Label21 = New DataDynamics.ActiveReports.Label
        Me.Label24 = New DataDynamics.ActiveReports.Label
        Me.Label25 = New DataDynamics.ActiveReports.Label
        Me.Label26 = New DataDynamics.ActiveReports.Label
        Me.Label27 = New DataDynamics.ActiveReports.Label
        Me.Label28 = New DataDynamics.ActiveReports.Label
        Me.Label29 = New DataDynamics.ActiveReports.Label
        Me.lblCountyNameLgl = New DataDynamics.ActiveReports.Label
        Me.lblDateLgl = New DataDynamics.ActiveReports.Label
        Me.lblCriteriaLgl = New DataDynamics.ActiveReports.Label
        Me.Label5Lgl = New DataDynamics.ActiveReports.Label
        Me.lblCountyName = New DataDynamics.ActiveReports.Label
        Me.lblCriteria = New DataDynamics.ActiveReports.Label
        Me.Line = New DataDynamics.ActiveReports.Line
        Me.Label = New DataDynamics.ActiveReports.Label
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.lblNotes = New DataDynamics.ActiveReports.Label
        Me.Label12 = New DataDynamics.ActiveReports.Label
        Me.Label14 = New DataDynamics.ActiveReports.Label
        Me.Label15 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.lblDate = New DataDynamics.ActiveReports.Label
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.TextBox14 = New DataDynamics.ActiveReports.TextBox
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
        Me.txtAssessor = New DataDynamics.ActiveReports.TextBox
        Me.lblAssessor = New DataDynamics.ActiveReports.Label
        Me.txtCollateral = New DataDynamics.ActiveReports.TextBox
        Me.lblCollateral = New DataDynamics.ActiveReports.Label
        Me.TextBox13 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox11 = New DataDynamics.ActiveReports.TextBox
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.rtfExtended = New DataDynamics.ActiveReports.RichTextBox
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.txtPageOf = New DataDynamics.ActiveReports.TextBox
        Me.txtPage = New DataDynamics.ActiveReports.TextBox
        Me.txtPageCount = New DataDynamics.ActiveReports.TextBox
        Me.Picture = New DataDynamics.ActiveReports.Picture
        Me.txtDisclaimer = New DataDynamics.ActiveReports.TextBox
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.txtTotalDocs = New DataDynamics.ActiveReports.TextBox
        Me.Shape1 = New DataDynamics.ActiveReports.Shape
        Me.Label16 = New DataDynamics.ActiveReports.Label
        Me.Label17 = New DataDynamics.ActiveReports.Label
        Me.txtTotalPages = New DataDynamics.ActiveReports.TextBox
        Me.Label13 = New DataDynamics.ActiveReports.Label
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCountyNameLgl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateLgl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCriteriaLgl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5Lgl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line3, Me.Line4, Me.Label10, Me.Label11, Me.Label18, Me.Label19, Me.Label20, Me.Label21, Me.Label24, Me.Label25, Me.Label26, Me.Label27, Me.Label28, Me.Label29, Me.lblCountyNameLgl, Me.lblDateLgl, Me.lblCriteriaLgl, Me.Label5Lgl})
        Me.PageHeader1.Height = 1.135417!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Line3
        '
        Me.Line3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line3.LineColor = System.Drawing.Color.Gray
        Me.Line3.LineWeight = 4.0!
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 12.94!
        Me.Line3.Y1 = 0.6875!
        Me.Line3.Y2 = 0.6875!
        '
        'Line4
        '
        Me.Line4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line4.LineColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 12.94!
        Me.Line4.Y1 = 1.135!
        Me.Line4.Y2 = 1.135!
        '
        'Label10
        '
        Me.Label10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.HyperLink = Nothing
        Me.Label10.Location = CType(resources.GetObject("Label10.Location"), System.Drawing.PointF)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.SizeF(1.0!, 0.15625!)
        Me.Label10.Text = "UCC Description"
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
        Me.Label11.Size = New System.Drawing.SizeF(0.875!, 0.15625!)
        Me.Label11.Text = "Consideration"
        '
        'Label18
        '
        Me.Label18.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label18.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label18.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label18.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.HyperLink = Nothing
        Me.Label18.Location = CType(resources.GetObject("Label18.Location"), System.Drawing.PointF)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.SizeF(0.4375!, 0.15625!)
        Me.Label18.Text = "File #"
        '
        'Label19
        '
        Me.Label19.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label19.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label19.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label19.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.HyperLink = Nothing
        Me.Label19.Location = CType(resources.GetObject("Label19.Location"), System.Drawing.PointF)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.SizeF(0.375!, 0.15625!)
        Me.Label19.Text = "Page"
        '
        'Label20
        '
        Me.Label20.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label20.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label20.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label20.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.HyperLink = Nothing
        Me.Label20.Location = CType(resources.GetObject("Label20.Location"), System.Drawing.PointF)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.SizeF(0.625!, 0.1875!)
        Me.Label20.Text = "DocNotes"
        '
        'Label21
        '
        Me.Label21.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label21.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label21.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label21.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.HyperLink = Nothing
        Me.Label21.Location = CType(resources.GetObject("Label21.Location"), System.Drawing.PointF)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.SizeF(0.4375!, 0.15625!)
        Me.Label21.Text = "Book"
        '
        'Label24
        '
        Me.Label24.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label24.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label24.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label24.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.HyperLink = Nothing
        Me.Label24.Location = CType(resources.GetObject("Label24.Location"), System.Drawing.PointF)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.SizeF(1.0!, 0.15625!)
        Me.Label24.Text = "Type"
        '
        'Label25
        '
        Me.Label25.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label25.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label25.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label25.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.HyperLink = Nothing
        Me.Label25.Location = CType(resources.GetObject("Label25.Location"), System.Drawing.PointF)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.SizeF(1.0!, 0.15625!)
        Me.Label25.Text = "Grantee"
        '
        'Label26
        '
        Me.Label26.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label26.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label26.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label26.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.HyperLink = Nothing
        Me.Label26.Location = CType(resources.GetObject("Label26.Location"), System.Drawing.PointF)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.SizeF(0.5625!, 0.15625!)
        Me.Label26.Text = "Doc Date"
        '
        'Label27
        '
        Me.Label27.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label27.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label27.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label27.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.HyperLink = Nothing
        Me.Label27.Location = CType(resources.GetObject("Label27.Location"), System.Drawing.PointF)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.SizeF(1.0!, 0.15625!)
        Me.Label27.Text = "Recorded"
        '
        'Label28
        '
        Me.Label28.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label28.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label28.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label28.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.HyperLink = Nothing
        Me.Label28.Location = CType(resources.GetObject("Label28.Location"), System.Drawing.PointF)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.SizeF(1.0!, 0.15625!)
        Me.Label28.Text = "Doc #"
        '
        'Label29
        '
        Me.Label29.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label29.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label29.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label29.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.HyperLink = Nothing
        Me.Label29.Location = CType(resources.GetObject("Label29.Location"), System.Drawing.PointF)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.SizeF(1.0!, 0.15625!)
        Me.Label29.Text = "Grantor"
        '
        'lblCountyNameLgl
        '
        Me.lblCountyNameLgl.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.lblCountyNameLgl.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCountyNameLgl.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCountyNameLgl.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCountyNameLgl.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCountyNameLgl.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountyNameLgl.HyperLink = Nothing
        Me.lblCountyNameLgl.Location = CType(resources.GetObject("lblCountyNameLgl.Location"), System.Drawing.PointF)
        Me.lblCountyNameLgl.Name = "lblCountyNameLgl"
        Me.lblCountyNameLgl.Size = New System.Drawing.SizeF(2.5625!, 0.2!)
        Me.lblCountyNameLgl.Text = "County Name"
        '
        'lblDateLgl
        '
        Me.lblDateLgl.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.lblDateLgl.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateLgl.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateLgl.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateLgl.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDateLgl.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateLgl.HyperLink = Nothing
        Me.lblDateLgl.Location = CType(resources.GetObject("lblDateLgl.Location"), System.Drawing.PointF)
        Me.lblDateLgl.Name = "lblDateLgl"
        Me.lblDateLgl.Size = New System.Drawing.SizeF(2.5625!, 0.2!)
        Me.lblDateLgl.Text = ""
        '
        'lblCriteriaLgl
        '
        Me.lblCriteriaLgl.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCriteriaLgl.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCriteriaLgl.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCriteriaLgl.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCriteriaLgl.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCriteriaLgl.HyperLink = Nothing
        Me.lblCriteriaLgl.Location = CType(resources.GetObject("lblCriteriaLgl.Location"), System.Drawing.PointF)
        Me.lblCriteriaLgl.Name = "lblCriteriaLgl"
        Me.lblCriteriaLgl.Size = New System.Drawing.SizeF(6.9375!, 0.375!)
        Me.lblCriteriaLgl.Text = ""
        '
        'Label5Lgl
        '
        Me.Label5Lgl.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5Lgl.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5Lgl.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5Lgl.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5Lgl.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5Lgl.HyperLink = Nothing
        Me.Label5Lgl.Location = CType(resources.GetObject("Label5Lgl.Location"), System.Drawing.PointF)
        Me.Label5Lgl.Name = "Label5Lgl"
        Me.Label5Lgl.Size = New System.Drawing.SizeF(3.0625!, 0.25!)
        Me.Label5Lgl.Text = "Search Results Report"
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
        Me.lblCriteria.Size = New System.Drawing.SizeF(10.0!, 0.1875!)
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
        Me.Line.X2 = 12.9375!
        Me.Line.Y1 = 0.5!
        Me.Line.Y2 = 0.5!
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
        'Line2
        '
        Me.Line2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line2.LineColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 12.9375!
        Me.Line2.Y1 = 0.91!
        Me.Line2.Y2 = 0.91!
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
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.TextBox14, Me.TextBox7, Me.TextBox6, Me.TextBox5, Me.TextBox2, Me.TextBox1, Me.TextBox, Me.TextBox4, Me.TextBox3, Me.txtNotes, Me.subGrantorInfo, Me.subGranteeInfo, Me.subGrantors, Me.subGrantees, Me.subLegals, Me.subRelateTo, Me.subRelateFrom, Me.txtAssessor, Me.lblAssessor, Me.txtCollateral, Me.lblCollateral, Me.TextBox13, Me.TextBox11, Me.Line1, Me.rtfExtended})
        Me.Detail1.Height = 1.197917!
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
        Me.txtNotes.Size = New System.Drawing.SizeF(7.75!, 0.1875!)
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
        Me.subLegals.Size = New System.Drawing.SizeF(12.75!, 0.0625!)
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
        Me.txtAssessor.Size = New System.Drawing.SizeF(11.9375!, 0.125!)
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
        Me.txtCollateral.Size = New System.Drawing.SizeF(11.75!, 0.125!)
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
        Me.Line1.X2 = 12.94!
        Me.Line1.Y1 = 0.0!
        Me.Line1.Y2 = 0.0!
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
        Me.rtfExtended.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rtfExtended.SelectionBullet = False
        Me.rtfExtended.SelectionCharOffset = 0.0!
        Me.rtfExtended.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rtfExtended.SelectionFont = New System.Drawing.Font("Arial", 10.0!)
        Me.rtfExtended.SelectionHangingIndent = 0.0!
        Me.rtfExtended.SelectionIndent = 0.0!
        Me.rtfExtended.SelectionLength = 0
        Me.rtfExtended.SelectionRightIndent = 0.0!
        Me.rtfExtended.SelectionStart = 0
        Me.rtfExtended.Size = New System.Drawing.SizeF(12.6875!, 0.0625!)
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtPageOf, Me.txtPage, Me.txtPageCount, Me.Picture, Me.txtDisclaimer})
        Me.PageFooter1.Height = 0.6145833!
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
        Me.Picture.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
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
        Me.txtDisclaimer.Size = New System.Drawing.SizeF(12.875!, 0.0625!)
        Me.txtDisclaimer.Text = Nothing
        Me.txtDisclaimer.Visible = False
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Height = 0.01041667!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtTotalDocs, Me.Shape1, Me.Label16, Me.Label17, Me.txtTotalPages, Me.Label13})
        Me.GroupFooter1.Height = 1.2!
        Me.GroupFooter1.Name = "GroupFooter1"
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
        'rptSearchResultsLglSize
        '
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 14.0!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Legal
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 13.0!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCountyNameLgl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateLgl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCriteriaLgl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5Lgl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCountyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCriteria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageOf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalDocs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
End Class
End Namespace
