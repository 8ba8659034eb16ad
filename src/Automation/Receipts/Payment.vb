' Describes one payment by amount, type name, type ID and reference. It also keeps a separate
' running figure of how much of the amount is still available.
Option Strict On

Namespace BrateNo.Automation.Receipts
Public Class Payment

    ''' <summary>
    ''' The running figure starts at zero, not at Amount, so ResetAvailable must be called after
    ''' Amount is set and before any subtraction.
    ''' </summary>
    Private _Available As Decimal

    Dim _Amount As Decimal
    Public Property Amount As Decimal
        Get
            Return _Amount
        End Get
        Set(ByVal value As Decimal)
            _Amount = value
        End Set
    End Property

    Dim _PaymentType As String
    Public Property PaymentType As String
        Get
            Return _PaymentType
        End Get
        Set(ByVal value As String)
            _PaymentType = value
        End Set
    End Property

    Dim _PaymentTypeID As Integer
    Public Property PaymentTypeID As Integer
        Get
            Return _PaymentTypeID
        End Get
        Set(ByVal value As Integer)
            _PaymentTypeID = value
        End Set
    End Property

    Dim _Reference As String
    Public Property Reference As String
        Get
            Return _Reference
        End Get
        Set(ByVal value As String)
            _Reference = value
        End Set
    End Property

    ''' <summary>
    ''' Calling this again at any point restores the full amount.
    ''' </summary>
    Public Sub ResetAvailable()
        _Available = _Amount
    End Sub

    Public Function GetAvailable() As Decimal
        Return _Available
    End Function

    ''' <summary>
    ''' Only the running figure changes, and it has no lower bound. With Amount 100 after a reset,
    ''' subtracting 30 leaves 70, and subtracting 80 more leaves -10, while Amount stays 100.
    ''' </summary>
    Public Sub SubtractFromAvailable(ByVal amount As Decimal)
        _Available -= amount
    End Sub

End Class
End Namespace
