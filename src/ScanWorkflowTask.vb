Namespace BrateNo
''' <summary>
''' Task IDs (WorkflowTasks rows) that the document form completes: a new document starts at
''' Created, then Scanned, Indexed, Validated and Returned.
''' </summary>
Public Enum ScanWorkflowTask
    IndexDocument = 1
    ScanDocument = 2
    MarkIndexed = 3
    ValidateDocument = 4
    MarkReturn = 5
End Enum
End Namespace
