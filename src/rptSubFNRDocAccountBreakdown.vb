' Report class whose disposal hands off entirely to the base class.
Namespace BrateNo
Public Class rptSubFNRDocAccountBreakdown

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If (disposing) Then
        End If
        ' Base cleanup runs whether disposing is True or False.
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
