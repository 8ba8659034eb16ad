' A condition that holds an expression string and evaluates to a Boolean.
Imports BrateNo

Namespace BrateNo
Public Interface ICondition
    Property Expression As String
    Function Evaluate() As Boolean
End Interface
End Namespace
