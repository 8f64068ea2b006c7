''' <summary>
''' Outcome of an execution: correct, warning, error or cancelled.
''' </summary>
Public Enum ExecutionResultType
    Correct
    Warning
    [Error]
    Cancel
End Enum
