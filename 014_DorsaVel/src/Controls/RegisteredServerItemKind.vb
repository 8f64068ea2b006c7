' Kinds of registered server items: Report is 0 and Catalog is 1.
Namespace Controls

    Public Enum RegisteredServerItemKind As Integer
        Report = 0
        Catalog = 1
    End Enum

End Namespace
