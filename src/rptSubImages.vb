' Declares an ActiveReports report class that adds no members or event handlers here.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Namespace BrateNo
Public Class rptSubImages

End Class
End Namespace
