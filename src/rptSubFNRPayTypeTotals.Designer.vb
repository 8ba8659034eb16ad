Namespace BrateNo
Partial Public Class rptSubFNRPayTypeTotals
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private Label1 As DataDynamics.ActiveReports.Label
    Private Label2 As DataDynamics.ActiveReports.Label
    Private txtPaymentType As DataDynamics.ActiveReports.TextBox
    Private txtTotal As DataDynamics.ActiveReports.TextBox
    Private Line1 As DataDynamics.ActiveReports.Line
    Private Label3 As DataDynamics.ActiveReports.Label
    Private txtGrandTotal As DataDynamics.ActiveReports.TextBox

    Private Sub InitializeComponent()
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.txtPaymentType = New DataDynamics.ActiveReports.TextBox
        Me.txtTotal = New DataDynamics.ActiveReports.TextBox
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.txtGrandTotal = New DataDynamics.ActiveReports.TextBox
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPaymentType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrandTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label1, Me.Label2})
        Me.GroupHeader1.Height = 0.1875!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtPaymentType, Me.txtTotal})
        Me.Detail.Height = 0.1875!
        Me.Detail.Name = "Detail"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line1, Me.Label3, Me.txtGrandTotal})
        Me.GroupFooter1.Height = 0.25!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.PointF(0.0!, 0.0!)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.SizeF(3.0!, 0.1875!)
        Me.Label1.Text = "Payment Type"
        '
        'Label2
        '
        Me.Label2.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.PointF(3.0625!, 0.0!)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        Me.Label2.Text = "Total"
        '
        'txtPaymentType
        '
        Me.txtPaymentType.DataField = "PaymentType"
        Me.txtPaymentType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPaymentType.Location = New System.Drawing.PointF(0.0!, 0.0!)
        Me.txtPaymentType.Name = "txtPaymentType"
        Me.txtPaymentType.Size = New System.Drawing.SizeF(3.0!, 0.1875!)
        '
        'txtTotal
        '
        Me.txtTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotal.DataField = "Total"
        Me.txtTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtTotal.Location = New System.Drawing.PointF(3.0625!, 0.0!)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.OutputFormat = "$#,##0.00"
        Me.txtTotal.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        '
        'Line1
        '
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 3.0625!
        Me.Line1.X2 = 4.0625!
        Me.Line1.Y1 = 0.03125!
        Me.Line1.Y2 = 0.03125!
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.PointF(0.0!, 0.0625!)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.SizeF(3.0!, 0.1875!)
        Me.Label3.Text = "Total:"
        '
        'txtGrandTotal
        '
        Me.txtGrandTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtGrandTotal.DataField = "Total"
        Me.txtGrandTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtGrandTotal.Location = New System.Drawing.PointF(3.0625!, 0.0625!)
        Me.txtGrandTotal.Name = "txtGrandTotal"
        Me.txtGrandTotal.OutputFormat = "$#,##0.00"
        Me.txtGrandTotal.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        Me.txtGrandTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        '
        'rptSubFNRPayTypeTotals
        '
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 5.125!
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPaymentType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrandTotal, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
End Namespace
