''' <summary>
''' Layout directions, with None for no orientation set.
''' </summary>
Public Enum LayoutOrientation
    [None]
    Vertical
    Horizontal
End Enum
