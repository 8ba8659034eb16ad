Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptSubFNRPartyWithAddress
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptSubFNRPartyWithAddress))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.txtPartyInfo = New DataDynamics.ActiveReports.TextBox
        CType(Me.txtPartyInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Height = 0.0!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtPartyInfo})
        Me.Detail1.Height = 0.15625!
        Me.Detail1.Name = "Detail1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.0!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'txtPartyInfo
        '
        Me.txtPartyInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPartyInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPartyInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPartyInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPartyInfo.DataField = "PartyInfo"
        Me.txtPartyInfo.DistinctField = Nothing
        Me.txtPartyInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartyInfo.Location = CType(resources.GetObject("txtPartyInfo.Location"), System.Drawing.PointF)
        Me.txtPartyInfo.Name = "txtPartyInfo"
        Me.txtPartyInfo.OutputFormat = Nothing
        Me.txtPartyInfo.Size = New System.Drawing.SizeF(2.4!, 0.156!)
        '
        'rptSubFNRPartyWithAddress
        '
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 2.427083!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        CType(Me.txtPartyInfo, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents txtPartyInfo As DataDynamics.ActiveReports.TextBox
End Class
End Namespace
