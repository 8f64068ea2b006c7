''' <summary>
''' Selects list or tree display, List being default value 0.
''' </summary>
Public Enum ServerFilesDisplayMode
    List
    Tree

End Enum
