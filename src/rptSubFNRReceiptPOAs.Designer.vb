Namespace BrateNo
Partial Public Class rptSubFNRReceiptPOAs
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private Label1 As DataDynamics.ActiveReports.Label
    Private Label2 As DataDynamics.ActiveReports.Label
    Private Label3 As DataDynamics.ActiveReports.Label
    Private Label4 As DataDynamics.ActiveReports.Label
    Private Label5 As DataDynamics.ActiveReports.Label
    Private Label6 As DataDynamics.ActiveReports.Label
    Private Label7 As DataDynamics.ActiveReports.Label
    Private Label8 As DataDynamics.ActiveReports.Label
    Private Label9 As DataDynamics.ActiveReports.Label
    Private Line2 As DataDynamics.ActiveReports.Line
    Private Line1 As DataDynamics.ActiveReports.Line
    Private txtReceiptNumber As DataDynamics.ActiveReports.TextBox
    Private txtDate As DataDynamics.ActiveReports.TextBox
    Private txtType As DataDynamics.ActiveReports.TextBox
    Private txtCustomer As DataDynamics.ActiveReports.TextBox
    Private txtDrawer As DataDynamics.ActiveReports.TextBox
    Private txtUser As DataDynamics.ActiveReports.TextBox
    Private txtPosted As DataDynamics.ActiveReports.TextBox
    Private txtApplied As DataDynamics.ActiveReports.TextBox
    Private txtRefunded As DataDynamics.ActiveReports.TextBox
    Private subItems As DataDynamics.ActiveReports.SubReport
    Private subPayments As DataDynamics.ActiveReports.SubReport
    Private Line3 As DataDynamics.ActiveReports.Line
    Private Label10 As DataDynamics.ActiveReports.Label
    Private txtTotalPosted As DataDynamics.ActiveReports.TextBox
    Private txtTotalApplied As DataDynamics.ActiveReports.TextBox
    Private txtTotalRefunded As DataDynamics.ActiveReports.TextBox

    Private Sub InitializeComponent()
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.txtReceiptNumber = New DataDynamics.ActiveReports.TextBox
        Me.txtDate = New DataDynamics.ActiveReports.TextBox
        Me.txtType = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomer = New DataDynamics.ActiveReports.TextBox
        Me.txtDrawer = New DataDynamics.ActiveReports.TextBox
        Me.txtUser = New DataDynamics.ActiveReports.TextBox
        Me.txtPosted = New DataDynamics.ActiveReports.TextBox
        Me.txtApplied = New DataDynamics.ActiveReports.TextBox
        Me.txtRefunded = New DataDynamics.ActiveReports.TextBox
        Me.subItems = New DataDynamics.ActiveReports.SubReport
        Me.subPayments = New DataDynamics.ActiveReports.SubReport
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.txtTotalPosted = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalApplied = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalRefunded = New DataDynamics.ActiveReports.TextBox
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReceiptNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDrawer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPosted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtApplied, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefunded, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalPosted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalApplied, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalRefunded, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Line2})
        Me.GroupHeader1.Height = 0.25!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line1, Me.txtReceiptNumber, Me.txtDate, Me.txtType, Me.txtCustomer, Me.txtDrawer, Me.txtUser, Me.txtPosted, Me.txtApplied, Me.txtRefunded, Me.subItems, Me.subPayments})
        Me.Detail.Height = 0.1875!
        Me.Detail.Name = "Detail"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line3, Me.Label10, Me.txtTotalPosted, Me.txtTotalApplied, Me.txtTotalRefunded})
        Me.GroupFooter1.Height = 0.3125!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.PointF(0.0625!, 0.03125!)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.SizeF(0.875!, 0.1875!)
        Me.Label1.Text = "Receipt #"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.PointF(0.9375!, 0.03125!)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        Me.Label2.Text = "Date"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.PointF(2.1875!, 0.03125!)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        Me.Label3.Text = "Type"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.PointF(2.6875!, 0.03125!)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.SizeF(2.0!, 0.1875!)
        Me.Label4.Text = "Customer"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.PointF(4.6875!, 0.03125!)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        Me.Label5.Text = "Drawer"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.PointF(5.625!, 0.03125!)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        Me.Label6.Text = "User"
        '
        'Label7
        '
        Me.Label7.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.PointF(6.5625!, 0.03125!)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.SizeF(1.0625!, 0.1875!)
        Me.Label7.Text = "Posted"
        '
        'Label8
        '
        Me.Label8.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.PointF(7.625!, 0.03125!)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.SizeF(1.0625!, 0.1875!)
        Me.Label8.Text = "Applied"
        '
        'Label9
        '
        Me.Label9.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.PointF(8.6875!, 0.03125!)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.SizeF(1.125!, 0.1875!)
        Me.Label9.Text = "Refunded"
        '
        'Line2
        '
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 9.8125!
        Me.Line2.Y1 = 0.234375!
        Me.Line2.Y2 = 0.234375!
        '
        'Line1
        '
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Visible = False
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 9.8125!
        Me.Line1.Y1 = 0.0!
        Me.Line1.Y2 = 0.0!
        '
        'txtReceiptNumber
        '
        Me.txtReceiptNumber.DataField = "ReceiptNumber"
        Me.txtReceiptNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtReceiptNumber.Location = New System.Drawing.PointF(0.0625!, 0.0!)
        Me.txtReceiptNumber.Name = "txtReceiptNumber"
        Me.txtReceiptNumber.Size = New System.Drawing.SizeF(0.875!, 0.1875!)
        '
        'txtDate
        '
        Me.txtDate.DataField = "ReceiptDateTime"
        Me.txtDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDate.Location = New System.Drawing.PointF(0.9375!, 0.0!)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.OutputFormat = "M/d/yyyy h:mm tt"
        Me.txtDate.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        '
        'txtType
        '
        Me.txtType.DataField = "Type"
        Me.txtType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtType.Location = New System.Drawing.PointF(2.1875!, 0.0!)
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        '
        'txtCustomer
        '
        Me.txtCustomer.DataField = "CustomerName"
        Me.txtCustomer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtCustomer.Location = New System.Drawing.PointF(2.6875!, 0.0!)
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.Size = New System.Drawing.SizeF(2.0!, 0.1875!)
        '
        'txtDrawer
        '
        Me.txtDrawer.DataField = "CashDrawer"
        Me.txtDrawer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDrawer.Location = New System.Drawing.PointF(4.6875!, 0.0!)
        Me.txtDrawer.Name = "txtDrawer"
        Me.txtDrawer.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        '
        'txtUser
        '
        Me.txtUser.DataField = "UserName"
        Me.txtUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtUser.Location = New System.Drawing.PointF(5.625!, 0.0!)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        '
        'txtPosted
        '
        Me.txtPosted.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtPosted.DataField = "Posted"
        Me.txtPosted.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPosted.Location = New System.Drawing.PointF(6.5625!, 0.0!)
        Me.txtPosted.Name = "txtPosted"
        Me.txtPosted.OutputFormat = "$#,##0.00"
        Me.txtPosted.Size = New System.Drawing.SizeF(1.0625!, 0.1875!)
        '
        'txtApplied
        '
        Me.txtApplied.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtApplied.DataField = "Applied"
        Me.txtApplied.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtApplied.Location = New System.Drawing.PointF(7.625!, 0.0!)
        Me.txtApplied.Name = "txtApplied"
        Me.txtApplied.OutputFormat = "$#,##0.00"
        Me.txtApplied.Size = New System.Drawing.SizeF(1.0625!, 0.1875!)
        '
        'txtRefunded
        '
        Me.txtRefunded.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtRefunded.DataField = "Refunded"
        Me.txtRefunded.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtRefunded.Location = New System.Drawing.PointF(8.6875!, 0.0!)
        Me.txtRefunded.Name = "txtRefunded"
        Me.txtRefunded.OutputFormat = "$#,##0.00"
        Me.txtRefunded.Size = New System.Drawing.SizeF(1.125!, 0.1875!)
        '
        'subItems
        '
        Me.subItems.CloseBorder = False
        Me.subItems.Location = New System.Drawing.PointF(0.3125!, 0.1875!)
        Me.subItems.Name = "subItems"
        Me.subItems.Report = Nothing
        Me.subItems.Size = New System.Drawing.SizeF(9.5!, 0.0625!)
        '
        'subPayments
        '
        Me.subPayments.CloseBorder = False
        Me.subPayments.Location = New System.Drawing.PointF(0.3125!, 0.25!)
        Me.subPayments.Name = "subPayments"
        Me.subPayments.Report = Nothing
        Me.subPayments.Size = New System.Drawing.SizeF(6.625!, 0.0625!)
        '
        'Line3
        '
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = 6.5625!
        Me.Line3.X2 = 9.8125!
        Me.Line3.Y1 = 0.03125!
        Me.Line3.Y2 = 0.03125!
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.PointF(4.6875!, 0.0625!)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.SizeF(1.75!, 0.1875!)
        Me.Label10.Text = "Account Totals:"
        '
        'txtTotalPosted
        '
        Me.txtTotalPosted.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotalPosted.DataField = "Posted"
        Me.txtTotalPosted.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalPosted.Location = New System.Drawing.PointF(6.5625!, 0.0625!)
        Me.txtTotalPosted.Name = "txtTotalPosted"
        Me.txtTotalPosted.OutputFormat = "$#,##0.00"
        Me.txtTotalPosted.Size = New System.Drawing.SizeF(1.0625!, 0.1875!)
        Me.txtTotalPosted.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        '
        'txtTotalApplied
        '
        Me.txtTotalApplied.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotalApplied.DataField = "Applied"
        Me.txtTotalApplied.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalApplied.Location = New System.Drawing.PointF(7.625!, 0.0625!)
        Me.txtTotalApplied.Name = "txtTotalApplied"
        Me.txtTotalApplied.OutputFormat = "$#,##0.00"
        Me.txtTotalApplied.Size = New System.Drawing.SizeF(1.0625!, 0.1875!)
        Me.txtTotalApplied.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        '
        'txtTotalRefunded
        '
        Me.txtTotalRefunded.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotalRefunded.DataField = "Refunded"
        Me.txtTotalRefunded.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalRefunded.Location = New System.Drawing.PointF(8.6875!, 0.0625!)
        Me.txtTotalRefunded.Name = "txtTotalRefunded"
        Me.txtTotalRefunded.OutputFormat = "$#,##0.00"
        Me.txtTotalRefunded.Size = New System.Drawing.SizeF(1.125!, 0.1875!)
        Me.txtTotalRefunded.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        '
        'rptSubFNRReceiptPOAs
        '
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 9.875!
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReceiptNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDrawer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPosted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtApplied, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefunded, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalPosted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalApplied, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalRefunded, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
End Namespace
