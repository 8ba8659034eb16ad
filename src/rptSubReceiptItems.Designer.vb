Namespace BrateNo
Partial Public Class rptSubReceiptItems
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private txtDocNumber As DataDynamics.ActiveReports.TextBox
    Private txtInstrument As DataDynamics.ActiveReports.TextBox
    Private txtPages As DataDynamics.ActiveReports.TextBox
    Private txtFees As DataDynamics.ActiveReports.TextBox

    Private Sub InitializeComponent()
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.txtDocNumber = New DataDynamics.ActiveReports.TextBox
        Me.txtInstrument = New DataDynamics.ActiveReports.TextBox
        Me.txtPages = New DataDynamics.ActiveReports.TextBox
        Me.txtFees = New DataDynamics.ActiveReports.TextBox
        CType(Me.txtDocNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInstrument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFees, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtDocNumber, Me.txtInstrument, Me.txtPages, Me.txtFees})
        Me.Detail.Height = 0.1875!
        Me.Detail.Name = "Detail"
        '
        'txtDocNumber
        '
        Me.txtDocNumber.DataField = "DocNumber"
        Me.txtDocNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDocNumber.Location = New System.Drawing.PointF(0.0625!, 0.0!)
        Me.txtDocNumber.Name = "txtDocNumber"
        Me.txtDocNumber.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        '
        'txtInstrument
        '
        Me.txtInstrument.DataField = "Instrument"
        Me.txtInstrument.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtInstrument.Location = New System.Drawing.PointF(1.375!, 0.0!)
        Me.txtInstrument.Name = "txtInstrument"
        Me.txtInstrument.Size = New System.Drawing.SizeF(3.5!, 0.1875!)
        '
        'txtPages
        '
        Me.txtPages.DataField = "Pages"
        Me.txtPages.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPages.Location = New System.Drawing.PointF(4.9375!, 0.0!)
        Me.txtPages.Name = "txtPages"
        Me.txtPages.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        '
        'txtFees
        '
        Me.txtFees.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtFees.DataField = "Fees"
        Me.txtFees.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtFees.Location = New System.Drawing.PointF(6.0!, 0.0!)
        Me.txtFees.Name = "txtFees"
        Me.txtFees.Size = New System.Drawing.SizeF(1.375!, 0.1875!)
        '
        'rptSubReceiptItems
        '
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.4375!
        Me.Sections.Add(Me.Detail)
        CType(Me.txtDocNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInstrument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFees, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
End Namespace
