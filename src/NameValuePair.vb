Namespace BrateNo
''' <summary>
''' An item for combo and list boxes: the list shows Name, and Value carries the ID or key behind it.
''' </summary>
Public Class NameValuePair

    Private _name As String
    Private _value As String

    Public Sub New(ByVal name As String, ByVal value As String)
        _name = name
        _value = value
    End Sub

    Public ReadOnly Property Name() As String
        Get
            Return _name
        End Get
    End Property

    Public ReadOnly Property Value() As String
        Get
            Return _value
        End Get
    End Property

    ''' <summary>
    ''' Lists without a DisplayMember show this text.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return _name
    End Function

End Class
End Namespace
