Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptMyReceipt
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the XtraReport designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the report designer
    'It can be modified using the report designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand
        Me.lblPages = New DevExpress.XtraReports.UI.XRLabel
        Me.lblFees = New DevExpress.XtraReports.UI.XRLabel
        Me.lblInstrument = New DevExpress.XtraReports.UI.XRLabel
        Me.lblDocNum = New DevExpress.XtraReports.UI.XRLabel
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand
        Me.lblReprint = New DevExpress.XtraReports.UI.XRLabel
        Me.lblDrawer = New DevExpress.XtraReports.UI.XRLabel
        Me.lblUser = New DevExpress.XtraReports.UI.XRLabel
        Me.lblCustomer = New DevExpress.XtraReports.UI.XRLabel
        Me.lblCountySeat = New DevExpress.XtraReports.UI.XRLabel
        Me.lblOffice = New DevExpress.XtraReports.UI.XRLabel
        Me.lblCounty = New DevExpress.XtraReports.UI.XRLabel
        Me.lblDateTime = New DevExpress.XtraReports.UI.XRLabel
        Me.lblReceiptNumber = New DevExpress.XtraReports.UI.XRLabel
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand
        Me.lblTotalFees = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel
        Me.GroupFooter1 = New DevExpress.XtraReports.UI.GroupFooterBand
        Me.XrLine1 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel
        Me.lblChange = New DevExpress.XtraReports.UI.XRLabel
        Me.lblAmountReceived = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblPages, Me.lblFees, Me.lblInstrument, Me.lblDocNum})
        Me.Detail.Dpi = 254.0!
        Me.Detail.Height = 156
        Me.Detail.Name = "Detail"
        '
        'lblPages
        '
        Me.lblPages.Dpi = 254.0!
        Me.lblPages.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPages.Location = New System.Drawing.Point(21, 106)
        Me.lblPages.Name = "lblPages"
        Me.lblPages.ParentStyleUsing.UseFont = False
        Me.lblPages.Size = New System.Drawing.Size(254, 42)
        Me.lblPages.Text = "lblPages"
        '
        'lblFees
        '
        Me.lblFees.Dpi = 254.0!
        Me.lblFees.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFees.Location = New System.Drawing.Point(296, 106)
        Me.lblFees.Name = "lblFees"
        Me.lblFees.ParentStyleUsing.UseFont = False
        Me.lblFees.Size = New System.Drawing.Size(339, 42)
        Me.lblFees.Text = "lblFees"
        Me.lblFees.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'lblInstrument
        '
        Me.lblInstrument.CanGrow = False
        Me.lblInstrument.Dpi = 254.0!
        Me.lblInstrument.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstrument.Location = New System.Drawing.Point(21, 64)
        Me.lblInstrument.Name = "lblInstrument"
        Me.lblInstrument.ParentStyleUsing.UseFont = False
        Me.lblInstrument.Size = New System.Drawing.Size(614, 43)
        Me.lblInstrument.Text = "lblInstrument"
        Me.lblInstrument.WordWrap = False
        '
        'lblDocNum
        '
        Me.lblDocNum.Dpi = 254.0!
        Me.lblDocNum.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDocNum.Location = New System.Drawing.Point(21, 21)
        Me.lblDocNum.Name = "lblDocNum"
        Me.lblDocNum.ParentStyleUsing.UseFont = False
        Me.lblDocNum.Size = New System.Drawing.Size(614, 43)
        Me.lblDocNum.Text = "lblDocNum"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblReprint, Me.lblDrawer, Me.lblUser, Me.lblCustomer, Me.lblCountySeat, Me.lblOffice, Me.lblCounty, Me.lblDateTime, Me.lblReceiptNumber})
        Me.PageHeader.Dpi = 254.0!
        Me.PageHeader.Height = 492
        Me.PageHeader.Name = "PageHeader"
        '
        'lblReprint
        '
        Me.lblReprint.Dpi = 254.0!
        Me.lblReprint.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReprint.Location = New System.Drawing.Point(21, 106)
        Me.lblReprint.Name = "lblReprint"
        Me.lblReprint.ParentStyleUsing.UseFont = False
        Me.lblReprint.Size = New System.Drawing.Size(614, 42)
        Me.lblReprint.Text = "<< Reprint >>"
        Me.lblReprint.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'lblDrawer
        '
        Me.lblDrawer.Dpi = 254.0!
        Me.lblDrawer.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblDrawer.Location = New System.Drawing.Point(21, 423)
        Me.lblDrawer.Name = "lblDrawer"
        Me.lblDrawer.ParentStyleUsing.UseFont = False
        Me.lblDrawer.Size = New System.Drawing.Size(614, 43)
        Me.lblDrawer.Text = "lblDrawer"
        '
        'lblUser
        '
        Me.lblUser.Dpi = 254.0!
        Me.lblUser.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblUser.Location = New System.Drawing.Point(21, 381)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.ParentStyleUsing.UseFont = False
        Me.lblUser.Size = New System.Drawing.Size(614, 43)
        Me.lblUser.Text = "lblUser"
        '
        'lblCustomer
        '
        Me.lblCustomer.Dpi = 254.0!
        Me.lblCustomer.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblCustomer.Location = New System.Drawing.Point(21, 318)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.ParentStyleUsing.UseFont = False
        Me.lblCustomer.Size = New System.Drawing.Size(614, 43)
        Me.lblCustomer.Text = "lblCustomer"
        '
        'lblCountySeat
        '
        Me.lblCountySeat.Dpi = 254.0!
        Me.lblCountySeat.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblCountySeat.Location = New System.Drawing.Point(21, 233)
        Me.lblCountySeat.Name = "lblCountySeat"
        Me.lblCountySeat.ParentStyleUsing.UseFont = False
        Me.lblCountySeat.Size = New System.Drawing.Size(614, 43)
        Me.lblCountySeat.Text = "lblCountySeat"
        Me.lblCountySeat.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'lblOffice
        '
        Me.lblOffice.Dpi = 254.0!
        Me.lblOffice.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblOffice.Location = New System.Drawing.Point(21, 190)
        Me.lblOffice.Name = "lblOffice"
        Me.lblOffice.ParentStyleUsing.UseFont = False
        Me.lblOffice.Size = New System.Drawing.Size(614, 43)
        Me.lblOffice.Text = "lblOffice"
        Me.lblOffice.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'lblCounty
        '
        Me.lblCounty.Dpi = 254.0!
        Me.lblCounty.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblCounty.Location = New System.Drawing.Point(21, 148)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.ParentStyleUsing.UseFont = False
        Me.lblCounty.Size = New System.Drawing.Size(614, 43)
        Me.lblCounty.Text = "lblCounty"
        Me.lblCounty.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'lblDateTime
        '
        Me.lblDateTime.Dpi = 254.0!
        Me.lblDateTime.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblDateTime.Location = New System.Drawing.Point(21, 64)
        Me.lblDateTime.Name = "lblDateTime"
        Me.lblDateTime.ParentStyleUsing.UseFont = False
        Me.lblDateTime.Size = New System.Drawing.Size(614, 43)
        Me.lblDateTime.Text = "lblDateTime"
        Me.lblDateTime.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'lblReceiptNumber
        '
        Me.lblReceiptNumber.Dpi = 254.0!
        Me.lblReceiptNumber.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblReceiptNumber.Location = New System.Drawing.Point(21, 21)
        Me.lblReceiptNumber.Name = "lblReceiptNumber"
        Me.lblReceiptNumber.ParentStyleUsing.UseFont = False
        Me.lblReceiptNumber.Size = New System.Drawing.Size(614, 43)
        Me.lblReceiptNumber.Text = "lblReceiptNumber"
        Me.lblReceiptNumber.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'PageFooter
        '
        Me.PageFooter.Dpi = 254.0!
        Me.PageFooter.Height = 21
        Me.PageFooter.Name = "PageFooter"
        '
        'lblTotalFees
        '
        Me.lblTotalFees.Dpi = 254.0!
        Me.lblTotalFees.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblTotalFees.Location = New System.Drawing.Point(360, 42)
        Me.lblTotalFees.Name = "lblTotalFees"
        Me.lblTotalFees.ParentStyleUsing.UseFont = False
        Me.lblTotalFees.Size = New System.Drawing.Size(275, 43)
        Me.lblTotalFees.Text = "lblTotalFees"
        Me.lblTotalFees.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrLabel2
        '
        Me.XrLabel2.Dpi = 254.0!
        Me.XrLabel2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrLabel2.Location = New System.Drawing.Point(21, 42)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.ParentStyleUsing.UseFont = False
        Me.XrLabel2.Size = New System.Drawing.Size(339, 43)
        Me.XrLabel2.Text = "Total Fees:"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine1, Me.XrLabel6, Me.lblChange, Me.lblAmountReceived, Me.XrLabel3, Me.XrLabel2, Me.lblTotalFees})
        Me.GroupFooter1.Dpi = 254.0!
        Me.GroupFooter1.Height = 257
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'XrLine1
        '
        Me.XrLine1.Dpi = 254.0!
        Me.XrLine1.LineWidth = 3
        Me.XrLine1.Location = New System.Drawing.Point(423, 127)
        Me.XrLine1.Name = "XrLine1"
        Me.XrLine1.Size = New System.Drawing.Size(212, 21)
        '
        'XrLabel6
        '
        Me.XrLabel6.Dpi = 254.0!
        Me.XrLabel6.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrLabel6.Location = New System.Drawing.Point(21, 148)
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.ParentStyleUsing.UseFont = False
        Me.XrLabel6.Size = New System.Drawing.Size(339, 42)
        Me.XrLabel6.Text = "Change:"
        '
        'lblChange
        '
        Me.lblChange.Dpi = 254.0!
        Me.lblChange.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblChange.Location = New System.Drawing.Point(360, 148)
        Me.lblChange.Name = "lblChange"
        Me.lblChange.ParentStyleUsing.UseFont = False
        Me.lblChange.Size = New System.Drawing.Size(275, 42)
        Me.lblChange.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'lblAmountReceived
        '
        Me.lblAmountReceived.Dpi = 254.0!
        Me.lblAmountReceived.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblAmountReceived.Location = New System.Drawing.Point(360, 85)
        Me.lblAmountReceived.Name = "lblAmountReceived"
        Me.lblAmountReceived.ParentStyleUsing.UseFont = False
        Me.lblAmountReceived.Size = New System.Drawing.Size(275, 42)
        Me.lblAmountReceived.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrLabel3
        '
        Me.XrLabel3.Dpi = 254.0!
        Me.XrLabel3.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrLabel3.Location = New System.Drawing.Point(21, 85)
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.ParentStyleUsing.UseFont = False
        Me.XrLabel3.Size = New System.Drawing.Size(339, 42)
        Me.XrLabel3.Text = "Amount Received:"
        '
        'rptMyReceipt
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.PageHeader, Me.PageFooter, Me.GroupFooter1})
        Me.Dpi = 254.0!
        Me.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
        Me.PageHeight = 10000
        Me.PageWidth = 660
        Me.PaperKind = System.Drawing.Printing.PaperKind.Custom
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents lblDocNum As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblCounty As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDateTime As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblReceiptNumber As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDrawer As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblUser As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblCustomer As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblCountySeat As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblOffice As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblFees As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblInstrument As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblPages As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblReprint As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTotalFees As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents GroupFooter1 As DevExpress.XtraReports.UI.GroupFooterBand
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblChange As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblAmountReceived As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLine1 As DevExpress.XtraReports.UI.XRLine
End Class
End Namespace
