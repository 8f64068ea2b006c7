''' <summary>
''' One log entry: its text, display style and time stamp.
''' </summary>
Public Interface ILogMessage
    Property Text As String
    Property TextStyle As MessageStyleEnum
    Property [Date] As DateTime
End Interface
