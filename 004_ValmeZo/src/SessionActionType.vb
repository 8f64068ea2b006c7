''' <summary>
''' Names session events, from starting a session to closing the main window.
''' </summary>
Public Enum SessionActionType
    InitSession
    OpenDocument
    ExecuteQuery
    CloseSession
    CloseAppMainWindow
End Enum
