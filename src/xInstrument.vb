' Holds one instrument as a plain record: an integer ID, a name and a flag that marks it primary.
' Each value sits in a private field behind a read-write property with no checks.
Namespace BrateNo
Public Class xInstrument
    Private mID As Integer
    Private mName As String
    Private mPrimary As Boolean
    Public Property ID() As Integer
        Get
            Return mID
        End Get
        Set(ByVal value As Integer)
            mID = value
        End Set
    End Property
    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            mName = value
        End Set
    End Property
    Public Property Primary() As Boolean
        Get
            Return mPrimary
        End Get
        Set(ByVal value As Boolean)
            mPrimary = value
        End Set
    End Property
End Class

End Namespace
