''' <summary>
''' Resultado de ejecución de una acción.
''' </summary>
Public Enum ActionResultType
    Done
    Info
End Enum


Public Enum ActionResultDataType
    None
    Table
    HTML
    Excel
End Enum

''' <summary>
''' Shares its first three names with ExecutionStatus but has no Cancelling. Error is 3 here but 4
''' there, and 3 there is Cancelling.
''' </summary>
Public Enum ActionStatus
    Waiting
    Executing
    Correct
    [Error]
End Enum
