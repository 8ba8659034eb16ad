Namespace BrateNo
''' <summary>
''' Collects the pages of other reports in its Document for one preview; it is never bound to data.
''' </summary>
Public Class rptBlank

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

End Class
End Namespace
