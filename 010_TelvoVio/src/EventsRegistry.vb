''' <summary>
''' Writes entries to the Windows event log (Application log) under a source, registering the
''' source the first time it is used.
''' </summary>
Public Module EventsRegistry

    Public Sub ApuntarEnLog(source As String, message As String, type As EventLogEntryType)
        If Not EventLog.SourceExists(source) Then EventLog.CreateEventSource(source, "Application")
        EventLog.WriteEntry(source, message, type)
    End Sub

End Module
