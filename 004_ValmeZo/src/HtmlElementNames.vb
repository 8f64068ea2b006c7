''' <summary>
''' HTML element names. ul, li and h1 to h6 are written in lowercase.
''' </summary>
Public Enum HtmlElementNames
    Html
    Body
    Head
    Div
    Style
    Script
    Table
    Span
    ul
    li
    h1
    h2
    h3
    h4
    h5
    h6
End Enum
