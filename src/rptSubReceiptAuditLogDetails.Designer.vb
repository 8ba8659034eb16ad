Namespace BrateNo
Partial Public Class rptSubReceiptAuditLogDetails
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private txtName As DataDynamics.ActiveReports.TextBox
    Private txtItem As DataDynamics.ActiveReports.TextBox
    Private txtDetails As DataDynamics.ActiveReports.TextBox

    Private Sub InitializeComponent()
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.txtName = New DataDynamics.ActiveReports.TextBox
        Me.txtItem = New DataDynamics.ActiveReports.TextBox
        Me.txtDetails = New DataDynamics.ActiveReports.TextBox
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtName, Me.txtItem, Me.txtDetails})
        Me.Detail.Height = 0.1875!
        Me.Detail.Name = "Detail"
        '
        'txtName
        '
        Me.txtName.DataField = "Name"
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtName.Location = New System.Drawing.PointF(0.0!, 0.0!)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.SizeF(1.5!, 0.1875!)
        '
        'txtItem
        '
        Me.txtItem.DataField = "Description"
        Me.txtItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtItem.Location = New System.Drawing.PointF(1.5625!, 0.0!)
        Me.txtItem.Name = "txtItem"
        Me.txtItem.Size = New System.Drawing.SizeF(2.0!, 0.1875!)
        '
        'txtDetails
        '
        Me.txtDetails.DataField = "Details"
        Me.txtDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDetails.Location = New System.Drawing.PointF(3.625!, 0.0!)
        Me.txtDetails.Name = "txtDetails"
        Me.txtDetails.Size = New System.Drawing.SizeF(5.625!, 0.1875!)
        '
        'rptSubReceiptAuditLogDetails
        '
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 9.3025!
        Me.Sections.Add(Me.Detail)
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDetails, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
End Namespace
