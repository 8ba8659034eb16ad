Imports DataDynamics.ActiveReports 
Imports DataDynamics.ActiveReports.Document

Namespace BrateNo
''' <summary>
''' Subreport printing one PartyInfo value per row in a 3.5 inch box.
''' </summary>
Public Class rptSubPartyWithAddress
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Builds the layout through InitializeComponent, which binds the text box to the PartyInfo
    ''' data field. The box is 3.5 by 0.156 inches, while PrintWidth is 3.520833, leaving about 0.02
    ''' inch past the box.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'Required by the ActiveReports Designer
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Header and footer are set to zero height, so only Detail rows take space. Each row is
    ''' 0.15625 inch tall and may shrink.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing
	''' <summary>
	''' Its position comes from the resource file, not from this code.
	''' </summary>
	Private txtPartyInfo As DataDynamics.ActiveReports.TextBox
#Region "ActiveReports Designer generated code"
    Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptSubPartyWithAddress))
		Me.Detail = New DataDynamics.ActiveReports.Detail
		Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
		Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
		Me.txtPartyInfo = New DataDynamics.ActiveReports.TextBox
		CType(Me.txtPartyInfo,System.ComponentModel.ISupportInitialize).BeginInit
		Me.Detail.CanShrink = true
		Me.Detail.ColumnSpacing = 0!
		Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtPartyInfo})
		Me.Detail.Height = 0.15625!
		Me.Detail.Name = "Detail"
		Me.PageHeader.Height = 0!
		Me.PageHeader.Name = "PageHeader"
		Me.PageFooter.Height = 0!
		Me.PageFooter.Name = "PageFooter"
		Me.txtPartyInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.txtPartyInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.txtPartyInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.txtPartyInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.txtPartyInfo.CanShrink = true
		Me.txtPartyInfo.DataField = "PartyInfo"
		Me.txtPartyInfo.DistinctField = Nothing
		Me.txtPartyInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txtPartyInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
		Me.txtPartyInfo.Location = CType(resources.GetObject("txtPartyInfo.Location"),System.Drawing.PointF)
		Me.txtPartyInfo.Name = "txtPartyInfo"
		Me.txtPartyInfo.OutputFormat = Nothing
		Me.txtPartyInfo.Size = New System.Drawing.SizeF(3.5!, 0.156!)
		Me.txtPartyInfo.Text = "TextBox"
		Me.PageSettings.PaperHeight = 11!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 3.520833!
		Me.Sections.Add(Me.PageHeader)
		Me.Sections.Add(Me.Detail)
		Me.Sections.Add(Me.PageFooter)
		CType(Me.txtPartyInfo,System.ComponentModel.ISupportInitialize).EndInit

	End Sub
#End Region

End Class
End Namespace
