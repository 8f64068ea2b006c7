Imports System.Xml.Linq

Public MustInherit Class Constants
    Implements IStatic

    Private Sub New()
    End Sub

    ''' <summary>
    ''' The head of the HTML documents the program writes (the actions' logs): UTF-8, and with
    ''' styled the rules that draw their tables with borders.
    ''' </summary>
    Public Shared Function HtmlHead(styled As Boolean) As XElement
        Dim head = <head><meta charset="utf-8"/></head>
        If styled Then head.Add(<style>table { border-collapse: collapse } th, td { border: 1px solid #ccc; padding: 2px 6px }</style>)
        Return head
    End Function
End Class
