' Tree node for a query whose children are its columns, each wrapped in a NodeColumn. Renaming the
' node writes the new name back to the query, and the node rebuilds its children whenever the
' query raises SolicitudActualizarEvent. Dropping a business item or a column node adds a column
' to this query.
Imports System.Windows
Imports System.Windows.Input
Imports ValmeZo
Imports Sydadex.Sql

Namespace Reports
    Public Class NodeQuery
        Inherits Nodo

        Public Sub New(q As Common.Query)
            AllowEdit = True
            UpdateTextSource = Sub(newName As String) q.Name = newName
            AllowDrop = True
            Texto = q.Name
            Icono = Recursos.BitmapImage("/Resources/img/16x16/folder.png")
            AutoExpandir = True
            Query = q
            ObtenedorHijos = Function(a) q.Columns
            ConstructorNodos = Function(col) New NodeColumn(CType(col, QueryColumn))
        End Sub

        Public WithEvents Query As Common.Query

        Protected Overridable Sub OnQueryNeedUpdate() Handles Query.SolicitudActualizarEvent
            Actualizar()
        End Sub

        Protected Overrides Sub OnDrop(e As DragEventArgs)
            If TypeOf DragDropHelper.DraggingObject Is ICommonBusinessItem Then
                DropBusinessItem(CType(DragDropHelper.DraggingObject, ICommonBusinessItem))
                e.Handled = True
            ElseIf TypeOf DragDropHelper.DraggingObject Is NodeColumn Then
                ' Moves a column node: Delete detaches the column from its current query and
                ' removes its node, then the same QueryColumn is added here and the children are
                ' rebuilt.
                Dim node = CType(DragDropHelper.DraggingObject, NodeColumn)
                node.Delete()
                Query.Columns.AddColumna(node.Column)
                Actualizar()
                e.Handled = True
            ElseIf TypeOf DragDropHelper.DraggingObject Is ObjetoFiltrado Then
                'NO HACER NADA
            Else
                MyBase.OnDrop(e)
            End If
        End Sub

        Friend Sub DropBusinessItem(bi As ICommonBusinessItem)
            ' Folders and filters are ignored; any other business item becomes a new column.
            If Not bi.EsCarpeta AndAlso Not bi.EsFiltro Then
                Query.Columns.AddColumna(bi)
                Actualizar()
            End If
        End Sub
        Protected Overrides Sub NodoPreviewMouseMove(sender As Object, e As MouseEventArgs)
            PerformNodeDragDrop(e)
        End Sub
    End Class
End Namespace
