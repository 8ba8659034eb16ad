Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptPT55Attachment
    Inherits DataDynamics.ActiveReports.ActiveReport

    'Report overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "ActiveReports Designer generated code"
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter


    'Required by the ActiveReports Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptPT55Attachment))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Label41 = New DataDynamics.ActiveReports.Label
        Me.Label81 = New DataDynamics.ActiveReports.Label
        Me.TextBox5 = New DataDynamics.ActiveReports.TextBox
        Me.Label80 = New DataDynamics.ActiveReports.Label
        Me.TextBox4 = New DataDynamics.ActiveReports.TextBox
        Me.Label79 = New DataDynamics.ActiveReports.Label
        Me.TextBox3 = New DataDynamics.ActiveReports.TextBox
        Me.Label78 = New DataDynamics.ActiveReports.Label
        Me.Line26 = New DataDynamics.ActiveReports.Line
        Me.txtAttachments = New DataDynamics.ActiveReports.TextBox
        Me.txtPages = New DataDynamics.ActiveReports.TextBox
        Me.txtPageCount = New DataDynamics.ActiveReports.TextBox
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.subGrantors = New DataDynamics.ActiveReports.SubReport
        Me.subGrantees = New DataDynamics.ActiveReports.SubReport
        Me.subLegals = New DataDynamics.ActiveReports.SubReport
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        CType(Me.Label41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label81, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label80, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label79, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label78, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttachments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label41, Me.Label81, Me.TextBox5, Me.Label80, Me.TextBox4, Me.Label79, Me.TextBox3, Me.Label78, Me.Line26, Me.txtAttachments, Me.txtPages, Me.txtPageCount})
        Me.PageHeader1.Height = 0.2916667!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Label41
        '
        Me.Label41.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label41.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label41.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label41.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label41.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.HyperLink = Nothing
        Me.Label41.Location = CType(resources.GetObject("Label41.Location"), System.Drawing.PointF)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.SizeF(1.625!, 0.1875!)
        Me.Label41.Text = "PT 55 Attachment"
        '
        'Label81
        '
        Me.Label81.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label81.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label81.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label81.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label81.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.HyperLink = Nothing
        Me.Label81.Location = CType(resources.GetObject("Label81.Location"), System.Drawing.PointF)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        Me.Label81.Text = "County:"
        '
        'TextBox5
        '
        Me.TextBox5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.DistinctField = Nothing
        Me.TextBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = CType(resources.GetObject("TextBox5.Location"), System.Drawing.PointF)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.OutputFormat = Nothing
        Me.TextBox5.Size = New System.Drawing.SizeF(2.625!, 0.1875!)
        Me.TextBox5.Text = Nothing
        '
        'Label80
        '
        Me.Label80.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label80.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label80.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label80.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label80.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.HyperLink = Nothing
        Me.Label80.Location = CType(resources.GetObject("Label80.Location"), System.Drawing.PointF)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.SizeF(0.5625!, 0.1875!)
        Me.Label80.Text = "Seq No:"
        '
        'TextBox4
        '
        Me.TextBox4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.DataField = "SeqNumber"
        Me.TextBox4.DistinctField = Nothing
        Me.TextBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = CType(resources.GetObject("TextBox4.Location"), System.Drawing.PointF)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.OutputFormat = Nothing
        Me.TextBox4.Size = New System.Drawing.SizeF(0.625!, 0.1875!)
        Me.TextBox4.Text = Nothing
        '
        'Label79
        '
        Me.Label79.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label79.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label79.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label79.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label79.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.HyperLink = Nothing
        Me.Label79.Location = CType(resources.GetObject("Label79.Location"), System.Drawing.PointF)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.SizeF(0.4375!, 0.1875!)
        Me.Label79.Text = "Mo/Yr:"
        '
        'TextBox3
        '
        Me.TextBox3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.DataField = "RecordDateTime"
        Me.TextBox3.DistinctField = Nothing
        Me.TextBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = CType(resources.GetObject("TextBox3.Location"), System.Drawing.PointF)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.OutputFormat = "MM/yy"
        Me.TextBox3.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        Me.TextBox3.Text = Nothing
        '
        'Label78
        '
        Me.Label78.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label78.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label78.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label78.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label78.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.HyperLink = Nothing
        Me.Label78.Location = CType(resources.GetObject("Label78.Location"), System.Drawing.PointF)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.SizeF(0.8125!, 0.1875!)
        Me.Label78.Text = "Attachment:"
        '
        'Line26
        '
        Me.Line26.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line26.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line26.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line26.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line26.LineWeight = 1.0!
        Me.Line26.Name = "Line26"
        Me.Line26.X1 = 0.0625!
        Me.Line26.X2 = 10.0!
        Me.Line26.Y1 = 0.25!
        Me.Line26.Y2 = 0.25!
        '
        'txtAttachments
        '
        Me.txtAttachments.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtAttachments.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAttachments.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAttachments.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAttachments.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAttachments.DistinctField = Nothing
        Me.txtAttachments.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txtAttachments.Location = CType(resources.GetObject("txtAttachments.Location"), System.Drawing.PointF)
        Me.txtAttachments.Name = "txtAttachments"
        Me.txtAttachments.OutputFormat = Nothing
        Me.txtAttachments.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        Me.txtAttachments.Text = Nothing
        '
        'txtPages
        '
        Me.txtPages.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPages.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPages.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPages.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPages.DistinctField = Nothing
        Me.txtPages.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPages.Location = CType(resources.GetObject("txtPages.Location"), System.Drawing.PointF)
        Me.txtPages.Name = "txtPages"
        Me.txtPages.OutputFormat = Nothing
        Me.txtPages.Size = New System.Drawing.SizeF(0.1875!, 0.1875!)
        Me.txtPages.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
        Me.txtPages.SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        Me.txtPages.Text = Nothing
        Me.txtPages.Visible = False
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
        Me.txtPageCount.Size = New System.Drawing.SizeF(0.125!, 0.1875!)
        Me.txtPageCount.SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Visible = False
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.subGrantors, Me.subGrantees, Me.subLegals, Me.Label1, Me.Label2})
        Me.Detail1.Height = 0.8229167!
        Me.Detail1.Name = "Detail1"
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
        Me.subGrantors.ReportName = "SubReport1"
        Me.subGrantors.Size = New System.Drawing.SizeF(9.125!, 0.0625!)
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
        Me.subGrantees.ReportName = "SubReport2"
        Me.subGrantees.Size = New System.Drawing.SizeF(9.125!, 0.0625!)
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
        Me.subLegals.ReportName = "SubReport3"
        Me.subLegals.Size = New System.Drawing.SizeF(9.875!, 0.0625!)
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
        Me.Label1.Size = New System.Drawing.SizeF(2.0!, 0.1875!)
        Me.Label1.Text = "Additional Grantors"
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
        Me.Label2.Size = New System.Drawing.SizeF(1.6875!, 0.1875!)
        Me.Label2.Text = "Additional Grantees"
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.0!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'rptPT55Attachment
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
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        CType(Me.Label41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label81, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label80, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label79, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label78, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttachments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Label41 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label81 As DataDynamics.ActiveReports.Label
    Friend WithEvents TextBox5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label80 As DataDynamics.ActiveReports.Label
    Friend WithEvents TextBox4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label79 As DataDynamics.ActiveReports.Label
    Friend WithEvents TextBox3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label78 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line26 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtAttachments As DataDynamics.ActiveReports.TextBox
    Friend WithEvents subGrantors As DataDynamics.ActiveReports.SubReport
    Friend WithEvents subGrantees As DataDynamics.ActiveReports.SubReport
    Friend WithEvents subLegals As DataDynamics.ActiveReports.SubReport
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents txtPages As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPageCount As DataDynamics.ActiveReports.TextBox
#End Region
End Class
End Namespace
