' Tree node for one query column: it shows the column alias and the icon of its expression, builds
' its context menu through a QueryColumnViewModel, and supports both dragging the node and
' dropping items onto it.
Imports System.Windows
Imports System.Windows.Input
Imports ValmeZo

Namespace Reports
    Public Class NodeColumn
        Inherits Nodo
        Implements IColumnView

        Public ReadOnly Column As QueryColumn
        Protected ReadOnly ViewModel As QueryColumnViewModel
#Region "Constructor"
        Public Sub New(col As Common.QueryColumn)
            Column = col
            Texto = col.Alias
            ViewModel = New QueryColumnViewModel(col)
            Icono = col.SydadexExpression.Icon()
            AllowDrop = True
            PopupItems = ViewModel.PopUpItems(Me)
            ' Double-click runs the first popup item's command, so the order returned by
            ' PopUpItems decides the default action.
            ComandoDobleClick = CType(PopupItems.First.Command, Comando)
        End Sub
#End Region

#Region "Métodos"
        Public Sub Delete()
            Column.Eliminar()
            EliminarNodo()
        End Sub
        Public Function ColumnasSeleccionadas() As IEnumerable(Of QueryColumn) Implements IColumnView.ColumnasSeleccionadas
            ' Collects the columns of all multi-selected NodeColumn siblings under PadreReal, this
            ' node included when it is selected.
            Return PadreReal.SubNodos(Of NodeColumn).Where(Function(node) node.IsMultipleSelected).Select(Function(node) node.Column)
        End Function
#Region "DragDrop"
        Protected Overrides Sub OnDrop(e As DragEventArgs)
            e.Handled = ViewModel.TryDropItem(DragDropHelper.DraggingObject)
        End Sub
        Protected Overrides Sub NodoPreviewMouseMove(sender As Object, e As MouseEventArgs)
            PerformNodeDragDrop(e)
        End Sub
#End Region
#End Region

    End Class
End Namespace
