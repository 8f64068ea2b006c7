Imports System.Runtime.CompilerServices

''' <summary>Puts edited filters in the place of the ones they come from (014's filter editor).</summary>
Public Module ExtensionesDePredicateCollection
    <Extension>
    Public Sub Replace(predicates As PredicateCollection, old As PredicateBase, replacement As PredicateBase)
        predicates(predicates.IndexOf(old)) = replacement
    End Sub

    ''' <summary>The filters take the place of old, in their order.</summary>
    <Extension>
    Public Sub ReplaceForRange(predicates As PredicateCollection, old As PredicateBase, replacements As IEnumerable(Of PredicateBase))
        Dim index = predicates.IndexOf(old)
        predicates.RemoveAt(index)
        For Each p In replacements.ToList
            predicates.Insert(index, p)
            index += 1
        Next
    End Sub
End Module
