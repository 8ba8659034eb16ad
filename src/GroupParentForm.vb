' Contract for a form that reloads its groups on request.
Namespace BrateNo
Public Interface GroupParentForm
    Sub LoadGroups()
End Interface
End Namespace
