''' <summary>
''' Lists message kinds, including a plain question and a warning question.
''' </summary>
Public Enum MessageType
    Info
    [Error]
    Warning
    Question
    WarningQuestion
End Enum
