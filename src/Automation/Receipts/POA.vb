' Carries a POA receipt's ID together with its decimal balance as a plain settable pair, with no
' loading or validation of its own.
Option Strict On

Namespace BrateNo.Automation.Receipts
Public Class POA

    Dim _POAReceiptID As Integer
    Public Property POAReceiptID As Integer
        Get
            Return _POAReceiptID
        End Get
        Set(ByVal value As Integer)
            _POAReceiptID = value
        End Set
    End Property

    Dim _Balance As Decimal
    Public Property Balance As Decimal
        Get
            Return _Balance
        End Get
        Set(ByVal value As Decimal)
            _Balance = value
        End Set
    End Property

End Class
End Namespace
