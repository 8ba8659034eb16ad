Namespace BrateNo
Partial Public Class rptIndexByGrantor
    Inherits DataDynamics.ActiveReports.ActiveReport

    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents lblCollateral As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCollateral As DataDynamics.ActiveReports.TextBox
    Friend WithEvents pbDuplex As DataDynamics.ActiveReports.PageBreak
    Friend WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents lblBlank As DataDynamics.ActiveReports.Label
End Class
End Namespace
