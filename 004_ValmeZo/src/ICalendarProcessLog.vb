''' <summary>
''' Records one process run: its date, the InitiallyPending, Downloaded, Processed, NotProcessed and
''' Pending counts, an error flag with its exception message, and MsDuration.
''' </summary>
Public Interface ICalendarProcessLog
    Property ProcessId As Integer
    Property [Date] As Date
    Property InitiallyPending As Integer
    Property Downloaded As Integer
    Property Processed As Integer
    Property NotProcessed As Integer
    Property Pending As Integer
    Property IsError As Boolean
    Property ExceptionMessage As String
    Property MsDuration As Integer
End Interface
