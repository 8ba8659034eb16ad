Namespace BrateNo

    ''' <summary>
    ''' Evaluate is always True. Expression is only stored, never evaluated.
    ''' </summary>
    Public Class AlwaysTrueCondition
        Implements ICondition

        Private _expression As String = String.Empty

        Public Function Evaluate() As Boolean Implements ICondition.Evaluate
            Return True
        End Function

        Public Property Expression As String Implements ICondition.Expression
            Get
                Return _expression
            End Get
            Set(ByVal value As String)
                _expression = value
            End Set
        End Property

    End Class

End Namespace
