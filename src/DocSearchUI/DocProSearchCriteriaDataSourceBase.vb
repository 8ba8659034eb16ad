' An empty public class that declares no members and adds no behavior.
Imports DevExpress.Data.Linq

Namespace BrateNo.DocSearchUI
    Public Class DocProSearchCriteriaDataSourceBase
    End Class
End Namespace
