' Tabs of a result view: SQL text, result and messages.
Namespace Controls
Public Enum TabsResultEnum
    SQL
    Result
    Messages
End Enum
End Namespace
