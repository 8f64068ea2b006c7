' Numbers update kinds explicitly from 0 to 2, with lowercase Description text for Full and Delta
' only.
Imports Sydadex.Sql

Public Enum UpdatesType

    None = 0
    <Description("full")>
    Full = 1
    <Description("delta")>
    Delta = 2
End Enum
