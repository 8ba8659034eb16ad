' Declares an empty class in the BrateNo namespace that adds no members here.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Namespace BrateNo
Public Class rptSubCustPOAPayments

End Class
End Namespace
