' Inlines a stylesheet into a document in rule order: every element a rule's selector matches gets
' that rule's declarations through AddStyle, with a semicolon after the text of each one.
Imports System.Runtime.CompilerServices
Imports ExCSS
Imports System.Xml.Linq
Imports ValmeZo

Public Module ExtensionesDeCssStylesheet

    <Extension>
    Public Sub ApplyInlineStyles(style As StyleSheet, doc As XElement)

        For Each rule In style.StyleRules
            With rule
                For Each e In ExtensionesDeCssSelector.Select(rule.Selector, doc)
                    Dim txt = String.Concat(rule.Declarations.Select(
                        Function(d) d.ToString & ";"
                    ))
                    e.AddStyle(txt)
                Next
            End With
        Next

    End Sub

End Module
