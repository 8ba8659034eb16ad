Namespace BrateNo
Partial Public Class rptSubFNRReceiptItems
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
    Private txtCustomer As DataDynamics.ActiveReports.TextBox
    Private txtDrawer As DataDynamics.ActiveReports.TextBox
    Private txtUser As DataDynamics.ActiveReports.TextBox
    Private txtFees As DataDynamics.ActiveReports.TextBox
    Private txtPaid As DataDynamics.ActiveReports.TextBox
    Private txtCharged As DataDynamics.ActiveReports.TextBox
    Private txtDebited As DataDynamics.ActiveReports.TextBox
    Private lblVoid As DataDynamics.ActiveReports.Label
    Private lblMemo As DataDynamics.ActiveReports.Label
    Private txtMemo As DataDynamics.ActiveReports.TextBox
    Private subItems As DataDynamics.ActiveReports.SubReport
    Private subPayments As DataDynamics.ActiveReports.SubReport
    Private Line3 As DataDynamics.ActiveReports.Line
    Private Label10 As DataDynamics.ActiveReports.Label
    Private txtTotalFees As DataDynamics.ActiveReports.TextBox
    Private txtTotalPaid As DataDynamics.ActiveReports.TextBox
    Private txtTotalCharged As DataDynamics.ActiveReports.TextBox
    Private txtTotalDebited As DataDynamics.ActiveReports.TextBox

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
        Me.txtCustomer = New DataDynamics.ActiveReports.TextBox
        Me.txtDrawer = New DataDynamics.ActiveReports.TextBox
        Me.txtUser = New DataDynamics.ActiveReports.TextBox
        Me.txtFees = New DataDynamics.ActiveReports.TextBox
        Me.txtPaid = New DataDynamics.ActiveReports.TextBox
        Me.txtCharged = New DataDynamics.ActiveReports.TextBox
        Me.txtDebited = New DataDynamics.ActiveReports.TextBox
        Me.lblVoid = New DataDynamics.ActiveReports.Label
        Me.lblMemo = New DataDynamics.ActiveReports.Label
        Me.txtMemo = New DataDynamics.ActiveReports.TextBox
        Me.subItems = New DataDynamics.ActiveReports.SubReport
        Me.subPayments = New DataDynamics.ActiveReports.SubReport
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.txtTotalFees = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalPaid = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalCharged = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalDebited = New DataDynamics.ActiveReports.TextBox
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
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDrawer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCharged, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDebited, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVoid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalFees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalCharged, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalDebited, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line1, Me.txtReceiptNumber, Me.txtDate, Me.txtCustomer, Me.txtDrawer, Me.txtUser, Me.txtFees, Me.txtPaid, Me.txtCharged, Me.txtDebited, Me.lblVoid, Me.lblMemo, Me.txtMemo, Me.subItems, Me.subPayments})
        Me.Detail.Height = 0.25!
        Me.Detail.Name = "Detail"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line3, Me.Label10, Me.txtTotalFees, Me.txtTotalPaid, Me.txtTotalCharged, Me.txtTotalDebited})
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
        Me.Label3.Size = New System.Drawing.SizeF(2.0!, 0.1875!)
        Me.Label3.Text = "Customer"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.PointF(4.1875!, 0.03125!)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        Me.Label4.Text = "Drawer"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.PointF(5.125!, 0.03125!)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.SizeF(0.8125!, 0.1875!)
        Me.Label5.Text = "User"
        '
        'Label6
        '
        Me.Label6.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.PointF(5.9375!, 0.03125!)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        Me.Label6.Text = "Fees"
        '
        'Label7
        '
        Me.Label7.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.PointF(6.875!, 0.03125!)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        Me.Label7.Text = "Paid"
        '
        'Label8
        '
        Me.Label8.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.PointF(7.8125!, 0.03125!)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        Me.Label8.Text = "Charged"
        '
        'Label9
        '
        Me.Label9.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.PointF(8.75!, 0.03125!)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.SizeF(1.0625!, 0.1875!)
        Me.Label9.Text = "Debited"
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
        Me.txtReceiptNumber.Location = New System.Drawing.PointF(0.0625!, 0.03125!)
        Me.txtReceiptNumber.Name = "txtReceiptNumber"
        Me.txtReceiptNumber.Size = New System.Drawing.SizeF(0.875!, 0.1875!)
        '
        'txtDate
        '
        Me.txtDate.DataField = "ReceiptDateTime"
        Me.txtDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDate.Location = New System.Drawing.PointF(0.9375!, 0.03125!)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.OutputFormat = "M/d/yyyy h:mm tt"
        Me.txtDate.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        '
        'txtCustomer
        '
        Me.txtCustomer.DataField = "CustomerName"
        Me.txtCustomer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtCustomer.Location = New System.Drawing.PointF(2.1875!, 0.03125!)
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.Size = New System.Drawing.SizeF(2.0!, 0.1875!)
        '
        'txtDrawer
        '
        Me.txtDrawer.DataField = "CashDrawer"
        Me.txtDrawer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDrawer.Location = New System.Drawing.PointF(4.1875!, 0.03125!)
        Me.txtDrawer.Name = "txtDrawer"
        Me.txtDrawer.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        '
        'txtUser
        '
        Me.txtUser.DataField = "UserName"
        Me.txtUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtUser.Location = New System.Drawing.PointF(5.125!, 0.03125!)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.SizeF(0.8125!, 0.1875!)
        '
        'txtFees
        '
        Me.txtFees.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtFees.DataField = "TotalFees"
        Me.txtFees.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtFees.Location = New System.Drawing.PointF(5.9375!, 0.03125!)
        Me.txtFees.Name = "txtFees"
        Me.txtFees.OutputFormat = "$#,##0.00"
        Me.txtFees.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        '
        'txtPaid
        '
        Me.txtPaid.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtPaid.DataField = "TotalPaid"
        Me.txtPaid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPaid.Location = New System.Drawing.PointF(6.875!, 0.03125!)
        Me.txtPaid.Name = "txtPaid"
        Me.txtPaid.OutputFormat = "$#,##0.00"
        Me.txtPaid.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        '
        'txtCharged
        '
        Me.txtCharged.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtCharged.DataField = "TotalCharged"
        Me.txtCharged.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtCharged.Location = New System.Drawing.PointF(7.8125!, 0.03125!)
        Me.txtCharged.Name = "txtCharged"
        Me.txtCharged.OutputFormat = "$#,##0.00"
        Me.txtCharged.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        '
        'txtDebited
        '
        Me.txtDebited.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtDebited.DataField = "TotalDebited"
        Me.txtDebited.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDebited.Location = New System.Drawing.PointF(8.75!, 0.03125!)
        Me.txtDebited.Name = "txtDebited"
        Me.txtDebited.OutputFormat = "$#,##0.00"
        Me.txtDebited.Size = New System.Drawing.SizeF(1.0625!, 0.1875!)
        '
        'lblVoid
        '
        Me.lblVoid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblVoid.Location = New System.Drawing.PointF(0.0625!, 0.21875!)
        Me.lblVoid.Name = "lblVoid"
        Me.lblVoid.Size = New System.Drawing.SizeF(0.875!, 0.1875!)
        Me.lblVoid.Text = "VOID"
        Me.lblVoid.Visible = False
        '
        'lblMemo
        '
        Me.lblMemo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblMemo.Location = New System.Drawing.PointF(0.9375!, 0.21875!)
        Me.lblMemo.Name = "lblMemo"
        Me.lblMemo.Size = New System.Drawing.SizeF(0.5625!, 0.1875!)
        Me.lblMemo.Text = "Memo:"
        Me.lblMemo.Visible = False
        '
        'txtMemo
        '
        Me.txtMemo.DataField = "Memo"
        Me.txtMemo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtMemo.Location = New System.Drawing.PointF(1.5!, 0.21875!)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.SizeF(8.3125!, 0.1875!)
        Me.txtMemo.Visible = False
        '
        'subItems
        '
        Me.subItems.CloseBorder = False
        Me.subItems.Location = New System.Drawing.PointF(0.3125!, 0.40625!)
        Me.subItems.Name = "subItems"
        Me.subItems.Report = Nothing
        Me.subItems.Size = New System.Drawing.SizeF(9.5!, 0.0625!)
        '
        'subPayments
        '
        Me.subPayments.CloseBorder = False
        Me.subPayments.Location = New System.Drawing.PointF(0.3125!, 0.46875!)
        Me.subPayments.Name = "subPayments"
        Me.subPayments.Report = Nothing
        Me.subPayments.Size = New System.Drawing.SizeF(6.625!, 0.0625!)
        '
        'Line3
        '
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = 5.9375!
        Me.Line3.X2 = 9.8125!
        Me.Line3.Y1 = 0.03125!
        Me.Line3.Y2 = 0.03125!
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.PointF(4.1875!, 0.0625!)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.SizeF(1.75!, 0.1875!)
        Me.Label10.Text = "Receipt Totals:"
        '
        'txtTotalFees
        '
        Me.txtTotalFees.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotalFees.DataField = "TotalFees"
        Me.txtTotalFees.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalFees.Location = New System.Drawing.PointF(5.9375!, 0.0625!)
        Me.txtTotalFees.Name = "txtTotalFees"
        Me.txtTotalFees.OutputFormat = "$#,##0.00"
        Me.txtTotalFees.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        Me.txtTotalFees.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        '
        'txtTotalPaid
        '
        Me.txtTotalPaid.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotalPaid.DataField = "TotalPaid"
        Me.txtTotalPaid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalPaid.Location = New System.Drawing.PointF(6.875!, 0.0625!)
        Me.txtTotalPaid.Name = "txtTotalPaid"
        Me.txtTotalPaid.OutputFormat = "$#,##0.00"
        Me.txtTotalPaid.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        Me.txtTotalPaid.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        '
        'txtTotalCharged
        '
        Me.txtTotalCharged.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotalCharged.DataField = "TotalCharged"
        Me.txtTotalCharged.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalCharged.Location = New System.Drawing.PointF(7.8125!, 0.0625!)
        Me.txtTotalCharged.Name = "txtTotalCharged"
        Me.txtTotalCharged.OutputFormat = "$#,##0.00"
        Me.txtTotalCharged.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        Me.txtTotalCharged.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        '
        'txtTotalDebited
        '
        Me.txtTotalDebited.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotalDebited.DataField = "TotalDebited"
        Me.txtTotalDebited.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalDebited.Location = New System.Drawing.PointF(8.75!, 0.0625!)
        Me.txtTotalDebited.Name = "txtTotalDebited"
        Me.txtTotalDebited.OutputFormat = "$#,##0.00"
        Me.txtTotalDebited.Size = New System.Drawing.SizeF(1.0625!, 0.1875!)
        Me.txtTotalDebited.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        '
        'rptSubFNRReceiptItems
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
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDrawer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCharged, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDebited, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVoid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalFees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalCharged, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalDebited, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
End Namespace
