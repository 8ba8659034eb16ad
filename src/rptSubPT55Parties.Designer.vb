Namespace BrateNo
Partial Public Class rptSubPT55Parties
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private lblHeader As DataDynamics.ActiveReports.Label
    Private Label1 As DataDynamics.ActiveReports.Label
    Private Label2 As DataDynamics.ActiveReports.Label
    Private Label4 As DataDynamics.ActiveReports.Label
    Private Label5 As DataDynamics.ActiveReports.Label
    Private Label6 As DataDynamics.ActiveReports.Label
    Private txtPartyType As DataDynamics.ActiveReports.TextBox
    Private txtPartyName As DataDynamics.ActiveReports.TextBox
    Private txtAddress1 As DataDynamics.ActiveReports.TextBox
    Private txtAddress2 As DataDynamics.ActiveReports.TextBox
    Private txtCity As DataDynamics.ActiveReports.TextBox
    Private txtState As DataDynamics.ActiveReports.TextBox
    Private txtZip As DataDynamics.ActiveReports.TextBox

    Private Sub InitializeComponent()
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.lblHeader = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.txtPartyType = New DataDynamics.ActiveReports.TextBox
        Me.txtPartyName = New DataDynamics.ActiveReports.TextBox
        Me.txtAddress1 = New DataDynamics.ActiveReports.TextBox
        Me.txtAddress2 = New DataDynamics.ActiveReports.TextBox
        Me.txtCity = New DataDynamics.ActiveReports.TextBox
        Me.txtState = New DataDynamics.ActiveReports.TextBox
        Me.txtZip = New DataDynamics.ActiveReports.TextBox
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPartyType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPartyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZip, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblHeader, Me.Label1, Me.Label2, Me.Label4, Me.Label5, Me.Label6, Me.txtPartyType})
        Me.GroupHeader1.DataField = "PartyType"
        Me.GroupHeader1.Height = 0.375!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtPartyName, Me.txtAddress1, Me.txtAddress2, Me.txtCity, Me.txtState, Me.txtZip})
        Me.Detail.Height = 0.1875!
        Me.Detail.Name = "Detail"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.125!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'lblHeader
        '
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblHeader.Location = New System.Drawing.PointF(0.0!, 0.0!)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.SizeF(4.0!, 0.1875!)
        Me.lblHeader.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.PointF(0.25!, 0.1875!)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.SizeF(3.0!, 0.1875!)
        Me.Label1.Text = "Name"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.PointF(3.3125!, 0.1875!)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.SizeF(1.75!, 0.1875!)
        Me.Label2.Text = "Address"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.PointF(6.4375!, 0.1875!)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.SizeF(1.375!, 0.1875!)
        Me.Label4.Text = "City"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.PointF(7.875!, 0.1875!)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.SizeF(0.375!, 0.1875!)
        Me.Label5.Text = "State"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.PointF(8.3125!, 0.1875!)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        Me.Label6.Text = "Zip"
        '
        'txtPartyType
        '
        Me.txtPartyType.DataField = "PartyType"
        Me.txtPartyType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPartyType.Location = New System.Drawing.PointF(4.125!, 0.0!)
        Me.txtPartyType.Name = "txtPartyType"
        Me.txtPartyType.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        Me.txtPartyType.Visible = False
        '
        'txtPartyName
        '
        Me.txtPartyName.DataField = "PartyName"
        Me.txtPartyName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPartyName.Location = New System.Drawing.PointF(0.25!, 0.0!)
        Me.txtPartyName.Name = "txtPartyName"
        Me.txtPartyName.Size = New System.Drawing.SizeF(3.0!, 0.1875!)
        '
        'txtAddress1
        '
        Me.txtAddress1.DataField = "Address1"
        Me.txtAddress1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtAddress1.Location = New System.Drawing.PointF(3.3125!, 0.0!)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.SizeF(1.75!, 0.1875!)
        '
        'txtAddress2
        '
        Me.txtAddress2.DataField = "Address2"
        Me.txtAddress2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtAddress2.Location = New System.Drawing.PointF(5.125!, 0.0!)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        '
        'txtCity
        '
        Me.txtCity.DataField = "City"
        Me.txtCity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtCity.Location = New System.Drawing.PointF(6.4375!, 0.0!)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.SizeF(1.375!, 0.1875!)
        '
        'txtState
        '
        Me.txtState.DataField = "State"
        Me.txtState.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtState.Location = New System.Drawing.PointF(7.875!, 0.0!)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.SizeF(0.375!, 0.1875!)
        '
        'txtZip
        '
        Me.txtZip.DataField = "Zip"
        Me.txtZip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtZip.Location = New System.Drawing.PointF(8.3125!, 0.0!)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        '
        'rptSubPT55Parties
        '
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 9.125!
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPartyType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPartyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZip, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
End Namespace
