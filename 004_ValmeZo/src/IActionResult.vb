''' <summary>
''' Contract for an action's result: the executed SQL, messages, exception and partial flags, a
''' payload with its data type, the result type and a timestamp.
''' </summary>
Public Interface IActionResult

    Property SqlSentence As String
    Property InfoMessage As String
    Property IsException As Boolean?
    Property PartialResult As Boolean
    Property Message As String
    Property Data As Object
    Property ResultDataType As ActionResultDataType
    Property ActionResultType As ActionResultType
    Property Datetime As DateTime

End Interface
