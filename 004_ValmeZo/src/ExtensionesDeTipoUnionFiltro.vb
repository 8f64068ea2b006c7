' Joins predicates into one filter text, each on its own line after the union type's name.
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public Module ExtensionesDeTipoUnionFiltro

    <Extension()> Public Function ConcatFilters(tipoFiltro As TiposUnionFiltros,
                                                   predicates As IEnumerable(Of PredicateBase)) As String

        Dim rdo = String.Format("{0}{1} ", vbCrLf, tipoFiltro.ToString)
        Dim part = predicates.Select(Function(p) p.SydadexSqlWithParentesisIfNeeded)

        ' No predicates give an empty string, and one predicate comes back alone.
        Return String.Join(rdo, part)

    End Function

End Module
