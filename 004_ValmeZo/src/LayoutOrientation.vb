''' <summary>
''' Lists four layout orientations, numbered 0 to 3 in declaration order.
''' </summary>
Public Enum LayoutOrientation
    Horitzontal
    Vertical
    Tabbed
    Terminal
End Enum
