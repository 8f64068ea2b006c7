Imports System.Runtime.CompilerServices
Imports MindFusion.Diagramming.Wpf

''' <summary>Adding nodes to a join diagram, its AvoidRepeatTables setting, and link colours.</summary>
Public Module ExtensionesDeDiagram

    ''' <summary>When True, a table already on the diagram is linked again instead of drawn twice.</summary>
    Public ReadOnly AvoidRepeatTablesProperty As DependencyProperty = DependencyProperty.RegisterAttached("AvoidRepeatTables", GetType(Boolean), GetType(ExtensionesDeDiagram))

    <Extension>
    Public Function AvoidRepeatTables(diagram As Diagram) As Boolean
        Return CBool(diagram.GetValue(AvoidRepeatTablesProperty))
    End Function

    Public Sub SetAvoidRepeatTables(diagram As Diagram, value As Boolean)
        diagram.SetValue(AvoidRepeatTablesProperty, value)
    End Sub

    <Extension>
    Public Sub AddNodo(diagram As Diagram, node As DiagramNode)
        diagram.Nodes.Add(node)
    End Sub

    ''' <summary>Colours the link's line and its arrow head.</summary>
    <Extension>
    Public Sub SetBrush(link As DiagramLink, brush As Brush)
        link.Brush = brush
        link.HeadBrush = brush
    End Sub

End Module
