Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptSubFNRParty
    Inherits DataDynamics.ActiveReports.ActiveReport

    'Report overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the ActiveReports Designer
    Private components As System.ComponentModel.IContainer

    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader

    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail

    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptSubFNRParty))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.txtPartyName = New DataDynamics.ActiveReports.TextBox
        CType(Me.txtPartyName, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Height = 0.0!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtPartyName})
        Me.Detail1.Height = 0.1770833!
        Me.Detail1.Name = "Detail1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.0!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'txtPartyName
        '
        Me.txtPartyName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPartyName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPartyName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPartyName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPartyName.DataField = "PartyName"
        Me.txtPartyName.DistinctField = Nothing
        Me.txtPartyName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartyName.Location = CType(resources.GetObject("txtPartyName.Location"), System.Drawing.PointF)
        Me.txtPartyName.Name = "txtPartyName"
        Me.txtPartyName.OutputFormat = Nothing
        Me.txtPartyName.Size = New System.Drawing.SizeF(2.4!, 0.156!)
        '
        'rptSubFNRParty
        '
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 2.40625!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        CType(Me.txtPartyName, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents txtPartyName As DataDynamics.ActiveReports.TextBox
End Class
End Namespace
