Namespace BrateNo
''' <summary>
''' One detail row prints per bound record; the page header and footer have zero height, so only
''' detail rows appear.
''' </summary>
Public Class rptSubCustStmtReceiptItems
    Inherits DataDynamics.ActiveReports.ActiveReport
    ''' <summary>
    ''' InitializeComponent builds the detail band's eight text boxes, each filled from the record
    ''' column named in its DataField, within a 7.229167-inch print width on letter paper.
    ''' </summary>
    Private iRow As Integer = 0
    Private mRow As Integer
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Private txtReceiptNumber As DataDynamics.ActiveReports.TextBox
    Private txtDocNumber As DataDynamics.ActiveReports.TextBox
    Private txtRecordDate As DataDynamics.ActiveReports.TextBox
    Private txtInstrument As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Paid, Debited, Charged and Outstanding are right-aligned and use "$#,##0.00", so 1234.5
    ''' prints as $1,234.50; the bound value replaces the preset "$0.00" text.
    ''' </summary>
    Private txtPaid As DataDynamics.ActiveReports.TextBox
    Private txtDebited As DataDynamics.ActiveReports.TextBox
    Private txtCharged As DataDynamics.ActiveReports.TextBox
    Private txtOutstanding As DataDynamics.ActiveReports.TextBox

    ''' <summary>
    ''' Text box positions load from this class's resources by control name, so renaming a box
    ''' breaks its Location lookup.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptSubCustStmtReceiptItems))
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.txtReceiptNumber = New DataDynamics.ActiveReports.TextBox
        Me.txtDocNumber = New DataDynamics.ActiveReports.TextBox
        Me.txtRecordDate = New DataDynamics.ActiveReports.TextBox
        Me.txtInstrument = New DataDynamics.ActiveReports.TextBox
        Me.txtPaid = New DataDynamics.ActiveReports.TextBox
        Me.txtDebited = New DataDynamics.ActiveReports.TextBox
        Me.txtCharged = New DataDynamics.ActiveReports.TextBox
        Me.txtOutstanding = New DataDynamics.ActiveReports.TextBox
        CType(Me.txtReceiptNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRecordDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInstrument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDebited, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCharged, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOutstanding, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtReceiptNumber, Me.txtDocNumber, Me.txtRecordDate, Me.txtInstrument, Me.txtPaid, Me.txtDebited, Me.txtCharged, Me.txtOutstanding})
        Me.Detail.Height = 0.125!
        Me.Detail.Name = "Detail"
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
        'txtReceiptNumber
        '
        Me.txtReceiptNumber.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtReceiptNumber.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtReceiptNumber.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtReceiptNumber.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtReceiptNumber.DataField = "ReceiptNumber"
        Me.txtReceiptNumber.DistinctField = Nothing
        Me.txtReceiptNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReceiptNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtReceiptNumber.Location = CType(resources.GetObject("txtReceiptNumber.Location"), System.Drawing.PointF)
        Me.txtReceiptNumber.Name = "txtReceiptNumber"
        Me.txtReceiptNumber.OutputFormat = Nothing
        Me.txtReceiptNumber.Size = New System.Drawing.SizeF(0.5624999!, 0.1875!)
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
        Me.txtDocNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDocNumber.Location = CType(resources.GetObject("txtDocNumber.Location"), System.Drawing.PointF)
        Me.txtDocNumber.Name = "txtDocNumber"
        Me.txtDocNumber.OutputFormat = Nothing
        Me.txtDocNumber.Size = New System.Drawing.SizeF(0.7708333!, 0.1875!)
        '
        'txtRecordDate
        '
        Me.txtRecordDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtRecordDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtRecordDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtRecordDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtRecordDate.DataField = "RecordDate"
        Me.txtRecordDate.DistinctField = Nothing
        Me.txtRecordDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRecordDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtRecordDate.Location = CType(resources.GetObject("txtRecordDate.Location"), System.Drawing.PointF)
        Me.txtRecordDate.Name = "txtRecordDate"
        Me.txtRecordDate.OutputFormat = Nothing
        Me.txtRecordDate.Size = New System.Drawing.SizeF(0.8125!, 0.1875!)
        '
        'txtInstrument
        '
        Me.txtInstrument.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtInstrument.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtInstrument.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtInstrument.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtInstrument.CanShrink = True
        Me.txtInstrument.DataField = "Instrument"
        Me.txtInstrument.DistinctField = Nothing
        Me.txtInstrument.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInstrument.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtInstrument.Location = CType(resources.GetObject("txtInstrument.Location"), System.Drawing.PointF)
        Me.txtInstrument.MultiLine = False
        Me.txtInstrument.Name = "txtInstrument"
        Me.txtInstrument.OutputFormat = Nothing
        Me.txtInstrument.Size = New System.Drawing.SizeF(1.6875!, 0.1875!)
        Me.txtInstrument.WordWrap = False
        '
        'txtPaid
        '
        Me.txtPaid.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtPaid.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPaid.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPaid.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPaid.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPaid.DataField = "Paid"
        Me.txtPaid.DistinctField = Nothing
        Me.txtPaid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaid.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPaid.Location = CType(resources.GetObject("txtPaid.Location"), System.Drawing.PointF)
        Me.txtPaid.Name = "txtPaid"
        Me.txtPaid.OutputFormat = "$#,##0.00"
        Me.txtPaid.Size = New System.Drawing.SizeF(0.625!, 0.1875!)
        Me.txtPaid.Text = "$0.00"
        '
        'txtDebited
        '
        Me.txtDebited.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtDebited.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDebited.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDebited.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDebited.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDebited.DataField = "Debited"
        Me.txtDebited.DistinctField = Nothing
        Me.txtDebited.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDebited.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDebited.Location = CType(resources.GetObject("txtDebited.Location"), System.Drawing.PointF)
        Me.txtDebited.Name = "txtDebited"
        Me.txtDebited.OutputFormat = "$#,##0.00"
        Me.txtDebited.Size = New System.Drawing.SizeF(0.625!, 0.1875!)
        Me.txtDebited.Text = "$0.00"
        '
        'txtCharged
        '
        Me.txtCharged.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtCharged.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCharged.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCharged.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCharged.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCharged.DataField = "Charged"
        Me.txtCharged.DistinctField = Nothing
        Me.txtCharged.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCharged.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCharged.Location = CType(resources.GetObject("txtCharged.Location"), System.Drawing.PointF)
        Me.txtCharged.Name = "txtCharged"
        Me.txtCharged.OutputFormat = "$#,##0.00"
        Me.txtCharged.Size = New System.Drawing.SizeF(0.625!, 0.1875!)
        Me.txtCharged.Text = "$0.00"
        '
        'txtOutstanding
        '
        Me.txtOutstanding.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtOutstanding.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOutstanding.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOutstanding.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOutstanding.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOutstanding.DataField = "Outstanding"
        Me.txtOutstanding.DistinctField = Nothing
        Me.txtOutstanding.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutstanding.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOutstanding.Location = CType(resources.GetObject("txtOutstanding.Location"), System.Drawing.PointF)
        Me.txtOutstanding.Name = "txtOutstanding"
        Me.txtOutstanding.OutputFormat = "$#,##0.00"
        Me.txtOutstanding.Size = New System.Drawing.SizeF(0.5625!, 0.1875!)
        Me.txtOutstanding.Text = "$0.00"
        '
        'rptSubCustStmtReceiptItems
        '
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.229167!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        CType(Me.txtReceiptNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRecordDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInstrument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDebited, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCharged, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOutstanding, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

    End Sub

    ''' <summary>
    ''' Raised before each detail row renders, so per-row changes to the text boxes belong here.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

    End Sub

End Class
End Namespace
