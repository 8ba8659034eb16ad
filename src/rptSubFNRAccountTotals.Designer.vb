Namespace BrateNo
Partial Public Class rptSubFNRAccountTotals
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private Label1 As DataDynamics.ActiveReports.Label
    Private Label2 As DataDynamics.ActiveReports.Label
    Private Label3 As DataDynamics.ActiveReports.Label
    Private lblPaid As DataDynamics.ActiveReports.Label
    Private lblDebited As DataDynamics.ActiveReports.Label
    Private lblCharged As DataDynamics.ActiveReports.Label
    Private txtAcctNum As DataDynamics.ActiveReports.TextBox
    Private txtName As DataDynamics.ActiveReports.TextBox
    Private txtTotal As DataDynamics.ActiveReports.TextBox
    Private txtPaid As DataDynamics.ActiveReports.TextBox
    Private txtDebited As DataDynamics.ActiveReports.TextBox
    Private txtCharged As DataDynamics.ActiveReports.TextBox
    Private Line1 As DataDynamics.ActiveReports.Line
    Private Label4 As DataDynamics.ActiveReports.Label
    Private txtGrandTotal As DataDynamics.ActiveReports.TextBox
    Private txtTotalPaid As DataDynamics.ActiveReports.TextBox
    Private txtTotalDebited As DataDynamics.ActiveReports.TextBox
    Private txtTotalCharged As DataDynamics.ActiveReports.TextBox

    Private Sub InitializeComponent()
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.lblPaid = New DataDynamics.ActiveReports.Label
        Me.lblDebited = New DataDynamics.ActiveReports.Label
        Me.lblCharged = New DataDynamics.ActiveReports.Label
        Me.txtAcctNum = New DataDynamics.ActiveReports.TextBox
        Me.txtName = New DataDynamics.ActiveReports.TextBox
        Me.txtTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtPaid = New DataDynamics.ActiveReports.TextBox
        Me.txtDebited = New DataDynamics.ActiveReports.TextBox
        Me.txtCharged = New DataDynamics.ActiveReports.TextBox
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.txtGrandTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalPaid = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalDebited = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalCharged = New DataDynamics.ActiveReports.TextBox
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDebited, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCharged, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAcctNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDebited, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCharged, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrandTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalDebited, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalCharged, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label1, Me.Label2, Me.Label3, Me.lblPaid, Me.lblDebited, Me.lblCharged})
        Me.GroupHeader1.Height = 0.1875!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtAcctNum, Me.txtName, Me.txtTotal, Me.txtPaid, Me.txtDebited, Me.txtCharged})
        Me.Detail.Height = 0.1875!
        Me.Detail.Name = "Detail"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line1, Me.Label4, Me.txtGrandTotal, Me.txtTotalPaid, Me.txtTotalDebited, Me.txtTotalCharged})
        Me.GroupFooter1.Height = 0.25!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.PointF(0.0!, 0.0!)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        Me.Label1.Text = "Account #"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.PointF(1.3125!, 0.0!)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.SizeF(2.25!, 0.1875!)
        Me.Label2.Text = "Account"
        '
        'Label3
        '
        Me.Label3.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.PointF(3.625!, 0.0!)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.SizeF(0.875!, 0.1875!)
        Me.Label3.Text = "Total"
        '
        'lblPaid
        '
        Me.lblPaid.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.lblPaid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblPaid.Location = New System.Drawing.PointF(4.5625!, 0.0!)
        Me.lblPaid.Name = "lblPaid"
        Me.lblPaid.Size = New System.Drawing.SizeF(0.875!, 0.1875!)
        Me.lblPaid.Text = "Paid"
        '
        'lblDebited
        '
        Me.lblDebited.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.lblDebited.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDebited.Location = New System.Drawing.PointF(5.5!, 0.0!)
        Me.lblDebited.Name = "lblDebited"
        Me.lblDebited.Size = New System.Drawing.SizeF(0.875!, 0.1875!)
        Me.lblDebited.Text = "Debited"
        '
        'lblCharged
        '
        Me.lblCharged.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.lblCharged.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCharged.Location = New System.Drawing.PointF(6.4375!, 0.0!)
        Me.lblCharged.Name = "lblCharged"
        Me.lblCharged.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        Me.lblCharged.Text = "Charged"
        '
        'txtAcctNum
        '
        Me.txtAcctNum.DataField = "AccountNumber"
        Me.txtAcctNum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtAcctNum.Location = New System.Drawing.PointF(0.0!, 0.0!)
        Me.txtAcctNum.Name = "txtAcctNum"
        Me.txtAcctNum.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        '
        'txtName
        '
        Me.txtName.DataField = "Name"
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtName.Location = New System.Drawing.PointF(1.3125!, 0.0!)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.SizeF(2.25!, 0.1875!)
        '
        'txtTotal
        '
        Me.txtTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotal.DataField = "Total"
        Me.txtTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtTotal.Location = New System.Drawing.PointF(3.625!, 0.0!)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.OutputFormat = "$#,##0.00"
        Me.txtTotal.Size = New System.Drawing.SizeF(0.875!, 0.1875!)
        '
        'txtPaid
        '
        Me.txtPaid.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtPaid.DataField = "Paid"
        Me.txtPaid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPaid.Location = New System.Drawing.PointF(4.5625!, 0.0!)
        Me.txtPaid.Name = "txtPaid"
        Me.txtPaid.OutputFormat = "$#,##0.00"
        Me.txtPaid.Size = New System.Drawing.SizeF(0.875!, 0.1875!)
        '
        'txtDebited
        '
        Me.txtDebited.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtDebited.DataField = "Debited"
        Me.txtDebited.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtDebited.Location = New System.Drawing.PointF(5.5!, 0.0!)
        Me.txtDebited.Name = "txtDebited"
        Me.txtDebited.OutputFormat = "$#,##0.00"
        Me.txtDebited.Size = New System.Drawing.SizeF(0.875!, 0.1875!)
        '
        'txtCharged
        '
        Me.txtCharged.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtCharged.DataField = "Charged"
        Me.txtCharged.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtCharged.Location = New System.Drawing.PointF(6.4375!, 0.0!)
        Me.txtCharged.Name = "txtCharged"
        Me.txtCharged.OutputFormat = "$#,##0.00"
        Me.txtCharged.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        '
        'Line1
        '
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 3.625!
        Me.Line1.X2 = 7.375!
        Me.Line1.Y1 = 0.03125!
        Me.Line1.Y2 = 0.03125!
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.PointF(1.3125!, 0.0625!)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.SizeF(2.25!, 0.1875!)
        Me.Label4.Text = "Total:"
        '
        'txtGrandTotal
        '
        Me.txtGrandTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtGrandTotal.DataField = "Total"
        Me.txtGrandTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtGrandTotal.Location = New System.Drawing.PointF(3.625!, 0.0625!)
        Me.txtGrandTotal.Name = "txtGrandTotal"
        Me.txtGrandTotal.OutputFormat = "$#,##0.00"
        Me.txtGrandTotal.Size = New System.Drawing.SizeF(0.875!, 0.1875!)
        Me.txtGrandTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        '
        'txtTotalPaid
        '
        Me.txtTotalPaid.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotalPaid.DataField = "Paid"
        Me.txtTotalPaid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalPaid.Location = New System.Drawing.PointF(4.5625!, 0.0625!)
        Me.txtTotalPaid.Name = "txtTotalPaid"
        Me.txtTotalPaid.OutputFormat = "$#,##0.00"
        Me.txtTotalPaid.Size = New System.Drawing.SizeF(0.875!, 0.1875!)
        Me.txtTotalPaid.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        '
        'txtTotalDebited
        '
        Me.txtTotalDebited.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotalDebited.DataField = "Debited"
        Me.txtTotalDebited.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalDebited.Location = New System.Drawing.PointF(5.5!, 0.0625!)
        Me.txtTotalDebited.Name = "txtTotalDebited"
        Me.txtTotalDebited.OutputFormat = "$#,##0.00"
        Me.txtTotalDebited.Size = New System.Drawing.SizeF(0.875!, 0.1875!)
        Me.txtTotalDebited.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        '
        'txtTotalCharged
        '
        Me.txtTotalCharged.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtTotalCharged.DataField = "Charged"
        Me.txtTotalCharged.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalCharged.Location = New System.Drawing.PointF(6.4375!, 0.0625!)
        Me.txtTotalCharged.Name = "txtTotalCharged"
        Me.txtTotalCharged.OutputFormat = "$#,##0.00"
        Me.txtTotalCharged.Size = New System.Drawing.SizeF(0.9375!, 0.1875!)
        Me.txtTotalCharged.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        '
        'rptSubFNRAccountTotals
        '
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.4!
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDebited, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCharged, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAcctNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDebited, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCharged, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrandTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalDebited, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalCharged, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
End Namespace
