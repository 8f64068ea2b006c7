' Runs parsed ExCSS selectors against an HTML tree held as XElement and returns the matching
' elements. A complex selector is walked part by part: each part's simple selector searches the
' descendants of every element in the current set, which gives the next set. A simple selector is
' recognised from its text as a class, a tag with a class, or a tag, and any other form throws.
Imports System.Runtime.CompilerServices
Imports ExCSS
Imports System.Xml.Linq
Imports ValmeZo
Imports Sydadex.Sql

Partial Public Module ExtensionesDeCssSelector

    <Extension>
    Friend Function [Select](complexSelector As ComplexSelector, html As XElement) As IEnumerable(Of XElement)

        ' The set starts as the root alone; because every simple selector searches Descendants,
        ' the root itself is never in a result.
        Dim selected As IEnumerable(Of XElement) = {html}
        For Each selector In complexSelector
            Dim sel = selector
            Dim nextSelected = selected.SelectMany(
                Function(n) [Select](sel.Selector, n)
            ).ToList
            If sel.Delimiter = Combinator.Descendent Then
                selected = nextSelected
            ElseIf sel.Delimiter = Combinator.Child Then
                selected = nextSelected
            Else
                Throw New NotImplementedException
            End If
        Next

        Return selected

    End Function

    <Extension>
    Friend Function [Select](selector As SimpleSelector, html As XElement) As IEnumerable(Of XElement)

        ' Tag-with-class must be tested before plain tag, because "p.note" also starts with a
        ' lowercase letter and would otherwise be searched as a tag named "p.note".
        If IsClassSelector(selector) Then

            Dim name = selector.ToString.Substring("1")
            Return html.Descendants.Where(Function(e) e.isClass(name)).ToList

        ElseIf IsNodeWithClassSelector(selector) Then

            ' For "p.note" the tag is "p" and the class is "note"; with more dots, as in "a.b.c",
            ' only "a" and "c" are used.
            Dim tagName = selector.ToString.Split(".").First
            Dim className = selector.ToString.Split(".").Last
            Return html.Descendants.Where(Function(e) e.Name.LocalName.EsEquivalente(tagName) And e.isClass(className)).ToList

        ElseIf IsNodeSelector(selector) Then

            Dim name = selector.ToString
            Return html.Descendants.Where(Function(e) e.Name.LocalName.EsEquivalente(name)).ToList

        Else

            Throw New NotImplementedException

        End If

    End Function

    Private Function IsClassSelector(selector As BaseSelector) As Boolean
        Return TypeOf selector Is SimpleSelector AndAlso
               selector.ToString.StartsWith(".")
    End Function

    Private Function IsNodeSelector(selector As BaseSelector) As Boolean
        If TypeOf selector Is SimpleSelector Then
            Dim firstLetter = selector.ToString.First
            ' Only a lowercase ASCII first letter marks a tag, so text starting with "*", "#" or
            ' an uppercase letter reaches the exception in Select.
            Return "abcdefghijklmnopqrstuvwxyz".Contains(firstLetter)
        Else
            Return False
        End If
    End Function

    Private Function IsNodeWithClassSelector(selector As BaseSelector) As Boolean
        If TypeOf selector Is SimpleSelector Then
            Dim firstLetter = selector.ToString.First
            Return "abcdefghijklmnopqrstuvwxyz".Contains(firstLetter) AndAlso
                   selector.ToString.Contains(".")
        Else
            Return False
        End If
    End Function

End Module
