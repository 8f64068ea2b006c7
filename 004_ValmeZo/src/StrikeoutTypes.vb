' Lists strikeout and underline styles; None is 0 in both, and Single and Double are bracketed
' because they are keywords.
Imports Sydadex.Sql

Public Enum StrikeoutTypes
    None

    [Single]
    [Double]
End Enum

Public Enum UnderlineTypes
    None
    [Single]
    [Double]
    LongDashed
    Dotted
    Dashed
    DashDotted
    DashDotDotted
    ThickSingle
    ThickDotted
    ThickDashed
    ThickDashDotted
    ThickDashDotDotted
    ThickLongDashed
End Enum
