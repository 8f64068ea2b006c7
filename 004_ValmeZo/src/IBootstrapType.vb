' Exposes a style as an expression yielding a BootstrapType rather than as a fixed value.
Imports Sydadex.Sql

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1815")>
Public Interface IBootstrapType
    Property Type As IExpression(Of BootstrapType)
End Interface
