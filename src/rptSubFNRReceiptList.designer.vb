Namespace BrateNo
Partial Public Class rptSubFNRReceiptList
    Inherits DataDynamics.ActiveReports.ActiveReport

    Friend WithEvents txtBook As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPage As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGrantor As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGrantee As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtReturnTo As DataDynamics.ActiveReports.TextBox

    Dim mRow As Integer = 0

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter

    Private TextBox As DataDynamics.ActiveReports.TextBox
    Private TextBox1 As DataDynamics.ActiveReports.TextBox
    Private TextBox3 As DataDynamics.ActiveReports.TextBox
    Private TextBox4 As DataDynamics.ActiveReports.TextBox
    Private TextBox5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox6 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDoc As DataDynamics.ActiveReports.TextBox
    Private TextBox2 As DataDynamics.ActiveReports.TextBox

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptSubFNRReceiptList))
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.TextBox = New DataDynamics.ActiveReports.TextBox
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox3 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox4 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox5 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox6 = New DataDynamics.ActiveReports.TextBox
        Me.txtDoc = New DataDynamics.ActiveReports.TextBox
        Me.txtBook = New DataDynamics.ActiveReports.TextBox
        Me.txtPage = New DataDynamics.ActiveReports.TextBox
        Me.txtGrantor = New DataDynamics.ActiveReports.TextBox
        Me.txtGrantee = New DataDynamics.ActiveReports.TextBox
        Me.txtReturnTo = New DataDynamics.ActiveReports.TextBox
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        CType(Me.TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrantor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrantee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReturnTo, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.TextBox, Me.TextBox1, Me.TextBox3, Me.TextBox4, Me.TextBox5, Me.TextBox2, Me.TextBox6, Me.txtDoc, Me.txtBook, Me.txtPage, Me.txtGrantor, Me.txtGrantee, Me.txtReturnTo})
        Me.Detail.Height = 0.40625!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'TextBox
        '
        Me.TextBox.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox.CanGrow = False
        Me.TextBox.DataField = "Description"
        Me.TextBox.DistinctField = Nothing
        Me.TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox.Location = CType(resources.GetObject("TextBox.Location"), System.Drawing.PointF)
        Me.TextBox.MultiLine = False
        Me.TextBox.Name = "TextBox"
        Me.TextBox.OutputFormat = Nothing
        Me.TextBox.Size = New System.Drawing.SizeF(4.4375!, 0.1875!)
        Me.TextBox.Text = Nothing
        Me.TextBox.WordWrap = False
        '
        'TextBox1
        '
        Me.TextBox1.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.TextBox1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.CanGrow = False
        Me.TextBox1.DataField = "TotalFees"
        Me.TextBox1.DistinctField = Nothing
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = CType(resources.GetObject("TextBox1.Location"), System.Drawing.PointF)
        Me.TextBox1.MultiLine = False
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.OutputFormat = "$#,##0.00"
        Me.TextBox1.Size = New System.Drawing.SizeF(0.8125!, 0.1875!)
        Me.TextBox1.Text = Nothing
        Me.TextBox1.WordWrap = False
        '
        'TextBox3
        '
        Me.TextBox3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.CanGrow = False
        Me.TextBox3.DataField = "DocNumber"
        Me.TextBox3.DistinctField = Nothing
        Me.TextBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = CType(resources.GetObject("TextBox3.Location"), System.Drawing.PointF)
        Me.TextBox3.MultiLine = False
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.OutputFormat = Nothing
        Me.TextBox3.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        Me.TextBox3.Text = Nothing
        Me.TextBox3.WordWrap = False
        '
        'TextBox4
        '
        Me.TextBox4.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.TextBox4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.CanGrow = False
        Me.TextBox4.DataField = "TotalPaid"
        Me.TextBox4.DistinctField = Nothing
        Me.TextBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = CType(resources.GetObject("TextBox4.Location"), System.Drawing.PointF)
        Me.TextBox4.MultiLine = False
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.OutputFormat = "$#,##0.00"
        Me.TextBox4.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        Me.TextBox4.Text = Nothing
        Me.TextBox4.WordWrap = False
        '
        'TextBox5
        '
        Me.TextBox5.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.TextBox5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.CanGrow = False
        Me.TextBox5.DataField = "TotalCharged"
        Me.TextBox5.DistinctField = Nothing
        Me.TextBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = CType(resources.GetObject("TextBox5.Location"), System.Drawing.PointF)
        Me.TextBox5.MultiLine = False
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.OutputFormat = "$#,##0.00"
        Me.TextBox5.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        Me.TextBox5.Text = Nothing
        Me.TextBox5.WordWrap = False
        '
        'TextBox2
        '
        Me.TextBox2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.CanGrow = False
        Me.TextBox2.DataField = "Pages"
        Me.TextBox2.DistinctField = Nothing
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = CType(resources.GetObject("TextBox2.Location"), System.Drawing.PointF)
        Me.TextBox2.MultiLine = False
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.OutputFormat = Nothing
        Me.TextBox2.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        Me.TextBox2.Text = Nothing
        Me.TextBox2.WordWrap = False
        '
        'TextBox6
        '
        Me.TextBox6.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.TextBox6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.CanGrow = False
        Me.TextBox6.DataField = "TotalDebited"
        Me.TextBox6.DistinctField = Nothing
        Me.TextBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = CType(resources.GetObject("TextBox6.Location"), System.Drawing.PointF)
        Me.TextBox6.MultiLine = False
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.OutputFormat = "$#,##0.00"
        Me.TextBox6.Size = New System.Drawing.SizeF(0.75!, 0.1875!)
        Me.TextBox6.Text = Nothing
        Me.TextBox6.WordWrap = False
        '
        'txtDoc
        '
        Me.txtDoc.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDoc.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDoc.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDoc.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDoc.DataField = "DocID"
        Me.txtDoc.DistinctField = Nothing
        Me.txtDoc.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txtDoc.Location = CType(resources.GetObject("txtDoc.Location"), System.Drawing.PointF)
        Me.txtDoc.Name = "txtDoc"
        Me.txtDoc.OutputFormat = Nothing
        Me.txtDoc.Size = New System.Drawing.SizeF(0.125!, 0.1875!)
        Me.txtDoc.Text = Nothing
        Me.txtDoc.Visible = False
        '
        'txtBook
        '
        Me.txtBook.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBook.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBook.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBook.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBook.CanShrink = True
        Me.txtBook.DataField = "Book"
        Me.txtBook.DistinctField = Nothing
        Me.txtBook.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBook.Location = CType(resources.GetObject("txtBook.Location"), System.Drawing.PointF)
        Me.txtBook.Name = "txtBook"
        Me.txtBook.OutputFormat = Nothing
        Me.txtBook.Size = New System.Drawing.SizeF(0.5!, 0.1875!)
        Me.txtBook.Text = Nothing
        '
        'txtPage
        '
        Me.txtPage.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPage.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPage.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPage.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPage.CanShrink = True
        Me.txtPage.DataField = "Page"
        Me.txtPage.DistinctField = Nothing
        Me.txtPage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = CType(resources.GetObject("txtPage.Location"), System.Drawing.PointF)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.OutputFormat = Nothing
        Me.txtPage.Size = New System.Drawing.SizeF(0.4375!, 0.1875!)
        Me.txtPage.Text = Nothing
        '
        'txtGrantor
        '
        Me.txtGrantor.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGrantor.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGrantor.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGrantor.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGrantor.CanShrink = True
        Me.txtGrantor.DataField = "Grantor"
        Me.txtGrantor.DistinctField = Nothing
        Me.txtGrantor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrantor.Location = CType(resources.GetObject("txtGrantor.Location"), System.Drawing.PointF)
        Me.txtGrantor.Name = "txtGrantor"
        Me.txtGrantor.OutputFormat = Nothing
        Me.txtGrantor.Size = New System.Drawing.SizeF(1.75!, 0.1875!)
        Me.txtGrantor.Text = Nothing
        Me.txtGrantor.WordWrap = False
        '
        'txtGrantee
        '
        Me.txtGrantee.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGrantee.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGrantee.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGrantee.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGrantee.CanShrink = True
        Me.txtGrantee.DataField = "Grantee"
        Me.txtGrantee.DistinctField = Nothing
        Me.txtGrantee.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrantee.Location = CType(resources.GetObject("txtGrantee.Location"), System.Drawing.PointF)
        Me.txtGrantee.Name = "txtGrantee"
        Me.txtGrantee.OutputFormat = Nothing
        Me.txtGrantee.Size = New System.Drawing.SizeF(1.75!, 0.1875!)
        Me.txtGrantee.Text = Nothing
        Me.txtGrantee.WordWrap = False
        '
        'txtReturnTo
        '
        Me.txtReturnTo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtReturnTo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtReturnTo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtReturnTo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtReturnTo.CanShrink = True
        Me.txtReturnTo.DataField = "ReturnTo"
        Me.txtReturnTo.DistinctField = Nothing
        Me.txtReturnTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReturnTo.Location = CType(resources.GetObject("txtReturnTo.Location"), System.Drawing.PointF)
        Me.txtReturnTo.Name = "txtReturnTo"
        Me.txtReturnTo.OutputFormat = Nothing
        Me.txtReturnTo.Size = New System.Drawing.SizeF(1.75!, 0.1875!)
        Me.txtReturnTo.Text = Nothing
        Me.txtReturnTo.WordWrap = False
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
        'rptSubFNRReceiptList
        '
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 9.5!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        CType(Me.TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrantor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrantee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReturnTo, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
End Namespace
