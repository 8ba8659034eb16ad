Namespace BrateNo
Partial Public Class rptSubReceiptPayments
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private txtPaymentType As DataDynamics.ActiveReports.TextBox
    Private txtTotal As DataDynamics.ActiveReports.TextBox

    Private Sub InitializeComponent()
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.txtPaymentType = New DataDynamics.ActiveReports.TextBox
        Me.txtTotal = New DataDynamics.ActiveReports.TextBox
        CType(Me.txtPaymentType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtPaymentType, Me.txtTotal})
        Me.Detail.Height = 0.1875!
        Me.Detail.Name = "Detail"
        '
        'txtPaymentType
        '
        Me.txtPaymentType.DataField = "PaymentType"
        Me.txtPaymentType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPaymentType.Location = New System.Drawing.PointF(1.375!, 0.0!)
        Me.txtPaymentType.Name = "txtPaymentType"
        Me.txtPaymentType.Size = New System.Drawing.SizeF(3.5!, 0.1875!)
        '
        'txtTotal
        '
        Me.txtTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotal.DataField = "Total"
        Me.txtTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtTotal.Location = New System.Drawing.PointF(6.0!, 0.0!)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.OutputFormat = "$#,##0.00"
        Me.txtTotal.Size = New System.Drawing.SizeF(1.375!, 0.1875!)
        '
        'rptSubReceiptPayments
        '
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.4375!
        Me.Sections.Add(Me.Detail)
        CType(Me.txtPaymentType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
End Namespace
