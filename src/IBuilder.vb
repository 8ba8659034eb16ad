' Builds a statement string, taking operators as delegates or raw strings.
Namespace BrateNo
Public Interface IBuilder
    Function BuildStatement() As String
    Sub AddOperator(ByVal operatorMethod As ABuilder.CreateDelegateOperator)
    Sub AddOperator(ByVal operatorMethod As String)
End Interface
End Namespace
