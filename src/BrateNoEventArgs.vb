' Carries one value of any type to event handlers; the constructor sets it and Value only reads
' it.
Namespace BrateNo
Public Class BrateNoEventArgs(Of T)
    Inherits EventArgs

    Private _objectValue As T = Nothing

    Public ReadOnly Property Value() As T
        Get
            Return _objectValue
        End Get
    End Property

    Sub New(ByVal value As T)
        _objectValue = value
    End Sub

End Class
End Namespace
