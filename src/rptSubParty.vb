Imports DataDynamics.ActiveReports 
Namespace BrateNo
''' <summary>
''' Subreport listing one PartyName per row; zero-height header and footer add no space.
''' </summary>
Public Class rptSubParty
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Builds the layout through InitializeComponent, which binds the single text box to the
    ''' PartyName data field and makes it 3.5 inches wide, equal to PrintWidth.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'Required by the ActiveReports Designer
        InitializeComponent()
    End Sub

  
    ''' <summary>
    ''' Added to Sections as header, Detail, footer in that order. Detail and its text box are both
    ''' 0.15625 inch tall and both set to shrink.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing
	''' <summary>
	''' Nowrap keeps each name to one line.
	''' </summary>
	Private txtPartyName As DataDynamics.ActiveReports.TextBox
#Region "ActiveReports Designer generated code"

#End Region

    Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptSubParty))
		Me.Detail = New DataDynamics.ActiveReports.Detail
		Me.txtPartyName = New DataDynamics.ActiveReports.TextBox
		Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
		Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
		CType(Me.txtPartyName,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me,System.ComponentModel.ISupportInitialize).BeginInit
		Me.Detail.CanShrink = true
		Me.Detail.ColumnSpacing = 0!
		Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtPartyName})
		Me.Detail.Height = 0.15625!
		Me.Detail.Name = "Detail"
		Me.txtPartyName.Border.BottomColor = System.Drawing.Color.Black
		Me.txtPartyName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.txtPartyName.Border.LeftColor = System.Drawing.Color.Black
		Me.txtPartyName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.txtPartyName.Border.RightColor = System.Drawing.Color.Black
		Me.txtPartyName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.txtPartyName.Border.TopColor = System.Drawing.Color.Black
		Me.txtPartyName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.txtPartyName.CanShrink = true
		Me.txtPartyName.DataField = "PartyName"
		Me.txtPartyName.Height = 0.15625!
		Me.txtPartyName.Left = 0!
		Me.txtPartyName.Name = "txtPartyName"
		Me.txtPartyName.Style = "ddo-char-set: 0; font-size: 8.25pt; font-family: Tahoma; white-space: nowrap; "
		Me.txtPartyName.Text = "Party Name"
		Me.txtPartyName.Top = 0!
		Me.txtPartyName.Width = 3.5!
		Me.PageHeader.Height = 0!
		Me.PageHeader.Name = "PageHeader"
		Me.PageFooter.Height = 0!
		Me.PageFooter.Name = "PageFooter"
		Me.MasterReport = false
		Me.PageSettings.PaperHeight = 11!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 3.5!
		Me.Sections.Add(Me.PageHeader)
		Me.Sections.Add(Me.Detail)
		Me.Sections.Add(Me.PageFooter)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; fo"& _ 
                "nt-size: 10pt; color: Black; ", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic; ", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
		CType(Me.txtPartyName,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me,System.ComponentModel.ISupportInitialize).EndInit

	End Sub
End Class
End Namespace
