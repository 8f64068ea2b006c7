' A named template and the layout its pages default to.
Imports Sydadex.Sql
<SDL("Template")>
Public Interface ITemplate
    Property Name As String
    Property DefaultLayout As String
End Interface
