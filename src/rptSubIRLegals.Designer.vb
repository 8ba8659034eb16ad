Namespace BrateNo
Partial Public Class rptSubIRLegals
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Protected Label As DataDynamics.ActiveReports.Label
    Protected Label1 As DataDynamics.ActiveReports.Label
    Protected Label2 As DataDynamics.ActiveReports.Label
    Protected Label3 As DataDynamics.ActiveReports.Label
    Protected Label4 As DataDynamics.ActiveReports.Label
    Protected Label5 As DataDynamics.ActiveReports.Label
    Protected Label6 As DataDynamics.ActiveReports.Label
    Protected Label7 As DataDynamics.ActiveReports.Label
    Protected txtLot As DataDynamics.ActiveReports.TextBox
    Protected txtBlock As DataDynamics.ActiveReports.TextBox
    Protected TextBox As DataDynamics.ActiveReports.TextBox
    Protected TextBox1 As DataDynamics.ActiveReports.TextBox
    Protected TextBox2 As DataDynamics.ActiveReports.TextBox
    Protected TextBox3 As DataDynamics.ActiveReports.TextBox
    Protected TextBox4 As DataDynamics.ActiveReports.TextBox
    Protected TextBox5 As DataDynamics.ActiveReports.TextBox
    Protected lblCust1 As DataDynamics.ActiveReports.Label
    Protected txtCust1 As DataDynamics.ActiveReports.TextBox
    Protected lblCust2 As DataDynamics.ActiveReports.Label
    Protected txtCust2 As DataDynamics.ActiveReports.TextBox
    Protected lblCust3 As DataDynamics.ActiveReports.Label
    Protected txtCust3 As DataDynamics.ActiveReports.TextBox
    Private lblNotes As DataDynamics.ActiveReports.Label
    Protected txtNotes As DataDynamics.ActiveReports.TextBox

    Private Sub InitializeComponent()
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.Label = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.txtLot = New DataDynamics.ActiveReports.TextBox
        Me.txtBlock = New DataDynamics.ActiveReports.TextBox
        Me.TextBox = New DataDynamics.ActiveReports.TextBox
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox3 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox4 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox5 = New DataDynamics.ActiveReports.TextBox
        Me.lblCust1 = New DataDynamics.ActiveReports.Label
        Me.txtCust1 = New DataDynamics.ActiveReports.TextBox
        Me.lblCust2 = New DataDynamics.ActiveReports.Label
        Me.txtCust2 = New DataDynamics.ActiveReports.TextBox
        Me.lblCust3 = New DataDynamics.ActiveReports.Label
        Me.txtCust3 = New DataDynamics.ActiveReports.TextBox
        Me.lblNotes = New DataDynamics.ActiveReports.Label
        Me.txtNotes = New DataDynamics.ActiveReports.TextBox
        CType(Me.Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBlock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCust1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCust1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCust2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCust2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCust3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCust3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label, Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7})
        Me.GroupHeader1.Height = 0.1875!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtLot, Me.txtBlock, Me.TextBox, Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.TextBox4, Me.TextBox5, Me.lblCust1, Me.txtCust1, Me.lblCust2, Me.txtCust2, Me.lblCust3, Me.txtCust3, Me.lblNotes, Me.txtNotes})
        Me.Detail.Height = 0.5625!
        Me.Detail.Name = "Detail"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'Label
        '
        Me.Label.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label.Location = New System.Drawing.PointF(0.0!, 0.0!)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        Me.Label.Text = "Lot"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.PointF(0.5625!, 0.0!)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        Me.Label1.Text = "Block"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.PointF(1.125!, 0.0!)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        Me.Label2.Text = "City"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.PointF(2.4375!, 0.0!)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.SizeF(2.0!, 0.1875!)
        Me.Label3.Text = "Subdivision"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.PointF(4.5!, 0.0!)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        Me.Label4.Text = "Twp"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.PointF(5.0625!, 0.0!)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        Me.Label5.Text = "Rge"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.PointF(5.625!, 0.0!)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.SizeF(0.4375!, 0.1875!)
        Me.Label6.Text = "Sec"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.PointF(6.125!, 0.0!)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.SizeF(3.4375!, 0.1875!)
        Me.Label7.Text = "Legal"
        '
        'txtLot
        '
        Me.txtLot.DataField = "Lot"
        Me.txtLot.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtLot.Location = New System.Drawing.PointF(0.0!, 0.0!)
        Me.txtLot.Name = "txtLot"
        Me.txtLot.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        '
        'txtBlock
        '
        Me.txtBlock.DataField = "Block"
        Me.txtBlock.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtBlock.Location = New System.Drawing.PointF(0.5625!, 0.0!)
        Me.txtBlock.Name = "txtBlock"
        Me.txtBlock.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        '
        'TextBox
        '
        Me.TextBox.DataField = "CityName"
        Me.TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.TextBox.Location = New System.Drawing.PointF(1.125!, 0.0!)
        Me.TextBox.Name = "TextBox"
        Me.TextBox.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        '
        'TextBox1
        '
        Me.TextBox1.DataField = "SubdivisionName"
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.TextBox1.Location = New System.Drawing.PointF(2.4375!, 0.0!)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.SizeF(2.0!, 0.1875!)
        '
        'TextBox2
        '
        Me.TextBox2.DataField = "Twp"
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.TextBox2.Location = New System.Drawing.PointF(4.5!, 0.0!)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        '
        'TextBox3
        '
        Me.TextBox3.DataField = "Rge"
        Me.TextBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.TextBox3.Location = New System.Drawing.PointF(5.0625!, 0.0!)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        '
        'TextBox4
        '
        Me.TextBox4.DataField = "Sec"
        Me.TextBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.TextBox4.Location = New System.Drawing.PointF(5.625!, 0.0!)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.SizeF(0.4375!, 0.1875!)
        '
        'TextBox5
        '
        Me.TextBox5.DataField = "Legal"
        Me.TextBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.TextBox5.Location = New System.Drawing.PointF(6.125!, 0.0!)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.SizeF(3.4375!, 0.1875!)
        '
        'lblCust1
        '
        Me.lblCust1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblCust1.Location = New System.Drawing.PointF(0.0!, 0.1875!)
        Me.lblCust1.Name = "lblCust1"
        Me.lblCust1.Size = New System.Drawing.SizeF(0.875!, 0.1875!)
        Me.lblCust1.Text = "Custom1"
        Me.lblCust1.Visible = False
        '
        'txtCust1
        '
        Me.txtCust1.DataField = "Custom1"
        Me.txtCust1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtCust1.Location = New System.Drawing.PointF(0.875!, 0.1875!)
        Me.txtCust1.Name = "txtCust1"
        Me.txtCust1.Size = New System.Drawing.SizeF(2.25!, 0.1875!)
        Me.txtCust1.Visible = False
        '
        'lblCust2
        '
        Me.lblCust2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblCust2.Location = New System.Drawing.PointF(3.1875!, 0.1875!)
        Me.lblCust2.Name = "lblCust2"
        Me.lblCust2.Size = New System.Drawing.SizeF(0.875!, 0.1875!)
        Me.lblCust2.Text = "Custom2"
        Me.lblCust2.Visible = False
        '
        'txtCust2
        '
        Me.txtCust2.DataField = "Custom2"
        Me.txtCust2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtCust2.Location = New System.Drawing.PointF(4.0625!, 0.1875!)
        Me.txtCust2.Name = "txtCust2"
        Me.txtCust2.Size = New System.Drawing.SizeF(2.25!, 0.1875!)
        Me.txtCust2.Visible = False
        '
        'lblCust3
        '
        Me.lblCust3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblCust3.Location = New System.Drawing.PointF(6.375!, 0.1875!)
        Me.lblCust3.Name = "lblCust3"
        Me.lblCust3.Size = New System.Drawing.SizeF(0.875!, 0.1875!)
        Me.lblCust3.Text = "Custom3"
        Me.lblCust3.Visible = False
        '
        'txtCust3
        '
        Me.txtCust3.DataField = "Custom3"
        Me.txtCust3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtCust3.Location = New System.Drawing.PointF(7.25!, 0.1875!)
        Me.txtCust3.Name = "txtCust3"
        Me.txtCust3.Size = New System.Drawing.SizeF(2.25!, 0.1875!)
        Me.txtCust3.Visible = False
        '
        'lblNotes
        '
        Me.lblNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblNotes.Location = New System.Drawing.PointF(0.0!, 0.375!)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        Me.lblNotes.Text = "Notes:"
        Me.lblNotes.Visible = False
        '
        'txtNotes
        '
        Me.txtNotes.DataField = "Notes"
        Me.txtNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtNotes.Location = New System.Drawing.PointF(0.5625!, 0.375!)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.SizeF(8.9375!, 0.1875!)
        Me.txtNotes.Visible = False
        '
        'rptSubIRLegals
        '
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 9.5625!
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        CType(Me.Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBlock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCust1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCust1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCust2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCust2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCust3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCust3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
End Namespace
